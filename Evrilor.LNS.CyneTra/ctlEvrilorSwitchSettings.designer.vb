<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEvrilorSwitchSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel
        Me.chkMonitoring = New System.Windows.Forms.CheckBox
        Me.lblMonitoringControl = New System.Windows.Forms.Label
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel
        Me.lblGeneralSettings = New System.Windows.Forms.Label
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel
        Me.lblSCTPmaxOut = New System.Windows.Forms.Label
        Me.lblSCPTmaxSendTime = New System.Windows.Forms.Label
        Me.nudSCTPmaxOut = New System.Windows.Forms.NumericUpDown
        Me.nudSCPTmaxSendTime = New System.Windows.Forms.NumericUpDown
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel
        Me.lblDeviceStateText = New System.Windows.Forms.Label
        Me.lblMgmtModeText = New System.Windows.Forms.Label
        Me.lblMgmtMode = New System.Windows.Forms.Label
        Me.lblDeviceState = New System.Windows.Forms.Label
        Me.picDeviceState = New System.Windows.Forms.PictureBox
        Me.picMgmtMode = New System.Windows.Forms.PictureBox
        Me.txtnvoSetting = New System.Windows.Forms.TextBox
        Me.lblnvoSetting = New System.Windows.Forms.Label
        Me.txtnvoSwitch = New System.Windows.Forms.TextBox
        Me.lblnvoSwitch = New System.Windows.Forms.Label
        Me.btnnviSwitchFb = New System.Windows.Forms.Button
        Me.txtnviSwitchFb = New System.Windows.Forms.TextBox
        Me.lblnviSwitchFb = New System.Windows.Forms.Label
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudSCTPmaxOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 3)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 4)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 5
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 149.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 470)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 228)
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
        Me.lblGeneralSettings.Text = "++Allgemeine Switchparameter"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCTPmaxOut)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCTPmaxOut)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudSCPTmaxSendTime)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 146)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblSCTPmaxOut
        '
        Me.lblSCTPmaxOut.AutoSize = True
        Me.lblSCTPmaxOut.Location = New System.Drawing.Point(8, 31)
        Me.lblSCTPmaxOut.Name = "lblSCTPmaxOut"
        Me.lblSCTPmaxOut.Size = New System.Drawing.Size(156, 13)
        Me.lblSCTPmaxOut.TabIndex = 8
        Me.lblSCTPmaxOut.Text = "+maximaler Ausgabewert [%]:"
        '
        'lblSCPTmaxSendTime
        '
        Me.lblSCPTmaxSendTime.AutoSize = True
        Me.lblSCPTmaxSendTime.Location = New System.Drawing.Point(8, 7)
        Me.lblSCPTmaxSendTime.Name = "lblSCPTmaxSendTime"
        Me.lblSCPTmaxSendTime.Size = New System.Drawing.Size(126, 13)
        Me.lblSCPTmaxSendTime.TabIndex = 6
        Me.lblSCPTmaxSendTime.Text = "+Sendeintervall NV's [s]:"
        '
        'nudSCTPmaxOut
        '
        Me.nudSCTPmaxOut.Location = New System.Drawing.Point(208, 29)
        Me.nudSCTPmaxOut.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCTPmaxOut.Name = "nudSCTPmaxOut"
        Me.nudSCTPmaxOut.Size = New System.Drawing.Size(59, 21)
        Me.nudSCTPmaxOut.TabIndex = 9
        '
        'nudSCPTmaxSendTime
        '
        Me.nudSCPTmaxSendTime.BackColor = System.Drawing.SystemColors.Window
        Me.nudSCPTmaxSendTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudSCPTmaxSendTime.Location = New System.Drawing.Point(208, 5)
        Me.nudSCPTmaxSendTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxSendTime.Name = "nudSCPTmaxSendTime"
        Me.nudSCPTmaxSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxSendTime.TabIndex = 7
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
        Me.lblHeadline.Text = "+Switch-Einstellungen"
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
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetting)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetting)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSwitch)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSwitch)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSwitchFb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSwitchFb)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSwitchFb)
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 251)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 216)
        Me.pnlMonitoringControlControls.TabIndex = 4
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
        'txtnvoSetting
        '
        Me.txtnvoSetting.Location = New System.Drawing.Point(208, 107)
        Me.txtnvoSetting.Name = "txtnvoSetting"
        Me.txtnvoSetting.ReadOnly = True
        Me.txtnvoSetting.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetting.TabIndex = 17
        '
        'lblnvoSetting
        '
        Me.lblnvoSetting.AutoSize = True
        Me.lblnvoSetting.Location = New System.Drawing.Point(8, 109)
        Me.lblnvoSetting.Name = "lblnvoSetting"
        Me.lblnvoSetting.Size = New System.Drawing.Size(71, 13)
        Me.lblnvoSetting.TabIndex = 16
        Me.lblnvoSetting.Text = "+nvoSetting:"
        '
        'txtnvoSwitch
        '
        Me.txtnvoSwitch.Location = New System.Drawing.Point(208, 83)
        Me.txtnvoSwitch.Name = "txtnvoSwitch"
        Me.txtnvoSwitch.ReadOnly = True
        Me.txtnvoSwitch.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSwitch.TabIndex = 15
        '
        'lblnvoSwitch
        '
        Me.lblnvoSwitch.AutoSize = True
        Me.lblnvoSwitch.Location = New System.Drawing.Point(8, 85)
        Me.lblnvoSwitch.Name = "lblnvoSwitch"
        Me.lblnvoSwitch.Size = New System.Drawing.Size(68, 13)
        Me.lblnvoSwitch.TabIndex = 14
        Me.lblnvoSwitch.Text = "+nvoSwitch:"
        '
        'btnnviSwitchFb
        '
        Me.btnnviSwitchFb.Location = New System.Drawing.Point(400, 56)
        Me.btnnviSwitchFb.Name = "btnnviSwitchFb"
        Me.btnnviSwitchFb.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSwitchFb.TabIndex = 6
        Me.btnnviSwitchFb.Text = "+Schreiben"
        Me.btnnviSwitchFb.UseVisualStyleBackColor = True
        '
        'txtnviSwitchFb
        '
        Me.txtnviSwitchFb.Location = New System.Drawing.Point(208, 56)
        Me.txtnviSwitchFb.Name = "txtnviSwitchFb"
        Me.txtnviSwitchFb.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSwitchFb.TabIndex = 5
        '
        'lblnviSwitchFb
        '
        Me.lblnviSwitchFb.AutoSize = True
        Me.lblnviSwitchFb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSwitchFb.Location = New System.Drawing.Point(8, 58)
        Me.lblnviSwitchFb.Name = "lblnviSwitchFb"
        Me.lblnviSwitchFb.Size = New System.Drawing.Size(76, 13)
        Me.lblnviSwitchFb.TabIndex = 4
        Me.lblnviSwitchFb.Text = "+nviSwitchFb:"
        '
        'ctlEvrilorSwitchSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 400)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorSwitchSettings"
        Me.Size = New System.Drawing.Size(561, 470)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.ResumeLayout(False)
        Me.pnlGeneralSettingsControls.PerformLayout()
        CType(Me.nudSCTPmaxOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCTPmaxOut As System.Windows.Forms.Label
    Friend WithEvents lblSCPTmaxSendTime As System.Windows.Forms.Label
    Friend WithEvents nudSCTPmaxOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTmaxSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents txtnvoSetting As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetting As System.Windows.Forms.Label
    Friend WithEvents txtnvoSwitch As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSwitch As System.Windows.Forms.Label
    Friend WithEvents btnnviSwitchFb As System.Windows.Forms.Button
    Friend WithEvents txtnviSwitchFb As System.Windows.Forms.TextBox
    Friend WithEvents lblnviSwitchFb As System.Windows.Forms.Label
End Class
