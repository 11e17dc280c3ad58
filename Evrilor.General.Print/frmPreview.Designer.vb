<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsPreview = New System.Windows.Forms.ToolStrip()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tslPages = New System.Windows.Forms.ToolStripLabel()
        Me.flpPages = New System.Windows.Forms.FlowLayoutPanel()
        Me.pdDocument = New System.Drawing.Printing.PrintDocument()
        Me.tsPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsPreview
        '
        Me.tsPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrint, Me.tslPages})
        Me.tsPreview.Location = New System.Drawing.Point(0, 0)
        Me.tsPreview.Name = "tsPreview"
        Me.tsPreview.Size = New System.Drawing.Size(640, 25)
        Me.tsPreview.TabIndex = 0
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(36, 22)
        '
        'tslPages
        '
        Me.tslPages.Name = "tslPages"
        Me.tslPages.Size = New System.Drawing.Size(0, 22)
        '
        'flpPages
        '
        Me.flpPages.AutoScroll = True
        Me.flpPages.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.flpPages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPages.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpPages.Location = New System.Drawing.Point(0, 25)
        Me.flpPages.Name = "flpPages"
        Me.flpPages.Size = New System.Drawing.Size(640, 455)
        Me.flpPages.TabIndex = 1
        Me.flpPages.WrapContents = False
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.flpPages)
        Me.Controls.Add(Me.tsPreview)
        Me.Name = "frmPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.tsPreview.ResumeLayout(False)
        Me.tsPreview.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsPreview As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tslPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents flpPages As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pdDocument As System.Drawing.Printing.PrintDocument
End Class
