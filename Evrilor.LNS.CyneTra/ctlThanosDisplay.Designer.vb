<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosDisplay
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
        Me.pnlReceiverSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTdisplConfig0F = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0F = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig0E = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0E = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig0D = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0D = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig0C = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0C = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig0B = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0B = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig0A = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig0A = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig09 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig09 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig08 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig08 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig07 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig07 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig06 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig06 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig05 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig05 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig04 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig04 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig03 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig03 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig02 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig02 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig01 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig01 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig00 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig00 = New System.Windows.Forms.ComboBox()
        Me.pnlSensorSettings = New System.Windows.Forms.Panel()
        Me.lblLCDSettings = New System.Windows.Forms.Label()
        Me.pnlReceiverSettings = New System.Windows.Forms.Panel()
        Me.lblDisplaySettings = New System.Windows.Forms.Label()
        Me.pnlSensorSettingsControls = New System.Windows.Forms.Panel()
        Me.nudUCPTshowSubMenuDuration = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTshowSubMenuDuration = New System.Windows.Forms.Label()
        Me.nudUCPTnrOfSubMenus = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTnrOfSubMenus = New System.Windows.Forms.Label()
        Me.lblUCPTtimeConfigByte2 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte2Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTtimeConfigByte1 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte1Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTtimeConfigByte0 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte0Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTbacklightMin1 = New System.Windows.Forms.Label()
        Me.nudUCPTbacklightMin1 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTbacklightMin0 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTbacklightMin0 = New System.Windows.Forms.Label()
        Me.lblUCPTdisplayTime = New System.Windows.Forms.Label()
        Me.lblUCPTbacklightMax1 = New System.Windows.Forms.Label()
        Me.nudUCPTdisplayTime = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTbacklightMax1 = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTbacklightMax0 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTbacklightMax0 = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout()
        Me.pnlReceiverSettingsControls.SuspendLayout()
        Me.pnlSensorSettings.SuspendLayout()
        Me.pnlReceiverSettings.SuspendLayout()
        Me.pnlSensorSettingsControls.SuspendLayout()
        CType(Me.nudUCPTshowSubMenuDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTnrOfSubMenus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTbacklightMin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTbacklightMin0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTdisplayTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTbacklightMax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTbacklightMax0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlReceiverSettingsControls, 0, 4)
        Me.tlp.Controls.Add(Me.pnlSensorSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlReceiverSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlSensorSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 6
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 230.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 452.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlp.Size = New System.Drawing.Size(511, 802)
        Me.tlp.TabIndex = 1
        '
        'pnlReceiverSettingsControls
        '
        Me.pnlReceiverSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0F)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0F)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0E)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0E)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0D)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0D)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0C)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0C)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0B)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0B)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0A)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0A)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig09)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig09)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig08)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig08)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig07)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig07)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig06)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig06)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig05)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig05)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig04)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig04)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig03)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig03)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig02)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig02)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig01)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig01)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTdisplConfig00)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTdisplConfig00)
        Me.pnlReceiverSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReceiverSettingsControls.Location = New System.Drawing.Point(7, 332)
        Me.pnlReceiverSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlReceiverSettingsControls.Name = "pnlReceiverSettingsControls"
        Me.pnlReceiverSettingsControls.Size = New System.Drawing.Size(501, 449)
        Me.pnlReceiverSettingsControls.TabIndex = 6
        '
        'lblUCPTdisplConfig0F
        '
        Me.lblUCPTdisplConfig0F.AutoSize = True
        Me.lblUCPTdisplConfig0F.Location = New System.Drawing.Point(8, 420)
        Me.lblUCPTdisplConfig0F.Name = "lblUCPTdisplConfig0F"
        Me.lblUCPTdisplConfig0F.Size = New System.Drawing.Size(227, 13)
        Me.lblUCPTdisplConfig0F.TabIndex = 50
        Me.lblUCPTdisplConfig0F.Text = "+Anzeige der Lüftersufe im Automatikbetrieb:"
        '
        'cboUCPTdisplConfig0F
        '
        Me.cboUCPTdisplConfig0F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0F.FormattingEnabled = True
        Me.cboUCPTdisplConfig0F.Location = New System.Drawing.Point(238, 417)
        Me.cboUCPTdisplConfig0F.Name = "cboUCPTdisplConfig0F"
        Me.cboUCPTdisplConfig0F.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0F.TabIndex = 51
        '
        'lblUCPTdisplConfig0E
        '
        Me.lblUCPTdisplConfig0E.AutoSize = True
        Me.lblUCPTdisplConfig0E.Location = New System.Drawing.Point(8, 393)
        Me.lblUCPTdisplConfig0E.Name = "lblUCPTdisplConfig0E"
        Me.lblUCPTdisplConfig0E.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0E.TabIndex = 48
        Me.lblUCPTdisplConfig0E.Text = "+Anzeige der Menülinie 5:"
        '
        'cboUCPTdisplConfig0E
        '
        Me.cboUCPTdisplConfig0E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0E.FormattingEnabled = True
        Me.cboUCPTdisplConfig0E.Location = New System.Drawing.Point(238, 390)
        Me.cboUCPTdisplConfig0E.Name = "cboUCPTdisplConfig0E"
        Me.cboUCPTdisplConfig0E.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0E.TabIndex = 49
        '
        'lblUCPTdisplConfig0D
        '
        Me.lblUCPTdisplConfig0D.AutoSize = True
        Me.lblUCPTdisplConfig0D.Location = New System.Drawing.Point(8, 366)
        Me.lblUCPTdisplConfig0D.Name = "lblUCPTdisplConfig0D"
        Me.lblUCPTdisplConfig0D.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0D.TabIndex = 46
        Me.lblUCPTdisplConfig0D.Text = "+Anzeige der Menülinie 4:"
        '
        'cboUCPTdisplConfig0D
        '
        Me.cboUCPTdisplConfig0D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0D.FormattingEnabled = True
        Me.cboUCPTdisplConfig0D.Location = New System.Drawing.Point(238, 363)
        Me.cboUCPTdisplConfig0D.Name = "cboUCPTdisplConfig0D"
        Me.cboUCPTdisplConfig0D.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0D.TabIndex = 47
        '
        'lblUCPTdisplConfig0C
        '
        Me.lblUCPTdisplConfig0C.AutoSize = True
        Me.lblUCPTdisplConfig0C.Location = New System.Drawing.Point(8, 339)
        Me.lblUCPTdisplConfig0C.Name = "lblUCPTdisplConfig0C"
        Me.lblUCPTdisplConfig0C.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0C.TabIndex = 44
        Me.lblUCPTdisplConfig0C.Text = "+Anzeige der Menülinie 3:"
        '
        'cboUCPTdisplConfig0C
        '
        Me.cboUCPTdisplConfig0C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0C.FormattingEnabled = True
        Me.cboUCPTdisplConfig0C.Location = New System.Drawing.Point(238, 336)
        Me.cboUCPTdisplConfig0C.Name = "cboUCPTdisplConfig0C"
        Me.cboUCPTdisplConfig0C.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0C.TabIndex = 45
        '
        'lblUCPTdisplConfig0B
        '
        Me.lblUCPTdisplConfig0B.AutoSize = True
        Me.lblUCPTdisplConfig0B.Location = New System.Drawing.Point(8, 312)
        Me.lblUCPTdisplConfig0B.Name = "lblUCPTdisplConfig0B"
        Me.lblUCPTdisplConfig0B.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0B.TabIndex = 42
        Me.lblUCPTdisplConfig0B.Text = "+Anzeige der Menülinie 2:"
        '
        'cboUCPTdisplConfig0B
        '
        Me.cboUCPTdisplConfig0B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0B.FormattingEnabled = True
        Me.cboUCPTdisplConfig0B.Location = New System.Drawing.Point(238, 309)
        Me.cboUCPTdisplConfig0B.Name = "cboUCPTdisplConfig0B"
        Me.cboUCPTdisplConfig0B.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0B.TabIndex = 43
        '
        'lblUCPTdisplConfig0A
        '
        Me.lblUCPTdisplConfig0A.AutoSize = True
        Me.lblUCPTdisplConfig0A.Location = New System.Drawing.Point(8, 285)
        Me.lblUCPTdisplConfig0A.Name = "lblUCPTdisplConfig0A"
        Me.lblUCPTdisplConfig0A.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0A.TabIndex = 40
        Me.lblUCPTdisplConfig0A.Text = "+Anzeige der Menülinie 1:"
        '
        'cboUCPTdisplConfig0A
        '
        Me.cboUCPTdisplConfig0A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0A.FormattingEnabled = True
        Me.cboUCPTdisplConfig0A.Location = New System.Drawing.Point(238, 282)
        Me.cboUCPTdisplConfig0A.Name = "cboUCPTdisplConfig0A"
        Me.cboUCPTdisplConfig0A.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig0A.TabIndex = 41
        '
        'lblUCPTdisplConfig09
        '
        Me.lblUCPTdisplConfig09.AutoSize = True
        Me.lblUCPTdisplConfig09.Location = New System.Drawing.Point(8, 257)
        Me.lblUCPTdisplConfig09.Name = "lblUCPTdisplConfig09"
        Me.lblUCPTdisplConfig09.Size = New System.Drawing.Size(188, 13)
        Me.lblUCPTdisplConfig09.TabIndex = 38
        Me.lblUCPTdisplConfig09.Text = "+Anzeige Raumbelegung nach Reset:"
        '
        'cboUCPTdisplConfig09
        '
        Me.cboUCPTdisplConfig09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig09.FormattingEnabled = True
        Me.cboUCPTdisplConfig09.Location = New System.Drawing.Point(238, 254)
        Me.cboUCPTdisplConfig09.Name = "cboUCPTdisplConfig09"
        Me.cboUCPTdisplConfig09.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig09.TabIndex = 39
        '
        'lblUCPTdisplConfig08
        '
        Me.lblUCPTdisplConfig08.AutoSize = True
        Me.lblUCPTdisplConfig08.Location = New System.Drawing.Point(8, 230)
        Me.lblUCPTdisplConfig08.Name = "lblUCPTdisplConfig08"
        Me.lblUCPTdisplConfig08.Size = New System.Drawing.Size(171, 13)
        Me.lblUCPTdisplConfig08.TabIndex = 36
        Me.lblUCPTdisplConfig08.Text = "+Anzeige Lüfterstufe nach Reset:"
        '
        'cboUCPTdisplConfig08
        '
        Me.cboUCPTdisplConfig08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig08.FormattingEnabled = True
        Me.cboUCPTdisplConfig08.Location = New System.Drawing.Point(238, 227)
        Me.cboUCPTdisplConfig08.Name = "cboUCPTdisplConfig08"
        Me.cboUCPTdisplConfig08.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig08.TabIndex = 37
        '
        'lblUCPTdisplConfig07
        '
        Me.lblUCPTdisplConfig07.AutoSize = True
        Me.lblUCPTdisplConfig07.Location = New System.Drawing.Point(8, 203)
        Me.lblUCPTdisplConfig07.Name = "lblUCPTdisplConfig07"
        Me.lblUCPTdisplConfig07.Size = New System.Drawing.Size(110, 13)
        Me.lblUCPTdisplConfig07.TabIndex = 34
        Me.lblUCPTdisplConfig07.Text = "+Einheit Temperatur:"
        '
        'cboUCPTdisplConfig07
        '
        Me.cboUCPTdisplConfig07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig07.FormattingEnabled = True
        Me.cboUCPTdisplConfig07.Location = New System.Drawing.Point(238, 200)
        Me.cboUCPTdisplConfig07.Name = "cboUCPTdisplConfig07"
        Me.cboUCPTdisplConfig07.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig07.TabIndex = 35
        '
        'lblUCPTdisplConfig06
        '
        Me.lblUCPTdisplConfig06.AutoSize = True
        Me.lblUCPTdisplConfig06.Location = New System.Drawing.Point(8, 176)
        Me.lblUCPTdisplConfig06.Name = "lblUCPTdisplConfig06"
        Me.lblUCPTdisplConfig06.Size = New System.Drawing.Size(197, 13)
        Me.lblUCPTdisplConfig06.TabIndex = 32
        Me.lblUCPTdisplConfig06.Text = "+Geräteaktivierung durch Tastendruck:"
        '
        'cboUCPTdisplConfig06
        '
        Me.cboUCPTdisplConfig06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig06.FormattingEnabled = True
        Me.cboUCPTdisplConfig06.Location = New System.Drawing.Point(238, 173)
        Me.cboUCPTdisplConfig06.Name = "cboUCPTdisplConfig06"
        Me.cboUCPTdisplConfig06.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig06.TabIndex = 33
        '
        'lblUCPTdisplConfig05
        '
        Me.lblUCPTdisplConfig05.AutoSize = True
        Me.lblUCPTdisplConfig05.Location = New System.Drawing.Point(8, 149)
        Me.lblUCPTdisplConfig05.Name = "lblUCPTdisplConfig05"
        Me.lblUCPTdisplConfig05.Size = New System.Drawing.Size(184, 13)
        Me.lblUCPTdisplConfig05.TabIndex = 30
        Me.lblUCPTdisplConfig05.Text = "+Anzeige Nachkommastelle Feuchte:"
        '
        'cboUCPTdisplConfig05
        '
        Me.cboUCPTdisplConfig05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig05.FormattingEnabled = True
        Me.cboUCPTdisplConfig05.Location = New System.Drawing.Point(238, 146)
        Me.cboUCPTdisplConfig05.Name = "cboUCPTdisplConfig05"
        Me.cboUCPTdisplConfig05.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig05.TabIndex = 31
        '
        'lblUCPTdisplConfig04
        '
        Me.lblUCPTdisplConfig04.AutoSize = True
        Me.lblUCPTdisplConfig04.Location = New System.Drawing.Point(8, 122)
        Me.lblUCPTdisplConfig04.Name = "lblUCPTdisplConfig04"
        Me.lblUCPTdisplConfig04.Size = New System.Drawing.Size(201, 13)
        Me.lblUCPTdisplConfig04.TabIndex = 28
        Me.lblUCPTdisplConfig04.Text = "+Anzeige Nachkommastelle Temperatur:"
        '
        'cboUCPTdisplConfig04
        '
        Me.cboUCPTdisplConfig04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig04.FormattingEnabled = True
        Me.cboUCPTdisplConfig04.Location = New System.Drawing.Point(238, 119)
        Me.cboUCPTdisplConfig04.Name = "cboUCPTdisplConfig04"
        Me.cboUCPTdisplConfig04.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig04.TabIndex = 29
        '
        'lblUCPTdisplConfig03
        '
        Me.lblUCPTdisplConfig03.AutoSize = True
        Me.lblUCPTdisplConfig03.Location = New System.Drawing.Point(8, 95)
        Me.lblUCPTdisplConfig03.Name = "lblUCPTdisplConfig03"
        Me.lblUCPTdisplConfig03.Size = New System.Drawing.Size(99, 13)
        Me.lblUCPTdisplConfig03.TabIndex = 26
        Me.lblUCPTdisplConfig03.Text = "+Anzeige Feuchte:"
        '
        'cboUCPTdisplConfig03
        '
        Me.cboUCPTdisplConfig03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig03.FormattingEnabled = True
        Me.cboUCPTdisplConfig03.Location = New System.Drawing.Point(238, 92)
        Me.cboUCPTdisplConfig03.Name = "cboUCPTdisplConfig03"
        Me.cboUCPTdisplConfig03.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig03.TabIndex = 27
        '
        'lblUCPTdisplConfig02
        '
        Me.lblUCPTdisplConfig02.AutoSize = True
        Me.lblUCPTdisplConfig02.Location = New System.Drawing.Point(8, 68)
        Me.lblUCPTdisplConfig02.Name = "lblUCPTdisplConfig02"
        Me.lblUCPTdisplConfig02.Size = New System.Drawing.Size(116, 13)
        Me.lblUCPTdisplConfig02.TabIndex = 24
        Me.lblUCPTdisplConfig02.Text = "+Anzeige Temperatur:"
        '
        'cboUCPTdisplConfig02
        '
        Me.cboUCPTdisplConfig02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig02.FormattingEnabled = True
        Me.cboUCPTdisplConfig02.Location = New System.Drawing.Point(238, 65)
        Me.cboUCPTdisplConfig02.Name = "cboUCPTdisplConfig02"
        Me.cboUCPTdisplConfig02.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig02.TabIndex = 25
        '
        'lblUCPTdisplConfig01
        '
        Me.lblUCPTdisplConfig01.AutoSize = True
        Me.lblUCPTdisplConfig01.Location = New System.Drawing.Point(8, 40)
        Me.lblUCPTdisplConfig01.Name = "lblUCPTdisplConfig01"
        Me.lblUCPTdisplConfig01.Size = New System.Drawing.Size(124, 13)
        Me.lblUCPTdisplConfig01.TabIndex = 22
        Me.lblUCPTdisplConfig01.Text = "+Hintergrundfarbe LCD:"
        '
        'cboUCPTdisplConfig01
        '
        Me.cboUCPTdisplConfig01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig01.FormattingEnabled = True
        Me.cboUCPTdisplConfig01.Location = New System.Drawing.Point(238, 37)
        Me.cboUCPTdisplConfig01.Name = "cboUCPTdisplConfig01"
        Me.cboUCPTdisplConfig01.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig01.TabIndex = 23
        '
        'lblUCPTdisplConfig00
        '
        Me.lblUCPTdisplConfig00.AutoSize = True
        Me.lblUCPTdisplConfig00.Location = New System.Drawing.Point(8, 13)
        Me.lblUCPTdisplConfig00.Name = "lblUCPTdisplConfig00"
        Me.lblUCPTdisplConfig00.Size = New System.Drawing.Size(60, 13)
        Me.lblUCPTdisplConfig00.TabIndex = 20
        Me.lblUCPTdisplConfig00.Text = "+Rotation:"
        '
        'cboUCPTdisplConfig00
        '
        Me.cboUCPTdisplConfig00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig00.FormattingEnabled = True
        Me.cboUCPTdisplConfig00.Location = New System.Drawing.Point(238, 10)
        Me.cboUCPTdisplConfig00.Name = "cboUCPTdisplConfig00"
        Me.cboUCPTdisplConfig00.Size = New System.Drawing.Size(250, 21)
        Me.cboUCPTdisplConfig00.TabIndex = 21
        '
        'pnlSensorSettings
        '
        Me.pnlSensorSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSensorSettings.Controls.Add(Me.lblLCDSettings)
        Me.pnlSensorSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSensorSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlSensorSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlSensorSettings.Name = "pnlSensorSettings"
        Me.pnlSensorSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlSensorSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlSensorSettings.TabIndex = 3
        '
        'lblLCDSettings
        '
        Me.lblLCDSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblLCDSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLCDSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLCDSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblLCDSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblLCDSettings.Name = "lblLCDSettings"
        Me.lblLCDSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblLCDSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblLCDSettings.TabIndex = 2
        Me.lblLCDSettings.Text = "++LCD-Einstellungen"
        '
        'pnlReceiverSettings
        '
        Me.pnlReceiverSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlReceiverSettings.Controls.Add(Me.lblDisplaySettings)
        Me.pnlReceiverSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReceiverSettings.Location = New System.Drawing.Point(3, 309)
        Me.pnlReceiverSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlReceiverSettings.Name = "pnlReceiverSettings"
        Me.pnlReceiverSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlReceiverSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlReceiverSettings.TabIndex = 4
        '
        'lblDisplaySettings
        '
        Me.lblDisplaySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblDisplaySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDisplaySettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplaySettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblDisplaySettings.Location = New System.Drawing.Point(0, 0)
        Me.lblDisplaySettings.Name = "lblDisplaySettings"
        Me.lblDisplaySettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblDisplaySettings.Size = New System.Drawing.Size(505, 21)
        Me.lblDisplaySettings.TabIndex = 2
        Me.lblDisplaySettings.Text = "++Display-Einstellungen"
        '
        'pnlSensorSettingsControls
        '
        Me.pnlSensorSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTshowSubMenuDuration)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTshowSubMenuDuration)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTnrOfSubMenus)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTnrOfSubMenus)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte2)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte2Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte1Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte0Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMin1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMin1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMin0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMin0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplayTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMax1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTdisplayTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMax1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMax0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMax0)
        Me.pnlSensorSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSensorSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlSensorSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSensorSettingsControls.Name = "pnlSensorSettingsControls"
        Me.pnlSensorSettingsControls.Size = New System.Drawing.Size(501, 227)
        Me.pnlSensorSettingsControls.TabIndex = 5
        '
        'nudUCPTshowSubMenuDuration
        '
        Me.nudUCPTshowSubMenuDuration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTshowSubMenuDuration.Location = New System.Drawing.Point(208, 198)
        Me.nudUCPTshowSubMenuDuration.Name = "nudUCPTshowSubMenuDuration"
        Me.nudUCPTshowSubMenuDuration.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTshowSubMenuDuration.TabIndex = 23
        '
        'lblUCPTshowSubMenuDuration
        '
        Me.lblUCPTshowSubMenuDuration.AutoSize = True
        Me.lblUCPTshowSubMenuDuration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTshowSubMenuDuration.Location = New System.Drawing.Point(8, 200)
        Me.lblUCPTshowSubMenuDuration.Name = "lblUCPTshowSubMenuDuration"
        Me.lblUCPTshowSubMenuDuration.Size = New System.Drawing.Size(137, 13)
        Me.lblUCPTshowSubMenuDuration.TabIndex = 22
        Me.lblUCPTshowSubMenuDuration.Text = "+Anzeigedauer Untermenü"
        '
        'nudUCPTnrOfSubMenus
        '
        Me.nudUCPTnrOfSubMenus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTnrOfSubMenus.Location = New System.Drawing.Point(208, 171)
        Me.nudUCPTnrOfSubMenus.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudUCPTnrOfSubMenus.Name = "nudUCPTnrOfSubMenus"
        Me.nudUCPTnrOfSubMenus.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTnrOfSubMenus.TabIndex = 21
        '
        'lblUCPTnrOfSubMenus
        '
        Me.lblUCPTnrOfSubMenus.AutoSize = True
        Me.lblUCPTnrOfSubMenus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTnrOfSubMenus.Location = New System.Drawing.Point(7, 173)
        Me.lblUCPTnrOfSubMenus.Name = "lblUCPTnrOfSubMenus"
        Me.lblUCPTnrOfSubMenus.Size = New System.Drawing.Size(108, 13)
        Me.lblUCPTnrOfSubMenus.TabIndex = 20
        Me.lblUCPTnrOfSubMenus.Text = "+Anzahl Untermenüs"
        '
        'lblUCPTtimeConfigByte2
        '
        Me.lblUCPTtimeConfigByte2.AutoSize = True
        Me.lblUCPTtimeConfigByte2.Location = New System.Drawing.Point(8, 148)
        Me.lblUCPTtimeConfigByte2.Name = "lblUCPTtimeConfigByte2"
        Me.lblUCPTtimeConfigByte2.Size = New System.Drawing.Size(125, 13)
        Me.lblUCPTtimeConfigByte2.TabIndex = 18
        Me.lblUCPTtimeConfigByte2.Text = "+Anzeige Uhrzeitmodus:"
        '
        'cboUCPTtimeConfigByte2Function
        '
        Me.cboUCPTtimeConfigByte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte2Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte2Function.Location = New System.Drawing.Point(208, 146)
        Me.cboUCPTtimeConfigByte2Function.Name = "cboUCPTtimeConfigByte2Function"
        Me.cboUCPTtimeConfigByte2Function.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTtimeConfigByte2Function.TabIndex = 19
        '
        'lblUCPTtimeConfigByte1
        '
        Me.lblUCPTtimeConfigByte1.AutoSize = True
        Me.lblUCPTtimeConfigByte1.Location = New System.Drawing.Point(8, 121)
        Me.lblUCPTtimeConfigByte1.Name = "lblUCPTtimeConfigByte1"
        Me.lblUCPTtimeConfigByte1.Size = New System.Drawing.Size(94, 13)
        Me.lblUCPTtimeConfigByte1.TabIndex = 16
        Me.lblUCPTtimeConfigByte1.Text = "+Anzeige Uhrzeit:"
        '
        'cboUCPTtimeConfigByte1Function
        '
        Me.cboUCPTtimeConfigByte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte1Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte1Function.Location = New System.Drawing.Point(208, 119)
        Me.cboUCPTtimeConfigByte1Function.Name = "cboUCPTtimeConfigByte1Function"
        Me.cboUCPTtimeConfigByte1Function.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTtimeConfigByte1Function.TabIndex = 17
        '
        'lblUCPTtimeConfigByte0
        '
        Me.lblUCPTtimeConfigByte0.AutoSize = True
        Me.lblUCPTtimeConfigByte0.Location = New System.Drawing.Point(8, 94)
        Me.lblUCPTtimeConfigByte0.Name = "lblUCPTtimeConfigByte0"
        Me.lblUCPTtimeConfigByte0.Size = New System.Drawing.Size(91, 13)
        Me.lblUCPTtimeConfigByte0.TabIndex = 14
        Me.lblUCPTtimeConfigByte0.Text = "+Anzeige Datum:"
        '
        'cboUCPTtimeConfigByte0Function
        '
        Me.cboUCPTtimeConfigByte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte0Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte0Function.Location = New System.Drawing.Point(208, 91)
        Me.cboUCPTtimeConfigByte0Function.Name = "cboUCPTtimeConfigByte0Function"
        Me.cboUCPTtimeConfigByte0Function.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTtimeConfigByte0Function.TabIndex = 15
        '
        'lblUCPTbacklightMin1
        '
        Me.lblUCPTbacklightMin1.AutoSize = True
        Me.lblUCPTbacklightMin1.Location = New System.Drawing.Point(273, 37)
        Me.lblUCPTbacklightMin1.Name = "lblUCPTbacklightMin1"
        Me.lblUCPTbacklightMin1.Size = New System.Drawing.Size(70, 13)
        Me.lblUCPTbacklightMin1.TabIndex = 12
        Me.lblUCPTbacklightMin1.Text = "+Tastenfeld:"
        '
        'nudUCPTbacklightMin1
        '
        Me.nudUCPTbacklightMin1.Location = New System.Drawing.Point(406, 35)
        Me.nudUCPTbacklightMin1.Name = "nudUCPTbacklightMin1"
        Me.nudUCPTbacklightMin1.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTbacklightMin1.TabIndex = 13
        '
        'nudUCPTbacklightMin0
        '
        Me.nudUCPTbacklightMin0.Location = New System.Drawing.Point(208, 35)
        Me.nudUCPTbacklightMin0.Name = "nudUCPTbacklightMin0"
        Me.nudUCPTbacklightMin0.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTbacklightMin0.TabIndex = 11
        '
        'lblUCPTbacklightMin0
        '
        Me.lblUCPTbacklightMin0.AutoSize = True
        Me.lblUCPTbacklightMin0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTbacklightMin0.Location = New System.Drawing.Point(8, 39)
        Me.lblUCPTbacklightMin0.Name = "lblUCPTbacklightMin0"
        Me.lblUCPTbacklightMin0.Size = New System.Drawing.Size(142, 13)
        Me.lblUCPTbacklightMin0.TabIndex = 10
        Me.lblUCPTbacklightMin0.Text = "+Inaktive Beleuchtung LCD:"
        '
        'lblUCPTdisplayTime
        '
        Me.lblUCPTdisplayTime.AutoSize = True
        Me.lblUCPTdisplayTime.Location = New System.Drawing.Point(8, 64)
        Me.lblUCPTdisplayTime.Name = "lblUCPTdisplayTime"
        Me.lblUCPTdisplayTime.Size = New System.Drawing.Size(186, 13)
        Me.lblUCPTdisplayTime.TabIndex = 6
        Me.lblUCPTdisplayTime.Text = "+Aktualisierungsintervall Anzeige [s]:"
        '
        'lblUCPTbacklightMax1
        '
        Me.lblUCPTbacklightMax1.AutoSize = True
        Me.lblUCPTbacklightMax1.Location = New System.Drawing.Point(273, 10)
        Me.lblUCPTbacklightMax1.Name = "lblUCPTbacklightMax1"
        Me.lblUCPTbacklightMax1.Size = New System.Drawing.Size(70, 13)
        Me.lblUCPTbacklightMax1.TabIndex = 2
        Me.lblUCPTbacklightMax1.Text = "+Tastenfeld:"
        '
        'nudUCPTdisplayTime
        '
        Me.nudUCPTdisplayTime.Location = New System.Drawing.Point(208, 62)
        Me.nudUCPTdisplayTime.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudUCPTdisplayTime.Name = "nudUCPTdisplayTime"
        Me.nudUCPTdisplayTime.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTdisplayTime.TabIndex = 7
        '
        'nudUCPTbacklightMax1
        '
        Me.nudUCPTbacklightMax1.Location = New System.Drawing.Point(406, 8)
        Me.nudUCPTbacklightMax1.Name = "nudUCPTbacklightMax1"
        Me.nudUCPTbacklightMax1.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTbacklightMax1.TabIndex = 3
        '
        'nudUCPTbacklightMax0
        '
        Me.nudUCPTbacklightMax0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTbacklightMax0.Location = New System.Drawing.Point(208, 8)
        Me.nudUCPTbacklightMax0.Name = "nudUCPTbacklightMax0"
        Me.nudUCPTbacklightMax0.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTbacklightMax0.TabIndex = 1
        '
        'lblUCPTbacklightMax0
        '
        Me.lblUCPTbacklightMax0.AutoSize = True
        Me.lblUCPTbacklightMax0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTbacklightMax0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTbacklightMax0.Name = "lblUCPTbacklightMax0"
        Me.lblUCPTbacklightMax0.Size = New System.Drawing.Size(133, 13)
        Me.lblUCPTbacklightMax0.TabIndex = 0
        Me.lblUCPTbacklightMax0.Text = "+Aktive Beleuchtung LCD:"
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
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(178, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Allgemeine Einstellungen"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.NodeObject_General
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'ctlThanosDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 800)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosDisplay"
        Me.Size = New System.Drawing.Size(511, 802)
        Me.tlp.ResumeLayout(False)
        Me.pnlReceiverSettingsControls.ResumeLayout(False)
        Me.pnlReceiverSettingsControls.PerformLayout()
        Me.pnlSensorSettings.ResumeLayout(False)
        Me.pnlReceiverSettings.ResumeLayout(False)
        Me.pnlSensorSettingsControls.ResumeLayout(False)
        Me.pnlSensorSettingsControls.PerformLayout()
        CType(Me.nudUCPTshowSubMenuDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTnrOfSubMenus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMin0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTdisplayTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMax0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSensorSettings As System.Windows.Forms.Panel
    Friend WithEvents lblLCDSettings As System.Windows.Forms.Label
    Friend WithEvents pnlReceiverSettings As System.Windows.Forms.Panel
    Friend WithEvents lblDisplaySettings As System.Windows.Forms.Label
    Friend WithEvents pnlSensorSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTbacklightMax0 As System.Windows.Forms.Label
    Friend WithEvents nudUCPTbacklightMax0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTbacklightMax1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTdisplayTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTdisplayTime As System.Windows.Forms.Label
    Friend WithEvents lblUCPTbacklightMax1 As System.Windows.Forms.Label
    Friend WithEvents pnlReceiverSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents lblUCPTbacklightMin1 As System.Windows.Forms.Label
    Friend WithEvents nudUCPTbacklightMin1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTbacklightMin0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTbacklightMin0 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTtimeConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTtimeConfigByte1 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTtimeConfigByte0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig00 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig00 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0F As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0F As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0E As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0E As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0D As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0D As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0C As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0C As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0B As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0B As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig0A As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig0A As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig09 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig09 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig08 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig08 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig07 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig07 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig06 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig06 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig05 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig05 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig04 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig04 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig03 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig03 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig02 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig02 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig01 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig01 As System.Windows.Forms.ComboBox
    Friend WithEvents nudUCPTshowSubMenuDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTshowSubMenuDuration As System.Windows.Forms.Label
    Friend WithEvents nudUCPTnrOfSubMenus As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTnrOfSubMenus As System.Windows.Forms.Label

End Class
