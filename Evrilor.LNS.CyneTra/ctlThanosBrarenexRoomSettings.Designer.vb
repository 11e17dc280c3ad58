<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosBrarenexRoomSettings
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
        Me.tlp = New System.Windows.Forms.TableLayoutPanel
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel
        Me.txtnvoUniversal1 = New System.Windows.Forms.TextBox
        Me.lblnvoUniversal1 = New System.Windows.Forms.Label
        Me.txtnvoBlind1 = New System.Windows.Forms.TextBox
        Me.lblnvoBlind1 = New System.Windows.Forms.Label
        Me.txtnvoLight1 = New System.Windows.Forms.TextBox
        Me.lblnvoLight1 = New System.Windows.Forms.Label
        Me.txtnvoSetptOffset = New System.Windows.Forms.TextBox
        Me.lblnvoSetptOffset = New System.Windows.Forms.Label
        Me.btnnviSymbolsSub = New System.Windows.Forms.Button
        Me.lblnviSymbolsSub = New System.Windows.Forms.Label
        Me.txtnviSymbolsSub = New System.Windows.Forms.TextBox
        Me.btnnviUniversal1 = New System.Windows.Forms.Button
        Me.lblnviUniversal1 = New System.Windows.Forms.Label
        Me.txtnviUniversal1 = New System.Windows.Forms.TextBox
        Me.btnnviLight1 = New System.Windows.Forms.Button
        Me.lblnviLight1 = New System.Windows.Forms.Label
        Me.txtnviLight1 = New System.Windows.Forms.TextBox
        Me.btnnviSetptBase = New System.Windows.Forms.Button
        Me.lblnviSetptBase = New System.Windows.Forms.Label
        Me.txtnviSetptBase = New System.Windows.Forms.TextBox
        Me.txtnvoFanSpeed = New System.Windows.Forms.TextBox
        Me.lblnvoFanSpeed = New System.Windows.Forms.Label
        Me.btnnviSetptOffset = New System.Windows.Forms.Button
        Me.lblnviSetptOffset = New System.Windows.Forms.Label
        Me.txtnviSetptOffset = New System.Windows.Forms.TextBox
        Me.lblDeviceStateText = New System.Windows.Forms.Label
        Me.lblMgmtModeText = New System.Windows.Forms.Label
        Me.lblMgmtMode = New System.Windows.Forms.Label
        Me.lblDeviceState = New System.Windows.Forms.Label
        Me.picDeviceState = New System.Windows.Forms.PictureBox
        Me.picMgmtMode = New System.Windows.Forms.PictureBox
        Me.txtnvoSetptEffect = New System.Windows.Forms.TextBox
        Me.btnnviFanSpeed = New System.Windows.Forms.Button
        Me.lblnviFanSpeed = New System.Windows.Forms.Label
        Me.txtnviFanSpeed = New System.Windows.Forms.TextBox
        Me.lblnvoSetptEffect = New System.Windows.Forms.Label
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel
        Me.chkMonitoring = New System.Windows.Forms.CheckBox
        Me.lblMonitoringControl = New System.Windows.Forms.Label
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel
        Me.lblFanSettings = New System.Windows.Forms.Label
        Me.pnlFanSettingsControls = New System.Windows.Forms.Panel
        Me.lblUCPTfanSpdStages = New System.Windows.Forms.Label
        Me.cboUCPTfanSpdStages = New System.Windows.Forms.ComboBox
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.pnlSetPointSettingsControls = New System.Windows.Forms.Panel
        Me.txtUCPTstring41 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring41 = New System.Windows.Forms.Label
        Me.txtUCPTstring40 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring40 = New System.Windows.Forms.Label
        Me.nudSCPTvalueDefinition = New System.Windows.Forms.NumericUpDown
        Me.lblSCPTvalueDefinition = New System.Windows.Forms.Label
        Me.nudSCPTmaxRnge = New System.Windows.Forms.NumericUpDown
        Me.lblSCPTmaxRnge = New System.Windows.Forms.Label
        Me.nudSCPTminRnge = New System.Windows.Forms.NumericUpDown
        Me.lblSCPTminRnge = New System.Windows.Forms.Label
        Me.nudSCPTsetpoint = New System.Windows.Forms.NumericUpDown
        Me.lblSCPTsetpoint = New System.Windows.Forms.Label
        Me.pnlSetPointSettings = New System.Windows.Forms.Panel
        Me.lblSetPointSettings = New System.Windows.Forms.Label
        Me.pnlKeySettings = New System.Windows.Forms.Panel
        Me.lblKeySettings = New System.Windows.Forms.Label
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel
        Me.btShowButtonInfo = New System.Windows.Forms.Button
        Me.lblUCPTdiConfig3 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfig3 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfig2 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfig2 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfig1 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfig1 = New System.Windows.Forms.ComboBox
        Me.lblUCPTdiConfig0 = New System.Windows.Forms.Label
        Me.cboUCPTdiConfig0 = New System.Windows.Forms.ComboBox
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlFanSettingsControls.SuspendLayout()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetPointSettingsControls.SuspendLayout()
        CType(Me.nudSCPTvalueDefinition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTsetpoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSetPointSettings.SuspendLayout()
        Me.pnlKeySettings.SuspendLayout()
        Me.pnlKeySettingsControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 8)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 7)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlFanSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlSetPointSettingsControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlSetPointSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlKeySettings, 0, 5)
        Me.tlp.Controls.Add(Me.pnlKeySettingsControls, 0, 6)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 10
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 351.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 882)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoUniversal1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoUniversal1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoBlind1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoBlind1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoLight1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoLight1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSymbolsSub)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSymbolsSub)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSymbolsSub)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviUniversal1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviUniversal1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviUniversal1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviLight1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviLight1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviLight1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetptBase)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetptBase)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetptBase)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoFanSpeed)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoFanSpeed)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSetptOffset)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSetptEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviFanSpeed)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviFanSpeed)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviFanSpeed)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSetptEffect)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 511)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 348)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'txtnvoUniversal1
        '
        Me.txtnvoUniversal1.Location = New System.Drawing.Point(208, 320)
        Me.txtnvoUniversal1.Name = "txtnvoUniversal1"
        Me.txtnvoUniversal1.ReadOnly = True
        Me.txtnvoUniversal1.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoUniversal1.TabIndex = 33
        '
        'lblnvoUniversal1
        '
        Me.lblnvoUniversal1.AutoSize = True
        Me.lblnvoUniversal1.Location = New System.Drawing.Point(8, 322)
        Me.lblnvoUniversal1.Name = "lblnvoUniversal1"
        Me.lblnvoUniversal1.Size = New System.Drawing.Size(87, 13)
        Me.lblnvoUniversal1.TabIndex = 32
        Me.lblnvoUniversal1.Text = "+nvoUniversal1:"
        '
        'txtnvoBlind1
        '
        Me.txtnvoBlind1.Location = New System.Drawing.Point(208, 296)
        Me.txtnvoBlind1.Name = "txtnvoBlind1"
        Me.txtnvoBlind1.ReadOnly = True
        Me.txtnvoBlind1.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoBlind1.TabIndex = 31
        '
        'lblnvoBlind1
        '
        Me.lblnvoBlind1.AutoSize = True
        Me.lblnvoBlind1.Location = New System.Drawing.Point(8, 298)
        Me.lblnvoBlind1.Name = "lblnvoBlind1"
        Me.lblnvoBlind1.Size = New System.Drawing.Size(65, 13)
        Me.lblnvoBlind1.TabIndex = 30
        Me.lblnvoBlind1.Text = "+nvoBlind1:"
        '
        'txtnvoLight1
        '
        Me.txtnvoLight1.Location = New System.Drawing.Point(208, 272)
        Me.txtnvoLight1.Name = "txtnvoLight1"
        Me.txtnvoLight1.ReadOnly = True
        Me.txtnvoLight1.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoLight1.TabIndex = 29
        '
        'lblnvoLight1
        '
        Me.lblnvoLight1.AutoSize = True
        Me.lblnvoLight1.Location = New System.Drawing.Point(8, 274)
        Me.lblnvoLight1.Name = "lblnvoLight1"
        Me.lblnvoLight1.Size = New System.Drawing.Size(66, 13)
        Me.lblnvoLight1.TabIndex = 28
        Me.lblnvoLight1.Text = "+nvoLight1:"
        '
        'txtnvoSetptOffset
        '
        Me.txtnvoSetptOffset.Location = New System.Drawing.Point(208, 248)
        Me.txtnvoSetptOffset.Name = "txtnvoSetptOffset"
        Me.txtnvoSetptOffset.ReadOnly = True
        Me.txtnvoSetptOffset.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetptOffset.TabIndex = 27
        '
        'lblnvoSetptOffset
        '
        Me.lblnvoSetptOffset.AutoSize = True
        Me.lblnvoSetptOffset.Location = New System.Drawing.Point(8, 250)
        Me.lblnvoSetptOffset.Name = "lblnvoSetptOffset"
        Me.lblnvoSetptOffset.Size = New System.Drawing.Size(111, 13)
        Me.lblnvoSetptOffset.TabIndex = 26
        Me.lblnvoSetptOffset.Text = "+nvoSetptOffset [K]:"
        '
        'btnnviSymbolsSub
        '
        Me.btnnviSymbolsSub.Location = New System.Drawing.Point(400, 176)
        Me.btnnviSymbolsSub.Name = "btnnviSymbolsSub"
        Me.btnnviSymbolsSub.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSymbolsSub.TabIndex = 21
        Me.btnnviSymbolsSub.Text = "+Schreiben"
        Me.btnnviSymbolsSub.UseVisualStyleBackColor = True
        '
        'lblnviSymbolsSub
        '
        Me.lblnviSymbolsSub.AutoSize = True
        Me.lblnviSymbolsSub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSymbolsSub.Location = New System.Drawing.Point(8, 178)
        Me.lblnviSymbolsSub.Name = "lblnviSymbolsSub"
        Me.lblnviSymbolsSub.Size = New System.Drawing.Size(90, 13)
        Me.lblnviSymbolsSub.TabIndex = 19
        Me.lblnviSymbolsSub.Text = "+nviSymbolsSub:"
        '
        'txtnviSymbolsSub
        '
        Me.txtnviSymbolsSub.Location = New System.Drawing.Point(208, 176)
        Me.txtnviSymbolsSub.Name = "txtnviSymbolsSub"
        Me.txtnviSymbolsSub.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSymbolsSub.TabIndex = 20
        '
        'btnnviUniversal1
        '
        Me.btnnviUniversal1.Location = New System.Drawing.Point(400, 152)
        Me.btnnviUniversal1.Name = "btnnviUniversal1"
        Me.btnnviUniversal1.Size = New System.Drawing.Size(88, 21)
        Me.btnnviUniversal1.TabIndex = 18
        Me.btnnviUniversal1.Text = "+Schreiben"
        Me.btnnviUniversal1.UseVisualStyleBackColor = True
        '
        'lblnviUniversal1
        '
        Me.lblnviUniversal1.AutoSize = True
        Me.lblnviUniversal1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviUniversal1.Location = New System.Drawing.Point(8, 154)
        Me.lblnviUniversal1.Name = "lblnviUniversal1"
        Me.lblnviUniversal1.Size = New System.Drawing.Size(83, 13)
        Me.lblnviUniversal1.TabIndex = 16
        Me.lblnviUniversal1.Text = "+nviUniversal1:"
        '
        'txtnviUniversal1
        '
        Me.txtnviUniversal1.Location = New System.Drawing.Point(208, 152)
        Me.txtnviUniversal1.Name = "txtnviUniversal1"
        Me.txtnviUniversal1.Size = New System.Drawing.Size(184, 21)
        Me.txtnviUniversal1.TabIndex = 17
        '
        'btnnviLight1
        '
        Me.btnnviLight1.Location = New System.Drawing.Point(400, 128)
        Me.btnnviLight1.Name = "btnnviLight1"
        Me.btnnviLight1.Size = New System.Drawing.Size(88, 21)
        Me.btnnviLight1.TabIndex = 15
        Me.btnnviLight1.Text = "+Schreiben"
        Me.btnnviLight1.UseVisualStyleBackColor = True
        '
        'lblnviLight1
        '
        Me.lblnviLight1.AutoSize = True
        Me.lblnviLight1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviLight1.Location = New System.Drawing.Point(8, 130)
        Me.lblnviLight1.Name = "lblnviLight1"
        Me.lblnviLight1.Size = New System.Drawing.Size(62, 13)
        Me.lblnviLight1.TabIndex = 13
        Me.lblnviLight1.Text = "+nviLight1:"
        '
        'txtnviLight1
        '
        Me.txtnviLight1.Location = New System.Drawing.Point(208, 128)
        Me.txtnviLight1.Name = "txtnviLight1"
        Me.txtnviLight1.Size = New System.Drawing.Size(184, 21)
        Me.txtnviLight1.TabIndex = 14
        '
        'btnnviSetptBase
        '
        Me.btnnviSetptBase.Location = New System.Drawing.Point(400, 104)
        Me.btnnviSetptBase.Name = "btnnviSetptBase"
        Me.btnnviSetptBase.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetptBase.TabIndex = 12
        Me.btnnviSetptBase.Text = "+Schreiben"
        Me.btnnviSetptBase.UseVisualStyleBackColor = True
        '
        'lblnviSetptBase
        '
        Me.lblnviSetptBase.AutoSize = True
        Me.lblnviSetptBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetptBase.Location = New System.Drawing.Point(8, 106)
        Me.lblnviSetptBase.Name = "lblnviSetptBase"
        Me.lblnviSetptBase.Size = New System.Drawing.Size(105, 13)
        Me.lblnviSetptBase.TabIndex = 10
        Me.lblnviSetptBase.Text = "+nviSetptBase [°C]:"
        '
        'txtnviSetptBase
        '
        Me.txtnviSetptBase.Location = New System.Drawing.Point(208, 104)
        Me.txtnviSetptBase.Name = "txtnviSetptBase"
        Me.txtnviSetptBase.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSetptBase.TabIndex = 11
        '
        'txtnvoFanSpeed
        '
        Me.txtnvoFanSpeed.Location = New System.Drawing.Point(208, 200)
        Me.txtnvoFanSpeed.Name = "txtnvoFanSpeed"
        Me.txtnvoFanSpeed.ReadOnly = True
        Me.txtnvoFanSpeed.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoFanSpeed.TabIndex = 23
        '
        'lblnvoFanSpeed
        '
        Me.lblnvoFanSpeed.AutoSize = True
        Me.lblnvoFanSpeed.Location = New System.Drawing.Point(8, 202)
        Me.lblnvoFanSpeed.Name = "lblnvoFanSpeed"
        Me.lblnvoFanSpeed.Size = New System.Drawing.Size(85, 13)
        Me.lblnvoFanSpeed.TabIndex = 22
        Me.lblnvoFanSpeed.Text = "+nvoFanSpeed:"
        '
        'btnnviSetptOffset
        '
        Me.btnnviSetptOffset.Location = New System.Drawing.Point(400, 80)
        Me.btnnviSetptOffset.Name = "btnnviSetptOffset"
        Me.btnnviSetptOffset.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSetptOffset.TabIndex = 9
        Me.btnnviSetptOffset.Text = "+Schreiben"
        Me.btnnviSetptOffset.UseVisualStyleBackColor = True
        '
        'lblnviSetptOffset
        '
        Me.lblnviSetptOffset.AutoSize = True
        Me.lblnviSetptOffset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSetptOffset.Location = New System.Drawing.Point(8, 82)
        Me.lblnviSetptOffset.Name = "lblnviSetptOffset"
        Me.lblnviSetptOffset.Size = New System.Drawing.Size(107, 13)
        Me.lblnviSetptOffset.TabIndex = 7
        Me.lblnviSetptOffset.Text = "+nviSetptOffset [K]:"
        '
        'txtnviSetptOffset
        '
        Me.txtnviSetptOffset.Location = New System.Drawing.Point(208, 80)
        Me.txtnviSetptOffset.Name = "txtnviSetptOffset"
        Me.txtnviSetptOffset.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSetptOffset.TabIndex = 8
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
        'txtnvoSetptEffect
        '
        Me.txtnvoSetptEffect.Location = New System.Drawing.Point(208, 224)
        Me.txtnvoSetptEffect.Name = "txtnvoSetptEffect"
        Me.txtnvoSetptEffect.ReadOnly = True
        Me.txtnvoSetptEffect.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSetptEffect.TabIndex = 25
        '
        'btnnviFanSpeed
        '
        Me.btnnviFanSpeed.Location = New System.Drawing.Point(400, 56)
        Me.btnnviFanSpeed.Name = "btnnviFanSpeed"
        Me.btnnviFanSpeed.Size = New System.Drawing.Size(88, 21)
        Me.btnnviFanSpeed.TabIndex = 6
        Me.btnnviFanSpeed.Text = "+Schreiben"
        Me.btnnviFanSpeed.UseVisualStyleBackColor = True
        '
        'lblnviFanSpeed
        '
        Me.lblnviFanSpeed.AutoSize = True
        Me.lblnviFanSpeed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviFanSpeed.Location = New System.Drawing.Point(8, 58)
        Me.lblnviFanSpeed.Name = "lblnviFanSpeed"
        Me.lblnviFanSpeed.Size = New System.Drawing.Size(81, 13)
        Me.lblnviFanSpeed.TabIndex = 4
        Me.lblnviFanSpeed.Text = "+nviFanSpeed:"
        '
        'txtnviFanSpeed
        '
        Me.txtnviFanSpeed.Location = New System.Drawing.Point(208, 56)
        Me.txtnviFanSpeed.Name = "txtnviFanSpeed"
        Me.txtnviFanSpeed.Size = New System.Drawing.Size(184, 21)
        Me.txtnviFanSpeed.TabIndex = 5
        '
        'lblnvoSetptEffect
        '
        Me.lblnvoSetptEffect.AutoSize = True
        Me.lblnvoSetptEffect.Location = New System.Drawing.Point(8, 226)
        Me.lblnvoSetptEffect.Name = "lblnvoSetptEffect"
        Me.lblnvoSetptEffect.Size = New System.Drawing.Size(115, 13)
        Me.lblnvoSetptEffect.TabIndex = 24
        Me.lblnvoSetptEffect.Text = "+nvoSetptEffect [°C]:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 488)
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
        Me.pnlGeneralSettings.Controls.Add(Me.lblFanSettings)
        Me.pnlGeneralSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlGeneralSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlGeneralSettings.Name = "pnlGeneralSettings"
        Me.pnlGeneralSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlGeneralSettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlGeneralSettings.TabIndex = 6
        '
        'lblFanSettings
        '
        Me.lblFanSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblFanSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFanSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFanSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblFanSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblFanSettings.Name = "lblFanSettings"
        Me.lblFanSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblFanSettings.Size = New System.Drawing.Size(555, 21)
        Me.lblFanSettings.TabIndex = 0
        Me.lblFanSettings.Text = "++Lüfter-Parameter"
        '
        'pnlFanSettingsControls
        '
        Me.pnlFanSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlFanSettingsControls.Controls.Add(Me.lblUCPTfanSpdStages)
        Me.pnlFanSettingsControls.Controls.Add(Me.cboUCPTfanSpdStages)
        Me.pnlFanSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFanSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlFanSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlFanSettingsControls.Name = "pnlFanSettingsControls"
        Me.pnlFanSettingsControls.Size = New System.Drawing.Size(551, 36)
        Me.pnlFanSettingsControls.TabIndex = 0
        '
        'lblUCPTfanSpdStages
        '
        Me.lblUCPTfanSpdStages.AutoSize = True
        Me.lblUCPTfanSpdStages.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTfanSpdStages.Name = "lblUCPTfanSpdStages"
        Me.lblUCPTfanSpdStages.Size = New System.Drawing.Size(79, 13)
        Me.lblUCPTfanSpdStages.TabIndex = 20
        Me.lblUCPTfanSpdStages.Text = "+Lüfterstufen:"
        '
        'cboUCPTfanSpdStages
        '
        Me.cboUCPTfanSpdStages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTfanSpdStages.FormattingEnabled = True
        Me.cboUCPTfanSpdStages.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTfanSpdStages.Name = "cboUCPTfanSpdStages"
        Me.cboUCPTfanSpdStages.Size = New System.Drawing.Size(317, 21)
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
        Me.lblHeadline.Size = New System.Drawing.Size(146, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Raum-Einstellungen"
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
        'pnlSetPointSettingsControls
        '
        Me.pnlSetPointSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlSetPointSettingsControls.Controls.Add(Me.txtUCPTstring41)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblUCPTstring41)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.txtUCPTstring40)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblUCPTstring40)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.nudSCPTvalueDefinition)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblSCPTvalueDefinition)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.nudSCPTmaxRnge)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblSCPTmaxRnge)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.nudSCPTminRnge)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblSCPTminRnge)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.nudSCPTsetpoint)
        Me.pnlSetPointSettingsControls.Controls.Add(Me.lblSCPTsetpoint)
        Me.pnlSetPointSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetPointSettingsControls.Location = New System.Drawing.Point(7, 141)
        Me.pnlSetPointSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSetPointSettingsControls.Name = "pnlSetPointSettingsControls"
        Me.pnlSetPointSettingsControls.Size = New System.Drawing.Size(551, 156)
        Me.pnlSetPointSettingsControls.TabIndex = 7
        '
        'txtUCPTstring41
        '
        Me.txtUCPTstring41.Location = New System.Drawing.Point(208, 128)
        Me.txtUCPTstring41.MaxLength = 4
        Me.txtUCPTstring41.Name = "txtUCPTstring41"
        Me.txtUCPTstring41.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring41.TabIndex = 11
        '
        'lblUCPTstring41
        '
        Me.lblUCPTstring41.AutoSize = True
        Me.lblUCPTstring41.Location = New System.Drawing.Point(8, 130)
        Me.lblUCPTstring41.Name = "lblUCPTstring41"
        Me.lblUCPTstring41.Size = New System.Drawing.Size(41, 13)
        Me.lblUCPTstring41.TabIndex = 10
        Me.lblUCPTstring41.Text = "+Text:"
        '
        'txtUCPTstring40
        '
        Me.txtUCPTstring40.Location = New System.Drawing.Point(208, 104)
        Me.txtUCPTstring40.MaxLength = 3
        Me.txtUCPTstring40.Name = "txtUCPTstring40"
        Me.txtUCPTstring40.Size = New System.Drawing.Size(59, 21)
        Me.txtUCPTstring40.TabIndex = 9
        Me.txtUCPTstring40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUCPTstring40
        '
        Me.lblUCPTstring40.AutoSize = True
        Me.lblUCPTstring40.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTstring40.Name = "lblUCPTstring40"
        Me.lblUCPTstring40.Size = New System.Drawing.Size(51, 13)
        Me.lblUCPTstring40.TabIndex = 8
        Me.lblUCPTstring40.Text = "+Einheit:"
        '
        'nudSCPTvalueDefinition
        '
        Me.nudSCPTvalueDefinition.DecimalPlaces = 1
        Me.nudSCPTvalueDefinition.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTvalueDefinition.Location = New System.Drawing.Point(208, 80)
        Me.nudSCPTvalueDefinition.Maximum = New Decimal(New Integer() {3276, 0, 0, 65536})
        Me.nudSCPTvalueDefinition.Minimum = New Decimal(New Integer() {2731, 0, 0, -2147418112})
        Me.nudSCPTvalueDefinition.Name = "nudSCPTvalueDefinition"
        Me.nudSCPTvalueDefinition.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTvalueDefinition.TabIndex = 7
        '
        'lblSCPTvalueDefinition
        '
        Me.lblSCPTvalueDefinition.AutoSize = True
        Me.lblSCPTvalueDefinition.Location = New System.Drawing.Point(8, 82)
        Me.lblSCPTvalueDefinition.Name = "lblSCPTvalueDefinition"
        Me.lblSCPTvalueDefinition.Size = New System.Drawing.Size(136, 13)
        Me.lblSCPTvalueDefinition.TabIndex = 6
        Me.lblSCPTvalueDefinition.Text = "+Sollwertveränderung [K]:"
        '
        'nudSCPTmaxRnge
        '
        Me.nudSCPTmaxRnge.DecimalPlaces = 1
        Me.nudSCPTmaxRnge.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTmaxRnge.Location = New System.Drawing.Point(208, 56)
        Me.nudSCPTmaxRnge.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudSCPTmaxRnge.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudSCPTmaxRnge.Name = "nudSCPTmaxRnge"
        Me.nudSCPTmaxRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxRnge.TabIndex = 5
        '
        'lblSCPTmaxRnge
        '
        Me.lblSCPTmaxRnge.AutoSize = True
        Me.lblSCPTmaxRnge.Location = New System.Drawing.Point(8, 58)
        Me.lblSCPTmaxRnge.Name = "lblSCPTmaxRnge"
        Me.lblSCPTmaxRnge.Size = New System.Drawing.Size(171, 13)
        Me.lblSCPTmaxRnge.TabIndex = 4
        Me.lblSCPTmaxRnge.Text = "+Obere Sollwertverschiebung [K]:"
        '
        'nudSCPTminRnge
        '
        Me.nudSCPTminRnge.DecimalPlaces = 1
        Me.nudSCPTminRnge.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTminRnge.Location = New System.Drawing.Point(208, 32)
        Me.nudSCPTminRnge.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudSCPTminRnge.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.nudSCPTminRnge.Name = "nudSCPTminRnge"
        Me.nudSCPTminRnge.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTminRnge.TabIndex = 3
        '
        'lblSCPTminRnge
        '
        Me.lblSCPTminRnge.AutoSize = True
        Me.lblSCPTminRnge.Location = New System.Drawing.Point(8, 34)
        Me.lblSCPTminRnge.Name = "lblSCPTminRnge"
        Me.lblSCPTminRnge.Size = New System.Drawing.Size(174, 13)
        Me.lblSCPTminRnge.TabIndex = 2
        Me.lblSCPTminRnge.Text = "+Untere Sollwertverschiebung [K]:"
        '
        'nudSCPTsetpoint
        '
        Me.nudSCPTsetpoint.DecimalPlaces = 1
        Me.nudSCPTsetpoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudSCPTsetpoint.Location = New System.Drawing.Point(208, 8)
        Me.nudSCPTsetpoint.Maximum = New Decimal(New Integer() {3276, 0, 0, 65536})
        Me.nudSCPTsetpoint.Minimum = New Decimal(New Integer() {2731, 0, 0, -2147418112})
        Me.nudSCPTsetpoint.Name = "nudSCPTsetpoint"
        Me.nudSCPTsetpoint.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTsetpoint.TabIndex = 1
        '
        'lblSCPTsetpoint
        '
        Me.lblSCPTsetpoint.AutoSize = True
        Me.lblSCPTsetpoint.Location = New System.Drawing.Point(8, 10)
        Me.lblSCPTsetpoint.Name = "lblSCPTsetpoint"
        Me.lblSCPTsetpoint.Size = New System.Drawing.Size(103, 13)
        Me.lblSCPTsetpoint.TabIndex = 0
        Me.lblSCPTsetpoint.Text = "+Basissollwert [°C]:"
        '
        'pnlSetPointSettings
        '
        Me.pnlSetPointSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSetPointSettings.Controls.Add(Me.lblSetPointSettings)
        Me.pnlSetPointSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetPointSettings.Location = New System.Drawing.Point(3, 118)
        Me.pnlSetPointSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlSetPointSettings.Name = "pnlSetPointSettings"
        Me.pnlSetPointSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlSetPointSettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlSetPointSettings.TabIndex = 8
        '
        'lblSetPointSettings
        '
        Me.lblSetPointSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSetPointSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSetPointSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetPointSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblSetPointSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblSetPointSettings.Name = "lblSetPointSettings"
        Me.lblSetPointSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblSetPointSettings.Size = New System.Drawing.Size(555, 21)
        Me.lblSetPointSettings.TabIndex = 0
        Me.lblSetPointSettings.Text = "++Sollwert-Parameter"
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
        Me.pnlKeySettings.Size = New System.Drawing.Size(555, 22)
        Me.pnlKeySettings.TabIndex = 9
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
        Me.lblKeySettings.Text = "++Tastenbelegung"
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.btShowButtonInfo)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig3)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig3)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig2)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig2)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig1)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig1)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig0)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig0)
        Me.pnlKeySettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 326)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(551, 156)
        Me.pnlKeySettingsControls.TabIndex = 10
        '
        'btShowButtonInfo
        '
        Me.btShowButtonInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btShowButtonInfo.Location = New System.Drawing.Point(208, 128)
        Me.btShowButtonInfo.Name = "btShowButtonInfo"
        Me.btShowButtonInfo.Size = New System.Drawing.Size(317, 21)
        Me.btShowButtonInfo.TabIndex = 13
        Me.btShowButtonInfo.Text = "+ INFO: Zeige Tastenzuordnung"
        Me.btShowButtonInfo.UseVisualStyleBackColor = True
        '
        'lblUCPTdiConfig3
        '
        Me.lblUCPTdiConfig3.AutoSize = True
        Me.lblUCPTdiConfig3.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTdiConfig3.Name = "lblUCPTdiConfig3"
        Me.lblUCPTdiConfig3.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfig3.TabIndex = 6
        Me.lblUCPTdiConfig3.Text = "+Taste 12:"
        '
        'cboUCPTdiConfig3
        '
        Me.cboUCPTdiConfig3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig3.FormattingEnabled = True
        Me.cboUCPTdiConfig3.Location = New System.Drawing.Point(208, 80)
        Me.cboUCPTdiConfig3.Name = "cboUCPTdiConfig3"
        Me.cboUCPTdiConfig3.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfig3.TabIndex = 7
        '
        'lblUCPTdiConfig2
        '
        Me.lblUCPTdiConfig2.AutoSize = True
        Me.lblUCPTdiConfig2.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTdiConfig2.Name = "lblUCPTdiConfig2"
        Me.lblUCPTdiConfig2.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfig2.TabIndex = 4
        Me.lblUCPTdiConfig2.Text = "+Taste 11:"
        '
        'cboUCPTdiConfig2
        '
        Me.cboUCPTdiConfig2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig2.FormattingEnabled = True
        Me.cboUCPTdiConfig2.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTdiConfig2.Name = "cboUCPTdiConfig2"
        Me.cboUCPTdiConfig2.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfig2.TabIndex = 5
        '
        'lblUCPTdiConfig1
        '
        Me.lblUCPTdiConfig1.AutoSize = True
        Me.lblUCPTdiConfig1.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTdiConfig1.Name = "lblUCPTdiConfig1"
        Me.lblUCPTdiConfig1.Size = New System.Drawing.Size(61, 13)
        Me.lblUCPTdiConfig1.TabIndex = 2
        Me.lblUCPTdiConfig1.Text = "+Taste 10:"
        '
        'cboUCPTdiConfig1
        '
        Me.cboUCPTdiConfig1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig1.FormattingEnabled = True
        Me.cboUCPTdiConfig1.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTdiConfig1.Name = "cboUCPTdiConfig1"
        Me.cboUCPTdiConfig1.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfig1.TabIndex = 3
        '
        'lblUCPTdiConfig0
        '
        Me.lblUCPTdiConfig0.AutoSize = True
        Me.lblUCPTdiConfig0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdiConfig0.Name = "lblUCPTdiConfig0"
        Me.lblUCPTdiConfig0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig0.TabIndex = 0
        Me.lblUCPTdiConfig0.Text = "+Taste 9:"
        '
        'cboUCPTdiConfig0
        '
        Me.cboUCPTdiConfig0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig0.FormattingEnabled = True
        Me.cboUCPTdiConfig0.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdiConfig0.Name = "cboUCPTdiConfig0"
        Me.cboUCPTdiConfig0.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfig0.TabIndex = 1
        '
        'ctlThanosBrarenexRoomSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 862)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosBrarenexRoomSettings"
        Me.Size = New System.Drawing.Size(561, 882)
        Me.tlp.ResumeLayout(False)
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlGeneralSettings.ResumeLayout(False)
        Me.pnlFanSettingsControls.ResumeLayout(False)
        Me.pnlFanSettingsControls.PerformLayout()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetPointSettingsControls.ResumeLayout(False)
        Me.pnlSetPointSettingsControls.PerformLayout()
        CType(Me.nudSCPTvalueDefinition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTmaxRnge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTminRnge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTsetpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSetPointSettings.ResumeLayout(False)
        Me.pnlKeySettings.ResumeLayout(False)
        Me.pnlKeySettingsControls.ResumeLayout(False)
        Me.pnlKeySettingsControls.PerformLayout()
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
    Friend WithEvents txtnvoSetptEffect As System.Windows.Forms.TextBox
    Friend WithEvents btnnviFanSpeed As System.Windows.Forms.Button
    Friend WithEvents lblnviFanSpeed As System.Windows.Forms.Label
    Friend WithEvents txtnviFanSpeed As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetptEffect As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblFanSettings As System.Windows.Forms.Label
    Friend WithEvents pnlFanSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents btnnviSetptOffset As System.Windows.Forms.Button
    Friend WithEvents lblnviSetptOffset As System.Windows.Forms.Label
    Friend WithEvents txtnviSetptOffset As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTfanSpdStages As System.Windows.Forms.Label
    Friend WithEvents cboUCPTfanSpdStages As System.Windows.Forms.ComboBox
    Friend WithEvents txtnvoFanSpeed As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoFanSpeed As System.Windows.Forms.Label
    Friend WithEvents pnlSetPointSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCPTsetpoint As System.Windows.Forms.Label
    Friend WithEvents pnlSetPointSettings As System.Windows.Forms.Panel
    Friend WithEvents lblSetPointSettings As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblKeySettings As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTdiConfig0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig0 As System.Windows.Forms.ComboBox
    Friend WithEvents nudSCPTsetpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTminRnge As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTminRnge As System.Windows.Forms.Label
    Friend WithEvents nudSCPTvalueDefinition As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTvalueDefinition As System.Windows.Forms.Label
    Friend WithEvents nudSCPTmaxRnge As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTmaxRnge As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring41 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring41 As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring40 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring40 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfig3 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig1 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnnviSymbolsSub As System.Windows.Forms.Button
    Friend WithEvents lblnviSymbolsSub As System.Windows.Forms.Label
    Friend WithEvents txtnviSymbolsSub As System.Windows.Forms.TextBox
    Friend WithEvents btnnviUniversal1 As System.Windows.Forms.Button
    Friend WithEvents lblnviUniversal1 As System.Windows.Forms.Label
    Friend WithEvents txtnviUniversal1 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviLight1 As System.Windows.Forms.Button
    Friend WithEvents lblnviLight1 As System.Windows.Forms.Label
    Friend WithEvents txtnviLight1 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviSetptBase As System.Windows.Forms.Button
    Friend WithEvents lblnviSetptBase As System.Windows.Forms.Label
    Friend WithEvents txtnviSetptBase As System.Windows.Forms.TextBox
    Friend WithEvents txtnvoUniversal1 As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoUniversal1 As System.Windows.Forms.Label
    Friend WithEvents txtnvoBlind1 As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoBlind1 As System.Windows.Forms.Label
    Friend WithEvents txtnvoLight1 As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoLight1 As System.Windows.Forms.Label
    Friend WithEvents txtnvoSetptOffset As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetptOffset As System.Windows.Forms.Label
    Friend WithEvents btShowButtonInfo As System.Windows.Forms.Button
End Class
