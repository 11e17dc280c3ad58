<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosBrarenexKey
    Inherits System.Windows.Forms.UserControl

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
        Me.tlp = New System.Windows.Forms.TableLayoutPanel
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel
        Me.cboUCPTdiConfigByte2FunctionGroup = New System.Windows.Forms.ComboBox
        Me.btShowButtonInfo = New System.Windows.Forms.Button
        Me.cboUCPTdiConfigByte5FunctionGroup = New System.Windows.Forms.ComboBox
        Me.cboUCPTdiConfigByte4FunctionGroup = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfigByte5 = New System.Windows.Forms.Label
        Me.lblUCPTdiConfigByte4 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfigByte3FunctionGroup = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfigByte3 = New System.Windows.Forms.Label
        Me.lblUCPTdiConfigByte2 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfigByte1FunctionGroup = New System.Windows.Forms.ComboBox
        Me.cboUCPTdiConfigByte0FunctionGroup = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfigByte1 = New System.Windows.Forms.Label
        Me.lblUCPTdiConfigByte0 = New System.Windows.Forms.Label
        Me.pnlKeySettings = New System.Windows.Forms.Panel
        Me.lblKeySettings = New System.Windows.Forms.Label
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.tlp.SuspendLayout()
        Me.pnlKeySettingsControls.SuspendLayout()
        Me.pnlKeySettings.SuspendLayout()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 4
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 303)
        Me.tlp.TabIndex = 1
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.btShowButtonInfo)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte5)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte4)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte3)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte2)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte1)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte0)
        Me.pnlKeySettingsControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(551, 204)
        Me.pnlKeySettingsControls.TabIndex = 2
        '
        'cboUCPTdiConfigByte2FunctionGroup
        '
        Me.cboUCPTdiConfigByte2FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2FunctionGroup.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTdiConfigByte2FunctionGroup.Name = "cboUCPTdiConfigByte2FunctionGroup"
        Me.cboUCPTdiConfigByte2FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte2FunctionGroup.TabIndex = 5
        '
        'btShowButtonInfo
        '
        Me.btShowButtonInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btShowButtonInfo.Location = New System.Drawing.Point(208, 176)
        Me.btShowButtonInfo.Name = "btShowButtonInfo"
        Me.btShowButtonInfo.Size = New System.Drawing.Size(317, 21)
        Me.btShowButtonInfo.TabIndex = 12
        Me.btShowButtonInfo.Text = "+ INFO: Zeige Tastenzuordnung"
        Me.btShowButtonInfo.UseVisualStyleBackColor = True
        '
        'cboUCPTdiConfigByte5FunctionGroup
        '
        Me.cboUCPTdiConfigByte5FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5FunctionGroup.Location = New System.Drawing.Point(208, 128)
        Me.cboUCPTdiConfigByte5FunctionGroup.Name = "cboUCPTdiConfigByte5FunctionGroup"
        Me.cboUCPTdiConfigByte5FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte5FunctionGroup.TabIndex = 11
        '
        'cboUCPTdiConfigByte4FunctionGroup
        '
        Me.cboUCPTdiConfigByte4FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4FunctionGroup.Location = New System.Drawing.Point(208, 104)
        Me.cboUCPTdiConfigByte4FunctionGroup.Name = "cboUCPTdiConfigByte4FunctionGroup"
        Me.cboUCPTdiConfigByte4FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte4FunctionGroup.TabIndex = 9
        '
        'lblUCPTdiConfigByte5
        '
        Me.lblUCPTdiConfigByte5.AutoSize = True
        Me.lblUCPTdiConfigByte5.Location = New System.Drawing.Point(8, 130)
        Me.lblUCPTdiConfigByte5.Name = "lblUCPTdiConfigByte5"
        Me.lblUCPTdiConfigByte5.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte5.TabIndex = 10
        Me.lblUCPTdiConfigByte5.Text = "+Taste 7:"
        '
        'lblUCPTdiConfigByte4
        '
        Me.lblUCPTdiConfigByte4.AutoSize = True
        Me.lblUCPTdiConfigByte4.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTdiConfigByte4.Name = "lblUCPTdiConfigByte4"
        Me.lblUCPTdiConfigByte4.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte4.TabIndex = 8
        Me.lblUCPTdiConfigByte4.Text = "+Taste 6:"
        '
        'cboUCPTdiConfigByte3FunctionGroup
        '
        Me.cboUCPTdiConfigByte3FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3FunctionGroup.Location = New System.Drawing.Point(208, 80)
        Me.cboUCPTdiConfigByte3FunctionGroup.Name = "cboUCPTdiConfigByte3FunctionGroup"
        Me.cboUCPTdiConfigByte3FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte3FunctionGroup.TabIndex = 7
        '
        'lblUCPTdiConfigByte3
        '
        Me.lblUCPTdiConfigByte3.AutoSize = True
        Me.lblUCPTdiConfigByte3.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTdiConfigByte3.Name = "lblUCPTdiConfigByte3"
        Me.lblUCPTdiConfigByte3.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte3.TabIndex = 6
        Me.lblUCPTdiConfigByte3.Text = "+Taste 5:"
        '
        'lblUCPTdiConfigByte2
        '
        Me.lblUCPTdiConfigByte2.AutoSize = True
        Me.lblUCPTdiConfigByte2.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTdiConfigByte2.Name = "lblUCPTdiConfigByte2"
        Me.lblUCPTdiConfigByte2.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte2.TabIndex = 4
        Me.lblUCPTdiConfigByte2.Text = "+Taste 4:"
        '
        'cboUCPTdiConfigByte1FunctionGroup
        '
        Me.cboUCPTdiConfigByte1FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1FunctionGroup.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTdiConfigByte1FunctionGroup.Name = "cboUCPTdiConfigByte1FunctionGroup"
        Me.cboUCPTdiConfigByte1FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte1FunctionGroup.TabIndex = 3
        '
        'cboUCPTdiConfigByte0FunctionGroup
        '
        Me.cboUCPTdiConfigByte0FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0FunctionGroup.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdiConfigByte0FunctionGroup.Name = "cboUCPTdiConfigByte0FunctionGroup"
        Me.cboUCPTdiConfigByte0FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte0FunctionGroup.TabIndex = 1
        '
        'lblUCPTdiConfigByte1
        '
        Me.lblUCPTdiConfigByte1.AutoSize = True
        Me.lblUCPTdiConfigByte1.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTdiConfigByte1.Name = "lblUCPTdiConfigByte1"
        Me.lblUCPTdiConfigByte1.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte1.TabIndex = 2
        Me.lblUCPTdiConfigByte1.Text = "+Taste 1:"
        '
        'lblUCPTdiConfigByte0
        '
        Me.lblUCPTdiConfigByte0.AutoSize = True
        Me.lblUCPTdiConfigByte0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdiConfigByte0.Name = "lblUCPTdiConfigByte0"
        Me.lblUCPTdiConfigByte0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte0.TabIndex = 0
        Me.lblUCPTdiConfigByte0.Text = "+Taste 0:"
        '
        'pnlKeySettings
        '
        Me.pnlKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlKeySettings.Controls.Add(Me.lblKeySettings)
        Me.pnlKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlKeySettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlKeySettings.Name = "pnlKeySettings"
        Me.pnlKeySettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlKeySettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlKeySettings.TabIndex = 8
        '
        'lblKeySettings
        '
        Me.lblKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKeySettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeySettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblKeySettings.Location = New System.Drawing.Point(0, 0)
        Me.lblKeySettings.Name = "lblKeySettings"
        Me.lblKeySettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblKeySettings.Size = New System.Drawing.Size(555, 21)
        Me.lblKeySettings.TabIndex = 0
        Me.lblKeySettings.Text = "++Tastenfunktionen"
        '
        'pnlHeadline
        '
        Me.pnlHeadline.Controls.Add(Me.lblHeadline)
        Me.pnlHeadline.Controls.Add(Me.picHeadline)
        Me.pnlHeadline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHeadline.Location = New System.Drawing.Point(7, 0)
        Me.pnlHeadline.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlHeadline.Name = "pnlHeadline"
        Me.pnlHeadline.Size = New System.Drawing.Size(551, 47)
        Me.pnlHeadline.TabIndex = 5
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(143, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Tasten-Hauptmenü"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.NodeObject_Keys
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'ctlThanosBrarenexKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(184, 283)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosBrarenexKey"
        Me.Size = New System.Drawing.Size(561, 303)
        Me.tlp.ResumeLayout(False)
        Me.pnlKeySettingsControls.ResumeLayout(False)
        Me.pnlKeySettingsControls.PerformLayout()
        Me.pnlKeySettings.ResumeLayout(False)
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblKeySettings As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTdiConfigByte1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte0FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte3FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte5FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte5 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte4 As System.Windows.Forms.Label
    Friend WithEvents btShowButtonInfo As System.Windows.Forms.Button
    Friend WithEvents cboUCPTdiConfigByte2FunctionGroup As System.Windows.Forms.ComboBox

End Class
