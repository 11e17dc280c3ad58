<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosBrarenexTempSettings
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel()
        Me.txtnvoRoomHum = New System.Windows.Forms.TextBox()
        Me.lblnvoRoomHum = New System.Windows.Forms.Label()
        Me.txtnvoRoomTemp = New System.Windows.Forms.TextBox()
        Me.lblnvoRoomTemp = New System.Windows.Forms.Label()
        Me.txtnvoSubMenue = New System.Windows.Forms.TextBox()
        Me.lblnvoSubMenue = New System.Windows.Forms.Label()
        Me.txtnvoOccupEffect = New System.Windows.Forms.TextBox()
        Me.lblnvoOccupEffect = New System.Windows.Forms.Label()
        Me.btnnviCleaner = New System.Windows.Forms.Button()
        Me.lblnviCleaner = New System.Windows.Forms.Label()
        Me.txtnviCleaner = New System.Windows.Forms.TextBox()
        Me.btnnviOccupancy = New System.Windows.Forms.Button()
        Me.lblnviOccupancy = New System.Windows.Forms.Label()
        Me.txtnviOccupancy = New System.Windows.Forms.TextBox()
        Me.btnnviSymbols = New System.Windows.Forms.Button()
        Me.lblnviSymbols = New System.Windows.Forms.Label()
        Me.txtnviSymbols = New System.Windows.Forms.TextBox()
        Me.txtnvoCleaner = New System.Windows.Forms.TextBox()
        Me.lblnvoCleaner = New System.Windows.Forms.Label()
        Me.lblDeviceStateText = New System.Windows.Forms.Label()
        Me.lblMgmtModeText = New System.Windows.Forms.Label()
        Me.lblMgmtMode = New System.Windows.Forms.Label()
        Me.lblDeviceState = New System.Windows.Forms.Label()
        Me.picDeviceState = New System.Windows.Forms.PictureBox()
        Me.picMgmtMode = New System.Windows.Forms.PictureBox()
        Me.txtnvoKeys = New System.Windows.Forms.TextBox()
        Me.btnnviOutTemp = New System.Windows.Forms.Button()
        Me.lblnviOutTemp = New System.Windows.Forms.Label()
        Me.txtnviOutTemp = New System.Windows.Forms.TextBox()
        Me.lblnvoKeys = New System.Windows.Forms.Label()
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel()
        Me.chkMonitoring = New System.Windows.Forms.CheckBox()
        Me.lblMonitoringControl = New System.Windows.Forms.Label()
        Me.pnlGeneralSettings = New System.Windows.Forms.Panel()
        Me.lblGeneralSettings = New System.Windows.Forms.Label()
        Me.pnlGeneralSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTcleanTime = New System.Windows.Forms.Label()
        Me.nudUCPTcleanTime = New System.Windows.Forms.NumericUpDown()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.pnlKeySettings = New System.Windows.Forms.Panel()
        Me.lblKeySettings = New System.Windows.Forms.Label()
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel()
        Me.cboUCPTdiConfigByte2FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.btShowButtonInfo = New System.Windows.Forms.Button()
        Me.cboUCPTdiConfigByte5FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte4FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte5 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte4 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte3FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte3 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte2 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfigByte1FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfigByte0FunctionGroup = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfigByte1 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfigByte0 = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlGeneralSettings.SuspendLayout()
        Me.pnlGeneralSettingsControls.SuspendLayout()
        CType(Me.nudUCPTcleanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlKeySettings.SuspendLayout()
        Me.pnlKeySettingsControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 6)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 5)
        Me.tlp.Controls.Add(Me.pnlGeneralSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlGeneralSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlKeySettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlKeySettingsControls, 0, 4)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 8
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 303.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(561, 697)
        Me.tlp.TabIndex = 1
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoRoomHum)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoRoomHum)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoRoomTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoRoomTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoSubMenue)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoSubMenue)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoOccupEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoOccupEffect)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviCleaner)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviCleaner)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviCleaner)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviOccupancy)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviOccupancy)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviOccupancy)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviSymbols)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviSymbols)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviSymbols)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoCleaner)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoCleaner)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnvoKeys)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviOutTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviOutTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviOutTemp)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnvoKeys)
        Me.pnlMonitoringControlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 374)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(551, 300)
        Me.pnlMonitoringControlControls.TabIndex = 4
        '
        'txtnvoRoomHum
        '
        Me.txtnvoRoomHum.Location = New System.Drawing.Point(208, 272)
        Me.txtnvoRoomHum.Name = "txtnvoRoomHum"
        Me.txtnvoRoomHum.ReadOnly = True
        Me.txtnvoRoomHum.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoRoomHum.TabIndex = 27
        '
        'lblnvoRoomHum
        '
        Me.lblnvoRoomHum.AutoSize = True
        Me.lblnvoRoomHum.Location = New System.Drawing.Point(8, 274)
        Me.lblnvoRoomHum.Name = "lblnvoRoomHum"
        Me.lblnvoRoomHum.Size = New System.Drawing.Size(107, 13)
        Me.lblnvoRoomHum.TabIndex = 26
        Me.lblnvoRoomHum.Text = "+nvoRoomHum [%]:"
        '
        'txtnvoRoomTemp
        '
        Me.txtnvoRoomTemp.Location = New System.Drawing.Point(208, 248)
        Me.txtnvoRoomTemp.Name = "txtnvoRoomTemp"
        Me.txtnvoRoomTemp.ReadOnly = True
        Me.txtnvoRoomTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoRoomTemp.TabIndex = 25
        '
        'lblnvoRoomTemp
        '
        Me.lblnvoRoomTemp.AutoSize = True
        Me.lblnvoRoomTemp.Location = New System.Drawing.Point(8, 250)
        Me.lblnvoRoomTemp.Name = "lblnvoRoomTemp"
        Me.lblnvoRoomTemp.Size = New System.Drawing.Size(113, 13)
        Me.lblnvoRoomTemp.TabIndex = 24
        Me.lblnvoRoomTemp.Text = "+nvoRoomTemp [°C]:"
        '
        'txtnvoSubMenue
        '
        Me.txtnvoSubMenue.Location = New System.Drawing.Point(208, 224)
        Me.txtnvoSubMenue.Name = "txtnvoSubMenue"
        Me.txtnvoSubMenue.ReadOnly = True
        Me.txtnvoSubMenue.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoSubMenue.TabIndex = 23
        '
        'lblnvoSubMenue
        '
        Me.lblnvoSubMenue.AutoSize = True
        Me.lblnvoSubMenue.Location = New System.Drawing.Point(8, 226)
        Me.lblnvoSubMenue.Name = "lblnvoSubMenue"
        Me.lblnvoSubMenue.Size = New System.Drawing.Size(87, 13)
        Me.lblnvoSubMenue.TabIndex = 22
        Me.lblnvoSubMenue.Text = "+nvoSubMenue:"
        '
        'txtnvoOccupEffect
        '
        Me.txtnvoOccupEffect.Location = New System.Drawing.Point(208, 200)
        Me.txtnvoOccupEffect.Name = "txtnvoOccupEffect"
        Me.txtnvoOccupEffect.ReadOnly = True
        Me.txtnvoOccupEffect.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoOccupEffect.TabIndex = 21
        '
        'lblnvoOccupEffect
        '
        Me.lblnvoOccupEffect.AutoSize = True
        Me.lblnvoOccupEffect.Location = New System.Drawing.Point(8, 202)
        Me.lblnvoOccupEffect.Name = "lblnvoOccupEffect"
        Me.lblnvoOccupEffect.Size = New System.Drawing.Size(96, 13)
        Me.lblnvoOccupEffect.TabIndex = 20
        Me.lblnvoOccupEffect.Text = "+nvoOccupEffect:"
        '
        'btnnviCleaner
        '
        Me.btnnviCleaner.Location = New System.Drawing.Point(400, 128)
        Me.btnnviCleaner.Name = "btnnviCleaner"
        Me.btnnviCleaner.Size = New System.Drawing.Size(88, 21)
        Me.btnnviCleaner.TabIndex = 15
        Me.btnnviCleaner.Text = "+Schreiben"
        Me.btnnviCleaner.UseVisualStyleBackColor = True
        '
        'lblnviCleaner
        '
        Me.lblnviCleaner.AutoSize = True
        Me.lblnviCleaner.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviCleaner.Location = New System.Drawing.Point(8, 130)
        Me.lblnviCleaner.Name = "lblnviCleaner"
        Me.lblnviCleaner.Size = New System.Drawing.Size(86, 13)
        Me.lblnviCleaner.TabIndex = 13
        Me.lblnviCleaner.Text = "+nviCleaner [s]:"
        '
        'txtnviCleaner
        '
        Me.txtnviCleaner.Location = New System.Drawing.Point(208, 128)
        Me.txtnviCleaner.Name = "txtnviCleaner"
        Me.txtnviCleaner.Size = New System.Drawing.Size(184, 21)
        Me.txtnviCleaner.TabIndex = 14
        '
        'btnnviOccupancy
        '
        Me.btnnviOccupancy.Location = New System.Drawing.Point(400, 104)
        Me.btnnviOccupancy.Name = "btnnviOccupancy"
        Me.btnnviOccupancy.Size = New System.Drawing.Size(88, 21)
        Me.btnnviOccupancy.TabIndex = 12
        Me.btnnviOccupancy.Text = "+Schreiben"
        Me.btnnviOccupancy.UseVisualStyleBackColor = True
        '
        'lblnviOccupancy
        '
        Me.lblnviOccupancy.AutoSize = True
        Me.lblnviOccupancy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviOccupancy.Location = New System.Drawing.Point(8, 106)
        Me.lblnviOccupancy.Name = "lblnviOccupancy"
        Me.lblnviOccupancy.Size = New System.Drawing.Size(86, 13)
        Me.lblnviOccupancy.TabIndex = 10
        Me.lblnviOccupancy.Text = "+nviOccupancy:"
        '
        'txtnviOccupancy
        '
        Me.txtnviOccupancy.Location = New System.Drawing.Point(208, 104)
        Me.txtnviOccupancy.Name = "txtnviOccupancy"
        Me.txtnviOccupancy.Size = New System.Drawing.Size(184, 21)
        Me.txtnviOccupancy.TabIndex = 11
        '
        'btnnviSymbols
        '
        Me.btnnviSymbols.Location = New System.Drawing.Point(400, 80)
        Me.btnnviSymbols.Name = "btnnviSymbols"
        Me.btnnviSymbols.Size = New System.Drawing.Size(88, 21)
        Me.btnnviSymbols.TabIndex = 9
        Me.btnnviSymbols.Text = "+Schreiben"
        Me.btnnviSymbols.UseVisualStyleBackColor = True
        '
        'lblnviSymbols
        '
        Me.lblnviSymbols.AutoSize = True
        Me.lblnviSymbols.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviSymbols.Location = New System.Drawing.Point(8, 82)
        Me.lblnviSymbols.Name = "lblnviSymbols"
        Me.lblnviSymbols.Size = New System.Drawing.Size(72, 13)
        Me.lblnviSymbols.TabIndex = 7
        Me.lblnviSymbols.Text = "+nviSymbols:"
        '
        'txtnviSymbols
        '
        Me.txtnviSymbols.Location = New System.Drawing.Point(208, 80)
        Me.txtnviSymbols.Name = "txtnviSymbols"
        Me.txtnviSymbols.Size = New System.Drawing.Size(184, 21)
        Me.txtnviSymbols.TabIndex = 8
        '
        'txtnvoCleaner
        '
        Me.txtnvoCleaner.Location = New System.Drawing.Point(208, 176)
        Me.txtnvoCleaner.Name = "txtnvoCleaner"
        Me.txtnvoCleaner.ReadOnly = True
        Me.txtnvoCleaner.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoCleaner.TabIndex = 19
        '
        'lblnvoCleaner
        '
        Me.lblnvoCleaner.AutoSize = True
        Me.lblnvoCleaner.Location = New System.Drawing.Point(8, 178)
        Me.lblnvoCleaner.Name = "lblnvoCleaner"
        Me.lblnvoCleaner.Size = New System.Drawing.Size(90, 13)
        Me.lblnvoCleaner.TabIndex = 18
        Me.lblnvoCleaner.Text = "+nvoCleaner [s]:"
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
        Me.picDeviceState.Image = Global.Evrilor.LNS.My.Resources.Resources.Offline_24
        Me.picDeviceState.Location = New System.Drawing.Point(208, 30)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'picMgmtMode
        '
        Me.picMgmtMode.Image = Global.Evrilor.LNS.My.Resources.Resources.Offnet_24
        Me.picMgmtMode.InitialImage = Nothing
        Me.picMgmtMode.Location = New System.Drawing.Point(208, 6)
        Me.picMgmtMode.Name = "picMgmtMode"
        Me.picMgmtMode.Size = New System.Drawing.Size(24, 24)
        Me.picMgmtMode.TabIndex = 22
        Me.picMgmtMode.TabStop = False
        '
        'txtnvoKeys
        '
        Me.txtnvoKeys.Location = New System.Drawing.Point(208, 152)
        Me.txtnvoKeys.Name = "txtnvoKeys"
        Me.txtnvoKeys.ReadOnly = True
        Me.txtnvoKeys.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoKeys.TabIndex = 17
        '
        'btnnviOutTemp
        '
        Me.btnnviOutTemp.Location = New System.Drawing.Point(400, 56)
        Me.btnnviOutTemp.Name = "btnnviOutTemp"
        Me.btnnviOutTemp.Size = New System.Drawing.Size(88, 21)
        Me.btnnviOutTemp.TabIndex = 6
        Me.btnnviOutTemp.Text = "+Schreiben"
        Me.btnnviOutTemp.UseVisualStyleBackColor = True
        '
        'lblnviOutTemp
        '
        Me.lblnviOutTemp.AutoSize = True
        Me.lblnviOutTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviOutTemp.Location = New System.Drawing.Point(8, 58)
        Me.lblnviOutTemp.Name = "lblnviOutTemp"
        Me.lblnviOutTemp.Size = New System.Drawing.Size(100, 13)
        Me.lblnviOutTemp.TabIndex = 4
        Me.lblnviOutTemp.Text = "+nviOutTemp [°C]:"
        '
        'txtnviOutTemp
        '
        Me.txtnviOutTemp.Location = New System.Drawing.Point(208, 56)
        Me.txtnviOutTemp.Name = "txtnviOutTemp"
        Me.txtnviOutTemp.Size = New System.Drawing.Size(184, 21)
        Me.txtnviOutTemp.TabIndex = 5
        '
        'lblnvoKeys
        '
        Me.lblnvoKeys.AutoSize = True
        Me.lblnvoKeys.Location = New System.Drawing.Point(8, 154)
        Me.lblnvoKeys.Name = "lblnvoKeys"
        Me.lblnvoKeys.Size = New System.Drawing.Size(60, 13)
        Me.lblnvoKeys.TabIndex = 16
        Me.lblnvoKeys.Text = "+nvoKeys:"
        '
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 351)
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
        Me.lblGeneralSettings.Text = "++Konfiguration"
        '
        'pnlGeneralSettingsControls
        '
        Me.pnlGeneralSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlGeneralSettingsControls.Controls.Add(Me.lblUCPTcleanTime)
        Me.pnlGeneralSettingsControls.Controls.Add(Me.nudUCPTcleanTime)
        Me.pnlGeneralSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGeneralSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlGeneralSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlGeneralSettingsControls.Name = "pnlGeneralSettingsControls"
        Me.pnlGeneralSettingsControls.Size = New System.Drawing.Size(551, 36)
        Me.pnlGeneralSettingsControls.TabIndex = 0
        '
        'lblUCPTcleanTime
        '
        Me.lblUCPTcleanTime.AutoSize = True
        Me.lblUCPTcleanTime.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTcleanTime.Name = "lblUCPTcleanTime"
        Me.lblUCPTcleanTime.Size = New System.Drawing.Size(150, 13)
        Me.lblUCPTcleanTime.TabIndex = 0
        Me.lblUCPTcleanTime.Text = "+Dauer Reinigungsmodus [s]:"
        '
        'nudUCPTcleanTime
        '
        Me.nudUCPTcleanTime.DecimalPlaces = 1
        Me.nudUCPTcleanTime.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTcleanTime.Location = New System.Drawing.Point(208, 8)
        Me.nudUCPTcleanTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTcleanTime.Name = "nudUCPTcleanTime"
        Me.nudUCPTcleanTime.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTcleanTime.TabIndex = 1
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
        Me.picHeadline.Image = Global.Evrilor.LNS.My.Resources.Resources.SensorObject
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'pnlKeySettings
        '
        Me.pnlKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlKeySettings.Controls.Add(Me.lblKeySettings)
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 118)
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
        Me.lblKeySettings.Text = "++Tastenfunktionen"
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte2FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.btShowButtonInfo)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte5FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte4FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte5)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte4)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte3FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte3)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte2)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte1FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfigByte0FunctionGroup)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte1)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfigByte0)
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 141)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(551, 204)
        Me.pnlKeySettingsControls.TabIndex = 1
        '
        'cboUCPTdiConfigByte2FunctionGroup
        '
        Me.cboUCPTdiConfigByte2FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte2FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte2FunctionGroup.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTdiConfigByte2FunctionGroup.Name = "cboUCPTdiConfigByte2FunctionGroup"
        Me.cboUCPTdiConfigByte2FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte2FunctionGroup.TabIndex = 5
        '
        'btShowButtonInfo
        '
        Me.btShowButtonInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btShowButtonInfo.Location = New System.Drawing.Point(208, 176)
        Me.btShowButtonInfo.Name = "btShowButtonInfo"
        Me.btShowButtonInfo.Size = New System.Drawing.Size(317, 21)
        Me.btShowButtonInfo.TabIndex = 12
        Me.btShowButtonInfo.Text = "+ INFO: Zeige Tastenzuordnung"
        Me.btShowButtonInfo.UseVisualStyleBackColor = True
        '
        'cboUCPTdiConfigByte5FunctionGroup
        '
        Me.cboUCPTdiConfigByte5FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte5FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte5FunctionGroup.Location = New System.Drawing.Point(208, 128)
        Me.cboUCPTdiConfigByte5FunctionGroup.Name = "cboUCPTdiConfigByte5FunctionGroup"
        Me.cboUCPTdiConfigByte5FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte5FunctionGroup.TabIndex = 11
        '
        'cboUCPTdiConfigByte4FunctionGroup
        '
        Me.cboUCPTdiConfigByte4FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte4FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte4FunctionGroup.Location = New System.Drawing.Point(208, 104)
        Me.cboUCPTdiConfigByte4FunctionGroup.Name = "cboUCPTdiConfigByte4FunctionGroup"
        Me.cboUCPTdiConfigByte4FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte4FunctionGroup.TabIndex = 9
        '
        'lblUCPTdiConfigByte5
        '
        Me.lblUCPTdiConfigByte5.AutoSize = True
        Me.lblUCPTdiConfigByte5.Location = New System.Drawing.Point(8, 130)
        Me.lblUCPTdiConfigByte5.Name = "lblUCPTdiConfigByte5"
        Me.lblUCPTdiConfigByte5.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte5.TabIndex = 10
        Me.lblUCPTdiConfigByte5.Text = "+Taste 7:"
        '
        'lblUCPTdiConfigByte4
        '
        Me.lblUCPTdiConfigByte4.AutoSize = True
        Me.lblUCPTdiConfigByte4.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTdiConfigByte4.Name = "lblUCPTdiConfigByte4"
        Me.lblUCPTdiConfigByte4.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte4.TabIndex = 8
        Me.lblUCPTdiConfigByte4.Text = "+Taste 6:"
        '
        'cboUCPTdiConfigByte3FunctionGroup
        '
        Me.cboUCPTdiConfigByte3FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte3FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte3FunctionGroup.Location = New System.Drawing.Point(208, 80)
        Me.cboUCPTdiConfigByte3FunctionGroup.Name = "cboUCPTdiConfigByte3FunctionGroup"
        Me.cboUCPTdiConfigByte3FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte3FunctionGroup.TabIndex = 7
        '
        'lblUCPTdiConfigByte3
        '
        Me.lblUCPTdiConfigByte3.AutoSize = True
        Me.lblUCPTdiConfigByte3.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTdiConfigByte3.Name = "lblUCPTdiConfigByte3"
        Me.lblUCPTdiConfigByte3.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte3.TabIndex = 6
        Me.lblUCPTdiConfigByte3.Text = "+Taste 5:"
        '
        'lblUCPTdiConfigByte2
        '
        Me.lblUCPTdiConfigByte2.AutoSize = True
        Me.lblUCPTdiConfigByte2.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTdiConfigByte2.Name = "lblUCPTdiConfigByte2"
        Me.lblUCPTdiConfigByte2.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte2.TabIndex = 4
        Me.lblUCPTdiConfigByte2.Text = "+Taste 4:"
        '
        'cboUCPTdiConfigByte1FunctionGroup
        '
        Me.cboUCPTdiConfigByte1FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte1FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte1FunctionGroup.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTdiConfigByte1FunctionGroup.Name = "cboUCPTdiConfigByte1FunctionGroup"
        Me.cboUCPTdiConfigByte1FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte1FunctionGroup.TabIndex = 3
        '
        'cboUCPTdiConfigByte0FunctionGroup
        '
        Me.cboUCPTdiConfigByte0FunctionGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfigByte0FunctionGroup.FormattingEnabled = True
        Me.cboUCPTdiConfigByte0FunctionGroup.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTdiConfigByte0FunctionGroup.Name = "cboUCPTdiConfigByte0FunctionGroup"
        Me.cboUCPTdiConfigByte0FunctionGroup.Size = New System.Drawing.Size(317, 21)
        Me.cboUCPTdiConfigByte0FunctionGroup.TabIndex = 1
        '
        'lblUCPTdiConfigByte1
        '
        Me.lblUCPTdiConfigByte1.AutoSize = True
        Me.lblUCPTdiConfigByte1.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTdiConfigByte1.Name = "lblUCPTdiConfigByte1"
        Me.lblUCPTdiConfigByte1.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte1.TabIndex = 2
        Me.lblUCPTdiConfigByte1.Text = "+Taste 1:"
        '
        'lblUCPTdiConfigByte0
        '
        Me.lblUCPTdiConfigByte0.AutoSize = True
        Me.lblUCPTdiConfigByte0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdiConfigByte0.Name = "lblUCPTdiConfigByte0"
        Me.lblUCPTdiConfigByte0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfigByte0.TabIndex = 6
        Me.lblUCPTdiConfigByte0.Text = "+Taste 0:"
        '
        'ctlThanosBrarenexTempSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 677)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosBrarenexTempSettings"
        Me.Size = New System.Drawing.Size(561, 697)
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
        CType(Me.nudUCPTcleanTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtnvoKeys As System.Windows.Forms.TextBox
    Friend WithEvents btnnviOutTemp As System.Windows.Forms.Button
    Friend WithEvents lblnviOutTemp As System.Windows.Forms.Label
    Friend WithEvents txtnviOutTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoKeys As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTcleanTime As System.Windows.Forms.Label
    Friend WithEvents nudUCPTcleanTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtnvoCleaner As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoCleaner As System.Windows.Forms.Label
    Friend WithEvents txtnvoRoomHum As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoRoomHum As System.Windows.Forms.Label
    Friend WithEvents txtnvoRoomTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoRoomTemp As System.Windows.Forms.Label
    Friend WithEvents txtnvoSubMenue As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSubMenue As System.Windows.Forms.Label
    Friend WithEvents txtnvoOccupEffect As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoOccupEffect As System.Windows.Forms.Label
    Friend WithEvents btnnviCleaner As System.Windows.Forms.Button
    Friend WithEvents lblnviCleaner As System.Windows.Forms.Label
    Friend WithEvents txtnviCleaner As System.Windows.Forms.TextBox
    Friend WithEvents btnnviOccupancy As System.Windows.Forms.Button
    Friend WithEvents lblnviOccupancy As System.Windows.Forms.Label
    Friend WithEvents txtnviOccupancy As System.Windows.Forms.TextBox
    Friend WithEvents btnnviSymbols As System.Windows.Forms.Button
    Friend WithEvents lblnviSymbols As System.Windows.Forms.Label
    Friend WithEvents txtnviSymbols As System.Windows.Forms.TextBox
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblKeySettings As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents cboUCPTdiConfigByte2FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents btShowButtonInfo As System.Windows.Forms.Button
    Friend WithEvents cboUCPTdiConfigByte5FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte5 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte4 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte3FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte1FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte0FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte0 As System.Windows.Forms.Label

End Class
