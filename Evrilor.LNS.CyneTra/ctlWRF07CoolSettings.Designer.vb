<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07CoolSettings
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
        Me.nudSCPTsetPntsCoolUnoccupied = New System.Windows.Forms.NumericUpDown()
        Me.nudSCPTsetPntsCoolStandBy = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTsetPntsCoolOccup = New System.Windows.Forms.Label()
        Me.nudSCPTsetPntsCoolOccup = New System.Windows.Forms.NumericUpDown()
        Me.lblSCPTsetPntsCoolUnoccupied = New System.Windows.Forms.Label()
        Me.lblSCPTsetPntsCoolStandBy = New System.Windows.Forms.Label()
        Me.pnlSetpoints = New System.Windows.Forms.Panel()
        Me.lblSetpointsSettings = New System.Windows.Forms.Label()
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoCoolPWM = New System.Windows.Forms.TextBox()
        Me.lblnvoCoolPWM = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.txtnvoCoolPrimary = New System.Windows.Forms.TextBox()
        Me.btnnviCoolPriSlave = New System.Windows.Forms.Button()
        Me.lblnviCoolPriSlave = New System.Windows.Forms.Label()
        Me.txtnviCoolPriSlave = New System.Windows.Forms.TextBox()
        Me.lblnvoCoolPrimary = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTcoolMinNight = New System.Windows.Forms.Label()
        Me.nudUCPTcoolMinNight = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanStageLevCoolStg3 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanStageLevCoolStg2 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTfanStageLevCoolStg1 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTfanStageLevCoolStg3 = New System.Windows.Forms.Label()
        Me.lblUCPTfanStageLevCoolStg2 = New System.Windows.Forms.Label()
        Me.lblUCPTfanStageLevCoolStg1 = New System.Windows.Forms.Label()
        Me.lblUCPTcoolMinDay = New System.Windows.Forms.Label()
        Me.nudUCPTcoolMinDay = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTcoolXp = New System.Windows.Forms.Label()
        Me.nudUCPTcoolXp = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTcoolMax = New System.Windows.Forms.Label()
        Me.nudUCPTcoolMax = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTcoolTn = New System.Windows.Forms.Label()
        Me.nudUCPTcoolTn = New System.Windows.Forms.NumericUpDown()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout()
        Me.pnlSetpointsSettings.SuspendLayout()
        CType(Me.nudSCPTsetPntsCoolUnoccupied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetPntsCoolStandBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetPntsCoolOccup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetpoints.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudUCPTcoolMinNight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevCoolStg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevCoolStg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTfanStageLevCoolStg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTcoolMinDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTcoolXp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTcoolMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTcoolTn, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlSetpointsSettings
        '
        Me.pnlSetpointsSettings.BackColor = System.Drawing.Color.White
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsCoolUnoccupied)
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsCoolStandBy)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsCoolOccup)
        Me.pnlSetpointsSettings.Controls.Add(Me.nudSCPTsetPntsCoolOccup)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsCoolUnoccupied)
        Me.pnlSetpointsSettings.Controls.Add(Me.lblSCPTsetPntsCoolStandBy)
        Me.pnlSetpointsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetpointsSettings.Location = New System.Drawing.Point(7, 342)
        Me.pnlSetpointsSettings.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSetpointsSettings.Name = "pnlSetpointsSettings"
        Me.pnlSetpointsSettings.Size = New System.Drawing.Size(551, 172)
        Me.pnlSetpointsSettings.TabIndex = 25
        '
        'nudSCPTsetPntsCoolUnoccupied
        '
        Me.nudSCPTsetPntsCoolUnoccupied.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsCoolUnoccupied.DecimalPlaces = 2
        Me.nudSCPTsetPntsCoolUnoccupied.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsCoolUnoccupied.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsCoolUnoccupied.Location = New System.Drawing.Point(219, 61)
        Me.nudSCPTsetPntsCoolUnoccupied.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsCoolUnoccupied.Name = "nudSCPTsetPntsCoolUnoccupied"
        Me.nudSCPTsetPntsCoolUnoccupied.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsCoolUnoccupied.TabIndex = 21
        '
        'nudSCPTsetPntsCoolStandBy
        '
        Me.nudSCPTsetPntsCoolStandBy.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsCoolStandBy.DecimalPlaces = 2
        Me.nudSCPTsetPntsCoolStandBy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsCoolStandBy.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsCoolStandBy.Location = New System.Drawing.Point(219, 35)
        Me.nudSCPTsetPntsCoolStandBy.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsCoolStandBy.Name = "nudSCPTsetPntsCoolStandBy"
        Me.nudSCPTsetPntsCoolStandBy.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsCoolStandBy.TabIndex = 20
        '
        'lblSCPTsetPntsCoolOccup
        '
        Me.lblSCPTsetPntsCoolOccup.AutoSize = True
        Me.lblSCPTsetPntsCoolOccup.Location = New System.Drawing.Point(8, 10)
        Me.lblSCPTsetPntsCoolOccup.Name = "lblSCPTsetPntsCoolOccup"
        Me.lblSCPTsetPntsCoolOccup.Size = New System.Drawing.Size(113, 13)
        Me.lblSCPTsetPntsCoolOccup.TabIndex = 18
        Me.lblSCPTsetPntsCoolOccup.Text = "+Sollwert belegt [°C]:"
        '
        'nudSCPTsetPntsCoolOccup
        '
        Me.nudSCPTsetPntsCoolOccup.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTsetPntsCoolOccup.DecimalPlaces = 2
        Me.nudSCPTsetPntsCoolOccup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTsetPntsCoolOccup.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetPntsCoolOccup.Location = New System.Drawing.Point(219, 8)
        Me.nudSCPTsetPntsCoolOccup.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSCPTsetPntsCoolOccup.Name = "nudSCPTsetPntsCoolOccup"
        Me.nudSCPTsetPntsCoolOccup.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetPntsCoolOccup.TabIndex = 19
        '
        'lblSCPTsetPntsCoolUnoccupied
        '
        Me.lblSCPTsetPntsCoolUnoccupied.AutoSize = True
        Me.lblSCPTsetPntsCoolUnoccupied.Location = New System.Drawing.Point(8, 63)
        Me.lblSCPTsetPntsCoolUnoccupied.Name = "lblSCPTsetPntsCoolUnoccupied"
        Me.lblSCPTsetPntsCoolUnoccupied.Size = New System.Drawing.Size(125, 13)
        Me.lblSCPTsetPntsCoolUnoccupied.TabIndex = 12
        Me.lblSCPTsetPntsCoolUnoccupied.Text = "+Sollwert unbelegt [°C]:"
        '
        'lblSCPTsetPntsCoolStandBy
        '
        Me.lblSCPTsetPntsCoolStandBy.AutoSize = True
        Me.lblSCPTsetPntsCoolStandBy.Location = New System.Drawing.Point(8, 37)
        Me.lblSCPTsetPntsCoolStandBy.Name = "lblSCPTsetPntsCoolStandBy"
        Me.lblSCPTsetPntsCoolStandBy.Size = New System.Drawing.Size(122, 13)
        Me.lblSCPTsetPntsCoolStandBy.TabIndex = 10
        Me.lblSCPTsetPntsCoolStandBy.Text = "+Sollwert standby [°C]:"
        '
        'pnlSetpoints
        '
        Me.pnlSetpoints.Controls.Add(Me.lblSetpointsSettings)
        Me.pnlSetpoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetpoints.Location = New System.Drawing.Point(3, 319)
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
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoCoolPWM)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoCoolPWM)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoCoolPrimary)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviCoolPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviCoolPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviCoolPriSlave)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoCoolPrimary)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 543)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 216)
        Me.pnlMonitoringControlControls.TabIndex = 7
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
        'txtnvoCoolPWM
        '
        Me.txtnvoCoolPWM.Location = New System.Drawing.Point(219, 112)
        Me.txtnvoCoolPWM.Name = "txtnvoCoolPWM"
        Me.txtnvoCoolPWM.ReadOnly = True
        Me.txtnvoCoolPWM.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoCoolPWM.TabIndex = 25
        '
        'lblnvoCoolPWM
        '
        Me.lblnvoCoolPWM.AutoSize = True
        Me.lblnvoCoolPWM.Location = New System.Drawing.Point(8, 115)
        Me.lblnvoCoolPWM.Name = "lblnvoCoolPWM"
        Me.lblnvoCoolPWM.Size = New System.Drawing.Size(82, 13)
        Me.lblnvoCoolPWM.TabIndex = 24
        Me.lblnvoCoolPWM.Text = "+nvoCoolPWM:"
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
        'txtnvoCoolPrimary
        '
        Me.txtnvoCoolPrimary.Location = New System.Drawing.Point(219, 85)
        Me.txtnvoCoolPrimary.Name = "txtnvoCoolPrimary"
        Me.txtnvoCoolPrimary.ReadOnly = True
        Me.txtnvoCoolPrimary.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoCoolPrimary.TabIndex = 11
        '
        'btnnviCoolPriSlave
        '
        Me.btnnviCoolPriSlave.Location = New System.Drawing.Point(411, 58)
        Me.btnnviCoolPriSlave.Name = "btnnviCoolPriSlave"
        Me.btnnviCoolPriSlave.Size = New System.Drawing.Size(88, 21)
        Me.btnnviCoolPriSlave.TabIndex = 9
        Me.btnnviCoolPriSlave.Text = "+Schreiben"
        Me.btnnviCoolPriSlave.UseVisualStyleBackColor = True
        '
        'lblnviCoolPriSlave
        '
        Me.lblnviCoolPriSlave.AutoSize = True
        Me.lblnviCoolPriSlave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviCoolPriSlave.Location = New System.Drawing.Point(8, 62)
        Me.lblnviCoolPriSlave.Name = "lblnviCoolPriSlave"
        Me.lblnviCoolPriSlave.Size = New System.Drawing.Size(114, 13)
        Me.lblnviCoolPriSlave.TabIndex = 7
        Me.lblnviCoolPriSlave.Text = "+nviCoolPriSlave [%]:"
        '
        'txtnviCoolPriSlave
        '
        Me.txtnviCoolPriSlave.Location = New System.Drawing.Point(219, 58)
        Me.txtnviCoolPriSlave.Name = "txtnviCoolPriSlave"
        Me.txtnviCoolPriSlave.Size = New System.Drawing.Size(184, 21)
        Me.txtnviCoolPriSlave.TabIndex = 8
        '
        'lblnvoCoolPrimary
        '
        Me.lblnvoCoolPrimary.AutoSize = True
        Me.lblnvoCoolPrimary.Location = New System.Drawing.Point(8, 89)
        Me.lblnvoCoolPrimary.Name = "lblnvoCoolPrimary"
        Me.lblnvoCoolPrimary.Size = New System.Drawing.Size(116, 13)
        Me.lblnvoCoolPrimary.TabIndex = 10
        Me.lblnvoCoolPrimary.Text = "+nvoCoolPrimary [%]:"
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
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcoolMinNight)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcoolMinNight)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevCoolStg3)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevCoolStg2)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTfanStageLevCoolStg1)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevCoolStg3)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevCoolStg2)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTfanStageLevCoolStg1)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcoolMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcoolMinDay)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcoolXp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcoolXp)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcoolMax)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcoolMax)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcoolTn)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcoolTn)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 237)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTcoolMinNight
        '
        Me.lblUCPTcoolMinNight.AutoSize = True
        Me.lblUCPTcoolMinNight.Location = New System.Drawing.Point(8, 114)
        Me.lblUCPTcoolMinNight.Name = "lblUCPTcoolMinNight"
        Me.lblUCPTcoolMinNight.Size = New System.Drawing.Size(163, 13)
        Me.lblUCPTcoolMinNight.TabIndex = 44
        Me.lblUCPTcoolMinNight.Text = "+Minimale Stellgröße Nacht [%]:"
        '
        'nudUCPTcoolMinNight
        '
        Me.nudUCPTcoolMinNight.DecimalPlaces = 3
        Me.nudUCPTcoolMinNight.Location = New System.Drawing.Point(219, 112)
        Me.nudUCPTcoolMinNight.Name = "nudUCPTcoolMinNight"
        Me.nudUCPTcoolMinNight.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcoolMinNight.TabIndex = 45
        '
        'nudUCPTfanStageLevCoolStg3
        '
        Me.nudUCPTfanStageLevCoolStg3.DecimalPlaces = 3
        Me.nudUCPTfanStageLevCoolStg3.Location = New System.Drawing.Point(219, 206)
        Me.nudUCPTfanStageLevCoolStg3.Name = "nudUCPTfanStageLevCoolStg3"
        Me.nudUCPTfanStageLevCoolStg3.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevCoolStg3.TabIndex = 43
        '
        'nudUCPTfanStageLevCoolStg2
        '
        Me.nudUCPTfanStageLevCoolStg2.DecimalPlaces = 3
        Me.nudUCPTfanStageLevCoolStg2.Location = New System.Drawing.Point(219, 179)
        Me.nudUCPTfanStageLevCoolStg2.Name = "nudUCPTfanStageLevCoolStg2"
        Me.nudUCPTfanStageLevCoolStg2.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevCoolStg2.TabIndex = 42
        '
        'nudUCPTfanStageLevCoolStg1
        '
        Me.nudUCPTfanStageLevCoolStg1.DecimalPlaces = 3
        Me.nudUCPTfanStageLevCoolStg1.Location = New System.Drawing.Point(219, 152)
        Me.nudUCPTfanStageLevCoolStg1.Name = "nudUCPTfanStageLevCoolStg1"
        Me.nudUCPTfanStageLevCoolStg1.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTfanStageLevCoolStg1.TabIndex = 41
        '
        'lblUCPTfanStageLevCoolStg3
        '
        Me.lblUCPTfanStageLevCoolStg3.AutoSize = True
        Me.lblUCPTfanStageLevCoolStg3.Location = New System.Drawing.Point(8, 208)
        Me.lblUCPTfanStageLevCoolStg3.Name = "lblUCPTfanStageLevCoolStg3"
        Me.lblUCPTfanStageLevCoolStg3.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevCoolStg3.TabIndex = 40
        Me.lblUCPTfanStageLevCoolStg3.Text = "+Schwellwert Lüfter Stufe3:"
        '
        'lblUCPTfanStageLevCoolStg2
        '
        Me.lblUCPTfanStageLevCoolStg2.AutoSize = True
        Me.lblUCPTfanStageLevCoolStg2.Location = New System.Drawing.Point(8, 181)
        Me.lblUCPTfanStageLevCoolStg2.Name = "lblUCPTfanStageLevCoolStg2"
        Me.lblUCPTfanStageLevCoolStg2.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevCoolStg2.TabIndex = 39
        Me.lblUCPTfanStageLevCoolStg2.Text = "+Schwellwert Lüfter Stufe2:"
        '
        'lblUCPTfanStageLevCoolStg1
        '
        Me.lblUCPTfanStageLevCoolStg1.AutoSize = True
        Me.lblUCPTfanStageLevCoolStg1.Location = New System.Drawing.Point(8, 154)
        Me.lblUCPTfanStageLevCoolStg1.Name = "lblUCPTfanStageLevCoolStg1"
        Me.lblUCPTfanStageLevCoolStg1.Size = New System.Drawing.Size(143, 13)
        Me.lblUCPTfanStageLevCoolStg1.TabIndex = 38
        Me.lblUCPTfanStageLevCoolStg1.Text = "+Schwellwert Lüfter Stufe1:"
        '
        'lblUCPTcoolMinDay
        '
        Me.lblUCPTcoolMinDay.AutoSize = True
        Me.lblUCPTcoolMinDay.Location = New System.Drawing.Point(8, 88)
        Me.lblUCPTcoolMinDay.Name = "lblUCPTcoolMinDay"
        Me.lblUCPTcoolMinDay.Size = New System.Drawing.Size(153, 13)
        Me.lblUCPTcoolMinDay.TabIndex = 20
        Me.lblUCPTcoolMinDay.Text = "+Minimale Stellgröße Tag [%]:"
        '
        'nudUCPTcoolMinDay
        '
        Me.nudUCPTcoolMinDay.DecimalPlaces = 3
        Me.nudUCPTcoolMinDay.Location = New System.Drawing.Point(219, 86)
        Me.nudUCPTcoolMinDay.Name = "nudUCPTcoolMinDay"
        Me.nudUCPTcoolMinDay.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcoolMinDay.TabIndex = 21
        '
        'lblUCPTcoolXp
        '
        Me.lblUCPTcoolXp.AutoSize = True
        Me.lblUCPTcoolXp.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTcoolXp.Name = "lblUCPTcoolXp"
        Me.lblUCPTcoolXp.Size = New System.Drawing.Size(144, 13)
        Me.lblUCPTcoolXp.TabIndex = 18
        Me.lblUCPTcoolXp.Text = "+Proportionalbereich Xp [K]:"
        '
        'nudUCPTcoolXp
        '
        Me.nudUCPTcoolXp.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTcoolXp.DecimalPlaces = 2
        Me.nudUCPTcoolXp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTcoolXp.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTcoolXp.Location = New System.Drawing.Point(219, 8)
        Me.nudUCPTcoolXp.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTcoolXp.Name = "nudUCPTcoolXp"
        Me.nudUCPTcoolXp.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcoolXp.TabIndex = 19
        '
        'lblUCPTcoolMax
        '
        Me.lblUCPTcoolMax.AutoSize = True
        Me.lblUCPTcoolMax.Location = New System.Drawing.Point(8, 63)
        Me.lblUCPTcoolMax.Name = "lblUCPTcoolMax"
        Me.lblUCPTcoolMax.Size = New System.Drawing.Size(136, 13)
        Me.lblUCPTcoolMax.TabIndex = 12
        Me.lblUCPTcoolMax.Text = "+Maximale Stellgröße [%]:"
        '
        'nudUCPTcoolMax
        '
        Me.nudUCPTcoolMax.DecimalPlaces = 3
        Me.nudUCPTcoolMax.Location = New System.Drawing.Point(219, 61)
        Me.nudUCPTcoolMax.Name = "nudUCPTcoolMax"
        Me.nudUCPTcoolMax.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcoolMax.TabIndex = 13
        '
        'lblUCPTcoolTn
        '
        Me.lblUCPTcoolTn.AutoSize = True
        Me.lblUCPTcoolTn.Location = New System.Drawing.Point(8, 37)
        Me.lblUCPTcoolTn.Name = "lblUCPTcoolTn"
        Me.lblUCPTcoolTn.Size = New System.Drawing.Size(125, 13)
        Me.lblUCPTcoolTn.TabIndex = 10
        Me.lblUCPTcoolTn.Text = "+Integralanteil Tn [min]:"
        '
        'nudUCPTcoolTn
        '
        Me.nudUCPTcoolTn.Location = New System.Drawing.Point(219, 35)
        Me.nudUCPTcoolTn.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudUCPTcoolTn.Name = "nudUCPTcoolTn"
        Me.nudUCPTcoolTn.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcoolTn.TabIndex = 11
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
        Me.lblHeadline.Text = "+Kühlen-Einstellungen"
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
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 520)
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
        'ctlWRF07CoolSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlWRF07CoolSettings"
        Me.Size = New System.Drawing.Size(561, 762)
        Me.tlp.ResumeLayout(False)
        Me.pnlSetpointsSettings.ResumeLayout(False)
        Me.pnlSetpointsSettings.PerformLayout()
        CType(Me.nudSCPTsetPntsCoolUnoccupied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetPntsCoolStandBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetPntsCoolOccup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetpoints.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudUCPTcoolMinNight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevCoolStg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevCoolStg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTfanStageLevCoolStg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTcoolMinDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTcoolXp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTcoolMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTcoolTn, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblUCPTcoolMax As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcoolMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTcoolTn As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcoolTn As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTcoolXp As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcoolXp As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTcoolMinDay As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcoolMinDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents txtnvoCoolPWM As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoCoolPWM As System.Windows.Forms.Label
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents txtnvoCoolPrimary As System.Windows.Forms.TextBox
    Friend WithEvents btnnviCoolPriSlave As System.Windows.Forms.Button
    Friend WithEvents lblnviCoolPriSlave As System.Windows.Forms.Label
    Friend WithEvents txtnviCoolPriSlave As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoCoolPrimary As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSetpoints As System.Windows.Forms.Panel
    Friend WithEvents lblSetpointsSettings As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSetpointsSettings As System.Windows.Forms.Panel
    Friend WithEvents nudSCPTsetPntsCoolUnoccupied As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTsetPntsCoolStandBy As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTsetPntsCoolOccup As System.Windows.Forms.Label
    Friend WithEvents nudSCPTsetPntsCoolOccup As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTsetPntsCoolUnoccupied As System.Windows.Forms.Label
    Friend WithEvents lblSCPTsetPntsCoolStandBy As System.Windows.Forms.Label
    Friend WithEvents nudUCPTfanStageLevCoolStg3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanStageLevCoolStg2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTfanStageLevCoolStg1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTfanStageLevCoolStg3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanStageLevCoolStg2 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanStageLevCoolStg1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTcoolMinNight As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcoolMinNight As System.Windows.Forms.NumericUpDown
End Class
