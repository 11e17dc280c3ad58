<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlThanosMessageSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.pnlMessageSettings = New System.Windows.Forms.Panel
        Me.lblMessageSettings = New System.Windows.Forms.Label
        Me.pnlMessageSettingsControls = New System.Windows.Forms.Panel
        Me.txtUCPTstring37 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring36 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring35 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring34 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring33 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring32 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring31 = New System.Windows.Forms.TextBox
        Me.txtUCPTstring30 = New System.Windows.Forms.TextBox
        Me.lblUCPTstring37 = New System.Windows.Forms.Label
        Me.lblUCPTstring36 = New System.Windows.Forms.Label
        Me.lblUCPTstring35 = New System.Windows.Forms.Label
        Me.lblUCPTstring34 = New System.Windows.Forms.Label
        Me.lblUCPTstring33 = New System.Windows.Forms.Label
        Me.lblUCPTstring31 = New System.Windows.Forms.Label
        Me.lblUCPTstring32 = New System.Windows.Forms.Label
        Me.lblUCPTstring30 = New System.Windows.Forms.Label
        Me.pnlHeadline = New System.Windows.Forms.Panel
        Me.lblHeadline = New System.Windows.Forms.Label
        Me.picHeadline = New System.Windows.Forms.PictureBox
        Me.pnlMonitoringControl = New System.Windows.Forms.Panel
        Me.chkMonitoring = New System.Windows.Forms.CheckBox
        Me.lblMonitoringControl = New System.Windows.Forms.Label
        Me.pnlMonitoringControlControls = New System.Windows.Forms.Panel
        Me.lblDeviceStateText = New System.Windows.Forms.Label
        Me.lblMgmtModeText = New System.Windows.Forms.Label
        Me.lblMgmtMode = New System.Windows.Forms.Label
        Me.lblDeviceState = New System.Windows.Forms.Label
        Me.picMgmtMode = New System.Windows.Forms.PictureBox
        Me.picDeviceState = New System.Windows.Forms.PictureBox
        Me.btnnviMessage8 = New System.Windows.Forms.Button
        Me.txtnviMessage8 = New System.Windows.Forms.TextBox
        Me.btnnviMessage7 = New System.Windows.Forms.Button
        Me.txtnviMessage7 = New System.Windows.Forms.TextBox
        Me.btnnviMessage6 = New System.Windows.Forms.Button
        Me.txtnviMessage6 = New System.Windows.Forms.TextBox
        Me.btnnviMessage5 = New System.Windows.Forms.Button
        Me.txtnviMessage5 = New System.Windows.Forms.TextBox
        Me.lblnviMessage8 = New System.Windows.Forms.Label
        Me.lblnviMessage7 = New System.Windows.Forms.Label
        Me.btnnviMessage4 = New System.Windows.Forms.Button
        Me.lblnviMessage4 = New System.Windows.Forms.Label
        Me.txtnviMessage4 = New System.Windows.Forms.TextBox
        Me.btnnviMessage3 = New System.Windows.Forms.Button
        Me.lblnviMessage3 = New System.Windows.Forms.Label
        Me.txtnviMessage3 = New System.Windows.Forms.TextBox
        Me.btnnviMessage2 = New System.Windows.Forms.Button
        Me.lblnviMessage2 = New System.Windows.Forms.Label
        Me.txtnviMessage2 = New System.Windows.Forms.TextBox
        Me.lblnviMessage6 = New System.Windows.Forms.Label
        Me.btnnviMessage1 = New System.Windows.Forms.Button
        Me.lblnviMessage1 = New System.Windows.Forms.Label
        Me.txtnviMessage1 = New System.Windows.Forms.TextBox
        Me.lblnviMessage5 = New System.Windows.Forms.Label
        Me.tlp.SuspendLayout()
        Me.pnlMessageSettings.SuspendLayout()
        Me.pnlMessageSettingsControls.SuspendLayout()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonitoringControl.SuspendLayout()
        Me.pnlMonitoringControlControls.SuspendLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlMessageSettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlMessageSettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlMonitoringControl, 0, 3)
        Me.tlp.Controls.Add(Me.pnlMonitoringControlControls, 0, 4)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 6
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 207.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 255.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(511, 584)
        Me.tlp.TabIndex = 3
        '
        'pnlMessageSettings
        '
        Me.pnlMessageSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMessageSettings.Controls.Add(Me.lblMessageSettings)
        Me.pnlMessageSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMessageSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlMessageSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMessageSettings.Name = "pnlMessageSettings"
        Me.pnlMessageSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMessageSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlMessageSettings.TabIndex = 3
        '
        'lblMessageSettings
        '
        Me.lblMessageSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblMessageSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessageSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblMessageSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblMessageSettings.Name = "lblMessageSettings"
        Me.lblMessageSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblMessageSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblMessageSettings.TabIndex = 2
        Me.lblMessageSettings.Text = "++Nachrichten"
        '
        'pnlMessageSettingsControls
        '
        Me.pnlMessageSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring37)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring36)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring35)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring34)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring33)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring32)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring31)
        Me.pnlMessageSettingsControls.Controls.Add(Me.txtUCPTstring30)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring37)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring36)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring35)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring34)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring33)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring31)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring32)
        Me.pnlMessageSettingsControls.Controls.Add(Me.lblUCPTstring30)
        Me.pnlMessageSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMessageSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlMessageSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMessageSettingsControls.Name = "pnlMessageSettingsControls"
        Me.pnlMessageSettingsControls.Size = New System.Drawing.Size(501, 204)
        Me.pnlMessageSettingsControls.TabIndex = 5
        '
        'txtUCPTstring37
        '
        Me.txtUCPTstring37.Location = New System.Drawing.Point(208, 176)
        Me.txtUCPTstring37.MaxLength = 14
        Me.txtUCPTstring37.Name = "txtUCPTstring37"
        Me.txtUCPTstring37.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring37.TabIndex = 15
        '
        'txtUCPTstring36
        '
        Me.txtUCPTstring36.Location = New System.Drawing.Point(208, 152)
        Me.txtUCPTstring36.MaxLength = 14
        Me.txtUCPTstring36.Name = "txtUCPTstring36"
        Me.txtUCPTstring36.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring36.TabIndex = 13
        '
        'txtUCPTstring35
        '
        Me.txtUCPTstring35.Location = New System.Drawing.Point(208, 128)
        Me.txtUCPTstring35.MaxLength = 14
        Me.txtUCPTstring35.Name = "txtUCPTstring35"
        Me.txtUCPTstring35.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring35.TabIndex = 11
        '
        'txtUCPTstring34
        '
        Me.txtUCPTstring34.Location = New System.Drawing.Point(208, 104)
        Me.txtUCPTstring34.MaxLength = 14
        Me.txtUCPTstring34.Name = "txtUCPTstring34"
        Me.txtUCPTstring34.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring34.TabIndex = 9
        '
        'txtUCPTstring33
        '
        Me.txtUCPTstring33.Location = New System.Drawing.Point(208, 80)
        Me.txtUCPTstring33.MaxLength = 14
        Me.txtUCPTstring33.Name = "txtUCPTstring33"
        Me.txtUCPTstring33.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring33.TabIndex = 7
        '
        'txtUCPTstring32
        '
        Me.txtUCPTstring32.Location = New System.Drawing.Point(208, 56)
        Me.txtUCPTstring32.MaxLength = 14
        Me.txtUCPTstring32.Name = "txtUCPTstring32"
        Me.txtUCPTstring32.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring32.TabIndex = 5
        '
        'txtUCPTstring31
        '
        Me.txtUCPTstring31.Location = New System.Drawing.Point(208, 32)
        Me.txtUCPTstring31.MaxLength = 14
        Me.txtUCPTstring31.Name = "txtUCPTstring31"
        Me.txtUCPTstring31.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring31.TabIndex = 3
        '
        'txtUCPTstring30
        '
        Me.txtUCPTstring30.Location = New System.Drawing.Point(208, 8)
        Me.txtUCPTstring30.MaxLength = 14
        Me.txtUCPTstring30.Name = "txtUCPTstring30"
        Me.txtUCPTstring30.Size = New System.Drawing.Size(170, 20)
        Me.txtUCPTstring30.TabIndex = 1
        '
        'lblUCPTstring37
        '
        Me.lblUCPTstring37.AutoSize = True
        Me.lblUCPTstring37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTstring37.Location = New System.Drawing.Point(8, 178)
        Me.lblUCPTstring37.Name = "lblUCPTstring37"
        Me.lblUCPTstring37.Size = New System.Drawing.Size(73, 13)
        Me.lblUCPTstring37.TabIndex = 14
        Me.lblUCPTstring37.Text = "+Nachricht 8:"
        '
        'lblUCPTstring36
        '
        Me.lblUCPTstring36.AutoSize = True
        Me.lblUCPTstring36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTstring36.Location = New System.Drawing.Point(8, 154)
        Me.lblUCPTstring36.Name = "lblUCPTstring36"
        Me.lblUCPTstring36.Size = New System.Drawing.Size(73, 13)
        Me.lblUCPTstring36.TabIndex = 12
        Me.lblUCPTstring36.Text = "+Nachricht 7:"
        '
        'lblUCPTstring35
        '
        Me.lblUCPTstring35.AutoSize = True
        Me.lblUCPTstring35.Location = New System.Drawing.Point(8, 130)
        Me.lblUCPTstring35.Name = "lblUCPTstring35"
        Me.lblUCPTstring35.Size = New System.Drawing.Size(71, 13)
        Me.lblUCPTstring35.TabIndex = 10
        Me.lblUCPTstring35.Text = "+Nachricht 6:"
        '
        'lblUCPTstring34
        '
        Me.lblUCPTstring34.AutoSize = True
        Me.lblUCPTstring34.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTstring34.Name = "lblUCPTstring34"
        Me.lblUCPTstring34.Size = New System.Drawing.Size(71, 13)
        Me.lblUCPTstring34.TabIndex = 8
        Me.lblUCPTstring34.Text = "+Nachricht 5:"
        '
        'lblUCPTstring33
        '
        Me.lblUCPTstring33.AutoSize = True
        Me.lblUCPTstring33.Location = New System.Drawing.Point(8, 82)
        Me.lblUCPTstring33.Name = "lblUCPTstring33"
        Me.lblUCPTstring33.Size = New System.Drawing.Size(71, 13)
        Me.lblUCPTstring33.TabIndex = 6
        Me.lblUCPTstring33.Text = "+Nachricht 4:"
        '
        'lblUCPTstring31
        '
        Me.lblUCPTstring31.AutoSize = True
        Me.lblUCPTstring31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTstring31.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTstring31.Name = "lblUCPTstring31"
        Me.lblUCPTstring31.Size = New System.Drawing.Size(73, 13)
        Me.lblUCPTstring31.TabIndex = 2
        Me.lblUCPTstring31.Text = "+Nachricht 2:"
        '
        'lblUCPTstring32
        '
        Me.lblUCPTstring32.AutoSize = True
        Me.lblUCPTstring32.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTstring32.Name = "lblUCPTstring32"
        Me.lblUCPTstring32.Size = New System.Drawing.Size(71, 13)
        Me.lblUCPTstring32.TabIndex = 4
        Me.lblUCPTstring32.Text = "+Nachricht 3:"
        '
        'lblUCPTstring30
        '
        Me.lblUCPTstring30.AutoSize = True
        Me.lblUCPTstring30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTstring30.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTstring30.Name = "lblUCPTstring30"
        Me.lblUCPTstring30.Size = New System.Drawing.Size(73, 13)
        Me.lblUCPTstring30.TabIndex = 0
        Me.lblUCPTstring30.Text = "+Nachricht 1:"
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
        Me.lblHeadline.Size = New System.Drawing.Size(185, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Nachrichten Einstellungen"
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
        'pnlMonitoringControl
        '
        Me.pnlMonitoringControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlMonitoringControl.Controls.Add(Me.chkMonitoring)
        Me.pnlMonitoringControl.Controls.Add(Me.lblMonitoringControl)
        Me.pnlMonitoringControl.Location = New System.Drawing.Point(3, 286)
        Me.pnlMonitoringControl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlMonitoringControl.Name = "pnlMonitoringControl"
        Me.pnlMonitoringControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlMonitoringControl.Size = New System.Drawing.Size(505, 22)
        Me.pnlMonitoringControl.TabIndex = 8
        '
        'chkMonitoring
        '
        Me.chkMonitoring.AutoSize = True
        Me.chkMonitoring.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.chkMonitoring.Location = New System.Drawing.Point(212, 2)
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
        Me.lblMonitoringControl.Size = New System.Drawing.Size(505, 21)
        Me.lblMonitoringControl.TabIndex = 0
        Me.lblMonitoringControl.Text = "++Visualisierung"
        '
        'pnlMonitoringControlControls
        '
        Me.pnlMonitoringControlControls.BackColor = System.Drawing.Color.White
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage8)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage8)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage7)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage7)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage6)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage6)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage5)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage5)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage8)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage7)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage4)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage4)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage4)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage3)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage3)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage3)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage2)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage6)
        Me.pnlMonitoringControlControls.Controls.Add(Me.btnnviMessage1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.txtnviMessage1)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblnviMessage5)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceStateText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtModeText)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblMgmtMode)
        Me.pnlMonitoringControlControls.Controls.Add(Me.lblDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picDeviceState)
        Me.pnlMonitoringControlControls.Controls.Add(Me.picMgmtMode)
        Me.pnlMonitoringControlControls.Location = New System.Drawing.Point(7, 309)
        Me.pnlMonitoringControlControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlMonitoringControlControls.Name = "pnlMonitoringControlControls"
        Me.pnlMonitoringControlControls.Size = New System.Drawing.Size(501, 252)
        Me.pnlMonitoringControlControls.TabIndex = 9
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
        'picDeviceState
        '
        Me.picDeviceState.Image = My.Resources.Resources.Offline_24
        Me.picDeviceState.Location = New System.Drawing.Point(208, 30)
        Me.picDeviceState.Name = "picDeviceState"
        Me.picDeviceState.Size = New System.Drawing.Size(24, 24)
        Me.picDeviceState.TabIndex = 23
        Me.picDeviceState.TabStop = False
        '
        'btnnviMessage8
        '
        Me.btnnviMessage8.Location = New System.Drawing.Point(400, 224)
        Me.btnnviMessage8.Name = "btnnviMessage8"
        Me.btnnviMessage8.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage8.TabIndex = 60
        Me.btnnviMessage8.Text = "+Schreiben"
        Me.btnnviMessage8.UseVisualStyleBackColor = True
        '
        'txtnviMessage8
        '
        Me.txtnviMessage8.Location = New System.Drawing.Point(208, 224)
        Me.txtnviMessage8.Name = "txtnviMessage8"
        Me.txtnviMessage8.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage8.TabIndex = 59
        '
        'btnnviMessage7
        '
        Me.btnnviMessage7.Location = New System.Drawing.Point(400, 200)
        Me.btnnviMessage7.Name = "btnnviMessage7"
        Me.btnnviMessage7.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage7.TabIndex = 58
        Me.btnnviMessage7.Text = "+Schreiben"
        Me.btnnviMessage7.UseVisualStyleBackColor = True
        '
        'txtnviMessage7
        '
        Me.txtnviMessage7.Location = New System.Drawing.Point(208, 200)
        Me.txtnviMessage7.Name = "txtnviMessage7"
        Me.txtnviMessage7.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage7.TabIndex = 57
        '
        'btnnviMessage6
        '
        Me.btnnviMessage6.Location = New System.Drawing.Point(400, 176)
        Me.btnnviMessage6.Name = "btnnviMessage6"
        Me.btnnviMessage6.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage6.TabIndex = 56
        Me.btnnviMessage6.Text = "+Schreiben"
        Me.btnnviMessage6.UseVisualStyleBackColor = True
        '
        'txtnviMessage6
        '
        Me.txtnviMessage6.Location = New System.Drawing.Point(208, 176)
        Me.txtnviMessage6.Name = "txtnviMessage6"
        Me.txtnviMessage6.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage6.TabIndex = 55
        '
        'btnnviMessage5
        '
        Me.btnnviMessage5.Location = New System.Drawing.Point(400, 152)
        Me.btnnviMessage5.Name = "btnnviMessage5"
        Me.btnnviMessage5.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage5.TabIndex = 54
        Me.btnnviMessage5.Text = "+Schreiben"
        Me.btnnviMessage5.UseVisualStyleBackColor = True
        '
        'txtnviMessage5
        '
        Me.txtnviMessage5.Location = New System.Drawing.Point(208, 152)
        Me.txtnviMessage5.Name = "txtnviMessage5"
        Me.txtnviMessage5.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage5.TabIndex = 53
        '
        'lblnviMessage8
        '
        Me.lblnviMessage8.AutoSize = True
        Me.lblnviMessage8.Location = New System.Drawing.Point(8, 226)
        Me.lblnviMessage8.Name = "lblnviMessage8"
        Me.lblnviMessage8.Size = New System.Drawing.Size(79, 13)
        Me.lblnviMessage8.TabIndex = 51
        Me.lblnviMessage8.Text = "+nviMessage8:"
        '
        'lblnviMessage7
        '
        Me.lblnviMessage7.AutoSize = True
        Me.lblnviMessage7.Location = New System.Drawing.Point(8, 202)
        Me.lblnviMessage7.Name = "lblnviMessage7"
        Me.lblnviMessage7.Size = New System.Drawing.Size(79, 13)
        Me.lblnviMessage7.TabIndex = 50
        Me.lblnviMessage7.Text = "+nviMessage7:"
        '
        'btnnviMessage4
        '
        Me.btnnviMessage4.Location = New System.Drawing.Point(400, 128)
        Me.btnnviMessage4.Name = "btnnviMessage4"
        Me.btnnviMessage4.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage4.TabIndex = 47
        Me.btnnviMessage4.Text = "+Schreiben"
        Me.btnnviMessage4.UseVisualStyleBackColor = True
        '
        'lblnviMessage4
        '
        Me.lblnviMessage4.AutoSize = True
        Me.lblnviMessage4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMessage4.Location = New System.Drawing.Point(8, 130)
        Me.lblnviMessage4.Name = "lblnviMessage4"
        Me.lblnviMessage4.Size = New System.Drawing.Size(81, 13)
        Me.lblnviMessage4.TabIndex = 45
        Me.lblnviMessage4.Text = "+nviMessage4:"
        '
        'txtnviMessage4
        '
        Me.txtnviMessage4.Location = New System.Drawing.Point(208, 128)
        Me.txtnviMessage4.Name = "txtnviMessage4"
        Me.txtnviMessage4.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage4.TabIndex = 46
        '
        'btnnviMessage3
        '
        Me.btnnviMessage3.Location = New System.Drawing.Point(400, 104)
        Me.btnnviMessage3.Name = "btnnviMessage3"
        Me.btnnviMessage3.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage3.TabIndex = 44
        Me.btnnviMessage3.Text = "+Schreiben"
        Me.btnnviMessage3.UseVisualStyleBackColor = True
        '
        'lblnviMessage3
        '
        Me.lblnviMessage3.AutoSize = True
        Me.lblnviMessage3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMessage3.Location = New System.Drawing.Point(8, 106)
        Me.lblnviMessage3.Name = "lblnviMessage3"
        Me.lblnviMessage3.Size = New System.Drawing.Size(81, 13)
        Me.lblnviMessage3.TabIndex = 42
        Me.lblnviMessage3.Text = "+nviMessage3:"
        '
        'txtnviMessage3
        '
        Me.txtnviMessage3.Location = New System.Drawing.Point(208, 104)
        Me.txtnviMessage3.Name = "txtnviMessage3"
        Me.txtnviMessage3.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage3.TabIndex = 43
        '
        'btnnviMessage2
        '
        Me.btnnviMessage2.Location = New System.Drawing.Point(400, 80)
        Me.btnnviMessage2.Name = "btnnviMessage2"
        Me.btnnviMessage2.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage2.TabIndex = 41
        Me.btnnviMessage2.Text = "+Schreiben"
        Me.btnnviMessage2.UseVisualStyleBackColor = True
        '
        'lblnviMessage2
        '
        Me.lblnviMessage2.AutoSize = True
        Me.lblnviMessage2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMessage2.Location = New System.Drawing.Point(8, 82)
        Me.lblnviMessage2.Name = "lblnviMessage2"
        Me.lblnviMessage2.Size = New System.Drawing.Size(81, 13)
        Me.lblnviMessage2.TabIndex = 39
        Me.lblnviMessage2.Text = "+nviMessage2:"
        '
        'txtnviMessage2
        '
        Me.txtnviMessage2.Location = New System.Drawing.Point(208, 80)
        Me.txtnviMessage2.Name = "txtnviMessage2"
        Me.txtnviMessage2.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage2.TabIndex = 40
        '
        'lblnviMessage6
        '
        Me.lblnviMessage6.AutoSize = True
        Me.lblnviMessage6.Location = New System.Drawing.Point(8, 178)
        Me.lblnviMessage6.Name = "lblnviMessage6"
        Me.lblnviMessage6.Size = New System.Drawing.Size(79, 13)
        Me.lblnviMessage6.TabIndex = 49
        Me.lblnviMessage6.Text = "+nviMessage6:"
        '
        'btnnviMessage1
        '
        Me.btnnviMessage1.Location = New System.Drawing.Point(400, 56)
        Me.btnnviMessage1.Name = "btnnviMessage1"
        Me.btnnviMessage1.Size = New System.Drawing.Size(88, 21)
        Me.btnnviMessage1.TabIndex = 38
        Me.btnnviMessage1.Text = "+Schreiben"
        Me.btnnviMessage1.UseVisualStyleBackColor = True
        '
        'lblnviMessage1
        '
        Me.lblnviMessage1.AutoSize = True
        Me.lblnviMessage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnviMessage1.Location = New System.Drawing.Point(8, 58)
        Me.lblnviMessage1.Name = "lblnviMessage1"
        Me.lblnviMessage1.Size = New System.Drawing.Size(81, 13)
        Me.lblnviMessage1.TabIndex = 36
        Me.lblnviMessage1.Text = "+nviMessage1:"
        '
        'txtnviMessage1
        '
        Me.txtnviMessage1.Location = New System.Drawing.Point(208, 56)
        Me.txtnviMessage1.Name = "txtnviMessage1"
        Me.txtnviMessage1.Size = New System.Drawing.Size(184, 20)
        Me.txtnviMessage1.TabIndex = 37
        '
        'lblnviMessage5
        '
        Me.lblnviMessage5.AutoSize = True
        Me.lblnviMessage5.Location = New System.Drawing.Point(8, 154)
        Me.lblnviMessage5.Name = "lblnviMessage5"
        Me.lblnviMessage5.Size = New System.Drawing.Size(79, 13)
        Me.lblnviMessage5.TabIndex = 48
        Me.lblnviMessage5.Text = "+nviMessage5:"
        '
        'ctlThanosMessageSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 564)
        Me.Controls.Add(Me.tlp)
        Me.Name = "ctlThanosMessageSettings"
        Me.Size = New System.Drawing.Size(511, 584)
        Me.tlp.ResumeLayout(False)
        Me.pnlMessageSettings.ResumeLayout(False)
        Me.pnlMessageSettingsControls.ResumeLayout(False)
        Me.pnlMessageSettingsControls.PerformLayout()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonitoringControl.ResumeLayout(False)
        Me.pnlMonitoringControl.PerformLayout()
        Me.pnlMonitoringControlControls.ResumeLayout(False)
        Me.pnlMonitoringControlControls.PerformLayout()
        CType(Me.picMgmtMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeviceState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMessageSettings As System.Windows.Forms.Panel
    Friend WithEvents lblMessageSettings As System.Windows.Forms.Label
    Friend WithEvents pnlMessageSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents txtUCPTstring37 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring36 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring35 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring34 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring33 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring32 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring31 As System.Windows.Forms.TextBox
    Friend WithEvents txtUCPTstring30 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring37 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring36 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring35 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring34 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring33 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring31 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring32 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTstring30 As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents btnnviMessage8 As System.Windows.Forms.Button
    Friend WithEvents txtnviMessage8 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviMessage7 As System.Windows.Forms.Button
    Friend WithEvents txtnviMessage7 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviMessage6 As System.Windows.Forms.Button
    Friend WithEvents txtnviMessage6 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviMessage5 As System.Windows.Forms.Button
    Friend WithEvents txtnviMessage5 As System.Windows.Forms.TextBox
    Friend WithEvents lblnviMessage8 As System.Windows.Forms.Label
    Friend WithEvents lblnviMessage7 As System.Windows.Forms.Label
    Friend WithEvents btnnviMessage4 As System.Windows.Forms.Button
    Friend WithEvents lblnviMessage4 As System.Windows.Forms.Label
    Friend WithEvents txtnviMessage4 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviMessage3 As System.Windows.Forms.Button
    Friend WithEvents lblnviMessage3 As System.Windows.Forms.Label
    Friend WithEvents txtnviMessage3 As System.Windows.Forms.TextBox
    Friend WithEvents btnnviMessage2 As System.Windows.Forms.Button
    Friend WithEvents lblnviMessage2 As System.Windows.Forms.Label
    Friend WithEvents txtnviMessage2 As System.Windows.Forms.TextBox
    Friend WithEvents lblnviMessage6 As System.Windows.Forms.Label
    Friend WithEvents btnnviMessage1 As System.Windows.Forms.Button
    Friend WithEvents lblnviMessage1 As System.Windows.Forms.Label
    Friend WithEvents txtnviMessage1 As System.Windows.Forms.TextBox
    Friend WithEvents lblnviMessage5 As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
End Class
