<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07FanSettings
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
        Me.txtnvoFanSpeedCtrl = New System.Windows.Forms.TextBox()
        Me.lblnvoFanSpeedCtrl = New System.Windows.Forms.Label()
        Me.btnnviFanSpeedCmd = New System.Windows.Forms.Button()
        Me.lblnviFanSpeedCmd = New System.Windows.Forms.Label()
        Me.txtnviFanSpeedCmd = New System.Windows.Forms.TextBox()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoFanSpeedCmd = New System.Windows.Forms.TextBox()
        Me.btnnviFanSpeedCtrl = New System.Windows.Forms.Button()
        Me.lblnviFanSpeedCtrl = New System.Windows.Forms.Label()
        Me.txtnviFanSpeedCtrl = New System.Windows.Forms.TextBox()
        Me.lblnvoFanSpeedCmd = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.nudUCPTfanStgMinDay = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTfanStgMinDay = New System.Windows.Forms.Label()
        Me.nudUCPTfanTimingMinOffTime = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTfanTimingMinOffTime = New System.Windows.Forms.Label()
        Me.nudUCPTfanTimingMinOnTime = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanTimingFollowUpTime = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanTimingLeadTime = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTfanTimingMinOnTime = New System.Windows.Forms.Label()
        Me.lblUCPTfanTimingFollowUpTime = New System.Windows.Forms.Label()
        Me.lblUCPTfanTimingLeadTime = New System.Windows.Forms.Label()
        Me.lblUCPTfanSpdStages = New System.Windows.Forms.Label()
        Me.cboUCPTfanSpdStages = New System.Windows.Forms.ComboBox()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudUCPTfanStgMinDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanTimingMinOffTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanTimingMinOnTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanTimingFollowUpTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanTimingLeadTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 3)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 5
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoFanSpeedCtrl)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoFanSpeedCtrl)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviFanSpeedCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviFanSpeedCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviFanSpeedCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoFanSpeedCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviFanSpeedCtrl)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviFanSpeedCtrl)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviFanSpeedCtrl)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoFanSpeedCmd)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 309)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 450)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'txtnvoFanSpeedCtrl
        '
        Me.txtnvoFanSpeedCtrl.Location = New System.Drawing.Point(219, 108)
        Me.txtnvoFanSpeedCtrl.Name = "txtnvoFanSpeedCtrl"
        Me.txtnvoFanSpeedCtrl.ReadOnly = True
        Me.txtnvoFanSpeedCtrl.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoFanSpeedCtrl.TabIndex = 30
        '
        'lblnvoFanSpeedCtrl
        '
        Me.lblnvoFanSpeedCtrl.AutoSize = True
        Me.lblnvoFanSpeedCtrl.Location = New System.Drawing.Point(8, 111)
        Me.lblnvoFanSpeedCtrl.Name = "lblnvoFanSpeedCtrl"
        Me.lblnvoFanSpeedCtrl.Size = New System.Drawing.Size(102, 13)
        Me.lblnvoFanSpeedCtrl.TabIndex = 29
        Me.lblnvoFanSpeedCtrl.Text = "+nvoFanSpeedCtrl:"
        '
        'btnnviFanSpeedCmd
        '
        Me.btnnviFanSpeedCmd.Location = New System.Drawing.Point(411, 82)
        Me.btnnviFanSpeedCmd.Name = "btnnviFanSpeedCmd"
        Me.btnnviFanSpeedCmd.Size = New System.Drawing.Size(88, 21)
        Me.btnnviFanSpeedCmd.TabIndex = 28
        Me.btnnviFanSpeedCmd.Text = "+Schreiben"
        Me.btnnviFanSpeedCmd.UseVisualStyleBackColor = True
        '
        'lblnviFanSpeedCmd
        '
        Me.lblnviFanSpeedCmd.AutoSize = True
        Me.lblnviFanSpeedCmd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviFanSpeedCmd.Location = New System.Drawing.Point(8, 86)
        Me.lblnviFanSpeedCmd.Name = "lblnviFanSpeedCmd"
        Me.lblnviFanSpeedCmd.Size = New System.Drawing.Size(102, 13)
        Me.lblnviFanSpeedCmd.TabIndex = 26
        Me.lblnviFanSpeedCmd.Text = "+nviFanSpeedCmd:"
        '
        'txtnviFanSpeedCmd
        '
        Me.txtnviFanSpeedCmd.Location = New System.Drawing.Point(219, 82)
        Me.txtnviFanSpeedCmd.Name = "txtnviFanSpeedCmd"
        Me.txtnviFanSpeedCmd.Size = New System.Drawing.Size(184, 21)
        Me.txtnviFanSpeedCmd.TabIndex = 27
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
        'lblMgmtModeText
        '
        Me.lblMgmtModeText.AutoSize = True
        Me.lblMgmtModeText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMgmtModeText.Location = New System.Drawing.Point(251, 8)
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
        Me.picDeviceState.Image = My.Resources.Offline_24
        Me.picDeviceState.Location = New System.Drawing.Point(219, 28)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'picMgmtMode
        '
        Me.picMgmtMode.Image = My.Resources.Offnet_24
        Me.picMgmtMode.InitialImage = Nothing
        Me.picMgmtMode.Location = New System.Drawing.Point(219, 4)
        Me.picMgmtMode.Name = "picMgmtMode"
        Me.picMgmtMode.Size = New System.Drawing.Size(24, 24)
        Me.picMgmtMode.TabIndex = 22
        Me.picMgmtMode.TabStop = False
        '
        'txtnvoFanSpeedCmd
        '
        Me.txtnvoFanSpeedCmd.Location = New System.Drawing.Point(219, 131)
        Me.txtnvoFanSpeedCmd.Name = "txtnvoFanSpeedCmd"
        Me.txtnvoFanSpeedCmd.ReadOnly = True
        Me.txtnvoFanSpeedCmd.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoFanSpeedCmd.TabIndex = 11
        '
        'btnnviFanSpeedCtrl
        '
        Me.btnnviFanSpeedCtrl.Location = New System.Drawing.Point(411, 58)
        Me.btnnviFanSpeedCtrl.Name = "btnnviFanSpeedCtrl"
        Me.btnnviFanSpeedCtrl.Size = New System.Drawing.Size(88, 21)
        Me.btnnviFanSpeedCtrl.TabIndex = 9
        Me.btnnviFanSpeedCtrl.Text = "+Schreiben"
        Me.btnnviFanSpeedCtrl.UseVisualStyleBackColor = True
        '
        'lblnviFanSpeedCtrl
        '
        Me.lblnviFanSpeedCtrl.AutoSize = True
        Me.lblnviFanSpeedCtrl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviFanSpeedCtrl.Location = New System.Drawing.Point(8, 62)
        Me.lblnviFanSpeedCtrl.Name = "lblnviFanSpeedCtrl"
        Me.lblnviFanSpeedCtrl.Size = New System.Drawing.Size(98, 13)
        Me.lblnviFanSpeedCtrl.TabIndex = 7
        Me.lblnviFanSpeedCtrl.Text = "+nviFanSpeedCtrl:"
        '
        'txtnviFanSpeedCtrl
        '
        Me.txtnviFanSpeedCtrl.Location = New System.Drawing.Point(219, 58)
        Me.txtnviFanSpeedCtrl.Name = "txtnviFanSpeedCtrl"
        Me.txtnviFanSpeedCtrl.Size = New System.Drawing.Size(184, 21)
        Me.txtnviFanSpeedCtrl.TabIndex = 8
        '
        'lblnvoFanSpeedCmd
        '
        Me.lblnvoFanSpeedCmd.AutoSize = True
        Me.lblnvoFanSpeedCmd.Location = New System.Drawing.Point(8, 135)
        Me.lblnvoFanSpeedCmd.Name = "lblnvoFanSpeedCmd"
        Me.lblnvoFanSpeedCmd.Size = New System.Drawing.Size(106, 13)
        Me.lblnvoFanSpeedCmd.TabIndex = 10
        Me.lblnvoFanSpeedCmd.Text = "+nvoFanSpeedCmd:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 286)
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
        Me.lblMonitoringControl.TabIndex = 0
        Me.lblMonitoringControl.Text = "++Visualisierung"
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
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStgMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStgMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanTimingMinOffTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanTimingMinOffTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanTimingMinOnTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanTimingFollowUpTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanTimingLeadTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanTimingMinOnTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanTimingFollowUpTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanTimingLeadTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanSpdStages)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTfanSpdStages)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 204)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'nudUCPTfanStgMinDay
        '
        Me.nudUCPTfanStgMinDay.Location = New System.Drawing.Point(219, 139)
        Me.nudUCPTfanStgMinDay.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.nudUCPTfanStgMinDay.Name = "nudUCPTfanStgMinDay"
        Me.nudUCPTfanStgMinDay.Size = New System.Drawing.Size(55, 21)
        Me.nudUCPTfanStgMinDay.TabIndex = 34
        Me.nudUCPTfanStgMinDay.Visible = False
        '
        'lblUCPTfanStgMinDay
        '
        Me.lblUCPTfanStgMinDay.AutoSize = True
        Me.lblUCPTfanStgMinDay.Location = New System.Drawing.Point(8, 141)
        Me.lblUCPTfanStgMinDay.Name = "lblUCPTfanStgMinDay"
        Me.lblUCPTfanStgMinDay.Size = New System.Drawing.Size(189, 13)
        Me.lblUCPTfanStgMinDay.TabIndex = 33
        Me.lblUCPTfanStgMinDay.Text = "+Min. Stufe bei STANDBY/OCCUPIED:"
        Me.lblUCPTfanStgMinDay.Visible = False
        '
        'nudUCPTfanTimingMinOffTime
        '
        Me.nudUCPTfanTimingMinOffTime.Location = New System.Drawing.Point(219, 63)
        Me.nudUCPTfanTimingMinOffTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTfanTimingMinOffTime.Name = "nudUCPTfanTimingMinOffTime"
        Me.nudUCPTfanTimingMinOffTime.Size = New System.Drawing.Size(55, 21)
        Me.nudUCPTfanTimingMinOffTime.TabIndex = 32
        '
        'lblUCPTfanTimingMinOffTime
        '
        Me.lblUCPTfanTimingMinOffTime.AutoSize = True
        Me.lblUCPTfanTimingMinOffTime.Location = New System.Drawing.Point(8, 63)
        Me.lblUCPTfanTimingMinOffTime.Name = "lblUCPTfanTimingMinOffTime"
        Me.lblUCPTfanTimingMinOffTime.Size = New System.Drawing.Size(173, 13)
        Me.lblUCPTfanTimingMinOffTime.TabIndex = 30
        Me.lblUCPTfanTimingMinOffTime.Text = "+minimale Ausschaltzeit Lüfter [s]:"
        '
        'nudUCPTfanTimingMinOnTime
        '
        Me.nudUCPTfanTimingMinOnTime.Location = New System.Drawing.Point(219, 38)
        Me.nudUCPTfanTimingMinOnTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTfanTimingMinOnTime.Name = "nudUCPTfanTimingMinOnTime"
        Me.nudUCPTfanTimingMinOnTime.Size = New System.Drawing.Size(55, 21)
        Me.nudUCPTfanTimingMinOnTime.TabIndex = 29
        '
        'nudUCPTfanTimingFollowUpTime
        '
        Me.nudUCPTfanTimingFollowUpTime.Location = New System.Drawing.Point(219, 115)
        Me.nudUCPTfanTimingFollowUpTime.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.nudUCPTfanTimingFollowUpTime.Name = "nudUCPTfanTimingFollowUpTime"
        Me.nudUCPTfanTimingFollowUpTime.Size = New System.Drawing.Size(55, 21)
        Me.nudUCPTfanTimingFollowUpTime.TabIndex = 28
        '
        'nudUCPTfanTimingLeadTime
        '
        Me.nudUCPTfanTimingLeadTime.Location = New System.Drawing.Point(219, 88)
        Me.nudUCPTfanTimingLeadTime.Maximum = New Decimal(New Integer() {65535, 0, 0, 65536})
        Me.nudUCPTfanTimingLeadTime.Name = "nudUCPTfanTimingLeadTime"
        Me.nudUCPTfanTimingLeadTime.Size = New System.Drawing.Size(55, 21)
        Me.nudUCPTfanTimingLeadTime.TabIndex = 27
        '
        'lblUCPTfanTimingMinOnTime
        '
        Me.lblUCPTfanTimingMinOnTime.AutoSize = True
        Me.lblUCPTfanTimingMinOnTime.Location = New System.Drawing.Point(8, 40)
        Me.lblUCPTfanTimingMinOnTime.Name = "lblUCPTfanTimingMinOnTime"
        Me.lblUCPTfanTimingMinOnTime.Size = New System.Drawing.Size(169, 13)
        Me.lblUCPTfanTimingMinOnTime.TabIndex = 26
        Me.lblUCPTfanTimingMinOnTime.Text = "+minimale Einschaltzeit Lüfter [s]:"
        '
        'lblUCPTfanTimingFollowUpTime
        '
        Me.lblUCPTfanTimingFollowUpTime.AutoSize = True
        Me.lblUCPTfanTimingFollowUpTime.Location = New System.Drawing.Point(8, 117)
        Me.lblUCPTfanTimingFollowUpTime.Name = "lblUCPTfanTimingFollowUpTime"
        Me.lblUCPTfanTimingFollowUpTime.Size = New System.Drawing.Size(129, 13)
        Me.lblUCPTfanTimingFollowUpTime.TabIndex = 23
        Me.lblUCPTfanTimingFollowUpTime.Text = "+Nachlaufzeit Lüfter  [s]:"
        '
        'lblUCPTfanTimingLeadTime
        '
        Me.lblUCPTfanTimingLeadTime.AutoSize = True
        Me.lblUCPTfanTimingLeadTime.Location = New System.Drawing.Point(8, 90)
        Me.lblUCPTfanTimingLeadTime.Name = "lblUCPTfanTimingLeadTime"
        Me.lblUCPTfanTimingLeadTime.Size = New System.Drawing.Size(118, 13)
        Me.lblUCPTfanTimingLeadTime.TabIndex = 22
        Me.lblUCPTfanTimingLeadTime.Text = "+Vorlaufzeit Lüfter [s]:"
        '
        'lblUCPTfanSpdStages
        '
        Me.lblUCPTfanSpdStages.AutoSize = True
        Me.lblUCPTfanSpdStages.Location = New System.Drawing.Point(8, 14)
        Me.lblUCPTfanSpdStages.Name = "lblUCPTfanSpdStages"
        Me.lblUCPTfanSpdStages.Size = New System.Drawing.Size(79, 13)
        Me.lblUCPTfanSpdStages.TabIndex = 20
        Me.lblUCPTfanSpdStages.Text = "+Lüfterstufen:"
        '
        'cboUCPTfanSpdStages
        '
        Me.cboUCPTfanSpdStages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTfanSpdStages.FormattingEnabled = True
        Me.cboUCPTfanSpdStages.Location = New System.Drawing.Point(219, 11)
        Me.cboUCPTfanSpdStages.Name = "cboUCPTfanSpdStages"
        Me.cboUCPTfanSpdStages.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTfanSpdStages.TabIndex = 21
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
        Me.lblHeadline.Size = New System.Drawing.Size(150, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Lüfter-Einstellungen"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.SensorObject
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'ctlWRF07FanSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlWRF07FanSettings"
        Me.Size = New System.Drawing.Size(561, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudUCPTfanStgMinDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanTimingMinOffTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanTimingMinOnTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanTimingFollowUpTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanTimingLeadTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents txtnvoFanSpeedCmd As System.Windows.Forms.TextBox
    Friend WithEvents btnnviFanSpeedCtrl As System.Windows.Forms.Button
    Friend WithEvents lblnviFanSpeedCtrl As System.Windows.Forms.Label
    Friend WithEvents txtnviFanSpeedCtrl As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoFanSpeedCmd As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents btnnviFanSpeedCmd As System.Windows.Forms.Button
    Friend WithEvents lblnviFanSpeedCmd As System.Windows.Forms.Label
    Friend WithEvents txtnviFanSpeedCmd As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTfanSpdStages As System.Windows.Forms.Label
    Friend WithEvents cboUCPTfanSpdStages As System.Windows.Forms.ComboBox
    Friend WithEvents txtnvoFanSpeedCtrl As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoFanSpeedCtrl As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanTimingFollowUpTime As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanTimingLeadTime As System.Windows.Forms.Label
    Friend WithEvents nudUCPTfanTimingFollowUpTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanTimingLeadTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTfanTimingMinOnTime As System.Windows.Forms.Label
    Friend WithEvents nudUCPTfanTimingMinOffTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTfanTimingMinOffTime As System.Windows.Forms.Label
    Friend WithEvents nudUCPTfanTimingMinOnTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanStgMinDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTfanStgMinDay As System.Windows.Forms.Label

End Class
