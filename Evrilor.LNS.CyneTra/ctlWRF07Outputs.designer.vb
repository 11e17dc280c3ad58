<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07Outputs
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tlp = New System.Windows.Forms.TableLayoutPanel
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel
        Me.cboUCPTgeneralCP21 = New System.Windows.Forms.ComboBox
        Me.cboUCPTgeneralCP20 = New System.Windows.Forms.ComboBox
        Me.lblUCPTgeneralCP21 = New System.Windows.Forms.Label
        Me.lblUCPTgeneralCP20 = New System.Windows.Forms.Label
        Me.pnlKeySettings = New System.Windows.Forms.Panel
        Me.lblDigitalOutputSettings = New System.Windows.Forms.Label
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.pnlDigitalInputSettings = New System.Windows.Forms.Panel
        Me.lblAnalogOutputSettings = New System.Windows.Forms.Label
        Me.pnlDigitalInputSettingsControls = New System.Windows.Forms.Panel
        Me.lblHint = New System.Windows.Forms.Label
        Me.cboUCPTgeneralCP22 = New System.Windows.Forms.ComboBox
        Me.lblUCPTgeneralCP22 = New System.Windows.Forms.Label
        Me.tlp.SuspendLayout()
        Me.pnlKeySettingsControls.SuspendLayout()
        Me.pnlKeySettings.SuspendLayout()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDigitalInputSettings.SuspendLayout()
        Me.pnlDigitalInputSettingsControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlKeySettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlKeySettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlDigitalInputSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlDigitalInputSettingsControls, 0, 4)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 5
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.tlp.Size = New System.Drawing.Size(751, 762)
        Me.tlp.TabIndex = 2
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTgeneralCP21)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTgeneralCP20)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTgeneralCP21)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTgeneralCP20)
        Me.pnlKeySettingsControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(741, 87)
        Me.pnlKeySettingsControls.TabIndex = 2
        '
        'cboUCPTgeneralCP21
        '
        Me.cboUCPTgeneralCP21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP21.FormattingEnabled = True
        Me.cboUCPTgeneralCP21.Location = New System.Drawing.Point(244, 42)
        Me.cboUCPTgeneralCP21.Name = "cboUCPTgeneralCP21"
        Me.cboUCPTgeneralCP21.Size = New System.Drawing.Size(200, 21)
        Me.cboUCPTgeneralCP21.TabIndex = 5
        '
        'cboUCPTgeneralCP20
        '
        Me.cboUCPTgeneralCP20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP20.FormattingEnabled = True
        Me.cboUCPTgeneralCP20.Location = New System.Drawing.Point(244, 15)
        Me.cboUCPTgeneralCP20.Name = "cboUCPTgeneralCP20"
        Me.cboUCPTgeneralCP20.Size = New System.Drawing.Size(200, 21)
        Me.cboUCPTgeneralCP20.TabIndex = 2
        '
        'lblUCPTgeneralCP21
        '
        Me.lblUCPTgeneralCP21.AutoSize = True
        Me.lblUCPTgeneralCP21.Location = New System.Drawing.Point(8, 45)
        Me.lblUCPTgeneralCP21.Name = "lblUCPTgeneralCP21"
        Me.lblUCPTgeneralCP21.Size = New System.Drawing.Size(108, 13)
        Me.lblUCPTgeneralCP21.TabIndex = 3
        Me.lblUCPTgeneralCP21.Text = "+Digitaler Ausgang 2:"
        '
        'lblUCPTgeneralCP20
        '
        Me.lblUCPTgeneralCP20.AutoSize = True
        Me.lblUCPTgeneralCP20.Location = New System.Drawing.Point(8, 18)
        Me.lblUCPTgeneralCP20.Name = "lblUCPTgeneralCP20"
        Me.lblUCPTgeneralCP20.Size = New System.Drawing.Size(108, 13)
        Me.lblUCPTgeneralCP20.TabIndex = 0
        Me.lblUCPTgeneralCP20.Text = "+Digitaler Ausgang 1:"
        '
        'pnlKeySettings
        '
        Me.pnlKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlKeySettings.Controls.Add(Me.lblDigitalOutputSettings)
        Me.pnlKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlKeySettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlKeySettings.Name = "pnlKeySettings"
        Me.pnlKeySettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlKeySettings.Size = New System.Drawing.Size(745, 22)
        Me.pnlKeySettings.TabIndex = 8
        '
        'lblDigitalOutputSettings
        '
        Me.lblDigitalOutputSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblDigitalOutputSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDigitalOutputSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigitalOutputSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblDigitalOutputSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblDigitalOutputSettings.Name = "lblDigitalOutputSettings"
        Me.lblDigitalOutputSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblDigitalOutputSettings.Size = New System.Drawing.Size(745, 21)
        Me.lblDigitalOutputSettings.TabIndex = 0
        Me.lblDigitalOutputSettings.Text = "++Digitale Ausgänge (falls vorhanden)"
        '
        'pnlHeadline
        '
        Me.pnlHeadline.Controls.Add(Me.lblHeadline)
        Me.pnlHeadline.Controls.Add(Me.picHeadline)
        Me.pnlHeadline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHeadline.Location = New System.Drawing.Point(7, 0)
        Me.pnlHeadline.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlHeadline.Name = "pnlHeadline"
        Me.pnlHeadline.Size = New System.Drawing.Size(741, 47)
        Me.pnlHeadline.TabIndex = 5
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(365, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Einstellungen Digitale/Analoge Ausgänge und Taster:"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.SensorObject
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'pnlDigitalInputSettings
        '
        Me.pnlDigitalInputSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlDigitalInputSettings.Controls.Add(Me.lblAnalogOutputSettings)
        Me.pnlDigitalInputSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDigitalInputSettings.Location = New System.Drawing.Point(3, 169)
        Me.pnlDigitalInputSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlDigitalInputSettings.Name = "pnlDigitalInputSettings"
        Me.pnlDigitalInputSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlDigitalInputSettings.Size = New System.Drawing.Size(745, 22)
        Me.pnlDigitalInputSettings.TabIndex = 9
        '
        'lblAnalogOutputSettings
        '
        Me.lblAnalogOutputSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblAnalogOutputSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAnalogOutputSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogOutputSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblAnalogOutputSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblAnalogOutputSettings.Name = "lblAnalogOutputSettings"
        Me.lblAnalogOutputSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblAnalogOutputSettings.Size = New System.Drawing.Size(745, 21)
        Me.lblAnalogOutputSettings.TabIndex = 1
        Me.lblAnalogOutputSettings.Text = "++Analoge Ausgänge (falls vorhanden)"
        '
        'pnlDigitalInputSettingsControls
        '
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblHint)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.cboUCPTgeneralCP22)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblUCPTgeneralCP22)
        Me.pnlDigitalInputSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDigitalInputSettingsControls.Location = New System.Drawing.Point(3, 195)
        Me.pnlDigitalInputSettingsControls.Name = "pnlDigitalInputSettingsControls"
        Me.pnlDigitalInputSettingsControls.Size = New System.Drawing.Size(745, 564)
        Me.pnlDigitalInputSettingsControls.TabIndex = 10
        '
        'lblHint
        '
        Me.lblHint.AutoSize = True
        Me.lblHint.Font = New System.Drawing.Font("VistaTech", 8.249999!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHint.Location = New System.Drawing.Point(245, 45)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(280, 13)
        Me.lblHint.TabIndex = 5
        Me.lblHint.Text = "+Bei Auswahl 'Belimo' SCPTnumValve = 1 setzen!"
        '
        'cboUCPTgeneralCP22
        '
        Me.cboUCPTgeneralCP22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP22.FormattingEnabled = True
        Me.cboUCPTgeneralCP22.Location = New System.Drawing.Point(248, 12)
        Me.cboUCPTgeneralCP22.Name = "cboUCPTgeneralCP22"
        Me.cboUCPTgeneralCP22.Size = New System.Drawing.Size(200, 21)
        Me.cboUCPTgeneralCP22.TabIndex = 4
        '
        'lblUCPTgeneralCP22
        '
        Me.lblUCPTgeneralCP22.AutoSize = True
        Me.lblUCPTgeneralCP22.Location = New System.Drawing.Point(12, 15)
        Me.lblUCPTgeneralCP22.Name = "lblUCPTgeneralCP22"
        Me.lblUCPTgeneralCP22.Size = New System.Drawing.Size(149, 13)
        Me.lblUCPTgeneralCP22.TabIndex = 3
        Me.lblUCPTgeneralCP22.Text = "+Funktion analoge Ausgänge:"
        '
        'ctlWRF07Outputs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlp)
        Me.Name = "ctlWRF07Outputs"
        Me.Size = New System.Drawing.Size(751, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlKeySettingsControls.ResumeLayout(False)
        Me.pnlKeySettingsControls.PerformLayout()
        Me.pnlKeySettings.ResumeLayout(False)
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDigitalInputSettings.ResumeLayout(False)
        Me.pnlDigitalInputSettingsControls.ResumeLayout(False)
        Me.pnlDigitalInputSettingsControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents cboUCPTgeneralCP21 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTgeneralCP20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP21 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTgeneralCP20 As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblDigitalOutputSettings As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDigitalInputSettings As System.Windows.Forms.Panel
    Friend WithEvents lblAnalogOutputSettings As System.Windows.Forms.Label
    Friend WithEvents pnlDigitalInputSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents cboUCPTgeneralCP22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP22 As System.Windows.Forms.Label
    Friend WithEvents lblHint As System.Windows.Forms.Label

End Class
