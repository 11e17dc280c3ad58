<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosBrarenexDisplay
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
        Me.pnlSensorSettings = New System.Windows.Forms.Panel()
        Me.lblLCDSettings = New System.Windows.Forms.Label()
        Me.pnlSensorSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTdisplConfig39 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig39 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdisplConfig3A = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig3A = New System.Windows.Forms.ComboBox()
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
        Me.lblUCPTdisplConfig38 = New System.Windows.Forms.Label()
        Me.cboUCPTdisplConfig38 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTkeyVolume = New System.Windows.Forms.Label()
        Me.nudUCPTkeyVolume = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTtimeConfigByte2 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte2Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTtimeConfigByte1 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte1Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTtimeConfigByte0 = New System.Windows.Forms.Label()
        Me.cboUCPTtimeConfigByte0Function = New System.Windows.Forms.ComboBox()
        Me.nudUCPTbacklightMin0 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTbacklightMin0 = New System.Windows.Forms.Label()
        Me.lblUCPTdisplayTime = New System.Windows.Forms.Label()
        Me.nudUCPTdisplayTime = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTbacklightMax0 = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTbacklightMax0 = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout()
        Me.pnlSensorSettings.SuspendLayout()
        Me.pnlSensorSettingsControls.SuspendLayout()
        CType(Me.nudUCPTkeyVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTbacklightMin0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTdisplayTime, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.Controls.Add(Me.pnlSensorSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlSensorSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 4
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 639.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(511, 735)
        Me.tlp.TabIndex = 1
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
        'pnlSensorSettingsControls
        '
        Me.pnlSensorSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig39)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig39)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig3A)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig3A)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0F)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0F)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0E)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0E)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0D)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0D)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0C)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0C)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0B)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0B)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig0A)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig0A)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig09)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig09)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig08)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig08)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig07)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig07)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig06)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig06)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig05)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig05)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig04)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig04)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig03)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig03)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig02)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig02)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig01)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig01)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig00)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig00)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplConfig38)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTdisplConfig38)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTkeyVolume)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTkeyVolume)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte2)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte2Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte1)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte1Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTtimeConfigByte0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTtimeConfigByte0Function)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMin0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMin0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTdisplayTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTdisplayTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTbacklightMax0)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTbacklightMax0)
        Me.pnlSensorSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSensorSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlSensorSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSensorSettingsControls.Name = "pnlSensorSettingsControls"
        Me.pnlSensorSettingsControls.Size = New System.Drawing.Size(501, 636)
        Me.pnlSensorSettingsControls.TabIndex = 5
        '
        'lblUCPTdisplConfig39
        '
        Me.lblUCPTdisplConfig39.AutoSize = True
        Me.lblUCPTdisplConfig39.Location = New System.Drawing.Point(8, 610)
        Me.lblUCPTdisplConfig39.Name = "lblUCPTdisplConfig39"
        Me.lblUCPTdisplConfig39.Size = New System.Drawing.Size(231, 13)
        Me.lblUCPTdisplConfig39.TabIndex = 50
        Me.lblUCPTdisplConfig39.Text = "+Manuelle Verstellung Raumbelegung sperren:"
        '
        'cboUCPTdisplConfig39
        '
        Me.cboUCPTdisplConfig39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig39.FormattingEnabled = True
        Me.cboUCPTdisplConfig39.Location = New System.Drawing.Point(272, 608)
        Me.cboUCPTdisplConfig39.Name = "cboUCPTdisplConfig39"
        Me.cboUCPTdisplConfig39.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig39.TabIndex = 51
        '
        'lblUCPTdisplConfig3A
        '
        Me.lblUCPTdisplConfig3A.AutoSize = True
        Me.lblUCPTdisplConfig3A.Location = New System.Drawing.Point(8, 586)
        Me.lblUCPTdisplConfig3A.Name = "lblUCPTdisplConfig3A"
        Me.lblUCPTdisplConfig3A.Size = New System.Drawing.Size(256, 13)
        Me.lblUCPTdisplConfig3A.TabIndex = 48
        Me.lblUCPTdisplConfig3A.Text = "+Alarmsymbole gesammelt im Hauptmenü anzeigen:"
        '
        'cboUCPTdisplConfig3A
        '
        Me.cboUCPTdisplConfig3A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig3A.FormattingEnabled = True
        Me.cboUCPTdisplConfig3A.Location = New System.Drawing.Point(272, 584)
        Me.cboUCPTdisplConfig3A.Name = "cboUCPTdisplConfig3A"
        Me.cboUCPTdisplConfig3A.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig3A.TabIndex = 49
        '
        'lblUCPTdisplConfig0F
        '
        Me.lblUCPTdisplConfig0F.AutoSize = True
        Me.lblUCPTdisplConfig0F.Location = New System.Drawing.Point(8, 562)
        Me.lblUCPTdisplConfig0F.Name = "lblUCPTdisplConfig0F"
        Me.lblUCPTdisplConfig0F.Size = New System.Drawing.Size(231, 13)
        Me.lblUCPTdisplConfig0F.TabIndex = 46
        Me.lblUCPTdisplConfig0F.Text = "+Anzeige der Lüfterstufe im Automatikbetrieb:"
        '
        'cboUCPTdisplConfig0F
        '
        Me.cboUCPTdisplConfig0F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0F.FormattingEnabled = True
        Me.cboUCPTdisplConfig0F.Location = New System.Drawing.Point(272, 560)
        Me.cboUCPTdisplConfig0F.Name = "cboUCPTdisplConfig0F"
        Me.cboUCPTdisplConfig0F.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0F.TabIndex = 47
        '
        'lblUCPTdisplConfig0E
        '
        Me.lblUCPTdisplConfig0E.AutoSize = True
        Me.lblUCPTdisplConfig0E.Location = New System.Drawing.Point(8, 538)
        Me.lblUCPTdisplConfig0E.Name = "lblUCPTdisplConfig0E"
        Me.lblUCPTdisplConfig0E.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0E.TabIndex = 44
        Me.lblUCPTdisplConfig0E.Text = "+Anzeige der Menülinie 5:"
        '
        'cboUCPTdisplConfig0E
        '
        Me.cboUCPTdisplConfig0E.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0E.FormattingEnabled = True
        Me.cboUCPTdisplConfig0E.Location = New System.Drawing.Point(272, 536)
        Me.cboUCPTdisplConfig0E.Name = "cboUCPTdisplConfig0E"
        Me.cboUCPTdisplConfig0E.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0E.TabIndex = 45
        '
        'lblUCPTdisplConfig0D
        '
        Me.lblUCPTdisplConfig0D.AutoSize = True
        Me.lblUCPTdisplConfig0D.Location = New System.Drawing.Point(8, 514)
        Me.lblUCPTdisplConfig0D.Name = "lblUCPTdisplConfig0D"
        Me.lblUCPTdisplConfig0D.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0D.TabIndex = 42
        Me.lblUCPTdisplConfig0D.Text = "+Anzeige der Menülinie 4:"
        '
        'cboUCPTdisplConfig0D
        '
        Me.cboUCPTdisplConfig0D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0D.FormattingEnabled = True
        Me.cboUCPTdisplConfig0D.Location = New System.Drawing.Point(272, 512)
        Me.cboUCPTdisplConfig0D.Name = "cboUCPTdisplConfig0D"
        Me.cboUCPTdisplConfig0D.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0D.TabIndex = 43
        '
        'lblUCPTdisplConfig0C
        '
        Me.lblUCPTdisplConfig0C.AutoSize = True
        Me.lblUCPTdisplConfig0C.Location = New System.Drawing.Point(8, 490)
        Me.lblUCPTdisplConfig0C.Name = "lblUCPTdisplConfig0C"
        Me.lblUCPTdisplConfig0C.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0C.TabIndex = 40
        Me.lblUCPTdisplConfig0C.Text = "+Anzeige der Menülinie 3:"
        '
        'cboUCPTdisplConfig0C
        '
        Me.cboUCPTdisplConfig0C.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0C.FormattingEnabled = True
        Me.cboUCPTdisplConfig0C.Location = New System.Drawing.Point(272, 488)
        Me.cboUCPTdisplConfig0C.Name = "cboUCPTdisplConfig0C"
        Me.cboUCPTdisplConfig0C.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0C.TabIndex = 41
        '
        'lblUCPTdisplConfig0B
        '
        Me.lblUCPTdisplConfig0B.AutoSize = True
        Me.lblUCPTdisplConfig0B.Location = New System.Drawing.Point(8, 466)
        Me.lblUCPTdisplConfig0B.Name = "lblUCPTdisplConfig0B"
        Me.lblUCPTdisplConfig0B.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0B.TabIndex = 38
        Me.lblUCPTdisplConfig0B.Text = "+Anzeige der Menülinie 2:"
        '
        'cboUCPTdisplConfig0B
        '
        Me.cboUCPTdisplConfig0B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0B.FormattingEnabled = True
        Me.cboUCPTdisplConfig0B.Location = New System.Drawing.Point(272, 464)
        Me.cboUCPTdisplConfig0B.Name = "cboUCPTdisplConfig0B"
        Me.cboUCPTdisplConfig0B.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0B.TabIndex = 39
        '
        'lblUCPTdisplConfig0A
        '
        Me.lblUCPTdisplConfig0A.AutoSize = True
        Me.lblUCPTdisplConfig0A.Location = New System.Drawing.Point(8, 442)
        Me.lblUCPTdisplConfig0A.Name = "lblUCPTdisplConfig0A"
        Me.lblUCPTdisplConfig0A.Size = New System.Drawing.Size(132, 13)
        Me.lblUCPTdisplConfig0A.TabIndex = 36
        Me.lblUCPTdisplConfig0A.Text = "+Anzeige der Menülinie 1:"
        '
        'cboUCPTdisplConfig0A
        '
        Me.cboUCPTdisplConfig0A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig0A.FormattingEnabled = True
        Me.cboUCPTdisplConfig0A.Location = New System.Drawing.Point(272, 440)
        Me.cboUCPTdisplConfig0A.Name = "cboUCPTdisplConfig0A"
        Me.cboUCPTdisplConfig0A.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig0A.TabIndex = 37
        '
        'lblUCPTdisplConfig09
        '
        Me.lblUCPTdisplConfig09.AutoSize = True
        Me.lblUCPTdisplConfig09.Location = New System.Drawing.Point(8, 418)
        Me.lblUCPTdisplConfig09.Name = "lblUCPTdisplConfig09"
        Me.lblUCPTdisplConfig09.Size = New System.Drawing.Size(188, 13)
        Me.lblUCPTdisplConfig09.TabIndex = 34
        Me.lblUCPTdisplConfig09.Text = "+Anzeige Raumbelegung nach Reset:"
        '
        'cboUCPTdisplConfig09
        '
        Me.cboUCPTdisplConfig09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig09.FormattingEnabled = True
        Me.cboUCPTdisplConfig09.Location = New System.Drawing.Point(272, 416)
        Me.cboUCPTdisplConfig09.Name = "cboUCPTdisplConfig09"
        Me.cboUCPTdisplConfig09.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig09.TabIndex = 35
        '
        'lblUCPTdisplConfig08
        '
        Me.lblUCPTdisplConfig08.AutoSize = True
        Me.lblUCPTdisplConfig08.Location = New System.Drawing.Point(8, 394)
        Me.lblUCPTdisplConfig08.Name = "lblUCPTdisplConfig08"
        Me.lblUCPTdisplConfig08.Size = New System.Drawing.Size(171, 13)
        Me.lblUCPTdisplConfig08.TabIndex = 32
        Me.lblUCPTdisplConfig08.Text = "+Anzeige Lüfterstufe nach Reset:"
        '
        'cboUCPTdisplConfig08
        '
        Me.cboUCPTdisplConfig08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig08.FormattingEnabled = True
        Me.cboUCPTdisplConfig08.Location = New System.Drawing.Point(272, 392)
        Me.cboUCPTdisplConfig08.Name = "cboUCPTdisplConfig08"
        Me.cboUCPTdisplConfig08.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig08.TabIndex = 33
        '
        'lblUCPTdisplConfig07
        '
        Me.lblUCPTdisplConfig07.AutoSize = True
        Me.lblUCPTdisplConfig07.Location = New System.Drawing.Point(8, 370)
        Me.lblUCPTdisplConfig07.Name = "lblUCPTdisplConfig07"
        Me.lblUCPTdisplConfig07.Size = New System.Drawing.Size(110, 13)
        Me.lblUCPTdisplConfig07.TabIndex = 30
        Me.lblUCPTdisplConfig07.Text = "+Einheit Temperatur:"
        '
        'cboUCPTdisplConfig07
        '
        Me.cboUCPTdisplConfig07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig07.FormattingEnabled = True
        Me.cboUCPTdisplConfig07.Location = New System.Drawing.Point(272, 368)
        Me.cboUCPTdisplConfig07.Name = "cboUCPTdisplConfig07"
        Me.cboUCPTdisplConfig07.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig07.TabIndex = 31
        '
        'lblUCPTdisplConfig06
        '
        Me.lblUCPTdisplConfig06.AutoSize = True
        Me.lblUCPTdisplConfig06.Location = New System.Drawing.Point(8, 346)
        Me.lblUCPTdisplConfig06.Name = "lblUCPTdisplConfig06"
        Me.lblUCPTdisplConfig06.Size = New System.Drawing.Size(197, 13)
        Me.lblUCPTdisplConfig06.TabIndex = 28
        Me.lblUCPTdisplConfig06.Text = "+Geräteaktivierung durch Tastendruck:"
        '
        'cboUCPTdisplConfig06
        '
        Me.cboUCPTdisplConfig06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig06.FormattingEnabled = True
        Me.cboUCPTdisplConfig06.Location = New System.Drawing.Point(272, 344)
        Me.cboUCPTdisplConfig06.Name = "cboUCPTdisplConfig06"
        Me.cboUCPTdisplConfig06.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig06.TabIndex = 29
        '
        'lblUCPTdisplConfig05
        '
        Me.lblUCPTdisplConfig05.AutoSize = True
        Me.lblUCPTdisplConfig05.Location = New System.Drawing.Point(8, 322)
        Me.lblUCPTdisplConfig05.Name = "lblUCPTdisplConfig05"
        Me.lblUCPTdisplConfig05.Size = New System.Drawing.Size(184, 13)
        Me.lblUCPTdisplConfig05.TabIndex = 26
        Me.lblUCPTdisplConfig05.Text = "+Anzeige Nachkommastelle Feuchte:"
        '
        'cboUCPTdisplConfig05
        '
        Me.cboUCPTdisplConfig05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig05.FormattingEnabled = True
        Me.cboUCPTdisplConfig05.Location = New System.Drawing.Point(272, 320)
        Me.cboUCPTdisplConfig05.Name = "cboUCPTdisplConfig05"
        Me.cboUCPTdisplConfig05.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig05.TabIndex = 27
        '
        'lblUCPTdisplConfig04
        '
        Me.lblUCPTdisplConfig04.AutoSize = True
        Me.lblUCPTdisplConfig04.Location = New System.Drawing.Point(8, 298)
        Me.lblUCPTdisplConfig04.Name = "lblUCPTdisplConfig04"
        Me.lblUCPTdisplConfig04.Size = New System.Drawing.Size(201, 13)
        Me.lblUCPTdisplConfig04.TabIndex = 24
        Me.lblUCPTdisplConfig04.Text = "+Anzeige Nachkommastelle Temperatur:"
        '
        'cboUCPTdisplConfig04
        '
        Me.cboUCPTdisplConfig04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig04.FormattingEnabled = True
        Me.cboUCPTdisplConfig04.Location = New System.Drawing.Point(272, 296)
        Me.cboUCPTdisplConfig04.Name = "cboUCPTdisplConfig04"
        Me.cboUCPTdisplConfig04.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig04.TabIndex = 25
        '
        'lblUCPTdisplConfig03
        '
        Me.lblUCPTdisplConfig03.AutoSize = True
        Me.lblUCPTdisplConfig03.Location = New System.Drawing.Point(8, 274)
        Me.lblUCPTdisplConfig03.Name = "lblUCPTdisplConfig03"
        Me.lblUCPTdisplConfig03.Size = New System.Drawing.Size(99, 13)
        Me.lblUCPTdisplConfig03.TabIndex = 22
        Me.lblUCPTdisplConfig03.Text = "+Anzeige Feuchte:"
        '
        'cboUCPTdisplConfig03
        '
        Me.cboUCPTdisplConfig03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig03.FormattingEnabled = True
        Me.cboUCPTdisplConfig03.Location = New System.Drawing.Point(272, 272)
        Me.cboUCPTdisplConfig03.Name = "cboUCPTdisplConfig03"
        Me.cboUCPTdisplConfig03.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig03.TabIndex = 23
        '
        'lblUCPTdisplConfig02
        '
        Me.lblUCPTdisplConfig02.AutoSize = True
        Me.lblUCPTdisplConfig02.Location = New System.Drawing.Point(8, 250)
        Me.lblUCPTdisplConfig02.Name = "lblUCPTdisplConfig02"
        Me.lblUCPTdisplConfig02.Size = New System.Drawing.Size(116, 13)
        Me.lblUCPTdisplConfig02.TabIndex = 20
        Me.lblUCPTdisplConfig02.Text = "+Anzeige Temperatur:"
        '
        'cboUCPTdisplConfig02
        '
        Me.cboUCPTdisplConfig02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig02.FormattingEnabled = True
        Me.cboUCPTdisplConfig02.Location = New System.Drawing.Point(272, 248)
        Me.cboUCPTdisplConfig02.Name = "cboUCPTdisplConfig02"
        Me.cboUCPTdisplConfig02.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig02.TabIndex = 21
        '
        'lblUCPTdisplConfig01
        '
        Me.lblUCPTdisplConfig01.AutoSize = True
        Me.lblUCPTdisplConfig01.Location = New System.Drawing.Point(8, 226)
        Me.lblUCPTdisplConfig01.Name = "lblUCPTdisplConfig01"
        Me.lblUCPTdisplConfig01.Size = New System.Drawing.Size(124, 13)
        Me.lblUCPTdisplConfig01.TabIndex = 18
        Me.lblUCPTdisplConfig01.Text = "+Hintergrundfarbe LCD:"
        '
        'cboUCPTdisplConfig01
        '
        Me.cboUCPTdisplConfig01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig01.FormattingEnabled = True
        Me.cboUCPTdisplConfig01.Location = New System.Drawing.Point(272, 224)
        Me.cboUCPTdisplConfig01.Name = "cboUCPTdisplConfig01"
        Me.cboUCPTdisplConfig01.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig01.TabIndex = 19
        '
        'lblUCPTdisplConfig00
        '
        Me.lblUCPTdisplConfig00.AutoSize = True
        Me.lblUCPTdisplConfig00.Location = New System.Drawing.Point(8, 202)
        Me.lblUCPTdisplConfig00.Name = "lblUCPTdisplConfig00"
        Me.lblUCPTdisplConfig00.Size = New System.Drawing.Size(60, 13)
        Me.lblUCPTdisplConfig00.TabIndex = 16
        Me.lblUCPTdisplConfig00.Text = "+Rotation:"
        '
        'cboUCPTdisplConfig00
        '
        Me.cboUCPTdisplConfig00.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig00.FormattingEnabled = True
        Me.cboUCPTdisplConfig00.Location = New System.Drawing.Point(272, 200)
        Me.cboUCPTdisplConfig00.Name = "cboUCPTdisplConfig00"
        Me.cboUCPTdisplConfig00.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig00.TabIndex = 17
        '
        'lblUCPTdisplConfig38
        '
        Me.lblUCPTdisplConfig38.AutoSize = True
        Me.lblUCPTdisplConfig38.Location = New System.Drawing.Point(8, 178)
        Me.lblUCPTdisplConfig38.Name = "lblUCPTdisplConfig38"
        Me.lblUCPTdisplConfig38.Size = New System.Drawing.Size(188, 13)
        Me.lblUCPTdisplConfig38.TabIndex = 14
        Me.lblUCPTdisplConfig38.Text = "+Anzeige Temperatur in Raummenüs:"
        '
        'cboUCPTdisplConfig38
        '
        Me.cboUCPTdisplConfig38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdisplConfig38.FormattingEnabled = True
        Me.cboUCPTdisplConfig38.Location = New System.Drawing.Point(272, 176)
        Me.cboUCPTdisplConfig38.Name = "cboUCPTdisplConfig38"
        Me.cboUCPTdisplConfig38.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTdisplConfig38.TabIndex = 15
        '
        'lblUCPTkeyVolume
        '
        Me.lblUCPTkeyVolume.AutoSize = True
        Me.lblUCPTkeyVolume.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTkeyVolume.Name = "lblUCPTkeyVolume"
        Me.lblUCPTkeyVolume.Size = New System.Drawing.Size(128, 13)
        Me.lblUCPTkeyVolume.TabIndex = 6
        Me.lblUCPTkeyVolume.Text = "+Lautstärke Tastentöne:"
        '
        'nudUCPTkeyVolume
        '
        Me.nudUCPTkeyVolume.Location = New System.Drawing.Point(272, 80)
        Me.nudUCPTkeyVolume.Name = "nudUCPTkeyVolume"
        Me.nudUCPTkeyVolume.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTkeyVolume.TabIndex = 7
        '
        'lblUCPTtimeConfigByte2
        '
        Me.lblUCPTtimeConfigByte2.AutoSize = True
        Me.lblUCPTtimeConfigByte2.Location = New System.Drawing.Point(8, 154)
        Me.lblUCPTtimeConfigByte2.Name = "lblUCPTtimeConfigByte2"
        Me.lblUCPTtimeConfigByte2.Size = New System.Drawing.Size(125, 13)
        Me.lblUCPTtimeConfigByte2.TabIndex = 12
        Me.lblUCPTtimeConfigByte2.Text = "+Anzeige Uhrzeitmodus:"
        '
        'cboUCPTtimeConfigByte2Function
        '
        Me.cboUCPTtimeConfigByte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte2Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte2Function.Location = New System.Drawing.Point(272, 152)
        Me.cboUCPTtimeConfigByte2Function.Name = "cboUCPTtimeConfigByte2Function"
        Me.cboUCPTtimeConfigByte2Function.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTtimeConfigByte2Function.TabIndex = 13
        '
        'lblUCPTtimeConfigByte1
        '
        Me.lblUCPTtimeConfigByte1.AutoSize = True
        Me.lblUCPTtimeConfigByte1.Location = New System.Drawing.Point(8, 130)
        Me.lblUCPTtimeConfigByte1.Name = "lblUCPTtimeConfigByte1"
        Me.lblUCPTtimeConfigByte1.Size = New System.Drawing.Size(94, 13)
        Me.lblUCPTtimeConfigByte1.TabIndex = 10
        Me.lblUCPTtimeConfigByte1.Text = "+Anzeige Uhrzeit:"
        '
        'cboUCPTtimeConfigByte1Function
        '
        Me.cboUCPTtimeConfigByte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte1Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte1Function.Location = New System.Drawing.Point(272, 128)
        Me.cboUCPTtimeConfigByte1Function.Name = "cboUCPTtimeConfigByte1Function"
        Me.cboUCPTtimeConfigByte1Function.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTtimeConfigByte1Function.TabIndex = 11
        '
        'lblUCPTtimeConfigByte0
        '
        Me.lblUCPTtimeConfigByte0.AutoSize = True
        Me.lblUCPTtimeConfigByte0.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTtimeConfigByte0.Name = "lblUCPTtimeConfigByte0"
        Me.lblUCPTtimeConfigByte0.Size = New System.Drawing.Size(91, 13)
        Me.lblUCPTtimeConfigByte0.TabIndex = 8
        Me.lblUCPTtimeConfigByte0.Text = "+Anzeige Datum:"
        '
        'cboUCPTtimeConfigByte0Function
        '
        Me.cboUCPTtimeConfigByte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTtimeConfigByte0Function.FormattingEnabled = True
        Me.cboUCPTtimeConfigByte0Function.Location = New System.Drawing.Point(272, 104)
        Me.cboUCPTtimeConfigByte0Function.Name = "cboUCPTtimeConfigByte0Function"
        Me.cboUCPTtimeConfigByte0Function.Size = New System.Drawing.Size(216, 21)
        Me.cboUCPTtimeConfigByte0Function.TabIndex = 9
        '
        'nudUCPTbacklightMin0
        '
        Me.nudUCPTbacklightMin0.Location = New System.Drawing.Point(272, 32)
        Me.nudUCPTbacklightMin0.Name = "nudUCPTbacklightMin0"
        Me.nudUCPTbacklightMin0.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTbacklightMin0.TabIndex = 3
        '
        'lblUCPTbacklightMin0
        '
        Me.lblUCPTbacklightMin0.AutoSize = True
        Me.lblUCPTbacklightMin0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTbacklightMin0.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTbacklightMin0.Name = "lblUCPTbacklightMin0"
        Me.lblUCPTbacklightMin0.Size = New System.Drawing.Size(142, 13)
        Me.lblUCPTbacklightMin0.TabIndex = 2
        Me.lblUCPTbacklightMin0.Text = "+Inaktive Beleuchtung LCD:"
        '
        'lblUCPTdisplayTime
        '
        Me.lblUCPTdisplayTime.AutoSize = True
        Me.lblUCPTdisplayTime.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTdisplayTime.Name = "lblUCPTdisplayTime"
        Me.lblUCPTdisplayTime.Size = New System.Drawing.Size(186, 13)
        Me.lblUCPTdisplayTime.TabIndex = 4
        Me.lblUCPTdisplayTime.Text = "+Aktualisierungsintervall Anzeige [s]:"
        '
        'nudUCPTdisplayTime
        '
        Me.nudUCPTdisplayTime.Location = New System.Drawing.Point(272, 56)
        Me.nudUCPTdisplayTime.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudUCPTdisplayTime.Name = "nudUCPTdisplayTime"
        Me.nudUCPTdisplayTime.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTdisplayTime.TabIndex = 5
        '
        'nudUCPTbacklightMax0
        '
        Me.nudUCPTbacklightMax0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.nudUCPTbacklightMax0.Location = New System.Drawing.Point(272, 8)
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
        'ctlThanosBrarenexDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 715)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlThanosBrarenexDisplay"
        Me.Size = New System.Drawing.Size(511, 735)
        Me.tlp.ResumeLayout(False)
        Me.pnlSensorSettings.ResumeLayout(False)
        Me.pnlSensorSettingsControls.ResumeLayout(False)
        Me.pnlSensorSettingsControls.PerformLayout()
        CType(Me.nudUCPTkeyVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMin0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTdisplayTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTbacklightMax0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSensorSettings As System.Windows.Forms.Panel
    Friend WithEvents lblLCDSettings As System.Windows.Forms.Label
    Friend WithEvents pnlSensorSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTbacklightMax0 As System.Windows.Forms.Label
    Friend WithEvents nudUCPTbacklightMax0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTdisplayTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTdisplayTime As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents nudUCPTbacklightMin0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTbacklightMin0 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTtimeConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTtimeConfigByte1 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTtimeConfigByte0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTtimeConfigByte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTkeyVolume As System.Windows.Forms.Label
    Friend WithEvents nudUCPTkeyVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTdisplConfig38 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig38 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig3A As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig3A As System.Windows.Forms.ComboBox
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
    Friend WithEvents lblUCPTdisplConfig00 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig00 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig39 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig39 As System.Windows.Forms.ComboBox
End Class
