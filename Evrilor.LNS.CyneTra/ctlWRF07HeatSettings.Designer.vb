<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07HeatSettings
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
        Me.pnlSetpointsSettings = New System.Windows.Forms.Panel()
        Me.nudUCPTspAntiFreez = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTspAntiFreez = New System.Windows.Forms.Label()
        Me.nudSCPTsetPntsHeatUnoccupied = New System.Windows.Forms.NumericUpDown()
        Me.nudSCPTsetPntsHeatStandBy = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTsetPntsHeatOccup = New System.Windows.Forms.Label()
        Me.nudSCPTsetPntsHeatOccup = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTsetPntsHeatUnoccupied = New System.Windows.Forms.Label()
        Me.lblSCPTsetPntsHeatStandBy = New System.Windows.Forms.Label()
        Me.pnlSetpoints = New System.Windows.Forms.Panel()
        Me.lblSetpointsSettings = New System.Windows.Forms.Label()
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel()
        Me.txtnvoReheat = New System.Windows.Forms.TextBox()
        Me.lblnvoReheat = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoHeatPWM = New System.Windows.Forms.TextBox()
        Me.lblnvoHeatPWM = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.txtnvoHeatPrimary = New System.Windows.Forms.TextBox()
        Me.btnnviHeatPriSlave = New System.Windows.Forms.Button()
        Me.lblnviHeatPriSlave = New System.Windows.Forms.Label()
        Me.txtnviHeatPriSlave = New System.Windows.Forms.TextBox()
        Me.lblnvoHeatPrimary = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTheatMinNight = New System.Windows.Forms.Label()
        Me.nudUCPTheatMinNight = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTreheatLevel = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTreheatLevel = New System.Windows.Forms.Label()
        Me.nudUCPTfanStageLevHeatStg3 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanStageLevHeatStg2 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanStageLevHeatStg1 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTfanStageLevHeatStg3 = New System.Windows.Forms.Label()
        Me.lblUCPTfanStageLevHeatStg2 = New System.Windows.Forms.Label()
        Me.lblUCPTfanStageLevHeatStg1 = New System.Windows.Forms.Label()
        Me.lblUCPTheatMinDay = New System.Windows.Forms.Label()
        Me.nudUCPTheatMinDay = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTheatXp = New System.Windows.Forms.Label()
        Me.nudUCPTheatXp = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTheatMax = New System.Windows.Forms.Label()
        Me.nudUCPTheatMax = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTheatTn = New System.Windows.Forms.Label()
        Me.nudUCPTheatTn = New System.Windows.Forms.NumericUpDown()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout()
        Me.pnlSetpointsSettings.SuspendLayout()
        CType(Me.nudUCPTspAntiFreez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetPntsHeatUnoccupied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetPntsHeatStandBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetPntsHeatOccup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetpoints.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudUCPTheatMinNight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTreheatLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevHeatStg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevHeatStg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevHeatStg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTheatMinDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTheatXp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTheatMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTheatTn, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.Controls.Add(Me.pnlSetpointsSettings, 0, 4)
        Me.tlp.Controls.Add(Me.pnlSetpoints, 0, 3)
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 6)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 5)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 7
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlSetpointsSettings
        '
        Me.pnlSetpointsSettings.BackColor = System.Drawing.Color.White
        Me.pnlSetpointsSettings.Controls.Add(Me.nudUCPTspAntiFreez)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblUCPTspAntiFreez)
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsHeatUnoccupied)
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsHeatStandBy)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsHeatOccup)
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsHeatOccup)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsHeatUnoccupied)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsHeatStandBy)
        Me.pnlSetpointsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetpointsSettings.Location = New System.Drawing.Point(7, 382)
        Me.pnlSetpointsSettings.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSetpointsSettings.Name = "pnlSetpointsSettings"
        Me.pnlSetpointsSettings.Size = New System.Drawing.Size(551, 147)
        Me.pnlSetpointsSettings.TabIndex = 25
        '
        'nudUCPTspAntiFreez
        '
        Me.nudUCPTspAntiFreez.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTspAntiFreez.DecimalPlaces = 2
        Me.nudUCPTspAntiFreez.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTspAntiFreez.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTspAntiFreez.Location = New System.Drawing.Point(219, 94)
        Me.nudUCPTspAntiFreez.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudUCPTspAntiFreez.Name = "nudUCPTspAntiFreez"
        Me.nudUCPTspAntiFreez.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTspAntiFreez.TabIndex = 23
        '
        'lblUCPTspAntiFreez
        '
        Me.lblUCPTspAntiFreez.AutoSize = True
        Me.lblUCPTspAntiFreez.Location = New System.Drawing.Point(8, 96)
        Me.lblUCPTspAntiFreez.Name = "lblUCPTspAntiFreez"
        Me.lblUCPTspAntiFreez.Size = New System.Drawing.Size(98, 13)
        Me.lblUCPTspAntiFreez.TabIndex = 22
        Me.lblUCPTspAntiFreez.Text = "+Frostschutz [°C]:"
        '
        'nudSCPTsetPntsHeatUnoccupied
        '
        Me.nudSCPTsetPntsHeatUnoccupied.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsHeatUnoccupied.DecimalPlaces = 2
        Me.nudSCPTsetPntsHeatUnoccupied.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsHeatUnoccupied.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsHeatUnoccupied.Location = New System.Drawing.Point(219, 67)
        Me.nudSCPTsetPntsHeatUnoccupied.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsHeatUnoccupied.Name = "nudSCPTsetPntsHeatUnoccupied"
        Me.nudSCPTsetPntsHeatUnoccupied.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsHeatUnoccupied.TabIndex = 21
        '
        'nudSCPTsetPntsHeatStandBy
        '
        Me.nudSCPTsetPntsHeatStandBy.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsHeatStandBy.DecimalPlaces = 2
        Me.nudSCPTsetPntsHeatStandBy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsHeatStandBy.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsHeatStandBy.Location = New System.Drawing.Point(219, 41)
        Me.nudSCPTsetPntsHeatStandBy.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsHeatStandBy.Name = "nudSCPTsetPntsHeatStandBy"
        Me.nudSCPTsetPntsHeatStandBy.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsHeatStandBy.TabIndex = 20
        '
        'lblSCPTsetPntsHeatOccup
        '
        Me.lblSCPTsetPntsHeatOccup.AutoSize = True
        Me.lblSCPTsetPntsHeatOccup.Location = New System.Drawing.Point(8, 16)
        Me.lblSCPTsetPntsHeatOccup.Name = "lblSCPTsetPntsHeatOccup"
        Me.lblSCPTsetPntsHeatOccup.Size = New System.Drawing.Size(113, 13)
        Me.lblSCPTsetPntsHeatOccup.TabIndex = 18
        Me.lblSCPTsetPntsHeatOccup.Text = "+Sollwert belegt [°C]:"
        '
        'nudSCPTsetPntsHeatOccup
        '
        Me.nudSCPTsetPntsHeatOccup.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsHeatOccup.DecimalPlaces = 2
        Me.nudSCPTsetPntsHeatOccup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsHeatOccup.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsHeatOccup.Location = New System.Drawing.Point(219, 14)
        Me.nudSCPTsetPntsHeatOccup.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsHeatOccup.Name = "nudSCPTsetPntsHeatOccup"
        Me.nudSCPTsetPntsHeatOccup.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsHeatOccup.TabIndex = 19
        '
        'lblSCPTsetPntsHeatUnoccupied
        '
        Me.lblSCPTsetPntsHeatUnoccupied.AutoSize = True
        Me.lblSCPTsetPntsHeatUnoccupied.Location = New System.Drawing.Point(8, 69)
        Me.lblSCPTsetPntsHeatUnoccupied.Name = "lblSCPTsetPntsHeatUnoccupied"
        Me.lblSCPTsetPntsHeatUnoccupied.Size = New System.Drawing.Size(125, 13)
        Me.lblSCPTsetPntsHeatUnoccupied.TabIndex = 12
        Me.lblSCPTsetPntsHeatUnoccupied.Text = "+Sollwert unbelegt [°C]:"
        '
        'lblSCPTsetPntsHeatStandBy
        '
        Me.lblSCPTsetPntsHeatStandBy.AutoSize = True
        Me.lblSCPTsetPntsHeatStandBy.Location = New System.Drawing.Point(8, 43)
        Me.lblSCPTsetPntsHeatStandBy.Name = "lblSCPTsetPntsHeatStandBy"
        Me.lblSCPTsetPntsHeatStandBy.Size = New System.Drawing.Size(122, 13)
        Me.lblSCPTsetPntsHeatStandBy.TabIndex = 10
        Me.lblSCPTsetPntsHeatStandBy.Text = "+Sollwert standby [°C]:"
        '
        'pnlSetpoints
        '
        Me.pnlSetpoints.Controls.Add(Me.lblSetpointsSettings)
        Me.pnlSetpoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetpoints.Location = New System.Drawing.Point(3, 359)
        Me.pnlSetpoints.Name = "pnlSetpoints"
        Me.pnlSetpoints.Size = New System.Drawing.Size(555, 20)
        Me.pnlSetpoints.TabIndex = 24
        '
        'lblSetpointsSettings
        '
        Me.lblSetpointsSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSetpointsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetpointsSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointsSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblSetpointsSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblSetpointsSettings.Name = "lblSetpointsSettings"
        Me.lblSetpointsSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblSetpointsSettings.Size = New System.Drawing.Size(555, 20)
        Me.lblSetpointsSettings.TabIndex = 13
        Me.lblSetpointsSettings.Text = "++Sollwert"
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoReheat)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoReheat)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoHeatPWM)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoHeatPWM)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoHeatPrimary)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviHeatPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviHeatPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviHeatPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoHeatPrimary)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 558)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 201)
        Me.pnlMonitoringControlControls.TabIndex = 7
        '
        'txtnvoReheat
        '
        Me.txtnvoReheat.Location = New System.Drawing.Point(219, 139)
        Me.txtnvoReheat.Name = "txtnvoReheat"
        Me.txtnvoReheat.ReadOnly = True
        Me.txtnvoReheat.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoReheat.TabIndex = 29
        '
        'lblnvoReheat
        '
        Me.lblnvoReheat.AutoSize = True
        Me.lblnvoReheat.Location = New System.Drawing.Point(8, 142)
        Me.lblnvoReheat.Name = "lblnvoReheat"
        Me.lblnvoReheat.Size = New System.Drawing.Size(72, 13)
        Me.lblnvoReheat.TabIndex = 28
        Me.lblnvoReheat.Text = "+nvoReheat:"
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
        'txtnvoHeatPWM
        '
        Me.txtnvoHeatPWM.Location = New System.Drawing.Point(219, 112)
        Me.txtnvoHeatPWM.Name = "txtnvoHeatPWM"
        Me.txtnvoHeatPWM.ReadOnly = True
        Me.txtnvoHeatPWM.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoHeatPWM.TabIndex = 25
        '
        'lblnvoHeatPWM
        '
        Me.lblnvoHeatPWM.AutoSize = True
        Me.lblnvoHeatPWM.Location = New System.Drawing.Point(8, 115)
        Me.lblnvoHeatPWM.Name = "lblnvoHeatPWM"
        Me.lblnvoHeatPWM.Size = New System.Drawing.Size(84, 13)
        Me.lblnvoHeatPWM.TabIndex = 24
        Me.lblnvoHeatPWM.Text = "+nvoHeatPWM:"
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
        'txtnvoHeatPrimary
        '
        Me.txtnvoHeatPrimary.Location = New System.Drawing.Point(219, 85)
        Me.txtnvoHeatPrimary.Name = "txtnvoHeatPrimary"
        Me.txtnvoHeatPrimary.ReadOnly = True
        Me.txtnvoHeatPrimary.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoHeatPrimary.TabIndex = 11
        '
        'btnnviHeatPriSlave
        '
        Me.btnnviHeatPriSlave.Location = New System.Drawing.Point(411, 58)
        Me.btnnviHeatPriSlave.Name = "btnnviHeatPriSlave"
        Me.btnnviHeatPriSlave.Size = New System.Drawing.Size(88, 21)
        Me.btnnviHeatPriSlave.TabIndex = 9
        Me.btnnviHeatPriSlave.Text = "+Schreiben"
        Me.btnnviHeatPriSlave.UseVisualStyleBackColor = True
        '
        'lblnviHeatPriSlave
        '
        Me.lblnviHeatPriSlave.AutoSize = True
        Me.lblnviHeatPriSlave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviHeatPriSlave.Location = New System.Drawing.Point(8, 62)
        Me.lblnviHeatPriSlave.Name = "lblnviHeatPriSlave"
        Me.lblnviHeatPriSlave.Size = New System.Drawing.Size(116, 13)
        Me.lblnviHeatPriSlave.TabIndex = 7
        Me.lblnviHeatPriSlave.Text = "+nviHeatPriSlave [%]:"
        '
        'txtnviHeatPriSlave
        '
        Me.txtnviHeatPriSlave.Location = New System.Drawing.Point(219, 58)
        Me.txtnviHeatPriSlave.Name = "txtnviHeatPriSlave"
        Me.txtnviHeatPriSlave.Size = New System.Drawing.Size(184, 21)
        Me.txtnviHeatPriSlave.TabIndex = 8
        '
        'lblnvoHeatPrimary
        '
        Me.lblnvoHeatPrimary.AutoSize = True
        Me.lblnvoHeatPrimary.Location = New System.Drawing.Point(8, 89)
        Me.lblnvoHeatPrimary.Name = "lblnvoHeatPrimary"
        Me.lblnvoHeatPrimary.Size = New System.Drawing.Size(118, 13)
        Me.lblnvoHeatPrimary.TabIndex = 10
        Me.lblnvoHeatPrimary.Text = "+nvoHeatPrimary [%]:"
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
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTheatMinNight)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTheatMinNight)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTreheatLevel)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTreheatLevel)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevHeatStg3)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevHeatStg2)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevHeatStg1)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevHeatStg3)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevHeatStg2)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevHeatStg1)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTheatMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTheatMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTheatXp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTheatXp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTheatMax)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTheatMax)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTheatTn)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTheatTn)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 277)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTheatMinNight
        '
        Me.lblUCPTheatMinNight.AutoSize = True
        Me.lblUCPTheatMinNight.Location = New System.Drawing.Point(8, 115)
        Me.lblUCPTheatMinNight.Name = "lblUCPTheatMinNight"
        Me.lblUCPTheatMinNight.Size = New System.Drawing.Size(163, 13)
        Me.lblUCPTheatMinNight.TabIndex = 40
        Me.lblUCPTheatMinNight.Text = "+Minimale Stellgröße Nacht [%]:"
        '
        'nudUCPTheatMinNight
        '
        Me.nudUCPTheatMinNight.DecimalPlaces = 3
        Me.nudUCPTheatMinNight.Location = New System.Drawing.Point(216, 113)
        Me.nudUCPTheatMinNight.Name = "nudUCPTheatMinNight"
        Me.nudUCPTheatMinNight.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTheatMinNight.TabIndex = 41
        '
        'nudUCPTreheatLevel
        '
        Me.nudUCPTreheatLevel.DecimalPlaces = 3
        Me.nudUCPTreheatLevel.Location = New System.Drawing.Point(216, 239)
        Me.nudUCPTreheatLevel.Name = "nudUCPTreheatLevel"
        Me.nudUCPTreheatLevel.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTreheatLevel.TabIndex = 39
        '
        'lblUCPTreheatLevel
        '
        Me.lblUCPTreheatLevel.AutoSize = True
        Me.lblUCPTreheatLevel.Location = New System.Drawing.Point(5, 241)
        Me.lblUCPTreheatLevel.Name = "lblUCPTreheatLevel"
        Me.lblUCPTreheatLevel.Size = New System.Drawing.Size(201, 13)
        Me.lblUCPTreheatLevel.TabIndex = 38
        Me.lblUCPTreheatLevel.Text = "+Grenzwert Nacherhitzer (reheatLevel):"
        '
        'nudUCPTfanStageLevHeatStg3
        '
        Me.nudUCPTfanStageLevHeatStg3.DecimalPlaces = 3
        Me.nudUCPTfanStageLevHeatStg3.Location = New System.Drawing.Point(216, 204)
        Me.nudUCPTfanStageLevHeatStg3.Name = "nudUCPTfanStageLevHeatStg3"
        Me.nudUCPTfanStageLevHeatStg3.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevHeatStg3.TabIndex = 37
        '
        'nudUCPTfanStageLevHeatStg2
        '
        Me.nudUCPTfanStageLevHeatStg2.DecimalPlaces = 3
        Me.nudUCPTfanStageLevHeatStg2.Location = New System.Drawing.Point(216, 177)
        Me.nudUCPTfanStageLevHeatStg2.Name = "nudUCPTfanStageLevHeatStg2"
        Me.nudUCPTfanStageLevHeatStg2.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevHeatStg2.TabIndex = 36
        '
        'nudUCPTfanStageLevHeatStg1
        '
        Me.nudUCPTfanStageLevHeatStg1.DecimalPlaces = 3
        Me.nudUCPTfanStageLevHeatStg1.Location = New System.Drawing.Point(216, 150)
        Me.nudUCPTfanStageLevHeatStg1.Name = "nudUCPTfanStageLevHeatStg1"
        Me.nudUCPTfanStageLevHeatStg1.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevHeatStg1.TabIndex = 35
        '
        'lblUCPTfanStageLevHeatStg3
        '
        Me.lblUCPTfanStageLevHeatStg3.AutoSize = True
        Me.lblUCPTfanStageLevHeatStg3.Location = New System.Drawing.Point(5, 206)
        Me.lblUCPTfanStageLevHeatStg3.Name = "lblUCPTfanStageLevHeatStg3"
        Me.lblUCPTfanStageLevHeatStg3.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevHeatStg3.TabIndex = 34
        Me.lblUCPTfanStageLevHeatStg3.Text = "+Schwellwert Lüfter Stufe3:"
        '
        'lblUCPTfanStageLevHeatStg2
        '
        Me.lblUCPTfanStageLevHeatStg2.AutoSize = True
        Me.lblUCPTfanStageLevHeatStg2.Location = New System.Drawing.Point(5, 179)
        Me.lblUCPTfanStageLevHeatStg2.Name = "lblUCPTfanStageLevHeatStg2"
        Me.lblUCPTfanStageLevHeatStg2.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevHeatStg2.TabIndex = 33
        Me.lblUCPTfanStageLevHeatStg2.Text = "+Schwellwert Lüfter Stufe2:"
        '
        'lblUCPTfanStageLevHeatStg1
        '
        Me.lblUCPTfanStageLevHeatStg1.AutoSize = True
        Me.lblUCPTfanStageLevHeatStg1.Location = New System.Drawing.Point(5, 152)
        Me.lblUCPTfanStageLevHeatStg1.Name = "lblUCPTfanStageLevHeatStg1"
        Me.lblUCPTfanStageLevHeatStg1.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevHeatStg1.TabIndex = 32
        Me.lblUCPTfanStageLevHeatStg1.Text = "+Schwellwert Lüfter Stufe1:"
        '
        'lblUCPTheatMinDay
        '
        Me.lblUCPTheatMinDay.AutoSize = True
        Me.lblUCPTheatMinDay.Location = New System.Drawing.Point(8, 88)
        Me.lblUCPTheatMinDay.Name = "lblUCPTheatMinDay"
        Me.lblUCPTheatMinDay.Size = New System.Drawing.Size(153, 13)
        Me.lblUCPTheatMinDay.TabIndex = 20
        Me.lblUCPTheatMinDay.Text = "+Minimale Stellgröße Tag [%]:"
        '
        'nudUCPTheatMinDay
        '
        Me.nudUCPTheatMinDay.DecimalPlaces = 3
        Me.nudUCPTheatMinDay.Location = New System.Drawing.Point(216, 86)
        Me.nudUCPTheatMinDay.Name = "nudUCPTheatMinDay"
        Me.nudUCPTheatMinDay.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTheatMinDay.TabIndex = 21
        '
        'lblUCPTheatXp
        '
        Me.lblUCPTheatXp.AutoSize = True
        Me.lblUCPTheatXp.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTheatXp.Name = "lblUCPTheatXp"
        Me.lblUCPTheatXp.Size = New System.Drawing.Size(144, 13)
        Me.lblUCPTheatXp.TabIndex = 18
        Me.lblUCPTheatXp.Text = "+Proportionalbereich Xp [K]:"
        '
        'nudUCPTheatXp
        '
        Me.nudUCPTheatXp.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTheatXp.DecimalPlaces = 2
        Me.nudUCPTheatXp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTheatXp.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTheatXp.Location = New System.Drawing.Point(216, 8)
        Me.nudUCPTheatXp.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTheatXp.Name = "nudUCPTheatXp"
        Me.nudUCPTheatXp.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTheatXp.TabIndex = 19
        '
        'lblUCPTheatMax
        '
        Me.lblUCPTheatMax.AutoSize = True
        Me.lblUCPTheatMax.Location = New System.Drawing.Point(8, 63)
        Me.lblUCPTheatMax.Name = "lblUCPTheatMax"
        Me.lblUCPTheatMax.Size = New System.Drawing.Size(136, 13)
        Me.lblUCPTheatMax.TabIndex = 12
        Me.lblUCPTheatMax.Text = "+Maximale Stellgröße [%]:"
        '
        'nudUCPTheatMax
        '
        Me.nudUCPTheatMax.DecimalPlaces = 3
        Me.nudUCPTheatMax.Location = New System.Drawing.Point(216, 61)
        Me.nudUCPTheatMax.Name = "nudUCPTheatMax"
        Me.nudUCPTheatMax.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTheatMax.TabIndex = 13
        '
        'lblUCPTheatTn
        '
        Me.lblUCPTheatTn.AutoSize = True
        Me.lblUCPTheatTn.Location = New System.Drawing.Point(8, 37)
        Me.lblUCPTheatTn.Name = "lblUCPTheatTn"
        Me.lblUCPTheatTn.Size = New System.Drawing.Size(125, 13)
        Me.lblUCPTheatTn.TabIndex = 10
        Me.lblUCPTheatTn.Text = "+Integralanteil Tn [min]:"
        '
        'nudUCPTheatTn
        '
        Me.nudUCPTheatTn.Location = New System.Drawing.Point(216, 35)
        Me.nudUCPTheatTn.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudUCPTheatTn.Name = "nudUCPTheatTn"
        Me.nudUCPTheatTn.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTheatTn.TabIndex = 11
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
        Me.lblHeadline.Size = New System.Drawing.Size(153, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Heizen-Einstellungen"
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
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 535)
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
        'ctlWRF07HeatSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlWRF07HeatSettings"
        Me.Size = New System.Drawing.Size(561, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlSetpointsSettings.ResumeLayout(False)
        Me.pnlSetpointsSettings.PerformLayout()
        CType(Me.nudUCPTspAntiFreez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetPntsHeatUnoccupied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetPntsHeatStandBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetPntsHeatOccup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetpoints.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudUCPTheatMinNight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTreheatLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevHeatStg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevHeatStg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevHeatStg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTheatMinDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTheatXp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTheatMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTheatTn, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblUCPTheatMax As System.Windows.Forms.Label
    Friend WithEvents nudUCPTheatMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTheatTn As System.Windows.Forms.Label
    Friend WithEvents nudUCPTheatTn As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTheatXp As System.Windows.Forms.Label
    Friend WithEvents nudUCPTheatXp As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTheatMinDay As System.Windows.Forms.Label
    Friend WithEvents nudUCPTheatMinDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents txtnvoHeatPWM As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoHeatPWM As System.Windows.Forms.Label
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents txtnvoHeatPrimary As System.Windows.Forms.TextBox
    Friend WithEvents btnnviHeatPriSlave As System.Windows.Forms.Button
    Friend WithEvents lblnviHeatPriSlave As System.Windows.Forms.Label
    Friend WithEvents txtnviHeatPriSlave As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoHeatPrimary As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSetpoints As System.Windows.Forms.Panel
    Friend WithEvents lblSetpointsSettings As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSetpointsSettings As System.Windows.Forms.Panel
    Friend WithEvents nudUCPTspAntiFreez As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTspAntiFreez As System.Windows.Forms.Label
    Friend WithEvents nudSCPTsetPntsHeatUnoccupied As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTsetPntsHeatStandBy As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTsetPntsHeatOccup As System.Windows.Forms.Label
    Friend WithEvents nudSCPTsetPntsHeatOccup As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTsetPntsHeatUnoccupied As System.Windows.Forms.Label
    Friend WithEvents lblSCPTsetPntsHeatStandBy As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanStageLevHeatStg3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanStageLevHeatStg2 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanStageLevHeatStg1 As System.Windows.Forms.Label
    Friend WithEvents nudUCPTfanStageLevHeatStg3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanStageLevHeatStg2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanStageLevHeatStg1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtnvoReheat As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoReheat As System.Windows.Forms.Label
    Friend WithEvents nudUCPTreheatLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTreheatLevel As System.Windows.Forms.Label
    Friend WithEvents lblUCPTheatMinNight As System.Windows.Forms.Label
    Friend WithEvents nudUCPTheatMinNight As System.Windows.Forms.NumericUpDown
End Class
