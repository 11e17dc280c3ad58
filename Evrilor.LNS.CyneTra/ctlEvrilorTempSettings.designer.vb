<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEvrilorTempSettings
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
        Me.txtnvoSpaceHumidity = New System.Windows.Forms.TextBox()
        Me.lblnvoSpaceHumidity = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoSpaceTemp = New System.Windows.Forms.TextBox()
        Me.btnnviSpaceTemp = New System.Windows.Forms.Button()
        Me.lblnviSpaceTemp = New System.Windows.Forms.Label()
        Me.txtnviSpaceTemp = New System.Windows.Forms.TextBox()
        Me.lblnvoSpaceTemp = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.nudUCPTrhSpOffsetRg = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTrhSpOffsetRg = New System.Windows.Forms.Label()
        Me.lblSCPToffsetRH = New System.Windows.Forms.Label()
        Me.nudSCPToffsetRH = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTminDeltaTemp = New System.Windows.Forms.Label()
        Me.nudSCPTminDeltaTemp = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTminSendTime = New System.Windows.Forms.Label()
        Me.nudSCPTminSendTime = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTtempOffset = New System.Windows.Forms.Label()
        Me.nudSCPTtempOffset = New System.Windows.Forms.NumericUpDown()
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
        CType(Me.nudUCPTrhSpOffsetRg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPToffsetRH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTminDeltaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTminSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTtempOffset, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSpaceHumidity)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSpaceHumidity)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSpaceTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSpaceTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSpaceTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSpaceTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSpaceTemp)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 309)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 450)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'txtnvoSpaceHumidity
        '
        Me.txtnvoSpaceHumidity.Location = New System.Drawing.Point(219, 109)
        Me.txtnvoSpaceHumidity.Name = "txtnvoSpaceHumidity"
        Me.txtnvoSpaceHumidity.ReadOnly = True
        Me.txtnvoSpaceHumidity.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSpaceHumidity.TabIndex = 25
        '
        'lblnvoSpaceHumidity
        '
        Me.lblnvoSpaceHumidity.AutoSize = True
        Me.lblnvoSpaceHumidity.Location = New System.Drawing.Point(8, 112)
        Me.lblnvoSpaceHumidity.Name = "lblnvoSpaceHumidity"
        Me.lblnvoSpaceHumidity.Size = New System.Drawing.Size(130, 13)
        Me.lblnvoSpaceHumidity.TabIndex = 24
        Me.lblnvoSpaceHumidity.Text = "+nvoSpaceHumidity [°C]:"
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
        Me.picDeviceState.Image = My.Resources.Resources.Offline_24
        Me.picDeviceState.Location = New System.Drawing.Point(219, 28)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'picMgmtMode
        '
        Me.picMgmtMode.Image = My.Resources.Resources.Offnet_24
        Me.picMgmtMode.InitialImage = Nothing
        Me.picMgmtMode.Location = New System.Drawing.Point(219, 4)
        Me.picMgmtMode.Name = "picMgmtMode"
        Me.picMgmtMode.Size = New System.Drawing.Size(24, 24)
        Me.picMgmtMode.TabIndex = 22
        Me.picMgmtMode.TabStop = False
        '
        'txtnvoSpaceTemp
        '
        Me.txtnvoSpaceTemp.Location = New System.Drawing.Point(219, 82)
        Me.txtnvoSpaceTemp.Name = "txtnvoSpaceTemp"
        Me.txtnvoSpaceTemp.ReadOnly = True
        Me.txtnvoSpaceTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSpaceTemp.TabIndex = 11
        '
        'btnnviSpaceTemp
        '
        Me.btnnviSpaceTemp.Location = New System.Drawing.Point(411, 58)
        Me.btnnviSpaceTemp.Name = "btnnviSpaceTemp"
        Me.btnnviSpaceTemp.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSpaceTemp.TabIndex = 9
        Me.btnnviSpaceTemp.Text = "+Schreiben"
        Me.btnnviSpaceTemp.UseVisualStyleBackColor = True
        '
        'lblnviSpaceTemp
        '
        Me.lblnviSpaceTemp.AutoSize = True
        Me.lblnviSpaceTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSpaceTemp.Location = New System.Drawing.Point(8, 62)
        Me.lblnviSpaceTemp.Name = "lblnviSpaceTemp"
        Me.lblnviSpaceTemp.Size = New System.Drawing.Size(111, 13)
        Me.lblnviSpaceTemp.TabIndex = 7
        Me.lblnviSpaceTemp.Text = "+nviSpaceTemp [°C]:"
        '
        'txtnviSpaceTemp
        '
        Me.txtnviSpaceTemp.Location = New System.Drawing.Point(219, 58)
        Me.txtnviSpaceTemp.Name = "txtnviSpaceTemp"
        Me.txtnviSpaceTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSpaceTemp.TabIndex = 8
        '
        'lblnvoSpaceTemp
        '
        Me.lblnvoSpaceTemp.AutoSize = True
        Me.lblnvoSpaceTemp.Location = New System.Drawing.Point(8, 86)
        Me.lblnvoSpaceTemp.Name = "lblnvoSpaceTemp"
        Me.lblnvoSpaceTemp.Size = New System.Drawing.Size(115, 13)
        Me.lblnvoSpaceTemp.TabIndex = 10
        Me.lblnvoSpaceTemp.Text = "+nvoSpaceTemp [°C]:"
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
        Me.lblGeneralSettings.Text = "++Allgemeine Sensorparameter"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTrhSpOffsetRg)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTrhSpOffsetRg)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPToffsetRH)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPToffsetRH)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTminDeltaTemp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTminDeltaTemp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTminSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTminSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTtempOffset)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTtempOffset)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 204)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'nudUCPTrhSpOffsetRg
        '
        Me.nudUCPTrhSpOffsetRg.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTrhSpOffsetRg.DecimalPlaces = 1
        Me.nudUCPTrhSpOffsetRg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTrhSpOffsetRg.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTrhSpOffsetRg.Location = New System.Drawing.Point(219, 134)
        Me.nudUCPTrhSpOffsetRg.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudUCPTrhSpOffsetRg.Name = "nudUCPTrhSpOffsetRg"
        Me.nudUCPTrhSpOffsetRg.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTrhSpOffsetRg.TabIndex = 23
        '
        'lblUCPTrhSpOffsetRg
        '
        Me.lblUCPTrhSpOffsetRg.AutoSize = True
        Me.lblUCPTrhSpOffsetRg.Location = New System.Drawing.Point(8, 136)
        Me.lblUCPTrhSpOffsetRg.Name = "lblUCPTrhSpOffsetRg"
        Me.lblUCPTrhSpOffsetRg.Size = New System.Drawing.Size(193, 13)
        Me.lblUCPTrhSpOffsetRg.TabIndex = 22
        Me.lblUCPTrhSpOffsetRg.Text = "+Min Wert für Änderung Feuchte [%]:"
        '
        'lblSCPToffsetRH
        '
        Me.lblSCPToffsetRH.AutoSize = True
        Me.lblSCPToffsetRH.Location = New System.Drawing.Point(8, 109)
        Me.lblSCPToffsetRH.Name = "lblSCPToffsetRH"
        Me.lblSCPToffsetRH.Size = New System.Drawing.Size(109, 13)
        Me.lblSCPToffsetRH.TabIndex = 20
        Me.lblSCPToffsetRH.Text = "+Feuchteoffset [%]:"
        '
        'nudSCPToffsetRH
        '
        Me.nudSCPToffsetRH.DecimalPlaces = 1
        Me.nudSCPToffsetRH.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPToffsetRH.Location = New System.Drawing.Point(219, 107)
        Me.nudSCPToffsetRH.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPToffsetRH.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.nudSCPToffsetRH.Name = "nudSCPToffsetRH"
        Me.nudSCPToffsetRH.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPToffsetRH.TabIndex = 21
        '
        'lblSCPTminDeltaTemp
        '
        Me.lblSCPTminDeltaTemp.AutoSize = True
        Me.lblSCPTminDeltaTemp.Location = New System.Drawing.Point(8, 55)
        Me.lblSCPTminDeltaTemp.Name = "lblSCPTminDeltaTemp"
        Me.lblSCPTminDeltaTemp.Size = New System.Drawing.Size(205, 13)
        Me.lblSCPTminDeltaTemp.TabIndex = 18
        Me.lblSCPTminDeltaTemp.Text = "+Min Wert für Änderung Temperatur [K]:"
        '
        'nudSCPTminDeltaTemp
        '
        Me.nudSCPTminDeltaTemp.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTminDeltaTemp.DecimalPlaces = 1
        Me.nudSCPTminDeltaTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTminDeltaTemp.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTminDeltaTemp.Location = New System.Drawing.Point(219, 53)
        Me.nudSCPTminDeltaTemp.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTminDeltaTemp.Name = "nudSCPTminDeltaTemp"
        Me.nudSCPTminDeltaTemp.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTminDeltaTemp.TabIndex = 19
        '
        'lblSCPTminSendTime
        '
        Me.lblSCPTminSendTime.AutoSize = True
        Me.lblSCPTminSendTime.Location = New System.Drawing.Point(8, 82)
        Me.lblSCPTminSendTime.Name = "lblSCPTminSendTime"
        Me.lblSCPTminSendTime.Size = New System.Drawing.Size(160, 13)
        Me.lblSCPTminSendTime.TabIndex = 16
        Me.lblSCPTminSendTime.Text = "+Min Updateintervall Werte [s]:"
        '
        'nudSCPTminSendTime
        '
        Me.nudSCPTminSendTime.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTminSendTime.DecimalPlaces = 1
        Me.nudSCPTminSendTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTminSendTime.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudSCPTminSendTime.Location = New System.Drawing.Point(219, 80)
        Me.nudSCPTminSendTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTminSendTime.Name = "nudSCPTminSendTime"
        Me.nudSCPTminSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTminSendTime.TabIndex = 17
        '
        'lblSCPTtempOffset
        '
        Me.lblSCPTtempOffset.AutoSize = True
        Me.lblSCPTtempOffset.Location = New System.Drawing.Point(8, 27)
        Me.lblSCPTtempOffset.Name = "lblSCPTtempOffset"
        Me.lblSCPTtempOffset.Size = New System.Drawing.Size(121, 13)
        Me.lblSCPTtempOffset.TabIndex = 14
        Me.lblSCPTtempOffset.Text = "+Temperaturoffset [K]:"
        '
        'nudSCPTtempOffset
        '
        Me.nudSCPTtempOffset.DecimalPlaces = 1
        Me.nudSCPTtempOffset.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTtempOffset.Location = New System.Drawing.Point(219, 25)
        Me.nudSCPTtempOffset.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTtempOffset.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.nudSCPTtempOffset.Name = "nudSCPTtempOffset"
        Me.nudSCPTtempOffset.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTtempOffset.TabIndex = 15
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
        'ctlEvrilorTempSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorTempSettings"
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
        CType(Me.nudUCPTrhSpOffsetRg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPToffsetRH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTminDeltaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTminSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTtempOffset, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtnvoSpaceTemp As System.Windows.Forms.TextBox
    Friend WithEvents btnnviSpaceTemp As System.Windows.Forms.Button
    Friend WithEvents lblnviSpaceTemp As System.Windows.Forms.Label
    Friend WithEvents txtnviSpaceTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSpaceTemp As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCPTtempOffset As System.Windows.Forms.Label
    Friend WithEvents nudSCPTtempOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTminDeltaTemp As System.Windows.Forms.Label
    Friend WithEvents nudSCPTminDeltaTemp As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTminSendTime As System.Windows.Forms.Label
    Friend WithEvents nudSCPTminSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtnvoSpaceHumidity As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSpaceHumidity As System.Windows.Forms.Label
    Friend WithEvents lblSCPToffsetRH As System.Windows.Forms.Label
    Friend WithEvents nudSCPToffsetRH As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTrhSpOffsetRg As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTrhSpOffsetRg As System.Windows.Forms.Label
End Class
