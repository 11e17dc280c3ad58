Partial Class ctlEvrilorSensorSettings
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel()
        Me.txtnvoMountError = New System.Windows.Forms.TextBox()
        Me.lblnvoMountError = New System.Windows.Forms.Label()
        Me.txtnvoBattReplace = New System.Windows.Forms.TextBox()
        Me.lblnvoBattReplace = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoMultiOut_2 = New System.Windows.Forms.TextBox()
        Me.lblnvoMultiOut_2 = New System.Windows.Forms.Label()
        Me.txtnvoMultiOut_1 = New System.Windows.Forms.TextBox()
        Me.lblnvoMultiOut_1 = New System.Windows.Forms.Label()
        Me.txtnvoSetpoint = New System.Windows.Forms.TextBox()
        Me.txtnvoHVACTemp = New System.Windows.Forms.TextBox()
        Me.btnnviMultiOut_1_Fb = New System.Windows.Forms.Button()
        Me.txtnviMultiOut_1_Fb = New System.Windows.Forms.TextBox()
        Me.btnnviMultiOut_2_Fb = New System.Windows.Forms.Button()
        Me.lblnviMultiOut_2_Fb = New System.Windows.Forms.Label()
        Me.txtnviMultiOut_2_Fb = New System.Windows.Forms.TextBox()
        Me.lblnvoSetpoint = New System.Windows.Forms.Label()
        Me.lblnvoHVACTemp = New System.Windows.Forms.Label()
        Me.lblnviMultiOut_1_Fb = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel()
        Me.cboUCPTdiConfigByte3Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte2Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte1Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte3FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte2FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte3 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte2 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte1FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte1 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte0 = New System.Windows.Forms.Label()
        Me.pnlKeySettings = New System.Windows.Forms.Panel()
        Me.lblKeySettings = New System.Windows.Forms.Label()
        Me.pnlNVtypesSettingsControls = New System.Windows.Forms.Panel()
        Me.cboSNVTnvoMultiOut_2 = New System.Windows.Forms.ComboBox()
        Me.cboSNVTnvoMultiOut_1 = New System.Windows.Forms.ComboBox()
        Me.lblSNVTnvoMultiOut_2 = New System.Windows.Forms.Label()
        Me.lblSNVTnvoMultiOut_1 = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlNVtypesSettings = New System.Windows.Forms.Panel()
        Me.lblNVtypesSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblSCPTtempOffset = New System.Windows.Forms.Label()
        Me.nudSCPTtempOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTmaxRnge = New System.Windows.Forms.Label()
        Me.nudSCPTmaxRnge = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTminRnge = New System.Windows.Forms.Label()
        Me.nudSCPTminRnge = New System.Windows.Forms.NumericUpDown()
        Me.mtbUCPTenoceanID = New System.Windows.Forms.MaskedTextBox()
        Me.cboUCPTdeviceType = New System.Windows.Forms.ComboBox()
        Me.btnUCPTenoceanID = New System.Windows.Forms.Button()
        Me.lblUCPTenoceanID = New System.Windows.Forms.Label()
        Me.cboUCPTdeviceTypeSelection = New System.Windows.Forms.ComboBox()
        Me.lblSCTPmaxOut = New System.Windows.Forms.Label()
        Me.lblSCPTmaxSendTime = New System.Windows.Forms.Label()
        Me.nudSCTPmaxOut = New System.Windows.Forms.NumericUpDown()
        Me.nudSCPTmaxSendTime = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTdeviceType = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlKeySettingsControls.SuspendLayout()
        Me.pnlKeySettings.SuspendLayout()
        Me.pnlNVtypesSettingsControls.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlNVtypesSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudSCPTtempOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCTPmaxOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 8)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 7)
        Me.tlp.Controls.Add(Me.pnlKeySettingsControls, 0, 6)
        Me.tlp.Controls.Add(Me.pnlKeySettings, 0, 5)
        Me.tlp.Controls.Add(Me.pnlNVtypesSettingsControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlNVtypesSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 10
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 255.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 810)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoMountError)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoMountError)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoBattReplace)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoBattReplace)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoMultiOut_2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoMultiOut_2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoMultiOut_1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoMultiOut_1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoHVACTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMultiOut_1_Fb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMultiOut_1_Fb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMultiOut_2_Fb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMultiOut_2_Fb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMultiOut_2_Fb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoHVACTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMultiOut_1_Fb)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 535)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 252)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'txtnvoMountError
        '
        Me.txtnvoMountError.Location = New System.Drawing.Point(208, 224)
        Me.txtnvoMountError.Name = "txtnvoMountError"
        Me.txtnvoMountError.ReadOnly = True
        Me.txtnvoMountError.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoMountError.TabIndex = 21
        '
        'lblnvoMountError
        '
        Me.lblnvoMountError.AutoSize = True
        Me.lblnvoMountError.Location = New System.Drawing.Point(8, 226)
        Me.lblnvoMountError.Name = "lblnvoMountError"
        Me.lblnvoMountError.Size = New System.Drawing.Size(91, 13)
        Me.lblnvoMountError.TabIndex = 20
        Me.lblnvoMountError.Text = "+nvoMountError:"
        '
        'txtnvoBattReplace
        '
        Me.txtnvoBattReplace.Location = New System.Drawing.Point(208, 200)
        Me.txtnvoBattReplace.Name = "txtnvoBattReplace"
        Me.txtnvoBattReplace.ReadOnly = True
        Me.txtnvoBattReplace.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoBattReplace.TabIndex = 19
        '
        'lblnvoBattReplace
        '
        Me.lblnvoBattReplace.AutoSize = True
        Me.lblnvoBattReplace.Location = New System.Drawing.Point(8, 202)
        Me.lblnvoBattReplace.Name = "lblnvoBattReplace"
        Me.lblnvoBattReplace.Size = New System.Drawing.Size(95, 13)
        Me.lblnvoBattReplace.TabIndex = 18
        Me.lblnvoBattReplace.Text = "+nvoBattReplace:"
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
        'txtnvoMultiOut_2
        '
        Me.txtnvoMultiOut_2.Location = New System.Drawing.Point(208, 176)
        Me.txtnvoMultiOut_2.Name = "txtnvoMultiOut_2"
        Me.txtnvoMultiOut_2.ReadOnly = True
        Me.txtnvoMultiOut_2.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoMultiOut_2.TabIndex = 17
        '
        'lblnvoMultiOut_2
        '
        Me.lblnvoMultiOut_2.AutoSize = True
        Me.lblnvoMultiOut_2.Location = New System.Drawing.Point(8, 178)
        Me.lblnvoMultiOut_2.Name = "lblnvoMultiOut_2"
        Me.lblnvoMultiOut_2.Size = New System.Drawing.Size(89, 13)
        Me.lblnvoMultiOut_2.TabIndex = 16
        Me.lblnvoMultiOut_2.Text = "+nvoMultiOut_2:"
        '
        'txtnvoMultiOut_1
        '
        Me.txtnvoMultiOut_1.Location = New System.Drawing.Point(208, 152)
        Me.txtnvoMultiOut_1.Name = "txtnvoMultiOut_1"
        Me.txtnvoMultiOut_1.ReadOnly = True
        Me.txtnvoMultiOut_1.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoMultiOut_1.TabIndex = 15
        '
        'lblnvoMultiOut_1
        '
        Me.lblnvoMultiOut_1.AutoSize = True
        Me.lblnvoMultiOut_1.Location = New System.Drawing.Point(8, 154)
        Me.lblnvoMultiOut_1.Name = "lblnvoMultiOut_1"
        Me.lblnvoMultiOut_1.Size = New System.Drawing.Size(89, 13)
        Me.lblnvoMultiOut_1.TabIndex = 14
        Me.lblnvoMultiOut_1.Text = "+nvoMultiOut_1:"
        '
        'txtnvoSetpoint
        '
        Me.txtnvoSetpoint.Location = New System.Drawing.Point(208, 128)
        Me.txtnvoSetpoint.Name = "txtnvoSetpoint"
        Me.txtnvoSetpoint.ReadOnly = True
        Me.txtnvoSetpoint.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetpoint.TabIndex = 13
        '
        'txtnvoHVACTemp
        '
        Me.txtnvoHVACTemp.Location = New System.Drawing.Point(208, 104)
        Me.txtnvoHVACTemp.Name = "txtnvoHVACTemp"
        Me.txtnvoHVACTemp.ReadOnly = True
        Me.txtnvoHVACTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoHVACTemp.TabIndex = 11
        '
        'btnnviMultiOut_1_Fb
        '
        Me.btnnviMultiOut_1_Fb.Location = New System.Drawing.Point(400, 56)
        Me.btnnviMultiOut_1_Fb.Name = "btnnviMultiOut_1_Fb"
        Me.btnnviMultiOut_1_Fb.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMultiOut_1_Fb.TabIndex = 6
        Me.btnnviMultiOut_1_Fb.Text = "+Schreiben"
        Me.btnnviMultiOut_1_Fb.UseVisualStyleBackColor = True
        '
        'txtnviMultiOut_1_Fb
        '
        Me.txtnviMultiOut_1_Fb.Location = New System.Drawing.Point(208, 56)
        Me.txtnviMultiOut_1_Fb.Name = "txtnviMultiOut_1_Fb"
        Me.txtnviMultiOut_1_Fb.Size = New System.Drawing.Size(184, 21)
        Me.txtnviMultiOut_1_Fb.TabIndex = 5
        '
        'btnnviMultiOut_2_Fb
        '
        Me.btnnviMultiOut_2_Fb.Location = New System.Drawing.Point(400, 80)
        Me.btnnviMultiOut_2_Fb.Name = "btnnviMultiOut_2_Fb"
        Me.btnnviMultiOut_2_Fb.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMultiOut_2_Fb.TabIndex = 9
        Me.btnnviMultiOut_2_Fb.Text = "+Schreiben"
        Me.btnnviMultiOut_2_Fb.UseVisualStyleBackColor = True
        '
        'lblnviMultiOut_2_Fb
        '
        Me.lblnviMultiOut_2_Fb.AutoSize = True
        Me.lblnviMultiOut_2_Fb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMultiOut_2_Fb.Location = New System.Drawing.Point(8, 82)
        Me.lblnviMultiOut_2_Fb.Name = "lblnviMultiOut_2_Fb"
        Me.lblnviMultiOut_2_Fb.Size = New System.Drawing.Size(103, 13)
        Me.lblnviMultiOut_2_Fb.TabIndex = 7
        Me.lblnviMultiOut_2_Fb.Text = "+nviMultiOut_2_Fb:"
        '
        'txtnviMultiOut_2_Fb
        '
        Me.txtnviMultiOut_2_Fb.Location = New System.Drawing.Point(208, 80)
        Me.txtnviMultiOut_2_Fb.Name = "txtnviMultiOut_2_Fb"
        Me.txtnviMultiOut_2_Fb.Size = New System.Drawing.Size(184, 21)
        Me.txtnviMultiOut_2_Fb.TabIndex = 8
        '
        'lblnvoSetpoint
        '
        Me.lblnvoSetpoint.AutoSize = True
        Me.lblnvoSetpoint.Location = New System.Drawing.Point(8, 130)
        Me.lblnvoSetpoint.Name = "lblnvoSetpoint"
        Me.lblnvoSetpoint.Size = New System.Drawing.Size(77, 13)
        Me.lblnvoSetpoint.TabIndex = 12
        Me.lblnvoSetpoint.Text = "+nvoSetpoint:"
        '
        'lblnvoHVACTemp
        '
        Me.lblnvoHVACTemp.AutoSize = True
        Me.lblnvoHVACTemp.Location = New System.Drawing.Point(8, 106)
        Me.lblnvoHVACTemp.Name = "lblnvoHVACTemp"
        Me.lblnvoHVACTemp.Size = New System.Drawing.Size(113, 13)
        Me.lblnvoHVACTemp.TabIndex = 10
        Me.lblnvoHVACTemp.Text = "+nvoHVACTemp [°C]:"
        '
        'lblnviMultiOut_1_Fb
        '
        Me.lblnviMultiOut_1_Fb.AutoSize = True
        Me.lblnviMultiOut_1_Fb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMultiOut_1_Fb.Location = New System.Drawing.Point(8, 58)
        Me.lblnviMultiOut_1_Fb.Name = "lblnviMultiOut_1_Fb"
        Me.lblnviMultiOut_1_Fb.Size = New System.Drawing.Size(103, 13)
        Me.lblnviMultiOut_1_Fb.TabIndex = 4
        Me.lblnviMultiOut_1_Fb.Text = "+nviMultiOut_1_Fb:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 512)
        Me.pnlMonitoringControl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMonitoringControl.Name = "pnlMonitoringControl"
        Me.pnlMonitoringControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMonitoringControl.Size = New System.Drawing.Size(555, 22)
        Me.pnlMonitoringControl.TabIndex = 3
        '
        'chkMonitoring
        '
        Me.chkMonitoring.AutoSize = True
        Me.chkMonitoring.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chkMonitoring.Location = New System.Drawing.Point(212, 2)
        Me.chkMonitoring.Name = "chkMonitoring"
        Me.chkMonitoring.Size = New System.Drawing.Size(84, 17)
        Me.chkMonitoring.TabIndex = 1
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
        Me.lblMonitoringControl.Size = New System.Drawing.Size(555, 21)
        Me.lblMonitoringControl.TabIndex = 0
        Me.lblMonitoringControl.Text = "++Visualisierung"
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte3)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte2)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte1)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte0)
        Me.pnlKeySettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 398)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(551, 108)
        Me.pnlKeySettingsControls.TabIndex = 2
        '
        'cboUCPTdiConfigByte3Function
        '
        Me.cboUCPTdiConfigByte3Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3Function.Location = New System.Drawing.Point(304, 80)
        Me.cboUCPTdiConfigByte3Function.Name = "cboUCPTdiConfigByte3Function"
        Me.cboUCPTdiConfigByte3Function.Size = New System.Drawing.Size(221, 21)
        Me.cboUCPTdiConfigByte3Function.TabIndex = 11
        '
        'cboUCPTdiConfigByte2Function
        '
        Me.cboUCPTdiConfigByte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2Function.Location = New System.Drawing.Point(304, 56)
        Me.cboUCPTdiConfigByte2Function.Name = "cboUCPTdiConfigByte2Function"
        Me.cboUCPTdiConfigByte2Function.Size = New System.Drawing.Size(221, 21)
        Me.cboUCPTdiConfigByte2Function.TabIndex = 8
        '
        'cboUCPTdiConfigByte1Function
        '
        Me.cboUCPTdiConfigByte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1Function.Location = New System.Drawing.Point(304, 32)
        Me.cboUCPTdiConfigByte1Function.Name = "cboUCPTdiConfigByte1Function"
        Me.cboUCPTdiConfigByte1Function.Size = New System.Drawing.Size(221, 21)
        Me.cboUCPTdiConfigByte1Function.TabIndex = 5
        '
        'cboUCPTdiConfigByte0Function
        '
        Me.cboUCPTdiConfigByte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0Function.Location = New System.Drawing.Point(304, 8)
        Me.cboUCPTdiConfigByte0Function.Name = "cboUCPTdiConfigByte0Function"
        Me.cboUCPTdiConfigByte0Function.Size = New System.Drawing.Size(221, 21)
        Me.cboUCPTdiConfigByte0Function.TabIndex = 2
        '
        'cboUCPTdiConfigByte3FunctionGroup
        '
        Me.cboUCPTdiConfigByte3FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3FunctionGroup.Location = New System.Drawing.Point(208, 80)
        Me.cboUCPTdiConfigByte3FunctionGroup.Name = "cboUCPTdiConfigByte3FunctionGroup"
        Me.cboUCPTdiConfigByte3FunctionGroup.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTdiConfigByte3FunctionGroup.TabIndex = 10
        '
        'cboUCPTdiConfigByte2FunctionGroup
        '
        Me.cboUCPTdiConfigByte2FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2FunctionGroup.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTdiConfigByte2FunctionGroup.Name = "cboUCPTdiConfigByte2FunctionGroup"
        Me.cboUCPTdiConfigByte2FunctionGroup.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTdiConfigByte2FunctionGroup.TabIndex = 7
        '
        'lblUCPTdiConfigByte3
        '
        Me.lblUCPTdiConfigByte3.AutoSize = True
        Me.lblUCPTdiConfigByte3.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTdiConfigByte3.Name = "lblUCPTdiConfigByte3"
        Me.lblUCPTdiConfigByte3.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte3.TabIndex = 9
        Me.lblUCPTdiConfigByte3.Text = "+Taste 4:"
        '
        'lblUCPTdiConfigByte2
        '
        Me.lblUCPTdiConfigByte2.AutoSize = True
        Me.lblUCPTdiConfigByte2.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTdiConfigByte2.Name = "lblUCPTdiConfigByte2"
        Me.lblUCPTdiConfigByte2.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte2.TabIndex = 6
        Me.lblUCPTdiConfigByte2.Text = "+Taste 3:"
        '
        'cboUCPTdiConfigByte1FunctionGroup
        '
        Me.cboUCPTdiConfigByte1FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1FunctionGroup.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTdiConfigByte1FunctionGroup.Name = "cboUCPTdiConfigByte1FunctionGroup"
        Me.cboUCPTdiConfigByte1FunctionGroup.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTdiConfigByte1FunctionGroup.TabIndex = 4
        '
        'cboUCPTdiConfigByte0FunctionGroup
        '
        Me.cboUCPTdiConfigByte0FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0FunctionGroup.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdiConfigByte0FunctionGroup.Name = "cboUCPTdiConfigByte0FunctionGroup"
        Me.cboUCPTdiConfigByte0FunctionGroup.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTdiConfigByte0FunctionGroup.TabIndex = 1
        '
        'lblUCPTdiConfigByte1
        '
        Me.lblUCPTdiConfigByte1.AutoSize = True
        Me.lblUCPTdiConfigByte1.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTdiConfigByte1.Name = "lblUCPTdiConfigByte1"
        Me.lblUCPTdiConfigByte1.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte1.TabIndex = 3
        Me.lblUCPTdiConfigByte1.Text = "+Taste 2:"
        '
        'lblUCPTdiConfigByte0
        '
        Me.lblUCPTdiConfigByte0.AutoSize = True
        Me.lblUCPTdiConfigByte0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdiConfigByte0.Name = "lblUCPTdiConfigByte0"
        Me.lblUCPTdiConfigByte0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte0.TabIndex = 0
        Me.lblUCPTdiConfigByte0.Text = "+Taste 1:"
        '
        'pnlKeySettings
        '
        Me.pnlKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlKeySettings.Controls.Add(Me.lblKeySettings)
        Me.pnlKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 375)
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
        'pnlNVtypesSettingsControls
        '
        Me.pnlNVtypesSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboSNVTnvoMultiOut_2)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboSNVTnvoMultiOut_1)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblSNVTnvoMultiOut_2)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblSNVTnvoMultiOut_1)
        Me.pnlNVtypesSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNVtypesSettingsControls.Location = New System.Drawing.Point(7, 309)
        Me.pnlNVtypesSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlNVtypesSettingsControls.Name = "pnlNVtypesSettingsControls"
        Me.pnlNVtypesSettingsControls.Size = New System.Drawing.Size(551, 60)
        Me.pnlNVtypesSettingsControls.TabIndex = 1
        '
        'cboSNVTnvoMultiOut_2
        '
        Me.cboSNVTnvoMultiOut_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnvoMultiOut_2.FormattingEnabled = True
        Me.cboSNVTnvoMultiOut_2.Location = New System.Drawing.Point(208, 32)
        Me.cboSNVTnvoMultiOut_2.Name = "cboSNVTnvoMultiOut_2"
        Me.cboSNVTnvoMultiOut_2.Size = New System.Drawing.Size(317, 21)
        Me.cboSNVTnvoMultiOut_2.TabIndex = 3
        '
        'cboSNVTnvoMultiOut_1
        '
        Me.cboSNVTnvoMultiOut_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnvoMultiOut_1.FormattingEnabled = True
        Me.cboSNVTnvoMultiOut_1.Location = New System.Drawing.Point(208, 8)
        Me.cboSNVTnvoMultiOut_1.Name = "cboSNVTnvoMultiOut_1"
        Me.cboSNVTnvoMultiOut_1.Size = New System.Drawing.Size(317, 21)
        Me.cboSNVTnvoMultiOut_1.TabIndex = 1
        '
        'lblSNVTnvoMultiOut_2
        '
        Me.lblSNVTnvoMultiOut_2.AutoSize = True
        Me.lblSNVTnvoMultiOut_2.Location = New System.Drawing.Point(8, 34)
        Me.lblSNVTnvoMultiOut_2.Name = "lblSNVTnvoMultiOut_2"
        Me.lblSNVTnvoMultiOut_2.Size = New System.Drawing.Size(89, 13)
        Me.lblSNVTnvoMultiOut_2.TabIndex = 2
        Me.lblSNVTnvoMultiOut_2.Text = "+nvoMultiOut_2:"
        '
        'lblSNVTnvoMultiOut_1
        '
        Me.lblSNVTnvoMultiOut_1.AutoSize = True
        Me.lblSNVTnvoMultiOut_1.Location = New System.Drawing.Point(8, 10)
        Me.lblSNVTnvoMultiOut_1.Name = "lblSNVTnvoMultiOut_1"
        Me.lblSNVTnvoMultiOut_1.Size = New System.Drawing.Size(89, 13)
        Me.lblSNVTnvoMultiOut_1.TabIndex = 0
        Me.lblSNVTnvoMultiOut_1.Text = "+nvoMultiOut_1:"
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
        Me.pnlNVtypesSettings.Controls.Add(Me.lblNVtypesSettings)
        Me.pnlNVtypesSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNVtypesSettings.Location = New System.Drawing.Point(3, 286)
        Me.pnlNVtypesSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlNVtypesSettings.Name = "pnlNVtypesSettings"
        Me.pnlNVtypesSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlNVtypesSettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlNVtypesSettings.TabIndex = 7
        '
        'lblNVtypesSettings
        '
        Me.lblNVtypesSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblNVtypesSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNVtypesSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNVtypesSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblNVtypesSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblNVtypesSettings.Name = "lblNVtypesSettings"
        Me.lblNVtypesSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblNVtypesSettings.Size = New System.Drawing.Size(555, 21)
        Me.lblNVtypesSettings.TabIndex = 0
        Me.lblNVtypesSettings.Text = "++Netzwerkvariablen-Typen (SNVT)"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTtempOffset)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTtempOffset)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTminRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTminRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.mtbUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTdeviceType)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.btnUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTdeviceTypeSelection)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCTPmaxOut)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCTPmaxOut)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTdeviceType)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 204)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblSCPTtempOffset
        '
        Me.lblSCPTtempOffset.AutoSize = True
        Me.lblSCPTtempOffset.Location = New System.Drawing.Point(8, 178)
        Me.lblSCPTtempOffset.Name = "lblSCPTtempOffset"
        Me.lblSCPTtempOffset.Size = New System.Drawing.Size(121, 13)
        Me.lblSCPTtempOffset.TabIndex = 14
        Me.lblSCPTtempOffset.Text = "+Temperaturoffset [K]:"
        '
        'nudSCPTtempOffset
        '
        Me.nudSCPTtempOffset.Location = New System.Drawing.Point(208, 176)
        Me.nudSCPTtempOffset.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTtempOffset.Name = "nudSCPTtempOffset"
        Me.nudSCPTtempOffset.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTtempOffset.TabIndex = 15
        '
        'lblSCPTmaxRnge
        '
        Me.lblSCPTmaxRnge.AutoSize = True
        Me.lblSCPTmaxRnge.Location = New System.Drawing.Point(8, 154)
        Me.lblSCPTmaxRnge.Name = "lblSCPTmaxRnge"
        Me.lblSCPTmaxRnge.Size = New System.Drawing.Size(136, 13)
        Me.lblSCPTmaxRnge.TabIndex = 12
        Me.lblSCPTmaxRnge.Text = "+oberer Messbereich [°C]:"
        '
        'nudSCPTmaxRnge
        '
        Me.nudSCPTmaxRnge.Location = New System.Drawing.Point(208, 152)
        Me.nudSCPTmaxRnge.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxRnge.Name = "nudSCPTmaxRnge"
        Me.nudSCPTmaxRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxRnge.TabIndex = 13
        '
        'lblSCPTminRnge
        '
        Me.lblSCPTminRnge.AutoSize = True
        Me.lblSCPTminRnge.Location = New System.Drawing.Point(8, 130)
        Me.lblSCPTminRnge.Name = "lblSCPTminRnge"
        Me.lblSCPTminRnge.Size = New System.Drawing.Size(140, 13)
        Me.lblSCPTminRnge.TabIndex = 10
        Me.lblSCPTminRnge.Text = "+unterer Messbereich [°C]:"
        '
        'nudSCPTminRnge
        '
        Me.nudSCPTminRnge.Location = New System.Drawing.Point(208, 128)
        Me.nudSCPTminRnge.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTminRnge.Name = "nudSCPTminRnge"
        Me.nudSCPTminRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTminRnge.TabIndex = 11
        '
        'mtbUCPTenoceanID
        '
        Me.mtbUCPTenoceanID.Location = New System.Drawing.Point(208, 56)
        Me.mtbUCPTenoceanID.Mask = "&&:&&:&&:&&"
        Me.mtbUCPTenoceanID.Name = "mtbUCPTenoceanID"
        Me.mtbUCPTenoceanID.Size = New System.Drawing.Size(72, 21)
        Me.mtbUCPTenoceanID.TabIndex = 4
        '
        'cboUCPTdeviceType
        '
        Me.cboUCPTdeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdeviceType.FormattingEnabled = True
        Me.cboUCPTdeviceType.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTdeviceType.Name = "cboUCPTdeviceType"
        Me.cboUCPTdeviceType.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdeviceType.TabIndex = 2
        '
        'btnUCPTenoceanID
        '
        Me.btnUCPTenoceanID.Location = New System.Drawing.Point(296, 56)
        Me.btnUCPTenoceanID.Name = "btnUCPTenoceanID"
        Me.btnUCPTenoceanID.Size = New System.Drawing.Size(88, 21)
        Me.btnUCPTenoceanID.TabIndex = 5
        Me.btnUCPTenoceanID.Text = "+Lernen..."
        Me.btnUCPTenoceanID.UseVisualStyleBackColor = True
        '
        'lblUCPTenoceanID
        '
        Me.lblUCPTenoceanID.AutoSize = True
        Me.lblUCPTenoceanID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTenoceanID.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTenoceanID.Name = "lblUCPTenoceanID"
        Me.lblUCPTenoceanID.Size = New System.Drawing.Size(67, 13)
        Me.lblUCPTenoceanID.TabIndex = 3
        Me.lblUCPTenoceanID.Text = "+Sensor-ID:"
        '
        'cboUCPTdeviceTypeSelection
        '
        Me.cboUCPTdeviceTypeSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdeviceTypeSelection.FormattingEnabled = True
        Me.cboUCPTdeviceTypeSelection.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdeviceTypeSelection.Name = "cboUCPTdeviceTypeSelection"
        Me.cboUCPTdeviceTypeSelection.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdeviceTypeSelection.TabIndex = 1
        '
        'lblSCTPmaxOut
        '
        Me.lblSCTPmaxOut.AutoSize = True
        Me.lblSCTPmaxOut.Location = New System.Drawing.Point(8, 106)
        Me.lblSCTPmaxOut.Name = "lblSCTPmaxOut"
        Me.lblSCTPmaxOut.Size = New System.Drawing.Size(156, 13)
        Me.lblSCTPmaxOut.TabIndex = 8
        Me.lblSCTPmaxOut.Text = "+maximaler Ausgabewert [%]:"
        '
        'lblSCPTmaxSendTime
        '
        Me.lblSCPTmaxSendTime.AutoSize = True
        Me.lblSCPTmaxSendTime.Location = New System.Drawing.Point(8, 82)
        Me.lblSCPTmaxSendTime.Name = "lblSCPTmaxSendTime"
        Me.lblSCPTmaxSendTime.Size = New System.Drawing.Size(126, 13)
        Me.lblSCPTmaxSendTime.TabIndex = 6
        Me.lblSCPTmaxSendTime.Text = "+Sendeintervall NV's [s]:"
        '
        'nudSCTPmaxOut
        '
        Me.nudSCTPmaxOut.Location = New System.Drawing.Point(208, 104)
        Me.nudSCTPmaxOut.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCTPmaxOut.Name = "nudSCTPmaxOut"
        Me.nudSCTPmaxOut.Size = New System.Drawing.Size(59, 21)
        Me.nudSCTPmaxOut.TabIndex = 9
        '
        'nudSCPTmaxSendTime
        '
        Me.nudSCPTmaxSendTime.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTmaxSendTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTmaxSendTime.Location = New System.Drawing.Point(208, 80)
        Me.nudSCPTmaxSendTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxSendTime.Name = "nudSCPTmaxSendTime"
        Me.nudSCPTmaxSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxSendTime.TabIndex = 7
        '
        'lblUCPTdeviceType
        '
        Me.lblUCPTdeviceType.AutoSize = True
        Me.lblUCPTdeviceType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTdeviceType.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdeviceType.Name = "lblUCPTdeviceType"
        Me.lblUCPTdeviceType.Size = New System.Drawing.Size(46, 13)
        Me.lblUCPTdeviceType.TabIndex = 0
        Me.lblUCPTdeviceType.Text = "+Gerät:"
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
        'ctlEvrilorSensorSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 790)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorSensorSettings"
        Me.Size = New System.Drawing.Size(561, 810)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlKeySettingsControls.ResumeLayout(False)
        Me.pnlKeySettingsControls.PerformLayout()
        Me.pnlKeySettings.ResumeLayout(False)
        Me.pnlNVtypesSettingsControls.ResumeLayout(False)
        Me.pnlNVtypesSettingsControls.PerformLayout()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlNVtypesSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudSCPTtempOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCTPmaxOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
