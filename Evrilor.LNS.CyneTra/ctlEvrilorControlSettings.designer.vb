<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEvrilorControlSettings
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
        Me.txtnvoUnitStatus = New System.Windows.Forms.TextBox()
        Me.lblnvoUnitStatus = New System.Windows.Forms.Label()
        Me.btnnviApplicMode = New System.Windows.Forms.Button()
        Me.lblnviApplicMode = New System.Windows.Forms.Label()
        Me.cbonviApplicMode = New System.Windows.Forms.ComboBox()
        Me.btnnviDewPtSensor = New System.Windows.Forms.Button()
        Me.lblnviDewPtSensor = New System.Windows.Forms.Label()
        Me.txtnviDewPtSensor = New System.Windows.Forms.TextBox()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoDewPtSensor = New System.Windows.Forms.TextBox()
        Me.lblnvoDewPtSensor = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.txtnvoEnergyHoldOff = New System.Windows.Forms.TextBox()
        Me.btnnviEnergyHoldOff = New System.Windows.Forms.Button()
        Me.lblnviEnergyHoldOff = New System.Windows.Forms.Label()
        Me.txtnviEnergyHoldOff = New System.Windows.Forms.TextBox()
        Me.lblnvoEnergyHoldOff = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTgeneralCP10 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP10 = New System.Windows.Forms.ComboBox()
        Me.lblSCPTnumValves = New System.Windows.Forms.Label()
        Me.cboSCPTnumValves = New System.Windows.Forms.ComboBox()
        Me.lblSCPThvacMode = New System.Windows.Forms.Label()
        Me.cboSCPThvacMode = New System.Windows.Forms.ComboBox()
        Me.lblUCPTpwmCycleTime = New System.Windows.Forms.Label()
        Me.nudUCPTpwmCycleTime = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTmaxSendTime = New System.Windows.Forms.Label()
        Me.nudSCPTmaxSendTime = New System.Windows.Forms.NumericUpDown()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudUCPTpwmCycleTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 3)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 5
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoUnitStatus)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoUnitStatus)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviApplicMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviApplicMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.cbonviApplicMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviDewPtSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviDewPtSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviDewPtSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoDewPtSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoDewPtSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoEnergyHoldOff)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviEnergyHoldOff)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviEnergyHoldOff)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviEnergyHoldOff)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoEnergyHoldOff)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 261)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 498)
        Me.pnlMonitoringControlControls.TabIndex = 7
        '
        'txtnvoUnitStatus
        '
        Me.txtnvoUnitStatus.Location = New System.Drawing.Point(219, 193)
        Me.txtnvoUnitStatus.Name = "txtnvoUnitStatus"
        Me.txtnvoUnitStatus.ReadOnly = True
        Me.txtnvoUnitStatus.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoUnitStatus.TabIndex = 35
        '
        'lblnvoUnitStatus
        '
        Me.lblnvoUnitStatus.AutoSize = True
        Me.lblnvoUnitStatus.Location = New System.Drawing.Point(8, 196)
        Me.lblnvoUnitStatus.Name = "lblnvoUnitStatus"
        Me.lblnvoUnitStatus.Size = New System.Drawing.Size(87, 13)
        Me.lblnvoUnitStatus.TabIndex = 34
        Me.lblnvoUnitStatus.Text = "+nvoUnitStatus:"
        '
        'btnnviApplicMode
        '
        Me.btnnviApplicMode.Location = New System.Drawing.Point(411, 111)
        Me.btnnviApplicMode.Name = "btnnviApplicMode"
        Me.btnnviApplicMode.Size = New System.Drawing.Size(88, 21)
        Me.btnnviApplicMode.TabIndex = 33
        Me.btnnviApplicMode.Text = "+Schreiben"
        Me.btnnviApplicMode.UseVisualStyleBackColor = True
        '
        'lblnviApplicMode
        '
        Me.lblnviApplicMode.AutoSize = True
        Me.lblnviApplicMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviApplicMode.Location = New System.Drawing.Point(8, 115)
        Me.lblnviApplicMode.Name = "lblnviApplicMode"
        Me.lblnviApplicMode.Size = New System.Drawing.Size(87, 13)
        Me.lblnviApplicMode.TabIndex = 32
        Me.lblnviApplicMode.Text = "+nviApplicMode:"
        '
        'cbonviApplicMode
        '
        Me.cbonviApplicMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbonviApplicMode.FormattingEnabled = True
        Me.cbonviApplicMode.Location = New System.Drawing.Point(219, 112)
        Me.cbonviApplicMode.Name = "cbonviApplicMode"
        Me.cbonviApplicMode.Size = New System.Drawing.Size(184, 21)
        Me.cbonviApplicMode.TabIndex = 31
        '
        'btnnviDewPtSensor
        '
        Me.btnnviDewPtSensor.Location = New System.Drawing.Point(411, 85)
        Me.btnnviDewPtSensor.Name = "btnnviDewPtSensor"
        Me.btnnviDewPtSensor.Size = New System.Drawing.Size(88, 21)
        Me.btnnviDewPtSensor.TabIndex = 30
        Me.btnnviDewPtSensor.Text = "+Schreiben"
        Me.btnnviDewPtSensor.UseVisualStyleBackColor = True
        '
        'lblnviDewPtSensor
        '
        Me.lblnviDewPtSensor.AutoSize = True
        Me.lblnviDewPtSensor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviDewPtSensor.Location = New System.Drawing.Point(8, 89)
        Me.lblnviDewPtSensor.Name = "lblnviDewPtSensor"
        Me.lblnviDewPtSensor.Size = New System.Drawing.Size(97, 13)
        Me.lblnviDewPtSensor.TabIndex = 28
        Me.lblnviDewPtSensor.Text = "+nviDewPtSensor:"
        '
        'txtnviDewPtSensor
        '
        Me.txtnviDewPtSensor.Location = New System.Drawing.Point(219, 85)
        Me.txtnviDewPtSensor.Name = "txtnviDewPtSensor"
        Me.txtnviDewPtSensor.Size = New System.Drawing.Size(184, 21)
        Me.txtnviDewPtSensor.TabIndex = 29
        '
        'lblMgmtModeText
        '
        Me.lblMgmtModeText.AutoSize = True
        Me.lblMgmtModeText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMgmtModeText.Location = New System.Drawing.Point(251, 7)
        Me.lblMgmtModeText.Name = "lblMgmtModeText"
        Me.lblMgmtModeText.Size = New System.Drawing.Size(15, 13)
        Me.lblMgmtModeText.TabIndex = 26
        Me.lblMgmtModeText.Text = "+"
        '
        'picMgmtMode
        '
        Me.picMgmtMode.Image = My.Resources.Resources.Offnet_24
        Me.picMgmtMode.InitialImage = Nothing
        Me.picMgmtMode.Location = New System.Drawing.Point(219, 3)
        Me.picMgmtMode.Name = "picMgmtMode"
        Me.picMgmtMode.Size = New System.Drawing.Size(24, 24)
        Me.picMgmtMode.TabIndex = 27
        Me.picMgmtMode.TabStop = False
        '
        'txtnvoDewPtSensor
        '
        Me.txtnvoDewPtSensor.Location = New System.Drawing.Point(219, 166)
        Me.txtnvoDewPtSensor.Name = "txtnvoDewPtSensor"
        Me.txtnvoDewPtSensor.ReadOnly = True
        Me.txtnvoDewPtSensor.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoDewPtSensor.TabIndex = 25
        '
        'lblnvoDewPtSensor
        '
        Me.lblnvoDewPtSensor.AutoSize = True
        Me.lblnvoDewPtSensor.Location = New System.Drawing.Point(8, 169)
        Me.lblnvoDewPtSensor.Name = "lblnvoDewPtSensor"
        Me.lblnvoDewPtSensor.Size = New System.Drawing.Size(101, 13)
        Me.lblnvoDewPtSensor.TabIndex = 24
        Me.lblnvoDewPtSensor.Text = "+nvoDewPtSensor:"
        '
        'lblDeviceStateText
        '
        Me.lblDeviceStateText.AutoSize = True
        Me.lblDeviceStateText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceStateText.Location = New System.Drawing.Point(251, 32)
        Me.lblDeviceStateText.Name = "lblDeviceStateText"
        Me.lblDeviceStateText.Size = New System.Drawing.Size(15, 13)
        Me.lblDeviceStateText.TabIndex = 3
        Me.lblDeviceStateText.Text = "+"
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
        Me.picDeviceState.Location = New System.Drawing.Point(219, 28)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'txtnvoEnergyHoldOff
        '
        Me.txtnvoEnergyHoldOff.Location = New System.Drawing.Point(219, 139)
        Me.txtnvoEnergyHoldOff.Name = "txtnvoEnergyHoldOff"
        Me.txtnvoEnergyHoldOff.ReadOnly = True
        Me.txtnvoEnergyHoldOff.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoEnergyHoldOff.TabIndex = 11
        '
        'btnnviEnergyHoldOff
        '
        Me.btnnviEnergyHoldOff.Location = New System.Drawing.Point(411, 58)
        Me.btnnviEnergyHoldOff.Name = "btnnviEnergyHoldOff"
        Me.btnnviEnergyHoldOff.Size = New System.Drawing.Size(88, 21)
        Me.btnnviEnergyHoldOff.TabIndex = 9
        Me.btnnviEnergyHoldOff.Text = "+Schreiben"
        Me.btnnviEnergyHoldOff.UseVisualStyleBackColor = True
        '
        'lblnviEnergyHoldOff
        '
        Me.lblnviEnergyHoldOff.AutoSize = True
        Me.lblnviEnergyHoldOff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviEnergyHoldOff.Location = New System.Drawing.Point(8, 62)
        Me.lblnviEnergyHoldOff.Name = "lblnviEnergyHoldOff"
        Me.lblnviEnergyHoldOff.Size = New System.Drawing.Size(104, 13)
        Me.lblnviEnergyHoldOff.TabIndex = 7
        Me.lblnviEnergyHoldOff.Text = "+nviEnergyHoldOff:"
        '
        'txtnviEnergyHoldOff
        '
        Me.txtnviEnergyHoldOff.Location = New System.Drawing.Point(219, 58)
        Me.txtnviEnergyHoldOff.Name = "txtnviEnergyHoldOff"
        Me.txtnviEnergyHoldOff.Size = New System.Drawing.Size(184, 21)
        Me.txtnviEnergyHoldOff.TabIndex = 8
        '
        'lblnvoEnergyHoldOff
        '
        Me.lblnvoEnergyHoldOff.AutoSize = True
        Me.lblnvoEnergyHoldOff.Location = New System.Drawing.Point(8, 143)
        Me.lblnvoEnergyHoldOff.Name = "lblnvoEnergyHoldOff"
        Me.lblnvoEnergyHoldOff.Size = New System.Drawing.Size(108, 13)
        Me.lblnvoEnergyHoldOff.TabIndex = 10
        Me.lblnvoEnergyHoldOff.Text = "+nvoEnergyHoldOff:"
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
        Me.lblGeneralSettings.Text = "++Allgemeine Parameter"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP10)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP10)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTnumValves)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboSCPTnumValves)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPThvacMode)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboSCPThvacMode)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTpwmCycleTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTpwmCycleTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 156)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTgeneralCP10
        '
        Me.lblUCPTgeneralCP10.AutoSize = True
        Me.lblUCPTgeneralCP10.Location = New System.Drawing.Point(8, 119)
        Me.lblUCPTgeneralCP10.Name = "lblUCPTgeneralCP10"
        Me.lblUCPTgeneralCP10.Size = New System.Drawing.Size(176, 13)
        Me.lblUCPTgeneralCP10.TabIndex = 25
        Me.lblUCPTgeneralCP10.Text = "+Minimale Stellgröße auch bei 0 %:"
        '
        'cboUCPTgeneralCP10
        '
        Me.cboUCPTgeneralCP10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP10.FormattingEnabled = True
        Me.cboUCPTgeneralCP10.Location = New System.Drawing.Point(219, 116)
        Me.cboUCPTgeneralCP10.Name = "cboUCPTgeneralCP10"
        Me.cboUCPTgeneralCP10.Size = New System.Drawing.Size(184, 21)
        Me.cboUCPTgeneralCP10.TabIndex = 24
        '
        'lblSCPTnumValves
        '
        Me.lblSCPTnumValves.AutoSize = True
        Me.lblSCPTnumValves.Location = New System.Drawing.Point(8, 92)
        Me.lblSCPTnumValves.Name = "lblSCPTnumValves"
        Me.lblSCPTnumValves.Size = New System.Drawing.Size(54, 13)
        Me.lblSCPTnumValves.TabIndex = 23
        Me.lblSCPTnumValves.Text = "+System:"
        '
        'cboSCPTnumValves
        '
        Me.cboSCPTnumValves.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSCPTnumValves.FormattingEnabled = True
        Me.cboSCPTnumValves.Items.AddRange(New Object() {"HVAC_AUTO", "HVAC_HEAT", "HVAC_COOL", "HVAC_OFF"})
        Me.cboSCPTnumValves.Location = New System.Drawing.Point(219, 89)
        Me.cboSCPTnumValves.Name = "cboSCPTnumValves"
        Me.cboSCPTnumValves.Size = New System.Drawing.Size(184, 21)
        Me.cboSCPTnumValves.TabIndex = 22
        '
        'lblSCPThvacMode
        '
        Me.lblSCPThvacMode.AutoSize = True
        Me.lblSCPThvacMode.Location = New System.Drawing.Point(8, 65)
        Me.lblSCPThvacMode.Name = "lblSCPThvacMode"
        Me.lblSCPThvacMode.Size = New System.Drawing.Size(81, 13)
        Me.lblSCPThvacMode.TabIndex = 21
        Me.lblSCPThvacMode.Text = "+Reglermodus:"
        '
        'cboSCPThvacMode
        '
        Me.cboSCPThvacMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSCPThvacMode.FormattingEnabled = True
        Me.cboSCPThvacMode.Items.AddRange(New Object() {"HVAC_AUTO", "HVAC_HEAT", "HVAC_COOL", "HVAC_OFF"})
        Me.cboSCPThvacMode.Location = New System.Drawing.Point(219, 62)
        Me.cboSCPThvacMode.Name = "cboSCPThvacMode"
        Me.cboSCPThvacMode.Size = New System.Drawing.Size(184, 21)
        Me.cboSCPThvacMode.TabIndex = 20
        '
        'lblUCPTpwmCycleTime
        '
        Me.lblUCPTpwmCycleTime.AutoSize = True
        Me.lblUCPTpwmCycleTime.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTpwmCycleTime.Name = "lblUCPTpwmCycleTime"
        Me.lblUCPTpwmCycleTime.Size = New System.Drawing.Size(104, 13)
        Me.lblUCPTpwmCycleTime.TabIndex = 18
        Me.lblUCPTpwmCycleTime.Text = "+PWM-Zyklus [min]:"
        '
        'nudUCPTpwmCycleTime
        '
        Me.nudUCPTpwmCycleTime.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTpwmCycleTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTpwmCycleTime.Location = New System.Drawing.Point(219, 8)
        Me.nudUCPTpwmCycleTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTpwmCycleTime.Name = "nudUCPTpwmCycleTime"
        Me.nudUCPTpwmCycleTime.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTpwmCycleTime.TabIndex = 19
        '
        'lblSCPTmaxSendTime
        '
        Me.lblSCPTmaxSendTime.AutoSize = True
        Me.lblSCPTmaxSendTime.Location = New System.Drawing.Point(8, 37)
        Me.lblSCPTmaxSendTime.Name = "lblSCPTmaxSendTime"
        Me.lblSCPTmaxSendTime.Size = New System.Drawing.Size(167, 13)
        Me.lblSCPTmaxSendTime.TabIndex = 10
        Me.lblSCPTmaxSendTime.Text = "+Regelzyklus - MaxSendTime [s]:"
        '
        'nudSCPTmaxSendTime
        '
        Me.nudSCPTmaxSendTime.Location = New System.Drawing.Point(219, 35)
        Me.nudSCPTmaxSendTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSCPTmaxSendTime.Name = "nudSCPTmaxSendTime"
        Me.nudSCPTmaxSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxSendTime.TabIndex = 11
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
        Me.lblHeadline.Size = New System.Drawing.Size(226, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Allgemeine Regler-Einstellungen"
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
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 238)
        Me.pnlMonitoringControl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMonitoringControl.Name = "pnlMonitoringControl"
        Me.pnlMonitoringControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMonitoringControl.Size = New System.Drawing.Size(555, 22)
        Me.pnlMonitoringControl.TabIndex = 11
        '
        'chkMonitoring
        '
        Me.chkMonitoring.AutoSize = True
        Me.chkMonitoring.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chkMonitoring.Location = New System.Drawing.Point(223, 1)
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
        Me.lblMonitoringControl.TabIndex = 2
        Me.lblMonitoringControl.Text = "++Visualisierung"
        '
        'ctlEvrilorControlSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorControlSettings"
        Me.Size = New System.Drawing.Size(561, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudUCPTpwmCycleTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCPTmaxSendTime As System.Windows.Forms.Label
    Friend WithEvents nudSCPTmaxSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTpwmCycleTime As System.Windows.Forms.Label
    Friend WithEvents nudUCPTpwmCycleTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents txtnvoDewPtSensor As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoDewPtSensor As System.Windows.Forms.Label
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents txtnvoEnergyHoldOff As System.Windows.Forms.TextBox
    Friend WithEvents btnnviEnergyHoldOff As System.Windows.Forms.Button
    Friend WithEvents lblnviEnergyHoldOff As System.Windows.Forms.Label
    Friend WithEvents txtnviEnergyHoldOff As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoEnergyHoldOff As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents btnnviDewPtSensor As System.Windows.Forms.Button
    Friend WithEvents lblnviDewPtSensor As System.Windows.Forms.Label
    Friend WithEvents txtnviDewPtSensor As System.Windows.Forms.TextBox
    Friend WithEvents cboSCPThvacMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnnviApplicMode As System.Windows.Forms.Button
    Friend WithEvents lblnviApplicMode As System.Windows.Forms.Label
    Friend WithEvents cbonviApplicMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCPThvacMode As System.Windows.Forms.Label
    Friend WithEvents txtnvoUnitStatus As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoUnitStatus As System.Windows.Forms.Label
    Friend WithEvents lblSCPTnumValves As System.Windows.Forms.Label
    Friend WithEvents cboSCPTnumValves As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP10 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP10 As System.Windows.Forms.ComboBox
End Class
