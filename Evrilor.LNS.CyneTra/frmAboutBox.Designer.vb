Namespace Global.Evrilor.General.Dialogs

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmAboutBox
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

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.pnlTop = New System.Windows.Forms.Panel()
            Me.lblInfo = New System.Windows.Forms.Label()
            Me.lnkUrl = New System.Windows.Forms.LinkLabel()
            Me.pnlBottom = New System.Windows.Forms.Panel()
            Me.btnOk = New System.Windows.Forms.Button()
            Me.pnlTop.SuspendLayout()
            Me.pnlBottom.SuspendLayout()
            Me.SuspendLayout()
            '
            'pnlTop
            '
            Me.pnlTop.BackColor = System.Drawing.Color.White
            Me.pnlTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Me.pnlTop.Controls.Add(Me.lblInfo)
            Me.pnlTop.Controls.Add(Me.lnkUrl)
            Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
            Me.pnlTop.Location = New System.Drawing.Point(0, 0)
            Me.pnlTop.Name = "pnlTop"
            Me.pnlTop.Padding = New System.Windows.Forms.Padding(16, 120, 16, 8)
            Me.pnlTop.Size = New System.Drawing.Size(450, 300)
            Me.pnlTop.TabIndex = 0
            '
            'lblInfo
            '
            Me.lblInfo.BackColor = System.Drawing.Color.Transparent
            Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lblInfo.Location = New System.Drawing.Point(16, 120)
            Me.lblInfo.Name = "lblInfo"
            Me.lblInfo.Size = New System.Drawing.Size(418, 152)
            Me.lblInfo.TabIndex = 0
            '
            'lnkUrl
            '
            Me.lnkUrl.BackColor = System.Drawing.Color.Transparent
            Me.lnkUrl.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.lnkUrl.Location = New System.Drawing.Point(16, 272)
            Me.lnkUrl.Name = "lnkUrl"
            Me.lnkUrl.Size = New System.Drawing.Size(418, 20)
            Me.lnkUrl.TabIndex = 1
            Me.lnkUrl.TabStop = True
            '
            'pnlBottom
            '
            Me.pnlBottom.Controls.Add(Me.btnOk)
            Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.pnlBottom.Location = New System.Drawing.Point(0, 300)
            Me.pnlBottom.Name = "pnlBottom"
            Me.pnlBottom.Size = New System.Drawing.Size(450, 40)
            Me.pnlBottom.TabIndex = 1
            '
            'btnOk
            '
            Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.btnOk.Location = New System.Drawing.Point(354, 8)
            Me.btnOk.Name = "btnOk"
            Me.btnOk.Size = New System.Drawing.Size(88, 23)
            Me.btnOk.TabIndex = 0
            Me.btnOk.UseVisualStyleBackColor = True
            '
            'frmAboutBox
            '
            Me.AcceptButton = Me.btnOk
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.btnOk
            Me.ClientSize = New System.Drawing.Size(450, 340)
            Me.Controls.Add(Me.pnlTop)
            Me.Controls.Add(Me.pnlBottom)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmAboutBox"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.pnlTop.ResumeLayout(False)
            Me.pnlBottom.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents pnlTop As System.Windows.Forms.Panel
        Friend WithEvents lblInfo As System.Windows.Forms.Label
        Friend WithEvents lnkUrl As System.Windows.Forms.LinkLabel
        Friend WithEvents pnlBottom As System.Windows.Forms.Panel
        Friend WithEvents btnOk As System.Windows.Forms.Button
    End Class

End Namespace
