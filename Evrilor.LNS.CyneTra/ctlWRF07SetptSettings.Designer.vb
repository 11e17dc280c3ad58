<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07SetptSettings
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
        Me.btnnviSetptOffset = New System.Windows.Forms.Button()
        Me.lblnviSetptOffset = New System.Windows.Forms.Label()
        Me.txtnviSetptOffset = New System.Windows.Forms.TextBox()
        Me.txtnvoSetptEffect = New System.Windows.Forms.TextBox()
        Me.lblnvoSetptEffect = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoSetptOffset = New System.Windows.Forms.TextBox()
        Me.btnnviSetpoint = New System.Windows.Forms.Button()
        Me.lblnviSetpoint = New System.Windows.Forms.Label()
        Me.txtnviSetpoint = New System.Windows.Forms.TextBox()
        Me.lblnvoSetptOffset = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTspOffsetRng = New System.Windows.Forms.Label()
        Me.nudUCPTspOffsetRng = New System.Windows.Forms.NumericUpDown()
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
        CType(Me.nudUCPTspOffsetRng, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 762)
        Me.tlp.TabIndex = 2
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetptEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetptEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetpoint)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetptOffset)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 142)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 617)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'btnnviSetptOffset
        '
        Me.btnnviSetptOffset.Location = New System.Drawing.Point(411, 82)
        Me.btnnviSetptOffset.Name = "btnnviSetptOffset"
        Me.btnnviSetptOffset.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetptOffset.TabIndex = 28
        Me.btnnviSetptOffset.Text = "+Schreiben"
        Me.btnnviSetptOffset.UseVisualStyleBackColor = True
        '
        'lblnviSetptOffset
        '
        Me.lblnviSetptOffset.AutoSize = True
        Me.lblnviSetptOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetptOffset.Location = New System.Drawing.Point(8, 86)
        Me.lblnviSetptOffset.Name = "lblnviSetptOffset"
        Me.lblnviSetptOffset.Size = New System.Drawing.Size(107, 13)
        Me.lblnviSetptOffset.TabIndex = 26
        Me.lblnviSetptOffset.Text = "+nviSetptOffset [K]:"
        '
        'txtnviSetptOffset
        '
        Me.txtnviSetptOffset.Location = New System.Drawing.Point(219, 82)
        Me.txtnviSetptOffset.Name = "txtnviSetptOffset"
        Me.txtnviSetptOffset.Size = New System.Drawing.Size(184, 20)
        Me.txtnviSetptOffset.TabIndex = 27
        '
        'txtnvoSetptEffect
        '
        Me.txtnvoSetptEffect.Location = New System.Drawing.Point(219, 129)
        Me.txtnvoSetptEffect.Name = "txtnvoSetptEffect"
        Me.txtnvoSetptEffect.ReadOnly = True
        Me.txtnvoSetptEffect.Size = New System.Drawing.Size(184, 20)
        Me.txtnvoSetptEffect.TabIndex = 25
        '
        'lblnvoSetptEffect
        '
        Me.lblnvoSetptEffect.AutoSize = True
        Me.lblnvoSetptEffect.Location = New System.Drawing.Point(8, 132)
        Me.lblnvoSetptEffect.Name = "lblnvoSetptEffect"
        Me.lblnvoSetptEffect.Size = New System.Drawing.Size(110, 13)
        Me.lblnvoSetptEffect.TabIndex = 24
        Me.lblnvoSetptEffect.Text = "+nvoSettptEffect [°C]:"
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
        'txtnvoSetptOffset
        '
        Me.txtnvoSetptOffset.Location = New System.Drawing.Point(219, 106)
        Me.txtnvoSetptOffset.Name = "txtnvoSetptOffset"
        Me.txtnvoSetptOffset.ReadOnly = True
        Me.txtnvoSetptOffset.Size = New System.Drawing.Size(184, 20)
        Me.txtnvoSetptOffset.TabIndex = 11
        '
        'btnnviSetpoint
        '
        Me.btnnviSetpoint.Location = New System.Drawing.Point(411, 58)
        Me.btnnviSetpoint.Name = "btnnviSetpoint"
        Me.btnnviSetpoint.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetpoint.TabIndex = 9
        Me.btnnviSetpoint.Text = "+Schreiben"
        Me.btnnviSetpoint.UseVisualStyleBackColor = True
        '
        'lblnviSetpoint
        '
        Me.lblnviSetpoint.AutoSize = True
        Me.lblnviSetpoint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetpoint.Location = New System.Drawing.Point(8, 62)
        Me.lblnviSetpoint.Name = "lblnviSetpoint"
        Me.lblnviSetpoint.Size = New System.Drawing.Size(96, 13)
        Me.lblnviSetpoint.TabIndex = 7
        Me.lblnviSetpoint.Text = "+nviSetpoint [°C]:"
        '
        'txtnviSetpoint
        '
        Me.txtnviSetpoint.Location = New System.Drawing.Point(219, 58)
        Me.txtnviSetpoint.Name = "txtnviSetpoint"
        Me.txtnviSetpoint.Size = New System.Drawing.Size(184, 20)
        Me.txtnviSetpoint.TabIndex = 8
        '
        'lblnvoSetptOffset
        '
        Me.lblnvoSetptOffset.AutoSize = True
        Me.lblnvoSetptOffset.Location = New System.Drawing.Point(8, 110)
        Me.lblnvoSetptOffset.Name = "lblnvoSetptOffset"
        Me.lblnvoSetptOffset.Size = New System.Drawing.Size(110, 13)
        Me.lblnvoSetptOffset.TabIndex = 10
        Me.lblnvoSetptOffset.Text = "+nvoSettptOffset [°C]:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 119)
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
        Me.chkMonitoring.Size = New System.Drawing.Size(81, 17)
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
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTspOffsetRng)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTspOffsetRng)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 37)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTspOffsetRng
        '
        Me.lblUCPTspOffsetRng.AutoSize = True
        Me.lblUCPTspOffsetRng.Location = New System.Drawing.Point(8, 11)
        Me.lblUCPTspOffsetRng.Name = "lblUCPTspOffsetRng"
        Me.lblUCPTspOffsetRng.Size = New System.Drawing.Size(114, 13)
        Me.lblUCPTspOffsetRng.TabIndex = 18
        Me.lblUCPTspOffsetRng.Text = "+Sollwertänderung [K]:"
        '
        'nudUCPTspOffsetRng
        '
        Me.nudUCPTspOffsetRng.BackColor = System.Drawing.SystemColors.Window
        Me.nudUCPTspOffsetRng.DecimalPlaces = 1
        Me.nudUCPTspOffsetRng.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTspOffsetRng.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTspOffsetRng.Location = New System.Drawing.Point(219, 9)
        Me.nudUCPTspOffsetRng.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTspOffsetRng.Name = "nudUCPTspOffsetRng"
        Me.nudUCPTspOffsetRng.Size = New System.Drawing.Size(59, 20)
        Me.nudUCPTspOffsetRng.TabIndex = 19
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
        'ctlWRF07SetptSettings
        '
        Me.Controls.Add(Me.tlp)
        Me.Name = "ctlWRF07SetptSettings"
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
        CType(Me.nudUCPTspOffsetRng, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtnvoSetptOffset As System.Windows.Forms.TextBox
    Friend WithEvents btnnviSetpoint As System.Windows.Forms.Button
    Friend WithEvents lblnviSetpoint As System.Windows.Forms.Label
    Friend WithEvents txtnviSetpoint As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetptOffset As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents btnnviSetptOffset As System.Windows.Forms.Button
    Friend WithEvents lblnviSetptOffset As System.Windows.Forms.Label
    Friend WithEvents txtnviSetptOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtnvoSetptEffect As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetptEffect As System.Windows.Forms.Label
    Friend WithEvents lblUCPTspOffsetRng As System.Windows.Forms.Label
    Friend WithEvents nudUCPTspOffsetRng As System.Windows.Forms.NumericUpDown

End Class
