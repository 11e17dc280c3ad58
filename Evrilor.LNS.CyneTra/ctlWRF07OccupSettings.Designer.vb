<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07OccupSettings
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
        Me.btnnviOccSensor = New System.Windows.Forms.Button()
        Me.btnnviOccManCmd = New System.Windows.Forms.Button()
        Me.txtnviOccSensor = New System.Windows.Forms.TextBox()
        Me.lblnviOccSensor = New System.Windows.Forms.Label()
        Me.txtnvoOccupEffect = New System.Windows.Forms.TextBox()
        Me.lblnvoOccupEffect = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnviOccManCmd = New System.Windows.Forms.TextBox()
        Me.lblnviOccManCmd = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTgeneralCP111 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP111 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP110 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP110 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP109 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP109 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP108 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP108 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP107 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP107 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP106 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP106 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP105 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP105 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP104 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP104 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP103 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP103 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP102 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP102 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP101 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP101 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP1 = New System.Windows.Forms.Label()
        Me.lblUCPTgeneralCP100 = New System.Windows.Forms.Label()
        Me.cboUCPTgeneralCP100 = New System.Windows.Forms.ComboBox()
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
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 360.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviOccSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviOccManCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviOccSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviOccSensor)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoOccupEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoOccupEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviOccManCmd)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviOccManCmd)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 462)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 297)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'btnnviOccSensor
        '
        Me.btnnviOccSensor.Location = New System.Drawing.Point(427, 80)
        Me.btnnviOccSensor.Name = "btnnviOccSensor"
        Me.btnnviOccSensor.Size = New System.Drawing.Size(88, 21)
        Me.btnnviOccSensor.TabIndex = 30
        Me.btnnviOccSensor.Text = "+Schreiben"
        Me.btnnviOccSensor.UseVisualStyleBackColor = True
        '
        'btnnviOccManCmd
        '
        Me.btnnviOccManCmd.Location = New System.Drawing.Point(427, 54)
        Me.btnnviOccManCmd.Name = "btnnviOccManCmd"
        Me.btnnviOccManCmd.Size = New System.Drawing.Size(88, 21)
        Me.btnnviOccManCmd.TabIndex = 29
        Me.btnnviOccManCmd.Text = "+Schreiben"
        Me.btnnviOccManCmd.UseVisualStyleBackColor = True
        '
        'txtnviOccSensor
        '
        Me.txtnviOccSensor.BackColor = System.Drawing.SystemColors.Window
        Me.txtnviOccSensor.Location = New System.Drawing.Point(219, 84)
        Me.txtnviOccSensor.Name = "txtnviOccSensor"
        Me.txtnviOccSensor.Size = New System.Drawing.Size(192, 21)
        Me.txtnviOccSensor.TabIndex = 27
        '
        'lblnviOccSensor
        '
        Me.lblnviOccSensor.AutoSize = True
        Me.lblnviOccSensor.Location = New System.Drawing.Point(8, 88)
        Me.lblnviOccSensor.Name = "lblnviOccSensor"
        Me.lblnviOccSensor.Size = New System.Drawing.Size(84, 13)
        Me.lblnviOccSensor.TabIndex = 26
        Me.lblnviOccSensor.Text = "+nviOccSensor:"
        '
        'txtnvoOccupEffect
        '
        Me.txtnvoOccupEffect.Location = New System.Drawing.Point(219, 111)
        Me.txtnvoOccupEffect.Name = "txtnvoOccupEffect"
        Me.txtnvoOccupEffect.ReadOnly = True
        Me.txtnvoOccupEffect.Size = New System.Drawing.Size(192, 21)
        Me.txtnvoOccupEffect.TabIndex = 25
        '
        'lblnvoOccupEffect
        '
        Me.lblnvoOccupEffect.AutoSize = True
        Me.lblnvoOccupEffect.Location = New System.Drawing.Point(8, 115)
        Me.lblnvoOccupEffect.Name = "lblnvoOccupEffect"
        Me.lblnvoOccupEffect.Size = New System.Drawing.Size(96, 13)
        Me.lblnvoOccupEffect.TabIndex = 24
        Me.lblnvoOccupEffect.Text = "+nvoOccupEffect:"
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
        'txtnviOccManCmd
        '
        Me.txtnviOccManCmd.BackColor = System.Drawing.SystemColors.Window
        Me.txtnviOccManCmd.Location = New System.Drawing.Point(219, 58)
        Me.txtnviOccManCmd.Name = "txtnviOccManCmd"
        Me.txtnviOccManCmd.Size = New System.Drawing.Size(192, 21)
        Me.txtnviOccManCmd.TabIndex = 11
        '
        'lblnviOccManCmd
        '
        Me.lblnviOccManCmd.AutoSize = True
        Me.lblnviOccManCmd.Location = New System.Drawing.Point(8, 62)
        Me.lblnviOccManCmd.Name = "lblnviOccManCmd"
        Me.lblnviOccManCmd.Size = New System.Drawing.Size(92, 13)
        Me.lblnviOccManCmd.TabIndex = 10
        Me.lblnviOccManCmd.Text = "+nviOccManCmd:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 439)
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
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP111)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP111)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP110)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP110)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP109)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP109)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP108)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP108)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP107)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP107)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP106)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP106)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP105)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP105)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP104)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP104)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP103)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP103)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP102)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP102)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP101)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP101)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP1)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTgeneralCP100)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.cboUCPTgeneralCP100)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 357)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTgeneralCP111
        '
        Me.lblUCPTgeneralCP111.AutoSize = True
        Me.lblUCPTgeneralCP111.Location = New System.Drawing.Point(8, 328)
        Me.lblUCPTgeneralCP111.Name = "lblUCPTgeneralCP111"
        Me.lblUCPTgeneralCP111.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP111.TabIndex = 45
        Me.lblUCPTgeneralCP111.Text = "+nvoSwitch[6]:"
        '
        'cboUCPTgeneralCP111
        '
        Me.cboUCPTgeneralCP111.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP111.FormattingEnabled = True
        Me.cboUCPTgeneralCP111.Location = New System.Drawing.Point(219, 325)
        Me.cboUCPTgeneralCP111.Name = "cboUCPTgeneralCP111"
        Me.cboUCPTgeneralCP111.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP111.TabIndex = 46
        '
        'lblUCPTgeneralCP110
        '
        Me.lblUCPTgeneralCP110.AutoSize = True
        Me.lblUCPTgeneralCP110.Location = New System.Drawing.Point(8, 301)
        Me.lblUCPTgeneralCP110.Name = "lblUCPTgeneralCP110"
        Me.lblUCPTgeneralCP110.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP110.TabIndex = 43
        Me.lblUCPTgeneralCP110.Text = "+nvoSwitch[5]:"
        '
        'cboUCPTgeneralCP110
        '
        Me.cboUCPTgeneralCP110.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP110.FormattingEnabled = True
        Me.cboUCPTgeneralCP110.Location = New System.Drawing.Point(219, 298)
        Me.cboUCPTgeneralCP110.Name = "cboUCPTgeneralCP110"
        Me.cboUCPTgeneralCP110.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP110.TabIndex = 44
        '
        'lblUCPTgeneralCP109
        '
        Me.lblUCPTgeneralCP109.AutoSize = True
        Me.lblUCPTgeneralCP109.Location = New System.Drawing.Point(8, 274)
        Me.lblUCPTgeneralCP109.Name = "lblUCPTgeneralCP109"
        Me.lblUCPTgeneralCP109.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP109.TabIndex = 41
        Me.lblUCPTgeneralCP109.Text = "+nvoSwitch[4]:"
        '
        'cboUCPTgeneralCP109
        '
        Me.cboUCPTgeneralCP109.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP109.FormattingEnabled = True
        Me.cboUCPTgeneralCP109.Location = New System.Drawing.Point(219, 271)
        Me.cboUCPTgeneralCP109.Name = "cboUCPTgeneralCP109"
        Me.cboUCPTgeneralCP109.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP109.TabIndex = 42
        '
        'lblUCPTgeneralCP108
        '
        Me.lblUCPTgeneralCP108.AutoSize = True
        Me.lblUCPTgeneralCP108.Location = New System.Drawing.Point(8, 247)
        Me.lblUCPTgeneralCP108.Name = "lblUCPTgeneralCP108"
        Me.lblUCPTgeneralCP108.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP108.TabIndex = 39
        Me.lblUCPTgeneralCP108.Text = "+nvoSwitch[3]:"
        '
        'cboUCPTgeneralCP108
        '
        Me.cboUCPTgeneralCP108.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP108.FormattingEnabled = True
        Me.cboUCPTgeneralCP108.Location = New System.Drawing.Point(219, 244)
        Me.cboUCPTgeneralCP108.Name = "cboUCPTgeneralCP108"
        Me.cboUCPTgeneralCP108.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP108.TabIndex = 40
        '
        'lblUCPTgeneralCP107
        '
        Me.lblUCPTgeneralCP107.AutoSize = True
        Me.lblUCPTgeneralCP107.Location = New System.Drawing.Point(8, 220)
        Me.lblUCPTgeneralCP107.Name = "lblUCPTgeneralCP107"
        Me.lblUCPTgeneralCP107.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP107.TabIndex = 37
        Me.lblUCPTgeneralCP107.Text = "+nvoSwitch[2]:"
        '
        'cboUCPTgeneralCP107
        '
        Me.cboUCPTgeneralCP107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP107.FormattingEnabled = True
        Me.cboUCPTgeneralCP107.Location = New System.Drawing.Point(219, 217)
        Me.cboUCPTgeneralCP107.Name = "cboUCPTgeneralCP107"
        Me.cboUCPTgeneralCP107.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP107.TabIndex = 38
        '
        'lblUCPTgeneralCP106
        '
        Me.lblUCPTgeneralCP106.AutoSize = True
        Me.lblUCPTgeneralCP106.Location = New System.Drawing.Point(8, 193)
        Me.lblUCPTgeneralCP106.Name = "lblUCPTgeneralCP106"
        Me.lblUCPTgeneralCP106.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP106.TabIndex = 35
        Me.lblUCPTgeneralCP106.Text = "+nvoSwitch[1]:"
        '
        'cboUCPTgeneralCP106
        '
        Me.cboUCPTgeneralCP106.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP106.FormattingEnabled = True
        Me.cboUCPTgeneralCP106.Location = New System.Drawing.Point(219, 190)
        Me.cboUCPTgeneralCP106.Name = "cboUCPTgeneralCP106"
        Me.cboUCPTgeneralCP106.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP106.TabIndex = 36
        '
        'lblUCPTgeneralCP105
        '
        Me.lblUCPTgeneralCP105.AutoSize = True
        Me.lblUCPTgeneralCP105.Location = New System.Drawing.Point(8, 166)
        Me.lblUCPTgeneralCP105.Name = "lblUCPTgeneralCP105"
        Me.lblUCPTgeneralCP105.Size = New System.Drawing.Size(82, 13)
        Me.lblUCPTgeneralCP105.TabIndex = 33
        Me.lblUCPTgeneralCP105.Text = "+nvoSwitch[0]:"
        '
        'cboUCPTgeneralCP105
        '
        Me.cboUCPTgeneralCP105.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP105.FormattingEnabled = True
        Me.cboUCPTgeneralCP105.Location = New System.Drawing.Point(219, 163)
        Me.cboUCPTgeneralCP105.Name = "cboUCPTgeneralCP105"
        Me.cboUCPTgeneralCP105.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP105.TabIndex = 34
        '
        'lblUCPTgeneralCP104
        '
        Me.lblUCPTgeneralCP104.AutoSize = True
        Me.lblUCPTgeneralCP104.Location = New System.Drawing.Point(8, 139)
        Me.lblUCPTgeneralCP104.Name = "lblUCPTgeneralCP104"
        Me.lblUCPTgeneralCP104.Size = New System.Drawing.Size(96, 13)
        Me.lblUCPTgeneralCP104.TabIndex = 31
        Me.lblUCPTgeneralCP104.Text = "+Lüfterstufe AUS:"
        '
        'cboUCPTgeneralCP104
        '
        Me.cboUCPTgeneralCP104.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP104.FormattingEnabled = True
        Me.cboUCPTgeneralCP104.Location = New System.Drawing.Point(219, 136)
        Me.cboUCPTgeneralCP104.Name = "cboUCPTgeneralCP104"
        Me.cboUCPTgeneralCP104.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP104.TabIndex = 32
        '
        'lblUCPTgeneralCP103
        '
        Me.lblUCPTgeneralCP103.AutoSize = True
        Me.lblUCPTgeneralCP103.Location = New System.Drawing.Point(8, 112)
        Me.lblUCPTgeneralCP103.Name = "lblUCPTgeneralCP103"
        Me.lblUCPTgeneralCP103.Size = New System.Drawing.Size(104, 13)
        Me.lblUCPTgeneralCP103.TabIndex = 29
        Me.lblUCPTgeneralCP103.Text = "+Lüfterstufe AUTO:"
        '
        'cboUCPTgeneralCP103
        '
        Me.cboUCPTgeneralCP103.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP103.FormattingEnabled = True
        Me.cboUCPTgeneralCP103.Location = New System.Drawing.Point(219, 109)
        Me.cboUCPTgeneralCP103.Name = "cboUCPTgeneralCP103"
        Me.cboUCPTgeneralCP103.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP103.TabIndex = 30
        '
        'lblUCPTgeneralCP102
        '
        Me.lblUCPTgeneralCP102.AutoSize = True
        Me.lblUCPTgeneralCP102.Location = New System.Drawing.Point(8, 85)
        Me.lblUCPTgeneralCP102.Name = "lblUCPTgeneralCP102"
        Me.lblUCPTgeneralCP102.Size = New System.Drawing.Size(86, 13)
        Me.lblUCPTgeneralCP102.TabIndex = 27
        Me.lblUCPTgeneralCP102.Text = "+Sollwertoffset:"
        '
        'cboUCPTgeneralCP102
        '
        Me.cboUCPTgeneralCP102.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP102.FormattingEnabled = True
        Me.cboUCPTgeneralCP102.Location = New System.Drawing.Point(219, 82)
        Me.cboUCPTgeneralCP102.Name = "cboUCPTgeneralCP102"
        Me.cboUCPTgeneralCP102.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP102.TabIndex = 28
        '
        'lblUCPTgeneralCP101
        '
        Me.lblUCPTgeneralCP101.AutoSize = True
        Me.lblUCPTgeneralCP101.Location = New System.Drawing.Point(8, 59)
        Me.lblUCPTgeneralCP101.Name = "lblUCPTgeneralCP101"
        Me.lblUCPTgeneralCP101.Size = New System.Drawing.Size(80, 13)
        Me.lblUCPTgeneralCP101.TabIndex = 25
        Me.lblUCPTgeneralCP101.Text = "+nvoOsOccup:"
        '
        'cboUCPTgeneralCP101
        '
        Me.cboUCPTgeneralCP101.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP101.FormattingEnabled = True
        Me.cboUCPTgeneralCP101.Location = New System.Drawing.Point(219, 56)
        Me.cboUCPTgeneralCP101.Name = "cboUCPTgeneralCP101"
        Me.cboUCPTgeneralCP101.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP101.TabIndex = 26
        '
        'lblUCPTgeneralCP1
        '
        Me.lblUCPTgeneralCP1.AutoSize = True
        Me.lblUCPTgeneralCP1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTgeneralCP1.Location = New System.Drawing.Point(8, 12)
        Me.lblUCPTgeneralCP1.Name = "lblUCPTgeneralCP1"
        Me.lblUCPTgeneralCP1.Size = New System.Drawing.Size(100, 13)
        Me.lblUCPTgeneralCP1.TabIndex = 24
        Me.lblUCPTgeneralCP1.Text = "UCPTgeneralCP1"
        '
        'lblUCPTgeneralCP100
        '
        Me.lblUCPTgeneralCP100.AutoSize = True
        Me.lblUCPTgeneralCP100.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTgeneralCP100.Name = "lblUCPTgeneralCP100"
        Me.lblUCPTgeneralCP100.Size = New System.Drawing.Size(84, 13)
        Me.lblUCPTgeneralCP100.TabIndex = 22
        Me.lblUCPTgeneralCP100.Text = "+nviOccSensor:"
        '
        'cboUCPTgeneralCP100
        '
        Me.cboUCPTgeneralCP100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP100.FormattingEnabled = True
        Me.cboUCPTgeneralCP100.Location = New System.Drawing.Point(219, 31)
        Me.cboUCPTgeneralCP100.Name = "cboUCPTgeneralCP100"
        Me.cboUCPTgeneralCP100.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTgeneralCP100.TabIndex = 23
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
        Me.lblHeadline.Size = New System.Drawing.Size(212, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Raumbelegungs-Einstellungen"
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
        'ctlWRF07OccupSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 742)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlWRF07OccupSettings"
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
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents txtnviOccManCmd As System.Windows.Forms.TextBox
    Friend WithEvents lblnviOccManCmd As System.Windows.Forms.Label
    Friend WithEvents txtnviOccSensor As System.Windows.Forms.TextBox
    Friend WithEvents lblnviOccSensor As System.Windows.Forms.Label
    Friend WithEvents txtnvoOccupEffect As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoOccupEffect As System.Windows.Forms.Label
    Friend WithEvents btnnviOccSensor As System.Windows.Forms.Button
    Friend WithEvents btnnviOccManCmd As System.Windows.Forms.Button
    Friend WithEvents lblUCPTgeneralCP100 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP100 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTgeneralCP111 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP111 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP110 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP110 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP109 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP109 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP108 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP108 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP107 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP107 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP106 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP106 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP105 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP105 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP104 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP104 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP103 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP103 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP102 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP102 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP101 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTgeneralCP101 As System.Windows.Forms.ComboBox

End Class
