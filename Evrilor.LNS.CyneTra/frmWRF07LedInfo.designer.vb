<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWRF07LedInfo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWRF07LedInfo))
        Me.pbButtonInfo = New System.Windows.Forms.PictureBox()
        CType(Me.pbButtonInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbButtonInfo
        '
        Me.pbButtonInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbButtonInfo.Image = CType(resources.GetObject("pbButtonInfo.Image"), System.Drawing.Image)
        Me.pbButtonInfo.Location = New System.Drawing.Point(8, 8)
        Me.pbButtonInfo.Name = "pbButtonInfo"
        Me.pbButtonInfo.Size = New System.Drawing.Size(800, 408)
        Me.pbButtonInfo.TabIndex = 0
        Me.pbButtonInfo.TabStop = False
        '
        'frmWRF07LedInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(812, 420)
        Me.Controls.Add(Me.pbButtonInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWRF07LedInfo"
        Me.Text = "Info"
        CType(Me.pbButtonInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbButtonInfo As System.Windows.Forms.PictureBox
End Class
