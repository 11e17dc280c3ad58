<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEvrilorTransmitterSettings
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
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel()
        Me.btnnviHVACTemp = New System.Windows.Forms.Button()
        Me.btnnviSetpoint = New System.Windows.Forms.Button()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnviSetpoint = New System.Windows.Forms.TextBox()
        Me.txtnviHVACTemp = New System.Windows.Forms.TextBox()
        Me.btnnviMultiIn_1 = New System.Windows.Forms.Button()
        Me.txtnviMultiIn_1 = New System.Windows.Forms.TextBox()
        Me.btnnviMultiIn_2 = New System.Windows.Forms.Button()
        Me.lblnviMultiIn_2 = New System.Windows.Forms.Label()
        Me.txtnviMultiIn_2 = New System.Windows.Forms.TextBox()
        Me.lblnviSetpoint = New System.Windows.Forms.Label()
        Me.lblnviHVACTemp = New System.Windows.Forms.Label()
        Me.lblnviMultiIn_1 = New System.Windows.Forms.Label()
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
        Me.cboSNVTnviMultiIn_2 = New System.Windows.Forms.ComboBox()
        Me.cboSNVTnviMultiIn_1 = New System.Windows.Forms.ComboBox()
        Me.lblSNVTnviMultiIn_2 = New System.Windows.Forms.Label()
        Me.lblSNVTnviMultiIn_1 = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlNVtypesSettings = New System.Windows.Forms.Panel()
        Me.lblNVtypesSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.btnUCPTenoceanID = New System.Windows.Forms.Button()
        Me.lblSCPTmaxRnge = New System.Windows.Forms.Label()
        Me.nudSCPTmaxRnge = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTminRnge = New System.Windows.Forms.Label()
        Me.nudSCPTminRnge = New System.Windows.Forms.NumericUpDown()
        Me.mtbUCPTenoceanID = New System.Windows.Forms.MaskedTextBox()
        Me.cboUCPTdeviceType = New System.Windows.Forms.ComboBox()
        Me.lblUCPTenoceanID = New System.Windows.Forms.Label()
        Me.cboUCPTdeviceTypeSelection = New System.Windows.Forms.ComboBox()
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
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(511, 642)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviHVACTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviHVACTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMultiIn_1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMultiIn_1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMultiIn_2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMultiIn_2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMultiIn_2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviHVACTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMultiIn_1)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 463)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(501, 156)
        Me.pnlMonitoringControlControls.TabIndex = 8
        '
        'btnnviHVACTemp
        '
        Me.btnnviHVACTemp.Location = New System.Drawing.Point(400, 56)
        Me.btnnviHVACTemp.Name = "btnnviHVACTemp"
        Me.btnnviHVACTemp.Size = New System.Drawing.Size(88, 21)
        Me.btnnviHVACTemp.TabIndex = 6
        Me.btnnviHVACTemp.Text = "+Schreiben"
        Me.btnnviHVACTemp.UseVisualStyleBackColor = True
        '
        'btnnviSetpoint
        '
        Me.btnnviSetpoint.Location = New System.Drawing.Point(400, 80)
        Me.btnnviSetpoint.Name = "btnnviSetpoint"
        Me.btnnviSetpoint.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetpoint.TabIndex = 9
        Me.btnnviSetpoint.Text = "+Schreiben"
        Me.btnnviSetpoint.UseVisualStyleBackColor = True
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
        'txtnviSetpoint
        '
        Me.txtnviSetpoint.Location = New System.Drawing.Point(208, 80)
        Me.txtnviSetpoint.Name = "txtnviSetpoint"
        Me.txtnviSetpoint.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSetpoint.TabIndex = 8
        '
        'txtnviHVACTemp
        '
        Me.txtnviHVACTemp.Location = New System.Drawing.Point(208, 56)
        Me.txtnviHVACTemp.Name = "txtnviHVACTemp"
        Me.txtnviHVACTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnviHVACTemp.TabIndex = 5
        '
        'btnnviMultiIn_1
        '
        Me.btnnviMultiIn_1.Location = New System.Drawing.Point(400, 104)
        Me.btnnviMultiIn_1.Name = "btnnviMultiIn_1"
        Me.btnnviMultiIn_1.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMultiIn_1.TabIndex = 12
        Me.btnnviMultiIn_1.Text = "+Schreiben"
        Me.btnnviMultiIn_1.UseVisualStyleBackColor = True
        '
        'txtnviMultiIn_1
        '
        Me.txtnviMultiIn_1.Location = New System.Drawing.Point(208, 104)
        Me.txtnviMultiIn_1.Name = "txtnviMultiIn_1"
        Me.txtnviMultiIn_1.Size = New System.Drawing.Size(184, 21)
        Me.txtnviMultiIn_1.TabIndex = 11
        '
        'btnnviMultiIn_2
        '
        Me.btnnviMultiIn_2.Location = New System.Drawing.Point(400, 128)
        Me.btnnviMultiIn_2.Name = "btnnviMultiIn_2"
        Me.btnnviMultiIn_2.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMultiIn_2.TabIndex = 15
        Me.btnnviMultiIn_2.Text = "+Schreiben"
        Me.btnnviMultiIn_2.UseVisualStyleBackColor = True
        '
        'lblnviMultiIn_2
        '
        Me.lblnviMultiIn_2.AutoSize = True
        Me.lblnviMultiIn_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMultiIn_2.Location = New System.Drawing.Point(8, 130)
        Me.lblnviMultiIn_2.Name = "lblnviMultiIn_2"
        Me.lblnviMultiIn_2.Size = New System.Drawing.Size(77, 13)
        Me.lblnviMultiIn_2.TabIndex = 13
        Me.lblnviMultiIn_2.Text = "+nviMultiIn_2:"
        '
        'txtnviMultiIn_2
        '
        Me.txtnviMultiIn_2.Location = New System.Drawing.Point(208, 128)
        Me.txtnviMultiIn_2.Name = "txtnviMultiIn_2"
        Me.txtnviMultiIn_2.Size = New System.Drawing.Size(184, 21)
        Me.txtnviMultiIn_2.TabIndex = 14
        '
        'lblnviSetpoint
        '
        Me.lblnviSetpoint.AutoSize = True
        Me.lblnviSetpoint.Location = New System.Drawing.Point(8, 82)
        Me.lblnviSetpoint.Name = "lblnviSetpoint"
        Me.lblnviSetpoint.Size = New System.Drawing.Size(73, 13)
        Me.lblnviSetpoint.TabIndex = 7
        Me.lblnviSetpoint.Text = "+nviSetpoint:"
        '
        'lblnviHVACTemp
        '
        Me.lblnviHVACTemp.AutoSize = True
        Me.lblnviHVACTemp.Location = New System.Drawing.Point(8, 58)
        Me.lblnviHVACTemp.Name = "lblnviHVACTemp"
        Me.lblnviHVACTemp.Size = New System.Drawing.Size(109, 13)
        Me.lblnviHVACTemp.TabIndex = 4
        Me.lblnviHVACTemp.Text = "+nviHVACTemp [°C]:"
        '
        'lblnviMultiIn_1
        '
        Me.lblnviMultiIn_1.AutoSize = True
        Me.lblnviMultiIn_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMultiIn_1.Location = New System.Drawing.Point(8, 106)
        Me.lblnviMultiIn_1.Name = "lblnviMultiIn_1"
        Me.lblnviMultiIn_1.Size = New System.Drawing.Size(77, 13)
        Me.lblnviMultiIn_1.TabIndex = 10
        Me.lblnviMultiIn_1.Text = "+nviMultiIn_1:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 440)
        Me.pnlMonitoringControl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMonitoringControl.Name = "pnlMonitoringControl"
        Me.pnlMonitoringControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMonitoringControl.Size = New System.Drawing.Size(505, 22)
        Me.pnlMonitoringControl.TabIndex = 7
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
        Me.lblMonitoringControl.Size = New System.Drawing.Size(505, 21)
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
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 326)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(501, 108)
        Me.pnlKeySettingsControls.TabIndex = 6
        '
        'cboUCPTdiConfigByte3Function
        '
        Me.cboUCPTdiConfigByte3Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3Function.Location = New System.Drawing.Point(304, 80)
        Me.cboUCPTdiConfigByte3Function.Name = "cboUCPTdiConfigByte3Function"
        Me.cboUCPTdiConfigByte3Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte3Function.TabIndex = 11
        '
        'cboUCPTdiConfigByte2Function
        '
        Me.cboUCPTdiConfigByte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2Function.Location = New System.Drawing.Point(304, 56)
        Me.cboUCPTdiConfigByte2Function.Name = "cboUCPTdiConfigByte2Function"
        Me.cboUCPTdiConfigByte2Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte2Function.TabIndex = 8
        '
        'cboUCPTdiConfigByte1Function
        '
        Me.cboUCPTdiConfigByte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1Function.Location = New System.Drawing.Point(304, 32)
        Me.cboUCPTdiConfigByte1Function.Name = "cboUCPTdiConfigByte1Function"
        Me.cboUCPTdiConfigByte1Function.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTdiConfigByte1Function.TabIndex = 5
        '
        'cboUCPTdiConfigByte0Function
        '
        Me.cboUCPTdiConfigByte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0Function.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0Function.Location = New System.Drawing.Point(304, 8)
        Me.cboUCPTdiConfigByte0Function.Name = "cboUCPTdiConfigByte0Function"
        Me.cboUCPTdiConfigByte0Function.Size = New System.Drawing.Size(184, 21)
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
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 303)
        Me.pnlKeySettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlKeySettings.Name = "pnlKeySettings"
        Me.pnlKeySettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlKeySettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlKeySettings.TabIndex = 5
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
        Me.lblKeySettings.Size = New System.Drawing.Size(505, 21)
        Me.lblKeySettings.TabIndex = 0
        Me.lblKeySettings.Text = "++Tastenfunktionen"
        '
        'pnlNVtypesSettingsControls
        '
        Me.pnlNVtypesSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboSNVTnviMultiIn_2)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.cboSNVTnviMultiIn_1)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblSNVTnviMultiIn_2)
        Me.pnlNVtypesSettingsControls.Controls.Add(Me.lblSNVTnviMultiIn_1)
        Me.pnlNVtypesSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNVtypesSettingsControls.Location = New System.Drawing.Point(7, 237)
        Me.pnlNVtypesSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlNVtypesSettingsControls.Name = "pnlNVtypesSettingsControls"
        Me.pnlNVtypesSettingsControls.Size = New System.Drawing.Size(501, 60)
        Me.pnlNVtypesSettingsControls.TabIndex = 4
        '
        'cboSNVTnviMultiIn_2
        '
        Me.cboSNVTnviMultiIn_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnviMultiIn_2.FormattingEnabled = True
        Me.cboSNVTnviMultiIn_2.Location = New System.Drawing.Point(208, 32)
        Me.cboSNVTnviMultiIn_2.Name = "cboSNVTnviMultiIn_2"
        Me.cboSNVTnviMultiIn_2.Size = New System.Drawing.Size(280, 21)
        Me.cboSNVTnviMultiIn_2.TabIndex = 3
        '
        'cboSNVTnviMultiIn_1
        '
        Me.cboSNVTnviMultiIn_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSNVTnviMultiIn_1.FormattingEnabled = True
        Me.cboSNVTnviMultiIn_1.Location = New System.Drawing.Point(208, 8)
        Me.cboSNVTnviMultiIn_1.Name = "cboSNVTnviMultiIn_1"
        Me.cboSNVTnviMultiIn_1.Size = New System.Drawing.Size(280, 21)
        Me.cboSNVTnviMultiIn_1.TabIndex = 1
        '
        'lblSNVTnviMultiIn_2
        '
        Me.lblSNVTnviMultiIn_2.AutoSize = True
        Me.lblSNVTnviMultiIn_2.Location = New System.Drawing.Point(8, 34)
        Me.lblSNVTnviMultiIn_2.Name = "lblSNVTnviMultiIn_2"
        Me.lblSNVTnviMultiIn_2.Size = New System.Drawing.Size(77, 13)
        Me.lblSNVTnviMultiIn_2.TabIndex = 2
        Me.lblSNVTnviMultiIn_2.Text = "+nviMultiIn_2:"
        '
        'lblSNVTnviMultiIn_1
        '
        Me.lblSNVTnviMultiIn_1.AutoSize = True
        Me.lblSNVTnviMultiIn_1.Location = New System.Drawing.Point(8, 10)
        Me.lblSNVTnviMultiIn_1.Name = "lblSNVTnviMultiIn_1"
        Me.lblSNVTnviMultiIn_1.Size = New System.Drawing.Size(77, 13)
        Me.lblSNVTnviMultiIn_1.TabIndex = 0
        Me.lblSNVTnviMultiIn_1.Text = "+nviMultiIn_1:"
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
        Me.pnlGeneralSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlGeneralSettings.TabIndex = 1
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
        Me.lblGeneralSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblGeneralSettings.TabIndex = 0
        Me.lblGeneralSettings.Text = "++Allgemeine Transmitterparameter"
        '
        'pnlNVtypesSettings
        '
        Me.pnlNVtypesSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlNVtypesSettings.Controls.Add(Me.lblNVtypesSettings)
        Me.pnlNVtypesSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNVtypesSettings.Location = New System.Drawing.Point(3, 214)
        Me.pnlNVtypesSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlNVtypesSettings.Name = "pnlNVtypesSettings"
        Me.pnlNVtypesSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlNVtypesSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlNVtypesSettings.TabIndex = 3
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
        Me.lblNVtypesSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblNVtypesSettings.TabIndex = 0
        Me.lblNVtypesSettings.Text = "++Netzwerkvariablen-Typen (SNVT)"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.btnUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTminRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTminRnge)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.mtbUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTdeviceType)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTenoceanID)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTdeviceTypeSelection)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTdeviceType)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(501, 132)
        Me.pnlGeneralSettingsControls.TabIndex = 2
        '
        'btnUCPTenoceanID
        '
        Me.btnUCPTenoceanID.Location = New System.Drawing.Point(286, 56)
        Me.btnUCPTenoceanID.Name = "btnUCPTenoceanID"
        Me.btnUCPTenoceanID.Size = New System.Drawing.Size(88, 21)
        Me.btnUCPTenoceanID.TabIndex = 9
        Me.btnUCPTenoceanID.Text = "+Lernen..."
        Me.btnUCPTenoceanID.UseVisualStyleBackColor = True
        '
        'lblSCPTmaxRnge
        '
        Me.lblSCPTmaxRnge.AutoSize = True
        Me.lblSCPTmaxRnge.Location = New System.Drawing.Point(8, 106)
        Me.lblSCPTmaxRnge.Name = "lblSCPTmaxRnge"
        Me.lblSCPTmaxRnge.Size = New System.Drawing.Size(136, 13)
        Me.lblSCPTmaxRnge.TabIndex = 7
        Me.lblSCPTmaxRnge.Text = "+oberer Messbereich [°C]:"
        '
        'nudSCPTmaxRnge
        '
        Me.nudSCPTmaxRnge.Location = New System.Drawing.Point(208, 104)
        Me.nudSCPTmaxRnge.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxRnge.Name = "nudSCPTmaxRnge"
        Me.nudSCPTmaxRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxRnge.TabIndex = 8
        '
        'lblSCPTminRnge
        '
        Me.lblSCPTminRnge.AutoSize = True
        Me.lblSCPTminRnge.Location = New System.Drawing.Point(8, 82)
        Me.lblSCPTminRnge.Name = "lblSCPTminRnge"
        Me.lblSCPTminRnge.Size = New System.Drawing.Size(140, 13)
        Me.lblSCPTminRnge.TabIndex = 5
        Me.lblSCPTminRnge.Text = "+unterer Messbereich [°C]:"
        '
        'nudSCPTminRnge
        '
        Me.nudSCPTminRnge.Location = New System.Drawing.Point(208, 80)
        Me.nudSCPTminRnge.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTminRnge.Name = "nudSCPTminRnge"
        Me.nudSCPTminRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTminRnge.TabIndex = 6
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
        Me.cboUCPTdeviceType.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTdeviceType.TabIndex = 2
        '
        'lblUCPTenoceanID
        '
        Me.lblUCPTenoceanID.AutoSize = True
        Me.lblUCPTenoceanID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTenoceanID.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTenoceanID.Name = "lblUCPTenoceanID"
        Me.lblUCPTenoceanID.Size = New System.Drawing.Size(89, 13)
        Me.lblUCPTenoceanID.TabIndex = 3
        Me.lblUCPTenoceanID.Text = "+Transmitter-ID:"
        '
        'cboUCPTdeviceTypeSelection
        '
        Me.cboUCPTdeviceTypeSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdeviceTypeSelection.FormattingEnabled = True
        Me.cboUCPTdeviceTypeSelection.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdeviceTypeSelection.Name = "cboUCPTdeviceTypeSelection"
        Me.cboUCPTdeviceTypeSelection.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTdeviceTypeSelection.TabIndex = 1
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
        Me.pnlHeadline.Size = New System.Drawing.Size(501, 47)
        Me.pnlHeadline.TabIndex = 0
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(186, 16)
        Me.lblHeadline.TabIndex = 0
        Me.lblHeadline.Text = "+Transmitter-Einstellungen"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.TransmitterObject
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'ctlEvrilorTransmitterSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 622)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorTransmitterSettings"
        Me.Size = New System.Drawing.Size(511, 642)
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
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlNVtypesSettings As System.Windows.Forms.Panel
    Friend WithEvents lblNVtypesSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTdeviceType As System.Windows.Forms.Label
    Friend WithEvents pnlNVtypesSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSNVTnviMultiIn_2 As System.Windows.Forms.Label
    Friend WithEvents lblSNVTnviMultiIn_1 As System.Windows.Forms.Label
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
    Friend WithEvents cboUCPTdiConfigByte2FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdeviceTypeSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTenoceanID As System.Windows.Forms.Label
    Friend WithEvents cboSNVTnviMultiIn_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSNVTnviMultiIn_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte3Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents btnnviMultiIn_2 As System.Windows.Forms.Button
    Friend WithEvents lblnviMultiIn_2 As System.Windows.Forms.Label
    Friend WithEvents txtnviMultiIn_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblnviSetpoint As System.Windows.Forms.Label
    Friend WithEvents lblnviHVACTemp As System.Windows.Forms.Label
    Friend WithEvents lblnviMultiIn_1 As System.Windows.Forms.Label
    Friend WithEvents btnnviMultiIn_1 As System.Windows.Forms.Button
    Friend WithEvents txtnviMultiIn_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtnviSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents txtnviHVACTemp As System.Windows.Forms.TextBox
    Friend WithEvents cboUCPTdeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents mtbUCPTenoceanID As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSCPTmaxRnge As System.Windows.Forms.Label
    Friend WithEvents nudSCPTmaxRnge As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTminRnge As System.Windows.Forms.Label
    Friend WithEvents nudSCPTminRnge As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents btnnviHVACTemp As System.Windows.Forms.Button
    Friend WithEvents btnnviSetpoint As System.Windows.Forms.Button
    Friend WithEvents btnUCPTenoceanID As System.Windows.Forms.Button

End Class
