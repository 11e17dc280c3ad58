Partial Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel()
        Me.btShowButtonInfo = New System.Windows.Forms.Button()
        Me.cboUCPTdiConfigByte13Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte13Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte12Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte12Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte11Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte11Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte10Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte10Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte9Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte9Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte8Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte8Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte7Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte7Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte6Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte6Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte5Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte5Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte4Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte4Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte3Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte3Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte1Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte1Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte13Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte13FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte13 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte12Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte12FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte12 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte11Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte10Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte9Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte8Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte11FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte10FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte11 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte10 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte9FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte8FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte9 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte8 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte7Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte6Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte5Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte4Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte7FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte6FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte7 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte6 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte5FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte4FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte5 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte4 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte3Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte1Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte3FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte3 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte2 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte1FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte1 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte0 = New System.Windows.Forms.Label()
        Me.pnlKeySettings = New System.Windows.Forms.Panel()
        Me.lblKeySettings = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.cboUCPTdiConfigByte2Switch = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte2Index = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte2Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte2FunctionGroup = New System.Windows.Forms.ComboBox()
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
        Me.tlp.RowCount = 3
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 211.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(751, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.btShowButtonInfo)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte13Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte13Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte12Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte12Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte11Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte11Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte10Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte10Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte9Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte9Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte8Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte8Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte7Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte7Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte6Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte6Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0Switch)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0Index)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte13Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte13FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte13)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte12Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte12FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte12)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte11Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte10Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte9Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte8Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte11FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte10FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte11)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte10)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte9FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte8FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte9)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte8)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte7Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte6Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte7FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte6FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte7)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte6)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte5)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte4)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0Function)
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
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(741, 680)
        Me.pnlKeySettingsControls.TabIndex = 2
        '
        'btShowButtonInfo
        '
        Me.btShowButtonInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btShowButtonInfo.Location = New System.Drawing.Point(172, 453)
        Me.btShowButtonInfo.Name = "btShowButtonInfo"
        Me.btShowButtonInfo.Size = New System.Drawing.Size(369, 45)
        Me.btShowButtonInfo.TabIndex = 70
        Me.btShowButtonInfo.Text = "+ INFO: Zeige Tastenzuordnung"
        Me.btShowButtonInfo.UseVisualStyleBackColor = True
        '
        'cboUCPTdiConfigByte13Switch
        '
        Me.cboUCPTdiConfigByte13Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte13Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte13Switch.Location = New System.Drawing.Point(589, 359)
        Me.cboUCPTdiConfigByte13Switch.Name = "cboUCPTdiConfigByte13Switch"
        Me.cboUCPTdiConfigByte13Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte13Switch.TabIndex = 69
        '
        'cboUCPTdiConfigByte13Index
        '
        Me.cboUCPTdiConfigByte13Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte13Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte13Index.Location = New System.Drawing.Point(504, 358)
        Me.cboUCPTdiConfigByte13Index.Name = "cboUCPTdiConfigByte13Index"
        Me.cboUCPTdiConfigByte13Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte13Index.TabIndex = 68
        '
        'cboUCPTdiConfigByte12Switch
        '
        Me.cboUCPTdiConfigByte12Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte12Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte12Switch.Location = New System.Drawing.Point(589, 332)
        Me.cboUCPTdiConfigByte12Switch.Name = "cboUCPTdiConfigByte12Switch"
        Me.cboUCPTdiConfigByte12Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte12Switch.TabIndex = 67
        '
        'cboUCPTdiConfigByte12Index
        '
        Me.cboUCPTdiConfigByte12Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte12Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte12Index.Location = New System.Drawing.Point(504, 331)
        Me.cboUCPTdiConfigByte12Index.Name = "cboUCPTdiConfigByte12Index"
        Me.cboUCPTdiConfigByte12Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte12Index.TabIndex = 66
        '
        'cboUCPTdiConfigByte11Switch
        '
        Me.cboUCPTdiConfigByte11Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte11Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte11Switch.Location = New System.Drawing.Point(589, 305)
        Me.cboUCPTdiConfigByte11Switch.Name = "cboUCPTdiConfigByte11Switch"
        Me.cboUCPTdiConfigByte11Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte11Switch.TabIndex = 65
        '
        'cboUCPTdiConfigByte11Index
        '
        Me.cboUCPTdiConfigByte11Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte11Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte11Index.Location = New System.Drawing.Point(504, 304)
        Me.cboUCPTdiConfigByte11Index.Name = "cboUCPTdiConfigByte11Index"
        Me.cboUCPTdiConfigByte11Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte11Index.TabIndex = 64
        '
        'cboUCPTdiConfigByte10Switch
        '
        Me.cboUCPTdiConfigByte10Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte10Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte10Switch.Location = New System.Drawing.Point(589, 278)
        Me.cboUCPTdiConfigByte10Switch.Name = "cboUCPTdiConfigByte10Switch"
        Me.cboUCPTdiConfigByte10Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte10Switch.TabIndex = 63
        '
        'cboUCPTdiConfigByte10Index
        '
        Me.cboUCPTdiConfigByte10Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte10Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte10Index.Location = New System.Drawing.Point(504, 277)
        Me.cboUCPTdiConfigByte10Index.Name = "cboUCPTdiConfigByte10Index"
        Me.cboUCPTdiConfigByte10Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte10Index.TabIndex = 62
        '
        'cboUCPTdiConfigByte9Switch
        '
        Me.cboUCPTdiConfigByte9Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte9Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte9Switch.Location = New System.Drawing.Point(589, 251)
        Me.cboUCPTdiConfigByte9Switch.Name = "cboUCPTdiConfigByte9Switch"
        Me.cboUCPTdiConfigByte9Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte9Switch.TabIndex = 61
        '
        'cboUCPTdiConfigByte9Index
        '
        Me.cboUCPTdiConfigByte9Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte9Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte9Index.Location = New System.Drawing.Point(504, 250)
        Me.cboUCPTdiConfigByte9Index.Name = "cboUCPTdiConfigByte9Index"
        Me.cboUCPTdiConfigByte9Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte9Index.TabIndex = 60
        '
        'cboUCPTdiConfigByte8Switch
        '
        Me.cboUCPTdiConfigByte8Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte8Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte8Switch.Location = New System.Drawing.Point(589, 222)
        Me.cboUCPTdiConfigByte8Switch.Name = "cboUCPTdiConfigByte8Switch"
        Me.cboUCPTdiConfigByte8Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte8Switch.TabIndex = 59
        '
        'cboUCPTdiConfigByte8Index
        '
        Me.cboUCPTdiConfigByte8Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte8Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte8Index.Location = New System.Drawing.Point(504, 222)
        Me.cboUCPTdiConfigByte8Index.Name = "cboUCPTdiConfigByte8Index"
        Me.cboUCPTdiConfigByte8Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte8Index.TabIndex = 58
        '
        'cboUCPTdiConfigByte7Switch
        '
        Me.cboUCPTdiConfigByte7Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte7Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte7Switch.Location = New System.Drawing.Point(589, 195)
        Me.cboUCPTdiConfigByte7Switch.Name = "cboUCPTdiConfigByte7Switch"
        Me.cboUCPTdiConfigByte7Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte7Switch.TabIndex = 57
        '
        'cboUCPTdiConfigByte7Index
        '
        Me.cboUCPTdiConfigByte7Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte7Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte7Index.Location = New System.Drawing.Point(504, 195)
        Me.cboUCPTdiConfigByte7Index.Name = "cboUCPTdiConfigByte7Index"
        Me.cboUCPTdiConfigByte7Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte7Index.TabIndex = 56
        '
        'cboUCPTdiConfigByte6Switch
        '
        Me.cboUCPTdiConfigByte6Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte6Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte6Switch.Location = New System.Drawing.Point(589, 168)
        Me.cboUCPTdiConfigByte6Switch.Name = "cboUCPTdiConfigByte6Switch"
        Me.cboUCPTdiConfigByte6Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte6Switch.TabIndex = 55
        '
        'cboUCPTdiConfigByte6Index
        '
        Me.cboUCPTdiConfigByte6Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte6Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte6Index.Location = New System.Drawing.Point(504, 168)
        Me.cboUCPTdiConfigByte6Index.Name = "cboUCPTdiConfigByte6Index"
        Me.cboUCPTdiConfigByte6Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte6Index.TabIndex = 54
        '
        'cboUCPTdiConfigByte5Switch
        '
        Me.cboUCPTdiConfigByte5Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5Switch.Location = New System.Drawing.Point(589, 141)
        Me.cboUCPTdiConfigByte5Switch.Name = "cboUCPTdiConfigByte5Switch"
        Me.cboUCPTdiConfigByte5Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte5Switch.TabIndex = 53
        '
        'cboUCPTdiConfigByte5Index
        '
        Me.cboUCPTdiConfigByte5Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5Index.Location = New System.Drawing.Point(504, 141)
        Me.cboUCPTdiConfigByte5Index.Name = "cboUCPTdiConfigByte5Index"
        Me.cboUCPTdiConfigByte5Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte5Index.TabIndex = 52
        '
        'cboUCPTdiConfigByte4Switch
        '
        Me.cboUCPTdiConfigByte4Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4Switch.Location = New System.Drawing.Point(589, 114)
        Me.cboUCPTdiConfigByte4Switch.Name = "cboUCPTdiConfigByte4Switch"
        Me.cboUCPTdiConfigByte4Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte4Switch.TabIndex = 51
        '
        'cboUCPTdiConfigByte4Index
        '
        Me.cboUCPTdiConfigByte4Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4Index.Location = New System.Drawing.Point(504, 114)
        Me.cboUCPTdiConfigByte4Index.Name = "cboUCPTdiConfigByte4Index"
        Me.cboUCPTdiConfigByte4Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte4Index.TabIndex = 50
        '
        'cboUCPTdiConfigByte3Switch
        '
        Me.cboUCPTdiConfigByte3Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3Switch.Location = New System.Drawing.Point(589, 88)
        Me.cboUCPTdiConfigByte3Switch.Name = "cboUCPTdiConfigByte3Switch"
        Me.cboUCPTdiConfigByte3Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte3Switch.TabIndex = 49
        '
        'cboUCPTdiConfigByte3Index
        '
        Me.cboUCPTdiConfigByte3Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3Index.Location = New System.Drawing.Point(504, 88)
        Me.cboUCPTdiConfigByte3Index.Name = "cboUCPTdiConfigByte3Index"
        Me.cboUCPTdiConfigByte3Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte3Index.TabIndex = 48
        '
        'cboUCPTdiConfigByte1Switch
        '
        Me.cboUCPTdiConfigByte1Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1Switch.Location = New System.Drawing.Point(589, 34)
        Me.cboUCPTdiConfigByte1Switch.Name = "cboUCPTdiConfigByte1Switch"
        Me.cboUCPTdiConfigByte1Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte1Switch.TabIndex = 45
        '
        'cboUCPTdiConfigByte1Index
        '
        Me.cboUCPTdiConfigByte1Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1Index.Location = New System.Drawing.Point(504, 34)
        Me.cboUCPTdiConfigByte1Index.Name = "cboUCPTdiConfigByte1Index"
        Me.cboUCPTdiConfigByte1Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte1Index.TabIndex = 44
        '
        'cboUCPTdiConfigByte0Switch
        '
        Me.cboUCPTdiConfigByte0Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0Switch.Location = New System.Drawing.Point(589, 7)
        Me.cboUCPTdiConfigByte0Switch.Name = "cboUCPTdiConfigByte0Switch"
        Me.cboUCPTdiConfigByte0Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte0Switch.TabIndex = 43
        '
        'cboUCPTdiConfigByte0Index
        '
        Me.cboUCPTdiConfigByte0Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0Index.Location = New System.Drawing.Point(504, 7)
        Me.cboUCPTdiConfigByte0Index.Name = "cboUCPTdiConfigByte0Index"
        Me.cboUCPTdiConfigByte0Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte0Index.TabIndex = 42
        '
        'cboUCPTdiConfigByte13Function
        '
        Me.cboUCPTdiConfigByte13Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte13Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte13Function.Location = New System.Drawing.Point(314, 358)
        Me.cboUCPTdiConfigByte13Function.Name = "cboUCPTdiConfigByte13Function"
        Me.cboUCPTdiConfigByte13Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte13Function.TabIndex = 41
        '
        'cboUCPTdiConfigByte13FunctionGroup
        '
        Me.cboUCPTdiConfigByte13FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte13FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte13FunctionGroup.Location = New System.Drawing.Point(139, 358)
        Me.cboUCPTdiConfigByte13FunctionGroup.Name = "cboUCPTdiConfigByte13FunctionGroup"
        Me.cboUCPTdiConfigByte13FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte13FunctionGroup.TabIndex = 40
        '
        'lblUCPTdiConfigByte13
        '
        Me.lblUCPTdiConfigByte13.AutoSize = True
        Me.lblUCPTdiConfigByte13.Location = New System.Drawing.Point(8, 361)
        Me.lblUCPTdiConfigByte13.Name = "lblUCPTdiConfigByte13"
        Me.lblUCPTdiConfigByte13.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte13.TabIndex = 39
        Me.lblUCPTdiConfigByte13.Text = "+Taste 15:"
        '
        'cboUCPTdiConfigByte12Function
        '
        Me.cboUCPTdiConfigByte12Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte12Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte12Function.Location = New System.Drawing.Point(314, 331)
        Me.cboUCPTdiConfigByte12Function.Name = "cboUCPTdiConfigByte12Function"
        Me.cboUCPTdiConfigByte12Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte12Function.TabIndex = 38
        '
        'cboUCPTdiConfigByte12FunctionGroup
        '
        Me.cboUCPTdiConfigByte12FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte12FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte12FunctionGroup.Location = New System.Drawing.Point(139, 331)
        Me.cboUCPTdiConfigByte12FunctionGroup.Name = "cboUCPTdiConfigByte12FunctionGroup"
        Me.cboUCPTdiConfigByte12FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte12FunctionGroup.TabIndex = 37
        '
        'lblUCPTdiConfigByte12
        '
        Me.lblUCPTdiConfigByte12.AutoSize = True
        Me.lblUCPTdiConfigByte12.Location = New System.Drawing.Point(8, 334)
        Me.lblUCPTdiConfigByte12.Name = "lblUCPTdiConfigByte12"
        Me.lblUCPTdiConfigByte12.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte12.TabIndex = 36
        Me.lblUCPTdiConfigByte12.Text = "+Taste 14:"
        '
        'cboUCPTdiConfigByte11Function
        '
        Me.cboUCPTdiConfigByte11Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte11Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte11Function.Location = New System.Drawing.Point(314, 304)
        Me.cboUCPTdiConfigByte11Function.Name = "cboUCPTdiConfigByte11Function"
        Me.cboUCPTdiConfigByte11Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte11Function.TabIndex = 35
        '
        'cboUCPTdiConfigByte10Function
        '
        Me.cboUCPTdiConfigByte10Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte10Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte10Function.Location = New System.Drawing.Point(314, 277)
        Me.cboUCPTdiConfigByte10Function.Name = "cboUCPTdiConfigByte10Function"
        Me.cboUCPTdiConfigByte10Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte10Function.TabIndex = 32
        '
        'cboUCPTdiConfigByte9Function
        '
        Me.cboUCPTdiConfigByte9Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte9Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte9Function.Location = New System.Drawing.Point(314, 250)
        Me.cboUCPTdiConfigByte9Function.Name = "cboUCPTdiConfigByte9Function"
        Me.cboUCPTdiConfigByte9Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte9Function.TabIndex = 29
        '
        'cboUCPTdiConfigByte8Function
        '
        Me.cboUCPTdiConfigByte8Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte8Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte8Function.Location = New System.Drawing.Point(314, 222)
        Me.cboUCPTdiConfigByte8Function.Name = "cboUCPTdiConfigByte8Function"
        Me.cboUCPTdiConfigByte8Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte8Function.TabIndex = 26
        '
        'cboUCPTdiConfigByte11FunctionGroup
        '
        Me.cboUCPTdiConfigByte11FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte11FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte11FunctionGroup.Location = New System.Drawing.Point(139, 304)
        Me.cboUCPTdiConfigByte11FunctionGroup.Name = "cboUCPTdiConfigByte11FunctionGroup"
        Me.cboUCPTdiConfigByte11FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte11FunctionGroup.TabIndex = 34
        '
        'cboUCPTdiConfigByte10FunctionGroup
        '
        Me.cboUCPTdiConfigByte10FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte10FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte10FunctionGroup.Location = New System.Drawing.Point(139, 277)
        Me.cboUCPTdiConfigByte10FunctionGroup.Name = "cboUCPTdiConfigByte10FunctionGroup"
        Me.cboUCPTdiConfigByte10FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte10FunctionGroup.TabIndex = 31
        '
        'lblUCPTdiConfigByte11
        '
        Me.lblUCPTdiConfigByte11.AutoSize = True
        Me.lblUCPTdiConfigByte11.Location = New System.Drawing.Point(8, 307)
        Me.lblUCPTdiConfigByte11.Name = "lblUCPTdiConfigByte11"
        Me.lblUCPTdiConfigByte11.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte11.TabIndex = 33
        Me.lblUCPTdiConfigByte11.Text = "+Taste 13:"
        '
        'lblUCPTdiConfigByte10
        '
        Me.lblUCPTdiConfigByte10.AutoSize = True
        Me.lblUCPTdiConfigByte10.Location = New System.Drawing.Point(8, 280)
        Me.lblUCPTdiConfigByte10.Name = "lblUCPTdiConfigByte10"
        Me.lblUCPTdiConfigByte10.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte10.TabIndex = 30
        Me.lblUCPTdiConfigByte10.Text = "+Taste 12:"
        '
        'cboUCPTdiConfigByte9FunctionGroup
        '
        Me.cboUCPTdiConfigByte9FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte9FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte9FunctionGroup.Location = New System.Drawing.Point(139, 250)
        Me.cboUCPTdiConfigByte9FunctionGroup.Name = "cboUCPTdiConfigByte9FunctionGroup"
        Me.cboUCPTdiConfigByte9FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte9FunctionGroup.TabIndex = 28
        '
        'cboUCPTdiConfigByte8FunctionGroup
        '
        Me.cboUCPTdiConfigByte8FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte8FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte8FunctionGroup.Location = New System.Drawing.Point(139, 222)
        Me.cboUCPTdiConfigByte8FunctionGroup.Name = "cboUCPTdiConfigByte8FunctionGroup"
        Me.cboUCPTdiConfigByte8FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte8FunctionGroup.TabIndex = 25
        '
        'lblUCPTdiConfigByte9
        '
        Me.lblUCPTdiConfigByte9.AutoSize = True
        Me.lblUCPTdiConfigByte9.Location = New System.Drawing.Point(8, 253)
        Me.lblUCPTdiConfigByte9.Name = "lblUCPTdiConfigByte9"
        Me.lblUCPTdiConfigByte9.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte9.TabIndex = 27
        Me.lblUCPTdiConfigByte9.Text = "+Taste 11:"
        '
        'lblUCPTdiConfigByte8
        '
        Me.lblUCPTdiConfigByte8.AutoSize = True
        Me.lblUCPTdiConfigByte8.Location = New System.Drawing.Point(8, 225)
        Me.lblUCPTdiConfigByte8.Name = "lblUCPTdiConfigByte8"
        Me.lblUCPTdiConfigByte8.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfigByte8.TabIndex = 24
        Me.lblUCPTdiConfigByte8.Text = "+Taste 10:"
        '
        'cboUCPTdiConfigByte7Function
        '
        Me.cboUCPTdiConfigByte7Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte7Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte7Function.Location = New System.Drawing.Point(314, 195)
        Me.cboUCPTdiConfigByte7Function.Name = "cboUCPTdiConfigByte7Function"
        Me.cboUCPTdiConfigByte7Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte7Function.TabIndex = 23
        '
        'cboUCPTdiConfigByte6Function
        '
        Me.cboUCPTdiConfigByte6Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte6Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte6Function.Location = New System.Drawing.Point(314, 169)
        Me.cboUCPTdiConfigByte6Function.Name = "cboUCPTdiConfigByte6Function"
        Me.cboUCPTdiConfigByte6Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte6Function.TabIndex = 20
        '
        'cboUCPTdiConfigByte5Function
        '
        Me.cboUCPTdiConfigByte5Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5Function.Location = New System.Drawing.Point(314, 141)
        Me.cboUCPTdiConfigByte5Function.Name = "cboUCPTdiConfigByte5Function"
        Me.cboUCPTdiConfigByte5Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte5Function.TabIndex = 17
        '
        'cboUCPTdiConfigByte4Function
        '
        Me.cboUCPTdiConfigByte4Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4Function.Location = New System.Drawing.Point(314, 114)
        Me.cboUCPTdiConfigByte4Function.Name = "cboUCPTdiConfigByte4Function"
        Me.cboUCPTdiConfigByte4Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte4Function.TabIndex = 14
        '
        'cboUCPTdiConfigByte7FunctionGroup
        '
        Me.cboUCPTdiConfigByte7FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte7FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte7FunctionGroup.Location = New System.Drawing.Point(139, 195)
        Me.cboUCPTdiConfigByte7FunctionGroup.Name = "cboUCPTdiConfigByte7FunctionGroup"
        Me.cboUCPTdiConfigByte7FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte7FunctionGroup.TabIndex = 22
        '
        'cboUCPTdiConfigByte6FunctionGroup
        '
        Me.cboUCPTdiConfigByte6FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte6FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte6FunctionGroup.Location = New System.Drawing.Point(139, 168)
        Me.cboUCPTdiConfigByte6FunctionGroup.Name = "cboUCPTdiConfigByte6FunctionGroup"
        Me.cboUCPTdiConfigByte6FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte6FunctionGroup.TabIndex = 19
        '
        'lblUCPTdiConfigByte7
        '
        Me.lblUCPTdiConfigByte7.AutoSize = True
        Me.lblUCPTdiConfigByte7.Location = New System.Drawing.Point(8, 198)
        Me.lblUCPTdiConfigByte7.Name = "lblUCPTdiConfigByte7"
        Me.lblUCPTdiConfigByte7.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte7.TabIndex = 21
        Me.lblUCPTdiConfigByte7.Text = "+Taste 9:"
        '
        'lblUCPTdiConfigByte6
        '
        Me.lblUCPTdiConfigByte6.AutoSize = True
        Me.lblUCPTdiConfigByte6.Location = New System.Drawing.Point(8, 171)
        Me.lblUCPTdiConfigByte6.Name = "lblUCPTdiConfigByte6"
        Me.lblUCPTdiConfigByte6.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte6.TabIndex = 18
        Me.lblUCPTdiConfigByte6.Text = "+Taste 8:"
        '
        'cboUCPTdiConfigByte5FunctionGroup
        '
        Me.cboUCPTdiConfigByte5FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5FunctionGroup.Location = New System.Drawing.Point(139, 141)
        Me.cboUCPTdiConfigByte5FunctionGroup.Name = "cboUCPTdiConfigByte5FunctionGroup"
        Me.cboUCPTdiConfigByte5FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte5FunctionGroup.TabIndex = 16
        '
        'cboUCPTdiConfigByte4FunctionGroup
        '
        Me.cboUCPTdiConfigByte4FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4FunctionGroup.Location = New System.Drawing.Point(139, 114)
        Me.cboUCPTdiConfigByte4FunctionGroup.Name = "cboUCPTdiConfigByte4FunctionGroup"
        Me.cboUCPTdiConfigByte4FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte4FunctionGroup.TabIndex = 13
        '
        'lblUCPTdiConfigByte5
        '
        Me.lblUCPTdiConfigByte5.AutoSize = True
        Me.lblUCPTdiConfigByte5.Location = New System.Drawing.Point(8, 144)
        Me.lblUCPTdiConfigByte5.Name = "lblUCPTdiConfigByte5"
        Me.lblUCPTdiConfigByte5.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte5.TabIndex = 15
        Me.lblUCPTdiConfigByte5.Text = "+Taste 7:"
        '
        'lblUCPTdiConfigByte4
        '
        Me.lblUCPTdiConfigByte4.AutoSize = True
        Me.lblUCPTdiConfigByte4.Location = New System.Drawing.Point(8, 117)
        Me.lblUCPTdiConfigByte4.Name = "lblUCPTdiConfigByte4"
        Me.lblUCPTdiConfigByte4.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte4.TabIndex = 12
        Me.lblUCPTdiConfigByte4.Text = "+Taste 6:"
        '
        'cboUCPTdiConfigByte3Function
        '
        Me.cboUCPTdiConfigByte3Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3Function.Location = New System.Drawing.Point(314, 88)
        Me.cboUCPTdiConfigByte3Function.Name = "cboUCPTdiConfigByte3Function"
        Me.cboUCPTdiConfigByte3Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte3Function.TabIndex = 11
        '
        'cboUCPTdiConfigByte1Function
        '
        Me.cboUCPTdiConfigByte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1Function.Location = New System.Drawing.Point(314, 34)
        Me.cboUCPTdiConfigByte1Function.Name = "cboUCPTdiConfigByte1Function"
        Me.cboUCPTdiConfigByte1Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte1Function.TabIndex = 5
        '
        'cboUCPTdiConfigByte0Function
        '
        Me.cboUCPTdiConfigByte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0Function.Location = New System.Drawing.Point(314, 7)
        Me.cboUCPTdiConfigByte0Function.Name = "cboUCPTdiConfigByte0Function"
        Me.cboUCPTdiConfigByte0Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte0Function.TabIndex = 2
        '
        'cboUCPTdiConfigByte3FunctionGroup
        '
        Me.cboUCPTdiConfigByte3FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3FunctionGroup.Location = New System.Drawing.Point(139, 88)
        Me.cboUCPTdiConfigByte3FunctionGroup.Name = "cboUCPTdiConfigByte3FunctionGroup"
        Me.cboUCPTdiConfigByte3FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte3FunctionGroup.TabIndex = 10
        '
        'lblUCPTdiConfigByte3
        '
        Me.lblUCPTdiConfigByte3.AutoSize = True
        Me.lblUCPTdiConfigByte3.Location = New System.Drawing.Point(8, 91)
        Me.lblUCPTdiConfigByte3.Name = "lblUCPTdiConfigByte3"
        Me.lblUCPTdiConfigByte3.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte3.TabIndex = 9
        Me.lblUCPTdiConfigByte3.Text = "+Taste 5:"
        '
        'lblUCPTdiConfigByte2
        '
        Me.lblUCPTdiConfigByte2.AutoSize = True
        Me.lblUCPTdiConfigByte2.Location = New System.Drawing.Point(8, 64)
        Me.lblUCPTdiConfigByte2.Name = "lblUCPTdiConfigByte2"
        Me.lblUCPTdiConfigByte2.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte2.TabIndex = 6
        Me.lblUCPTdiConfigByte2.Text = "+Taste 4:"
        '
        'cboUCPTdiConfigByte1FunctionGroup
        '
        Me.cboUCPTdiConfigByte1FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1FunctionGroup.Location = New System.Drawing.Point(139, 34)
        Me.cboUCPTdiConfigByte1FunctionGroup.Name = "cboUCPTdiConfigByte1FunctionGroup"
        Me.cboUCPTdiConfigByte1FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte1FunctionGroup.TabIndex = 4
        '
        'cboUCPTdiConfigByte0FunctionGroup
        '
        Me.cboUCPTdiConfigByte0FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0FunctionGroup.Location = New System.Drawing.Point(139, 7)
        Me.cboUCPTdiConfigByte0FunctionGroup.Name = "cboUCPTdiConfigByte0FunctionGroup"
        Me.cboUCPTdiConfigByte0FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte0FunctionGroup.TabIndex = 1
        '
        'lblUCPTdiConfigByte1
        '
        Me.lblUCPTdiConfigByte1.AutoSize = True
        Me.lblUCPTdiConfigByte1.Location = New System.Drawing.Point(8, 37)
        Me.lblUCPTdiConfigByte1.Name = "lblUCPTdiConfigByte1"
        Me.lblUCPTdiConfigByte1.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte1.TabIndex = 3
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
        Me.pnlKeySettings.Size = New System.Drawing.Size(745, 22)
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
        Me.lblKeySettings.Size = New System.Drawing.Size(745, 21)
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
        Me.lblHeadline.Size = New System.Drawing.Size(155, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Sensor-Einstellungen"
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
        'cboUCPTdiConfigByte2Switch
        '
        Me.cboUCPTdiConfigByte2Switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2Switch.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2Switch.Location = New System.Drawing.Point(589, 61)
        Me.cboUCPTdiConfigByte2Switch.Name = "cboUCPTdiConfigByte2Switch"
        Me.cboUCPTdiConfigByte2Switch.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte2Switch.TabIndex = 74
        '
        'cboUCPTdiConfigByte2Index
        '
        Me.cboUCPTdiConfigByte2Index.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2Index.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2Index.Location = New System.Drawing.Point(504, 61)
        Me.cboUCPTdiConfigByte2Index.Name = "cboUCPTdiConfigByte2Index"
        Me.cboUCPTdiConfigByte2Index.Size = New System.Drawing.Size(79, 21)
        Me.cboUCPTdiConfigByte2Index.TabIndex = 73
        '
        'cboUCPTdiConfigByte2Function
        '
        Me.cboUCPTdiConfigByte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2Function.Location = New System.Drawing.Point(314, 61)
        Me.cboUCPTdiConfigByte2Function.Name = "cboUCPTdiConfigByte2Function"
        Me.cboUCPTdiConfigByte2Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte2Function.TabIndex = 72
        '
        'cboUCPTdiConfigByte2FunctionGroup
        '
        Me.cboUCPTdiConfigByte2FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2FunctionGroup.Location = New System.Drawing.Point(139, 61)
        Me.cboUCPTdiConfigByte2FunctionGroup.Name = "cboUCPTdiConfigByte2FunctionGroup"
        Me.cboUCPTdiConfigByte2FunctionGroup.Size = New System.Drawing.Size(169, 21)
        Me.cboUCPTdiConfigByte2FunctionGroup.TabIndex = 71
        '
        'ctlThanosKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(430, 400)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosKey"
        Me.Size = New System.Drawing.Size(751, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlKeySettingsControls.ResumeLayout(False)
        Me.pnlKeySettingsControls.PerformLayout()
        Me.pnlKeySettings.ResumeLayout(False)
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
