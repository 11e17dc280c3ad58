Namespace Global.Evrilor.General.Dialogs

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class SplashScreen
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
            Me.lblText = New System.Windows.Forms.Label()
            Me.SuspendLayout()
            '
            'lblText
            '
            Me.lblText.BackColor = System.Drawing.Color.Transparent
            Me.lblText.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.lblText.Location = New System.Drawing.Point(0, 276)
            Me.lblText.Name = "lblText"
            Me.lblText.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
            Me.lblText.Size = New System.Drawing.Size(450, 24)
            Me.lblText.TabIndex = 0
            Me.lblText.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'SplashScreen
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
            Me.ClientSize = New System.Drawing.Size(450, 300)
            Me.Controls.Add(Me.lblText)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.Name = "SplashScreen"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents lblText As System.Windows.Forms.Label
    End Class

End Namespace
