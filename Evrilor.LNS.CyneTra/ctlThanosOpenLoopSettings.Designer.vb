Partial Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel
        Me.btnnviSetpt_Basic = New System.Windows.Forms.Button
        Me.lblnviSetpt_Basic = New System.Windows.Forms.Label
        Me.txtnviSetpt_Basic = New System.Windows.Forms.TextBox
        Me.lblDeviceStateText = New System.Windows.Forms.Label
        Me.lblMgmtModeText = New System.Windows.Forms.Label
        Me.lblMgmtMode = New System.Windows.Forms.Label
        Me.lblDeviceState = New System.Windows.Forms.Label
        Me.picDeviceState = New System.Windows.Forms.PictureBox
        Me.picMgmtMode = New System.Windows.Forms.PictureBox
        Me.txtnvoSetpt_Effect = New System.Windows.Forms.TextBox
        Me.lblnvoSetpt_Effect = New System.Windows.Forms.Label
        Me.txtnvoSetpt_Offset = New System.Windows.Forms.TextBox
        Me.lblnvoSetpt_Offset = New System.Windows.Forms.Label
        Me.btnnviMultiIn = New System.Windows.Forms.Button
        Me.txtnviMultiIn = New System.Windows.Forms.TextBox
        Me.btnnviSetpt_Offset = New System.Windows.Forms.Button
        Me.lblnviSetpt_Offset = New System.Windows.Forms.Label
        Me.txtnviSetpt_Offset = New System.Windows.Forms.TextBox
        Me.lblnviMultiIn = New System.Windows.Forms.Label
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel
        Me.chkMonitoring = New System.Windows.Forms.CheckBox
        Me.lblMonitoringControl = New System.Windows.Forms.Label
        Me.pnlNVtypesSettingsControls = New System.Windows.Forms.Panel
        Me.cboUCPTdisplConfig11 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig11 = New System.Windows.Forms.Label
        Me.cboUCPTdisplConfig10 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig10 = New System.Windows.Forms.Label
        Me.txtUCPTstring21 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring21 = New System.Windows.Forms.Label
        Me.txtUCPTstring20 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring20 = New System.Windows.Forms.Label
        Me.cboSNVTnviMultiIn = New System.Windows.Forms.ComboBox
        Me.lblSNVTnviMultiIn = New System.Windows.Forms.Label
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel
        Me.lblGeneralSettings = New System.Windows.Forms.Label
        Me.pnlNVtypesSettings = New System.Windows.Forms.Panel
        Me.lblMultiInSettings = New System.Windows.Forms.Label
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel
        Me.lblSCPTmaxSendTime = New System.Windows.Forms.Label
        Me.nudSCPTmaxSendTime = New System.Windows.Forms.NumericUpDown
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.pnlSetptSettingsControls = New System.Windows.Forms.Panel
        Me.cboUCPTdisplConfig23 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig23 = New System.Windows.Forms.Label
        Me.cboUCPTdisplConfig22 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig22 = New System.Windows.Forms.Label
        Me.cboUCPTdisplConfig21 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig21 = New System.Windows.Forms.Label
        Me.cboUCPTdisplConfig20 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdisplConfig20 = New System.Windows.Forms.Label
        Me.txtSCPTsetpoint = New System.Windows.Forms.TextBox
        Me.lblSCPTsetpoint = New System.Windows.Forms.Label
        Me.txtSCPTvalueDefinition = New System.Windows.Forms.TextBox
        Me.txtSCPTmaxRnge = New System.Windows.Forms.TextBox
        Me.txtSCPTminRnge = New System.Windows.Forms.TextBox
        Me.txtUCPTstring11 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring11 = New System.Windows.Forms.Label
        Me.cboSNVTnvoSetpt_Offset = New System.Windows.Forms.ComboBox
        Me.lblSNVTnvoSetpt_Offset = New System.Windows.Forms.Label
        Me.txtUCPTstring10 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring10 = New System.Windows.Forms.Label
        Me.lblSCPTvalueDefinition = New System.Windows.Forms.Label
        Me.lblSCPTmaxRnge = New System.Windows.Forms.Label
        Me.lblSCPTminRnge = New System.Windows.Forms.Label
        Me.pnlSetptSettings = New System.Windows.Forms.Panel
        Me.lblSetptSettings = New System.Windows.Forms.Label
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlNVtypesSettingsControls.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlNVtypesSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetptSettingsControls.SuspendLayout()
        Me.pnlSetptSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 8)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 7)
        Me.tlp.Controls.Add(Me.pnlNVtypesSettingsControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlNVtypesSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlSetptSettingsControls, 0, 6)
        Me.tlp.Controls.Add(Me.pnlSetptSettings, 0, 5)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 10
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 141.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 887)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetpt_Basic)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetpt_Basic)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetpt_Basic)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetpt_Effect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetpt_Effect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetpt_Offset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetpt_Offset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMultiIn)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMultiIn)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetpt_Offset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetpt_Offset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetpt_Offset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMultiIn)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 685)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 207)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'btnnviSetpt_Basic
        '
        Me.btnnviSetpt_Basic.Location = New System.Drawing.Point(400, 103)
        Me.btnnviSetpt_Basic.Name = "btnnviSetpt_Basic"
        Me.btnnviSetpt_Basic.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetpt_Basic.TabIndex = 23
        Me.btnnviSetpt_Basic.Text = "+Schreiben"
        Me.btnnviSetpt_Basic.UseVisualStyleBackColor = True
        '
        'lblnviSetpt_Basic
        '
        Me.lblnviSetpt_Basic.AutoSize = True
        Me.lblnviSetpt_Basic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetpt_Basic.Location = New System.Drawing.Point(8, 105)
        Me.lblnviSetpt_Basic.Name = "lblnviSetpt_Basic"
        Me.lblnviSetpt_Basic.Size = New System.Drawing.Size(89, 13)
        Me.lblnviSetpt_Basic.TabIndex = 24
        Me.lblnviSetpt_Basic.Text = "+nviSetpt_Basic:"
        '
        'txtnviSetpt_Basic
        '
        Me.txtnviSetpt_Basic.Location = New System.Drawing.Point(208, 103)
        Me.txtnviSetpt_Basic.Name = "txtnviSetpt_Basic"
        Me.txtnviSetpt_Basic.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSetpt_Basic.TabIndex = 22
        '
        'lblDeviceStateText
        '
        Me.lblDeviceStateText.AutoSize = True
        Me.lblDeviceStateText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceStateText.Location = New System.Drawing.Point(240, 34)
        Me.lblDeviceStateText.Name = "lblDeviceStateText"
        Me.lblDeviceStateText.Size = New System.Drawing.Size(15, 13)
        Me.lblDeviceStateText.TabIndex = 3
        Me.lblDeviceStateText.Text = "+"
        '
        'lblMgmtModeText
        '
        Me.lblMgmtModeText.AutoSize = True
        Me.lblMgmtModeText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMgmtModeText.Location = New System.Drawing.Point(240, 10)
        Me.lblMgmtModeText.Name = "lblMgmtModeText"
        Me.lblMgmtModeText.Size = New System.Drawing.Size(15, 13)
        Me.lblMgmtModeText.TabIndex = 1
        Me.lblMgmtModeText.Text = "+"
        '
        'lblMgmtMode
        '
        Me.lblMgmtMode.AutoSize = True
        Me.lblMgmtMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMgmtMode.Location = New System.Drawing.Point(8, 10)
        Me.lblMgmtMode.Name = "lblMgmtMode"
        Me.lblMgmtMode.Size = New System.Drawing.Size(99, 13)
        Me.lblMgmtMode.TabIndex = 0
        Me.lblMgmtMode.Text = "+Netzwerkzugang:"
        '
        'lblDeviceState
        '
        Me.lblDeviceState.AutoSize = True
        Me.lblDeviceState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceState.Location = New System.Drawing.Point(8, 34)
        Me.lblDeviceState.Name = "lblDeviceState"
        Me.lblDeviceState.Size = New System.Drawing.Size(82, 13)
        Me.lblDeviceState.TabIndex = 2
        Me.lblDeviceState.Text = "+Gerätestatus:"
        '
        'picDeviceState
        '
        Me.picDeviceState.Image = My.Resources.Resources.Offline_24
        Me.picDeviceState.Location = New System.Drawing.Point(208, 30)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'picMgmtMode
        '
        Me.picMgmtMode.Image = My.Resources.Resources.Offnet_24
        Me.picMgmtMode.InitialImage = Nothing
        Me.picMgmtMode.Location = New System.Drawing.Point(208, 6)
        Me.picMgmtMode.Name = "picMgmtMode"
        Me.picMgmtMode.Size = New System.Drawing.Size(24, 24)
        Me.picMgmtMode.TabIndex = 22
        Me.picMgmtMode.TabStop = False
        '
        'txtnvoSetpt_Effect
        '
        Me.txtnvoSetpt_Effect.Location = New System.Drawing.Point(208, 151)
        Me.txtnvoSetpt_Effect.Name = "txtnvoSetpt_Effect"
        Me.txtnvoSetpt_Effect.ReadOnly = True
        Me.txtnvoSetpt_Effect.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetpt_Effect.TabIndex = 25
        '
        'lblnvoSetpt_Effect
        '
        Me.lblnvoSetpt_Effect.AutoSize = True
        Me.lblnvoSetpt_Effect.Location = New System.Drawing.Point(8, 153)
        Me.lblnvoSetpt_Effect.Name = "lblnvoSetpt_Effect"
        Me.lblnvoSetpt_Effect.Size = New System.Drawing.Size(98, 13)
        Me.lblnvoSetpt_Effect.TabIndex = 16
        Me.lblnvoSetpt_Effect.Text = "+nvoSetpt_Effect:"
        '
        'txtnvoSetpt_Offset
        '
        Me.txtnvoSetpt_Offset.Location = New System.Drawing.Point(208, 127)
        Me.txtnvoSetpt_Offset.Name = "txtnvoSetpt_Offset"
        Me.txtnvoSetpt_Offset.ReadOnly = True
        Me.txtnvoSetpt_Offset.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetpt_Offset.TabIndex = 24
        '
        'lblnvoSetpt_Offset
        '
        Me.lblnvoSetpt_Offset.AutoSize = True
        Me.lblnvoSetpt_Offset.Location = New System.Drawing.Point(8, 129)
        Me.lblnvoSetpt_Offset.Name = "lblnvoSetpt_Offset"
        Me.lblnvoSetpt_Offset.Size = New System.Drawing.Size(100, 13)
        Me.lblnvoSetpt_Offset.TabIndex = 14
        Me.lblnvoSetpt_Offset.Text = "+nvoSetpt_Offset:"
        '
        'btnnviMultiIn
        '
        Me.btnnviMultiIn.Location = New System.Drawing.Point(400, 56)
        Me.btnnviMultiIn.Name = "btnnviMultiIn"
        Me.btnnviMultiIn.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMultiIn.TabIndex = 19
        Me.btnnviMultiIn.Text = "+Schreiben"
        Me.btnnviMultiIn.UseVisualStyleBackColor = True
        '
        'txtnviMultiIn
        '
        Me.txtnviMultiIn.Location = New System.Drawing.Point(208, 56)
        Me.txtnviMultiIn.Name = "txtnviMultiIn"
        Me.txtnviMultiIn.Size = New System.Drawing.Size(184, 21)
        Me.txtnviMultiIn.TabIndex = 18
        '
        'btnnviSetpt_Offset
        '
        Me.btnnviSetpt_Offset.Location = New System.Drawing.Point(400, 80)
        Me.btnnviSetpt_Offset.Name = "btnnviSetpt_Offset"
        Me.btnnviSetpt_Offset.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetpt_Offset.TabIndex = 21
        Me.btnnviSetpt_Offset.Text = "+Schreiben"
        Me.btnnviSetpt_Offset.UseVisualStyleBackColor = True
        '
        'lblnviSetpt_Offset
        '
        Me.lblnviSetpt_Offset.AutoSize = True
        Me.lblnviSetpt_Offset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetpt_Offset.Location = New System.Drawing.Point(8, 82)
        Me.lblnviSetpt_Offset.Name = "lblnviSetpt_Offset"
        Me.lblnviSetpt_Offset.Size = New System.Drawing.Size(96, 13)
        Me.lblnviSetpt_Offset.TabIndex = 7
        Me.lblnviSetpt_Offset.Text = "+nviSetpt_Offset:"
        '
        'txtnviSetpt_Offset
        '
        Me.txtnviSetpt_Offset.Location = New System.Drawing.Point(208, 80)
        Me.txtnviSetpt_Offset.Name = "txtnviSetpt_Offset"
        Me.txtnviSetpt_Offset.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSetpt_Offset.TabIndex = 20
        '
        'lblnviMultiIn
        '
        Me.lblnviMultiIn.AutoSize = True
        Me.lblnviMultiIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMultiIn.Location = New System.Drawing.Point(8, 58)
        Me.lblnviMultiIn.Name = "lblnviMultiIn"
        Me.lblnviMultiIn.Size = New System.Drawing.Size(65, 13)
        Me.lblnviMultiIn.TabIndex = 4
        Me.lblnviMultiIn.Text = "+nviMultiIn:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 659)
        Me.pnlMonitoringControl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMonitoringControl.Name = "pnlMonitoringControl"
        Me.pnlMonitoringControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMonitoringControl.Size = New System.Drawing.Size(555, 25)
        Me.pnlMonitoringControl.TabIndex = 3
        '
        'chkMonitoring
        '
        Me.chkMonitoring.AutoSize = True
        Me.chkMonitoring.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chkMonitoring.Location = New System.Drawing.Point(212, 2)
        Me.chkMonitoring.Name = "chkMonitoring"
        Me.chkMonitoring.Size = New System.Drawing.Size(84, 17)
        Me.chkMonitoring.TabIndex = 17
        Me.chkMonitoring.Text = "+Monitoring"
        Me.chkMonitoring.UseVisualStyleBackColor = False
        '
        'lblMonitoringControl
        '
        Me.lblMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMonitoringControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitoringControl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblMonitoringControl.Location = New System.Drawing.Point(0, 0)
        Me.lblMonitoringControl.Name = "lblMonitoringControl"
        Me.lblMonitoringControl.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblMonitoringControl.Size = New System.Drawing.Size(555, 24)
        Me.lblMonitoringControl.TabIndex = 0
        Me.lblMonitoringControl.Text = "++Visualisierung"
        '
        'pnlNVtypesSettingsControls
        '
        Me.pnlNVtypesSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboUCPTdisplConfig11)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblUCPTdisplConfig11)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboUCPTdisplConfig10)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblUCPTdisplConfig10)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.txtUCPTstring21)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblUCPTstring21)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.txtUCPTstring20)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblUCPTstring20)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboSNVTnviMultiIn)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblSNVTnviMultiIn)
        Me.pnlNVtypesSettingsControls.Location = New System.Drawing.Point(7, 186)
        Me.pnlNVtypesSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlNVtypesSettingsControls.Name = "pnlNVtypesSettingsControls"
        Me.pnlNVtypesSettingsControls.Size = New System.Drawing.Size(551, 138)
        Me.pnlNVtypesSettingsControls.TabIndex = 1
        '
        'cboUCPTdisplConfig11
        '
        Me.cboUCPTdisplConfig11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig11.FormattingEnabled = True
        Me.cboUCPTdisplConfig11.Location = New System.Drawing.Point(208, 111)
        Me.cboUCPTdisplConfig11.Name = "cboUCPTdisplConfig11"
        Me.cboUCPTdisplConfig11.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig11.TabIndex = 5
        '
        'lblUCPTdisplConfig11
        '
        Me.lblUCPTdisplConfig11.AutoSize = True
        Me.lblUCPTdisplConfig11.Location = New System.Drawing.Point(8, 113)
        Me.lblUCPTdisplConfig11.Name = "lblUCPTdisplConfig11"
        Me.lblUCPTdisplConfig11.Size = New System.Drawing.Size(107, 13)
        Me.lblUCPTdisplConfig11.TabIndex = 20
        Me.lblUCPTdisplConfig11.Text = "+Anzeige im Display:"
        '
        'cboUCPTdisplConfig10
        '
        Me.cboUCPTdisplConfig10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig10.FormattingEnabled = True
        Me.cboUCPTdisplConfig10.Location = New System.Drawing.Point(208, 84)
        Me.cboUCPTdisplConfig10.Name = "cboUCPTdisplConfig10"
        Me.cboUCPTdisplConfig10.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig10.TabIndex = 4
        '
        'lblUCPTdisplConfig10
        '
        Me.lblUCPTdisplConfig10.AutoSize = True
        Me.lblUCPTdisplConfig10.Location = New System.Drawing.Point(8, 86)
        Me.lblUCPTdisplConfig10.Name = "lblUCPTdisplConfig10"
        Me.lblUCPTdisplConfig10.Size = New System.Drawing.Size(67, 13)
        Me.lblUCPTdisplConfig10.TabIndex = 18
        Me.lblUCPTdisplConfig10.Text = "+Auflösung:"
        '
        'txtUCPTstring21
        '
        Me.txtUCPTstring21.Location = New System.Drawing.Point(208, 57)
        Me.txtUCPTstring21.MaxLength = 4
        Me.txtUCPTstring21.Name = "txtUCPTstring21"
        Me.txtUCPTstring21.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring21.TabIndex = 3
        '
        'lblUCPTstring21
        '
        Me.lblUCPTstring21.AutoSize = True
        Me.lblUCPTstring21.Location = New System.Drawing.Point(8, 60)
        Me.lblUCPTstring21.Name = "lblUCPTstring21"
        Me.lblUCPTstring21.Size = New System.Drawing.Size(41, 13)
        Me.lblUCPTstring21.TabIndex = 16
        Me.lblUCPTstring21.Text = "+Text:"
        '
        'txtUCPTstring20
        '
        Me.txtUCPTstring20.Location = New System.Drawing.Point(208, 30)
        Me.txtUCPTstring20.MaxLength = 3
        Me.txtUCPTstring20.Name = "txtUCPTstring20"
        Me.txtUCPTstring20.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring20.TabIndex = 2
        '
        'lblUCPTstring20
        '
        Me.lblUCPTstring20.AutoSize = True
        Me.lblUCPTstring20.Location = New System.Drawing.Point(8, 33)
        Me.lblUCPTstring20.Name = "lblUCPTstring20"
        Me.lblUCPTstring20.Size = New System.Drawing.Size(51, 13)
        Me.lblUCPTstring20.TabIndex = 14
        Me.lblUCPTstring20.Text = "+Einheit:"
        '
        'cboSNVTnviMultiIn
        '
        Me.cboSNVTnviMultiIn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnviMultiIn.FormattingEnabled = True
        Me.cboSNVTnviMultiIn.Location = New System.Drawing.Point(208, 3)
        Me.cboSNVTnviMultiIn.Name = "cboSNVTnviMultiIn"
        Me.cboSNVTnviMultiIn.Size = New System.Drawing.Size(317, 21)
        Me.cboSNVTnviMultiIn.TabIndex = 1
        '
        'lblSNVTnviMultiIn
        '
        Me.lblSNVTnviMultiIn.AutoSize = True
        Me.lblSNVTnviMultiIn.Location = New System.Drawing.Point(8, 5)
        Me.lblSNVTnviMultiIn.Name = "lblSNVTnviMultiIn"
        Me.lblSNVTnviMultiIn.Size = New System.Drawing.Size(65, 13)
        Me.lblSNVTnviMultiIn.TabIndex = 2
        Me.lblSNVTnviMultiIn.Text = "+nviMultiIn:"
        '
        'pnlGeneralSettings
        '
        Me.pnlGeneralSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlGeneralSettings.Controls.Add(Me.lblGeneralSettings)
        Me.pnlGeneralSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlGeneralSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlGeneralSettings.Name = "pnlGeneralSettings"
        Me.pnlGeneralSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlGeneralSettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlGeneralSettings.TabIndex = 6
        '
        'lblGeneralSettings
        '
        Me.lblGeneralSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblGeneralSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGeneralSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneralSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblGeneralSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblGeneralSettings.Name = "lblGeneralSettings"
        Me.lblGeneralSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblGeneralSettings.Size = New System.Drawing.Size(555, 21)
        Me.lblGeneralSettings.TabIndex = 0
        Me.lblGeneralSettings.Text = "++Allgemeine Sensorparameter"
        '
        'pnlNVtypesSettings
        '
        Me.pnlNVtypesSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlNVtypesSettings.Controls.Add(Me.lblMultiInSettings)
        Me.pnlNVtypesSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNVtypesSettings.Location = New System.Drawing.Point(3, 163)
        Me.pnlNVtypesSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlNVtypesSettings.Name = "pnlNVtypesSettings"
        Me.pnlNVtypesSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlNVtypesSettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlNVtypesSettings.TabIndex = 7
        '
        'lblMultiInSettings
        '
        Me.lblMultiInSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblMultiInSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMultiInSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMultiInSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblMultiInSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblMultiInSettings.Name = "lblMultiInSettings"
        Me.lblMultiInSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblMultiInSettings.Size = New System.Drawing.Size(555, 21)
        Me.lblMultiInSettings.TabIndex = 0
        Me.lblMultiInSettings.Text = "++nviMultiIn-Einstellungen"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 81)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblSCPTmaxSendTime
        '
        Me.lblSCPTmaxSendTime.AutoSize = True
        Me.lblSCPTmaxSendTime.Location = New System.Drawing.Point(8, 5)
        Me.lblSCPTmaxSendTime.Name = "lblSCPTmaxSendTime"
        Me.lblSCPTmaxSendTime.Size = New System.Drawing.Size(126, 13)
        Me.lblSCPTmaxSendTime.TabIndex = 6
        Me.lblSCPTmaxSendTime.Text = "+Sendeintervall NV's [s]:"
        '
        'nudSCPTmaxSendTime
        '
        Me.nudSCPTmaxSendTime.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTmaxSendTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTmaxSendTime.Location = New System.Drawing.Point(208, 3)
        Me.nudSCPTmaxSendTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxSendTime.Name = "nudSCPTmaxSendTime"
        Me.nudSCPTmaxSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxSendTime.TabIndex = 100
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
        'pnlSetptSettingsControls
        '
        Me.pnlSetptSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlSetptSettingsControls.Controls.Add(Me.cboUCPTdisplConfig23)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTdisplConfig23)
        Me.pnlSetptSettingsControls.Controls.Add(Me.cboUCPTdisplConfig22)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTdisplConfig22)
        Me.pnlSetptSettingsControls.Controls.Add(Me.cboUCPTdisplConfig21)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTdisplConfig21)
        Me.pnlSetptSettingsControls.Controls.Add(Me.cboUCPTdisplConfig20)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTdisplConfig20)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtSCPTsetpoint)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblSCPTsetpoint)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtSCPTvalueDefinition)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtSCPTmaxRnge)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtSCPTminRnge)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtUCPTstring11)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTstring11)
        Me.pnlSetptSettingsControls.Controls.Add(Me.cboSNVTnvoSetpt_Offset)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblSNVTnvoSetpt_Offset)
        Me.pnlSetptSettingsControls.Controls.Add(Me.txtUCPTstring10)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblUCPTstring10)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblSCPTvalueDefinition)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblSCPTmaxRnge)
        Me.pnlSetptSettingsControls.Controls.Add(Me.lblSCPTminRnge)
        Me.pnlSetptSettingsControls.Location = New System.Drawing.Point(7, 356)
        Me.pnlSetptSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSetptSettingsControls.Name = "pnlSetptSettingsControls"
        Me.pnlSetptSettingsControls.Size = New System.Drawing.Size(551, 297)
        Me.pnlSetptSettingsControls.TabIndex = 8
        '
        'cboUCPTdisplConfig23
        '
        Me.cboUCPTdisplConfig23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig23.FormattingEnabled = True
        Me.cboUCPTdisplConfig23.Location = New System.Drawing.Point(208, 270)
        Me.cboUCPTdisplConfig23.Name = "cboUCPTdisplConfig23"
        Me.cboUCPTdisplConfig23.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig23.TabIndex = 16
        '
        'lblUCPTdisplConfig23
        '
        Me.lblUCPTdisplConfig23.AutoSize = True
        Me.lblUCPTdisplConfig23.Location = New System.Drawing.Point(8, 270)
        Me.lblUCPTdisplConfig23.Name = "lblUCPTdisplConfig23"
        Me.lblUCPTdisplConfig23.Size = New System.Drawing.Size(118, 13)
        Me.lblUCPTdisplConfig23.TabIndex = 29
        Me.lblUCPTdisplConfig23.Text = "+Anzeige Offset Wert:"
        '
        'cboUCPTdisplConfig22
        '
        Me.cboUCPTdisplConfig22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig22.FormattingEnabled = True
        Me.cboUCPTdisplConfig22.Location = New System.Drawing.Point(208, 243)
        Me.cboUCPTdisplConfig22.Name = "cboUCPTdisplConfig22"
        Me.cboUCPTdisplConfig22.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig22.TabIndex = 15
        '
        'lblUCPTdisplConfig22
        '
        Me.lblUCPTdisplConfig22.AutoSize = True
        Me.lblUCPTdisplConfig22.Location = New System.Drawing.Point(8, 243)
        Me.lblUCPTdisplConfig22.Name = "lblUCPTdisplConfig22"
        Me.lblUCPTdisplConfig22.Size = New System.Drawing.Size(134, 13)
        Me.lblUCPTdisplConfig22.TabIndex = 27
        Me.lblUCPTdisplConfig22.Text = "+Anzeige Effektiver Wert:"
        '
        'cboUCPTdisplConfig21
        '
        Me.cboUCPTdisplConfig21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig21.FormattingEnabled = True
        Me.cboUCPTdisplConfig21.Location = New System.Drawing.Point(208, 215)
        Me.cboUCPTdisplConfig21.Name = "cboUCPTdisplConfig21"
        Me.cboUCPTdisplConfig21.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig21.TabIndex = 14
        '
        'lblUCPTdisplConfig21
        '
        Me.lblUCPTdisplConfig21.AutoSize = True
        Me.lblUCPTdisplConfig21.Location = New System.Drawing.Point(8, 215)
        Me.lblUCPTdisplConfig21.Name = "lblUCPTdisplConfig21"
        Me.lblUCPTdisplConfig21.Size = New System.Drawing.Size(156, 13)
        Me.lblUCPTdisplConfig21.TabIndex = 25
        Me.lblUCPTdisplConfig21.Text = "+Darstellung bei Modifizierung:"
        '
        'cboUCPTdisplConfig20
        '
        Me.cboUCPTdisplConfig20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig20.FormattingEnabled = True
        Me.cboUCPTdisplConfig20.Location = New System.Drawing.Point(208, 188)
        Me.cboUCPTdisplConfig20.Name = "cboUCPTdisplConfig20"
        Me.cboUCPTdisplConfig20.Size = New System.Drawing.Size(130, 21)
        Me.cboUCPTdisplConfig20.TabIndex = 13
        '
        'lblUCPTdisplConfig20
        '
        Me.lblUCPTdisplConfig20.AutoSize = True
        Me.lblUCPTdisplConfig20.Location = New System.Drawing.Point(8, 188)
        Me.lblUCPTdisplConfig20.Name = "lblUCPTdisplConfig20"
        Me.lblUCPTdisplConfig20.Size = New System.Drawing.Size(67, 13)
        Me.lblUCPTdisplConfig20.TabIndex = 23
        Me.lblUCPTdisplConfig20.Text = "+Auflösung:"
        '
        'txtSCPTsetpoint
        '
        Me.txtSCPTsetpoint.Location = New System.Drawing.Point(208, 109)
        Me.txtSCPTsetpoint.Name = "txtSCPTsetpoint"
        Me.txtSCPTsetpoint.Size = New System.Drawing.Size(59, 21)
        Me.txtSCPTsetpoint.TabIndex = 10
        '
        'lblSCPTsetpoint
        '
        Me.lblSCPTsetpoint.AutoSize = True
        Me.lblSCPTsetpoint.Location = New System.Drawing.Point(8, 113)
        Me.lblSCPTsetpoint.Name = "lblSCPTsetpoint"
        Me.lblSCPTsetpoint.Size = New System.Drawing.Size(80, 13)
        Me.lblSCPTsetpoint.TabIndex = 21
        Me.lblSCPTsetpoint.Text = "+Basissollwert:"
        '
        'txtSCPTvalueDefinition
        '
        Me.txtSCPTvalueDefinition.Location = New System.Drawing.Point(208, 83)
        Me.txtSCPTvalueDefinition.Name = "txtSCPTvalueDefinition"
        Me.txtSCPTvalueDefinition.Size = New System.Drawing.Size(59, 21)
        Me.txtSCPTvalueDefinition.TabIndex = 9
        '
        'txtSCPTmaxRnge
        '
        Me.txtSCPTmaxRnge.Location = New System.Drawing.Point(208, 57)
        Me.txtSCPTmaxRnge.Name = "txtSCPTmaxRnge"
        Me.txtSCPTmaxRnge.Size = New System.Drawing.Size(59, 21)
        Me.txtSCPTmaxRnge.TabIndex = 8
        '
        'txtSCPTminRnge
        '
        Me.txtSCPTminRnge.Location = New System.Drawing.Point(208, 31)
        Me.txtSCPTminRnge.Name = "txtSCPTminRnge"
        Me.txtSCPTminRnge.Size = New System.Drawing.Size(59, 21)
        Me.txtSCPTminRnge.TabIndex = 7
        '
        'txtUCPTstring11
        '
        Me.txtUCPTstring11.Location = New System.Drawing.Point(208, 161)
        Me.txtUCPTstring11.MaxLength = 4
        Me.txtUCPTstring11.Name = "txtUCPTstring11"
        Me.txtUCPTstring11.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring11.TabIndex = 12
        '
        'lblUCPTstring11
        '
        Me.lblUCPTstring11.AutoSize = True
        Me.lblUCPTstring11.Location = New System.Drawing.Point(8, 164)
        Me.lblUCPTstring11.Name = "lblUCPTstring11"
        Me.lblUCPTstring11.Size = New System.Drawing.Size(41, 13)
        Me.lblUCPTstring11.TabIndex = 16
        Me.lblUCPTstring11.Text = "+Text:"
        '
        'cboSNVTnvoSetpt_Offset
        '
        Me.cboSNVTnvoSetpt_Offset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnvoSetpt_Offset.FormattingEnabled = True
        Me.cboSNVTnvoSetpt_Offset.Location = New System.Drawing.Point(208, 4)
        Me.cboSNVTnvoSetpt_Offset.Name = "cboSNVTnvoSetpt_Offset"
        Me.cboSNVTnvoSetpt_Offset.Size = New System.Drawing.Size(317, 21)
        Me.cboSNVTnvoSetpt_Offset.TabIndex = 6
        '
        'lblSNVTnvoSetpt_Offset
        '
        Me.lblSNVTnvoSetpt_Offset.AutoSize = True
        Me.lblSNVTnvoSetpt_Offset.Location = New System.Drawing.Point(8, 4)
        Me.lblSNVTnvoSetpt_Offset.Name = "lblSNVTnvoSetpt_Offset"
        Me.lblSNVTnvoSetpt_Offset.Size = New System.Drawing.Size(100, 13)
        Me.lblSNVTnvoSetpt_Offset.TabIndex = 14
        Me.lblSNVTnvoSetpt_Offset.Text = "+nvoSetpt_Offset:"
        '
        'txtUCPTstring10
        '
        Me.txtUCPTstring10.Location = New System.Drawing.Point(208, 134)
        Me.txtUCPTstring10.MaxLength = 3
        Me.txtUCPTstring10.Name = "txtUCPTstring10"
        Me.txtUCPTstring10.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring10.TabIndex = 11
        '
        'lblUCPTstring10
        '
        Me.lblUCPTstring10.AutoSize = True
        Me.lblUCPTstring10.Location = New System.Drawing.Point(8, 137)
        Me.lblUCPTstring10.Name = "lblUCPTstring10"
        Me.lblUCPTstring10.Size = New System.Drawing.Size(51, 13)
        Me.lblUCPTstring10.TabIndex = 12
        Me.lblUCPTstring10.Text = "+Einheit:"
        '
        'lblSCPTvalueDefinition
        '
        Me.lblSCPTvalueDefinition.AutoSize = True
        Me.lblSCPTvalueDefinition.Location = New System.Drawing.Point(8, 87)
        Me.lblSCPTvalueDefinition.Name = "lblSCPTvalueDefinition"
        Me.lblSCPTvalueDefinition.Size = New System.Drawing.Size(121, 13)
        Me.lblSCPTvalueDefinition.TabIndex = 10
        Me.lblSCPTvalueDefinition.Text = "+Sollwertverschiebung:"
        '
        'lblSCPTmaxRnge
        '
        Me.lblSCPTmaxRnge.AutoSize = True
        Me.lblSCPTmaxRnge.Location = New System.Drawing.Point(8, 60)
        Me.lblSCPTmaxRnge.Name = "lblSCPTmaxRnge"
        Me.lblSCPTmaxRnge.Size = New System.Drawing.Size(150, 13)
        Me.lblSCPTmaxRnge.TabIndex = 8
        Me.lblSCPTmaxRnge.Text = "+Obere Sollwert Begrenzung:"
        '
        'lblSCPTminRnge
        '
        Me.lblSCPTminRnge.AutoSize = True
        Me.lblSCPTminRnge.Location = New System.Drawing.Point(8, 33)
        Me.lblSCPTminRnge.Name = "lblSCPTminRnge"
        Me.lblSCPTminRnge.Size = New System.Drawing.Size(153, 13)
        Me.lblSCPTminRnge.TabIndex = 6
        Me.lblSCPTminRnge.Text = "+Untere Sollwert Begrenzung:"
        '
        'pnlSetptSettings
        '
        Me.pnlSetptSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSetptSettings.Controls.Add(Me.lblSetptSettings)
        Me.pnlSetptSettings.Location = New System.Drawing.Point(3, 330)
        Me.pnlSetptSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlSetptSettings.Name = "pnlSetptSettings"
        Me.pnlSetptSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlSetptSettings.Size = New System.Drawing.Size(555, 25)
        Me.pnlSetptSettings.TabIndex = 8
        '
        'lblSetptSettings
        '
        Me.lblSetptSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSetptSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetptSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetptSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblSetptSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblSetptSettings.Name = "lblSetptSettings"
        Me.lblSetptSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblSetptSettings.Size = New System.Drawing.Size(555, 24)
        Me.lblSetptSettings.TabIndex = 2
        Me.lblSetptSettings.Text = "++Sollwert-Einstellungen"
        '
        'ctlThanosOpenLoopSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 880)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosOpenLoopSettings"
        Me.Size = New System.Drawing.Size(561, 887)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlNVtypesSettingsControls.ResumeLayout(False)
        Me.pnlNVtypesSettingsControls.PerformLayout()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlNVtypesSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetptSettingsControls.ResumeLayout(False)
        Me.pnlSetptSettingsControls.PerformLayout()
        Me.pnlSetptSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
