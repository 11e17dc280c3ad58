<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosBrarenexKeySettings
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
        Me.pnlBlindsSettingsControls = New System.Windows.Forms.Panel()
        Me.lblSCPTdriveTime = New System.Windows.Forms.Label()
        Me.nudSCPTdriveTime = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTreverseDelay = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTreverseDelay = New System.Windows.Forms.Label()
        Me.nudUCPTsunblindIDLErotation = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTsunblindSTOProtation = New System.Windows.Forms.NumericUpDown()
        Me.cboUCPTsunblindIDLE = New System.Windows.Forms.ComboBox()
        Me.cboUCPTsunblindSTOP = New System.Windows.Forms.ComboBox()
        Me.nudUCPTsunblindSTOPsetting = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTsunblindIDLE = New System.Windows.Forms.Label()
        Me.nudUCPTsunblindIDLEsetting = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTsunblindSTOP = New System.Windows.Forms.Label()
        Me.nudUCPTsunblindDOWNrotation = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTsunblindUProtation = New System.Windows.Forms.NumericUpDown()
        Me.cboUCPTsunblindDOWN = New System.Windows.Forms.ComboBox()
        Me.cboUCPTsunblindUP = New System.Windows.Forms.ComboBox()
        Me.nudUCPTsunblindUPsetting = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTsunblindDOWN = New System.Windows.Forms.Label()
        Me.nudUCPTsunblindDOWNsetting = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTsunblindUP = New System.Windows.Forms.Label()
        Me.pnlBlindsSettings = New System.Windows.Forms.Panel()
        Me.lblBlindsSettings = New System.Windows.Forms.Label()
        Me.pnlLongKeyPressSettings = New System.Windows.Forms.Panel()
        Me.lblLongKeyPressSettings = New System.Windows.Forms.Label()
        Me.pnlLongKeyPressSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTlongPressTimeScene = New System.Windows.Forms.Label()
        Me.lblUCPTlongPressTimeBlinds = New System.Windows.Forms.Label()
        Me.nudUCPTlongPressTimeScene = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTlongPressTimeBlinds = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTlongPressTimeDim = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTlongPressTimeDim = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout
        Me.pnlBlindsSettingsControls.SuspendLayout
        CType(Me.nudSCPTdriveTime,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTreverseDelay,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindIDLErotation,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindSTOProtation,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindSTOPsetting,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindIDLEsetting,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindDOWNrotation,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindUProtation,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindUPsetting,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTsunblindDOWNsetting,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlBlindsSettings.SuspendLayout
        Me.pnlLongKeyPressSettings.SuspendLayout
        Me.pnlLongKeyPressSettingsControls.SuspendLayout
        CType(Me.nudUCPTlongPressTimeScene,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTlongPressTimeBlinds,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.nudUCPTlongPressTimeDim,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlHeadline.SuspendLayout
        CType(Me.picHeadline,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.tlp.Controls.Add(Me.pnlBlindsSettingsControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlBlindsSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlLongKeyPressSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlLongKeyPressSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 6
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 159!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.tlp.Size = New System.Drawing.Size(511, 320)
        Me.tlp.TabIndex = 1
        '
        'pnlBlindsSettingsControls
        '
        Me.pnlBlindsSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblSCPTdriveTime)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudSCPTdriveTime)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTreverseDelay)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblUCPTreverseDelay)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindIDLErotation)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindSTOProtation)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.cboUCPTsunblindIDLE)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.cboUCPTsunblindSTOP)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindSTOPsetting)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblUCPTsunblindIDLE)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindIDLEsetting)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblUCPTsunblindSTOP)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindDOWNrotation)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindUProtation)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.cboUCPTsunblindDOWN)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.cboUCPTsunblindUP)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindUPsetting)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblUCPTsunblindDOWN)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.nudUCPTsunblindDOWNsetting)
        Me.pnlBlindsSettingsControls.Controls.Add(Me.lblUCPTsunblindUP)
        Me.pnlBlindsSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBlindsSettingsControls.Location = New System.Drawing.Point(7, 141)
        Me.pnlBlindsSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlBlindsSettingsControls.Name = "pnlBlindsSettingsControls"
        Me.pnlBlindsSettingsControls.Size = New System.Drawing.Size(501, 156)
        Me.pnlBlindsSettingsControls.TabIndex = 9
        '
        'lblSCPTdriveTime
        '
        Me.lblSCPTdriveTime.AutoSize = true
        Me.lblSCPTdriveTime.Location = New System.Drawing.Point(8, 130)
        Me.lblSCPTdriveTime.Name = "lblSCPTdriveTime"
        Me.lblSCPTdriveTime.Size = New System.Drawing.Size(94, 13)
        Me.lblSCPTdriveTime.TabIndex = 18
        Me.lblSCPTdriveTime.Text = "+Nachlaufzeit [s]:"
        '
        'nudSCPTdriveTime
        '
        Me.nudSCPTdriveTime.Location = New System.Drawing.Point(208, 128)
        Me.nudSCPTdriveTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTdriveTime.Name = "nudSCPTdriveTime"
        Me.nudSCPTdriveTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTdriveTime.TabIndex = 19
        '
        'nudUCPTreverseDelay
        '
        Me.nudUCPTreverseDelay.Location = New System.Drawing.Point(208, 104)
        Me.nudUCPTreverseDelay.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.nudUCPTreverseDelay.Name = "nudUCPTreverseDelay"
        Me.nudUCPTreverseDelay.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTreverseDelay.TabIndex = 17
        '
        'lblUCPTreverseDelay
        '
        Me.lblUCPTreverseDelay.AutoSize = true
        Me.lblUCPTreverseDelay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUCPTreverseDelay.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTreverseDelay.Name = "lblUCPTreverseDelay"
        Me.lblUCPTreverseDelay.Size = New System.Drawing.Size(103, 13)
        Me.lblUCPTreverseDelay.TabIndex = 16
        Me.lblUCPTreverseDelay.Text = "+Umschaltzeit [ms]:"
        '
        'nudUCPTsunblindIDLErotation
        '
        Me.nudUCPTsunblindIDLErotation.Location = New System.Drawing.Point(368, 80)
        Me.nudUCPTsunblindIDLErotation.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudUCPTsunblindIDLErotation.Minimum = New Decimal(New Integer() {179, 0, 0, -2147483648})
        Me.nudUCPTsunblindIDLErotation.Name = "nudUCPTsunblindIDLErotation"
        Me.nudUCPTsunblindIDLErotation.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindIDLErotation.TabIndex = 15
        '
        'nudUCPTsunblindSTOProtation
        '
        Me.nudUCPTsunblindSTOProtation.Location = New System.Drawing.Point(368, 56)
        Me.nudUCPTsunblindSTOProtation.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudUCPTsunblindSTOProtation.Minimum = New Decimal(New Integer() {179, 0, 0, -2147483648})
        Me.nudUCPTsunblindSTOProtation.Name = "nudUCPTsunblindSTOProtation"
        Me.nudUCPTsunblindSTOProtation.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindSTOProtation.TabIndex = 11
        '
        'cboUCPTsunblindIDLE
        '
        Me.cboUCPTsunblindIDLE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTsunblindIDLE.FormattingEnabled = true
        Me.cboUCPTsunblindIDLE.Location = New System.Drawing.Point(208, 80)
        Me.cboUCPTsunblindIDLE.Name = "cboUCPTsunblindIDLE"
        Me.cboUCPTsunblindIDLE.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTsunblindIDLE.TabIndex = 13
        '
        'cboUCPTsunblindSTOP
        '
        Me.cboUCPTsunblindSTOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTsunblindSTOP.FormattingEnabled = true
        Me.cboUCPTsunblindSTOP.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTsunblindSTOP.Name = "cboUCPTsunblindSTOP"
        Me.cboUCPTsunblindSTOP.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTsunblindSTOP.TabIndex = 9
        '
        'nudUCPTsunblindSTOPsetting
        '
        Me.nudUCPTsunblindSTOPsetting.Location = New System.Drawing.Point(296, 56)
        Me.nudUCPTsunblindSTOPsetting.Name = "nudUCPTsunblindSTOPsetting"
        Me.nudUCPTsunblindSTOPsetting.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindSTOPsetting.TabIndex = 10
        '
        'lblUCPTsunblindIDLE
        '
        Me.lblUCPTsunblindIDLE.AutoSize = true
        Me.lblUCPTsunblindIDLE.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTsunblindIDLE.Name = "lblUCPTsunblindIDLE"
        Me.lblUCPTsunblindIDLE.Size = New System.Drawing.Size(137, 13)
        Me.lblUCPTsunblindIDLE.TabIndex = 12
        Me.lblUCPTsunblindIDLE.Text = "+Telegramm Ruhezustand:"
        '
        'nudUCPTsunblindIDLEsetting
        '
        Me.nudUCPTsunblindIDLEsetting.Location = New System.Drawing.Point(296, 80)
        Me.nudUCPTsunblindIDLEsetting.Name = "nudUCPTsunblindIDLEsetting"
        Me.nudUCPTsunblindIDLEsetting.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindIDLEsetting.TabIndex = 14
        '
        'lblUCPTsunblindSTOP
        '
        Me.lblUCPTsunblindSTOP.AutoSize = true
        Me.lblUCPTsunblindSTOP.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTsunblindSTOP.Name = "lblUCPTsunblindSTOP"
        Me.lblUCPTsunblindSTOP.Size = New System.Drawing.Size(106, 13)
        Me.lblUCPTsunblindSTOP.TabIndex = 8
        Me.lblUCPTsunblindSTOP.Text = "+Telegramm STOPP:"
        '
        'nudUCPTsunblindDOWNrotation
        '
        Me.nudUCPTsunblindDOWNrotation.Location = New System.Drawing.Point(368, 32)
        Me.nudUCPTsunblindDOWNrotation.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudUCPTsunblindDOWNrotation.Minimum = New Decimal(New Integer() {179, 0, 0, -2147483648})
        Me.nudUCPTsunblindDOWNrotation.Name = "nudUCPTsunblindDOWNrotation"
        Me.nudUCPTsunblindDOWNrotation.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindDOWNrotation.TabIndex = 7
        '
        'nudUCPTsunblindUProtation
        '
        Me.nudUCPTsunblindUProtation.Location = New System.Drawing.Point(368, 8)
        Me.nudUCPTsunblindUProtation.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nudUCPTsunblindUProtation.Minimum = New Decimal(New Integer() {179, 0, 0, -2147483648})
        Me.nudUCPTsunblindUProtation.Name = "nudUCPTsunblindUProtation"
        Me.nudUCPTsunblindUProtation.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindUProtation.TabIndex = 3
        '
        'cboUCPTsunblindDOWN
        '
        Me.cboUCPTsunblindDOWN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTsunblindDOWN.FormattingEnabled = true
        Me.cboUCPTsunblindDOWN.Location = New System.Drawing.Point(208, 32)
        Me.cboUCPTsunblindDOWN.Name = "cboUCPTsunblindDOWN"
        Me.cboUCPTsunblindDOWN.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTsunblindDOWN.TabIndex = 5
        '
        'cboUCPTsunblindUP
        '
        Me.cboUCPTsunblindUP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTsunblindUP.FormattingEnabled = true
        Me.cboUCPTsunblindUP.Location = New System.Drawing.Point(208, 8)
        Me.cboUCPTsunblindUP.Name = "cboUCPTsunblindUP"
        Me.cboUCPTsunblindUP.Size = New System.Drawing.Size(80, 21)
        Me.cboUCPTsunblindUP.TabIndex = 1
        '
        'nudUCPTsunblindUPsetting
        '
        Me.nudUCPTsunblindUPsetting.Location = New System.Drawing.Point(296, 8)
        Me.nudUCPTsunblindUPsetting.Name = "nudUCPTsunblindUPsetting"
        Me.nudUCPTsunblindUPsetting.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindUPsetting.TabIndex = 2
        '
        'lblUCPTsunblindDOWN
        '
        Me.lblUCPTsunblindDOWN.AutoSize = true
        Me.lblUCPTsunblindDOWN.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTsunblindDOWN.Name = "lblUCPTsunblindDOWN"
        Me.lblUCPTsunblindDOWN.Size = New System.Drawing.Size(87, 13)
        Me.lblUCPTsunblindDOWN.TabIndex = 4
        Me.lblUCPTsunblindDOWN.Text = "+Telegramm AB:"
        '
        'nudUCPTsunblindDOWNsetting
        '
        Me.nudUCPTsunblindDOWNsetting.Location = New System.Drawing.Point(296, 32)
        Me.nudUCPTsunblindDOWNsetting.Name = "nudUCPTsunblindDOWNsetting"
        Me.nudUCPTsunblindDOWNsetting.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTsunblindDOWNsetting.TabIndex = 6
        '
        'lblUCPTsunblindUP
        '
        Me.lblUCPTsunblindUP.AutoSize = true
        Me.lblUCPTsunblindUP.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTsunblindUP.Name = "lblUCPTsunblindUP"
        Me.lblUCPTsunblindUP.Size = New System.Drawing.Size(94, 13)
        Me.lblUCPTsunblindUP.TabIndex = 0
        Me.lblUCPTsunblindUP.Text = "+Telegramm AUF:"
        '
        'pnlBlindsSettings
        '
        Me.pnlBlindsSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226,Byte),Integer), CType(CType(228,Byte),Integer), CType(CType(231,Byte),Integer))
        Me.pnlBlindsSettings.Controls.Add(Me.lblBlindsSettings)
        Me.pnlBlindsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBlindsSettings.Location = New System.Drawing.Point(3, 118)
        Me.pnlBlindsSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlBlindsSettings.Name = "pnlBlindsSettings"
        Me.pnlBlindsSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlBlindsSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlBlindsSettings.TabIndex = 8
        '
        'lblBlindsSettings
        '
        Me.lblBlindsSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(242,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.lblBlindsSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBlindsSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblBlindsSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblBlindsSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblBlindsSettings.Name = "lblBlindsSettings"
        Me.lblBlindsSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblBlindsSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblBlindsSettings.TabIndex = 2
        Me.lblBlindsSettings.Text = "++Rollladen / Jalousie"
        '
        'pnlLongKeyPressSettings
        '
        Me.pnlLongKeyPressSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226,Byte),Integer), CType(CType(228,Byte),Integer), CType(CType(231,Byte),Integer))
        Me.pnlLongKeyPressSettings.Controls.Add(Me.lblLongKeyPressSettings)
        Me.pnlLongKeyPressSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLongKeyPressSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlLongKeyPressSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlLongKeyPressSettings.Name = "pnlLongKeyPressSettings"
        Me.pnlLongKeyPressSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlLongKeyPressSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlLongKeyPressSettings.TabIndex = 3
        '
        'lblLongKeyPressSettings
        '
        Me.lblLongKeyPressSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(242,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.lblLongKeyPressSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLongKeyPressSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLongKeyPressSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblLongKeyPressSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblLongKeyPressSettings.Name = "lblLongKeyPressSettings"
        Me.lblLongKeyPressSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblLongKeyPressSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblLongKeyPressSettings.TabIndex = 2
        Me.lblLongKeyPressSettings.Text = "++Langer Tastendruck"
        '
        'pnlLongKeyPressSettingsControls
        '
        Me.pnlLongKeyPressSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.lblUCPTlongPressTimeScene)
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.lblUCPTlongPressTimeBlinds)
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.nudUCPTlongPressTimeScene)
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.nudUCPTlongPressTimeBlinds)
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.nudUCPTlongPressTimeDim)
        Me.pnlLongKeyPressSettingsControls.Controls.Add(Me.lblUCPTlongPressTimeDim)
        Me.pnlLongKeyPressSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLongKeyPressSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlLongKeyPressSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlLongKeyPressSettingsControls.Name = "pnlLongKeyPressSettingsControls"
        Me.pnlLongKeyPressSettingsControls.Size = New System.Drawing.Size(501, 36)
        Me.pnlLongKeyPressSettingsControls.TabIndex = 5
        '
        'lblUCPTlongPressTimeScene
        '
        Me.lblUCPTlongPressTimeScene.AutoSize = true
        Me.lblUCPTlongPressTimeScene.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTlongPressTimeScene.Name = "lblUCPTlongPressTimeScene"
        Me.lblUCPTlongPressTimeScene.Size = New System.Drawing.Size(64, 13)
        Me.lblUCPTlongPressTimeScene.TabIndex = 4
        Me.lblUCPTlongPressTimeScene.Text = "+Szene [s]:"
        '
        'lblUCPTlongPressTimeBlinds
        '
        Me.lblUCPTlongPressTimeBlinds.AutoSize = true
        Me.lblUCPTlongPressTimeBlinds.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTlongPressTimeBlinds.Name = "lblUCPTlongPressTimeBlinds"
        Me.lblUCPTlongPressTimeBlinds.Size = New System.Drawing.Size(126, 13)
        Me.lblUCPTlongPressTimeBlinds.TabIndex = 0
        Me.lblUCPTlongPressTimeBlinds.Text = "+Jalousie / Rollladen [s]:"
        '
        'nudUCPTlongPressTimeScene
        '
        Me.nudUCPTlongPressTimeScene.DecimalPlaces = 1
        Me.nudUCPTlongPressTimeScene.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTlongPressTimeScene.Location = New System.Drawing.Point(208, 80)
        Me.nudUCPTlongPressTimeScene.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTlongPressTimeScene.Name = "nudUCPTlongPressTimeScene"
        Me.nudUCPTlongPressTimeScene.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTlongPressTimeScene.TabIndex = 5
        Me.nudUCPTlongPressTimeScene.TabStop = false
        '
        'nudUCPTlongPressTimeBlinds
        '
        Me.nudUCPTlongPressTimeBlinds.DecimalPlaces = 1
        Me.nudUCPTlongPressTimeBlinds.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTlongPressTimeBlinds.Location = New System.Drawing.Point(208, 8)
        Me.nudUCPTlongPressTimeBlinds.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTlongPressTimeBlinds.Name = "nudUCPTlongPressTimeBlinds"
        Me.nudUCPTlongPressTimeBlinds.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTlongPressTimeBlinds.TabIndex = 1
        '
        'nudUCPTlongPressTimeDim
        '
        Me.nudUCPTlongPressTimeDim.DecimalPlaces = 1
        Me.nudUCPTlongPressTimeDim.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTlongPressTimeDim.Location = New System.Drawing.Point(208, 56)
        Me.nudUCPTlongPressTimeDim.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudUCPTlongPressTimeDim.Name = "nudUCPTlongPressTimeDim"
        Me.nudUCPTlongPressTimeDim.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTlongPressTimeDim.TabIndex = 3
        Me.nudUCPTlongPressTimeDim.TabStop = false
        '
        'lblUCPTlongPressTimeDim
        '
        Me.lblUCPTlongPressTimeDim.AutoSize = true
        Me.lblUCPTlongPressTimeDim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUCPTlongPressTimeDim.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTlongPressTimeDim.Name = "lblUCPTlongPressTimeDim"
        Me.lblUCPTlongPressTimeDim.Size = New System.Drawing.Size(72, 13)
        Me.lblUCPTlongPressTimeDim.TabIndex = 2
        Me.lblUCPTlongPressTimeDim.Text = "+Dimmen [s]:"
        '
        'pnlHeadline
        '
        Me.pnlHeadline.Controls.Add(Me.lblHeadline)
        Me.pnlHeadline.Controls.Add(Me.picHeadline)
        Me.pnlHeadline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHeadline.Location = New System.Drawing.Point(7, 0)
        Me.pnlHeadline.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlHeadline.Name = "pnlHeadline"
        Me.pnlHeadline.Size = New System.Drawing.Size(501, 47)
        Me.pnlHeadline.TabIndex = 7
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = true
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(152, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Taster-Einstellungen"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.NodeObject_Keys
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = false
        '
        'ctlThanosBrarenexKeySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 300)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Name = "ctlThanosBrarenexKeySettings"
        Me.Size = New System.Drawing.Size(511, 320)
        Me.tlp.ResumeLayout(false)
        Me.pnlBlindsSettingsControls.ResumeLayout(false)
        Me.pnlBlindsSettingsControls.PerformLayout
        CType(Me.nudSCPTdriveTime,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTreverseDelay,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindIDLErotation,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindSTOProtation,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindSTOPsetting,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindIDLEsetting,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindDOWNrotation,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindUProtation,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindUPsetting,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTsunblindDOWNsetting,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlBlindsSettings.ResumeLayout(false)
        Me.pnlLongKeyPressSettings.ResumeLayout(false)
        Me.pnlLongKeyPressSettingsControls.ResumeLayout(false)
        Me.pnlLongKeyPressSettingsControls.PerformLayout
        CType(Me.nudUCPTlongPressTimeScene,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTlongPressTimeBlinds,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.nudUCPTlongPressTimeDim,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlHeadline.ResumeLayout(false)
        Me.pnlHeadline.PerformLayout
        CType(Me.picHeadline,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlLongKeyPressSettings As System.Windows.Forms.Panel
    Friend WithEvents lblLongKeyPressSettings As System.Windows.Forms.Label
    Friend WithEvents pnlLongKeyPressSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTlongPressTimeDim As System.Windows.Forms.Label
    Friend WithEvents nudUCPTlongPressTimeDim As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTlongPressTimeBlinds As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTlongPressTimeScene As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTlongPressTimeScene As System.Windows.Forms.Label
    Friend WithEvents lblUCPTlongPressTimeBlinds As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlBlindsSettings As System.Windows.Forms.Panel
    Friend WithEvents lblBlindsSettings As System.Windows.Forms.Label
    Friend WithEvents pnlBlindsSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents nudUCPTsunblindUPsetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTsunblindDOWN As System.Windows.Forms.Label
    Friend WithEvents nudUCPTsunblindDOWNsetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTsunblindUP As System.Windows.Forms.Label
    Friend WithEvents cboUCPTsunblindUP As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTsunblindDOWN As System.Windows.Forms.ComboBox
    Friend WithEvents nudUCPTsunblindDOWNrotation As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTsunblindUProtation As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTsunblindIDLErotation As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTsunblindSTOProtation As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboUCPTsunblindIDLE As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTsunblindSTOP As System.Windows.Forms.ComboBox
    Friend WithEvents nudUCPTsunblindSTOPsetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTsunblindIDLE As System.Windows.Forms.Label
    Friend WithEvents nudUCPTsunblindIDLEsetting As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTsunblindSTOP As System.Windows.Forms.Label
    Friend WithEvents lblSCPTdriveTime As System.Windows.Forms.Label
    Friend WithEvents nudSCPTdriveTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTreverseDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTreverseDelay As System.Windows.Forms.Label

End Class
