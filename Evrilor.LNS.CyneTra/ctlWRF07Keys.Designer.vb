<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlWRF07Keys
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

    'Erforderlich für den Windows Form-Designer.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlKeySettingsControls = New System.Windows.Forms.Panel()
        Me.btShowButtonInfo = New System.Windows.Forms.Button()
        Me.cboUCPTdiConfig1Byte0Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfig1Byte0 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfig0Byte3Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfig0Byte2Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfig0Byte1Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfig0Byte0Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfig0Byte3 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfig0Byte2 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfig0Byte1 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfig0Byte0 = New System.Windows.Forms.Label()
        Me.pnlKeySettings = New System.Windows.Forms.Panel()
        Me.lblKeySettings = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.pnlDigitalInputSettings = New System.Windows.Forms.Panel()
        Me.lblDigitalInputSettings = New System.Windows.Forms.Label()
        Me.pnlDigitalInputSettingsControls = New System.Windows.Forms.Panel()
        Me.cboUCPTdiConfig1Byte2Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfig1Byte2 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfig1Byte1Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfig1Byte1 = New System.Windows.Forms.Label()
        Me.cboUCPTdiConfig1Byte3Function = New System.Windows.Forms.ComboBox()
        Me.cboUCPTdiConfig2Byte0Function = New System.Windows.Forms.ComboBox()
        Me.lblUCPTdiConfig1Byte3 = New System.Windows.Forms.Label()
        Me.lblUCPTdiConfig2Byte0 = New System.Windows.Forms.Label()
        Me.tlp.SuspendLayout
        Me.pnlKeySettingsControls.SuspendLayout
        Me.pnlKeySettings.SuspendLayout
        Me.pnlHeadline.SuspendLayout
        CType(Me.picHeadline,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlDigitalInputSettings.SuspendLayout
        Me.pnlDigitalInputSettingsControls.SuspendLayout
        Me.SuspendLayout
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.tlp.Controls.Add(Me.pnlKeySettingsControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlKeySettings, 0, 1)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Controls.Add(Me.pnlDigitalInputSettings, 0, 3)
        Me.tlp.Controls.Add(Me.pnlDigitalInputSettingsControls, 0, 4)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 5
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 211!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20!))
        Me.tlp.Size = New System.Drawing.Size(751, 762)
        Me.tlp.TabIndex = 2
        '
        'pnlKeySettingsControls
        '
        Me.pnlKeySettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlKeySettingsControls.Controls.Add(Me.btShowButtonInfo)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig1Byte0Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig1Byte0)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig0Byte3Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig0Byte2Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig0Byte1Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.cboUCPTdiConfig0Byte0Function)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig0Byte3)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig0Byte2)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig0Byte1)
        Me.pnlKeySettingsControls.Controls.Add(Me.lblUCPTdiConfig0Byte0)
        Me.pnlKeySettingsControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlKeySettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlKeySettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlKeySettingsControls.Name = "pnlKeySettingsControls"
        Me.pnlKeySettingsControls.Size = New System.Drawing.Size(741, 208)
        Me.pnlKeySettingsControls.TabIndex = 2
        '
        'btShowButtonInfo
        '
        Me.btShowButtonInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btShowButtonInfo.Location = New System.Drawing.Point(178, 142)
        Me.btShowButtonInfo.Name = "btShowButtonInfo"
        Me.btShowButtonInfo.Size = New System.Drawing.Size(369, 45)
        Me.btShowButtonInfo.TabIndex = 70
        Me.btShowButtonInfo.Text = "+ INFO: Zeige Tasterzuordnung"
        Me.btShowButtonInfo.UseVisualStyleBackColor = true
        '
        'cboUCPTdiConfig1Byte0Function
        '
        Me.cboUCPTdiConfig1Byte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig1Byte0Function.FormattingEnabled = true
        Me.cboUCPTdiConfig1Byte0Function.Location = New System.Drawing.Point(119, 115)
        Me.cboUCPTdiConfig1Byte0Function.Name = "cboUCPTdiConfig1Byte0Function"
        Me.cboUCPTdiConfig1Byte0Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig1Byte0Function.TabIndex = 14
        '
        'lblUCPTdiConfig1Byte0
        '
        Me.lblUCPTdiConfig1Byte0.AutoSize = true
        Me.lblUCPTdiConfig1Byte0.Location = New System.Drawing.Point(8, 117)
        Me.lblUCPTdiConfig1Byte0.Name = "lblUCPTdiConfig1Byte0"
        Me.lblUCPTdiConfig1Byte0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig1Byte0.TabIndex = 12
        Me.lblUCPTdiConfig1Byte0.Text = "+Taster 5:"
        '
        'cboUCPTdiConfig0Byte3Function
        '
        Me.cboUCPTdiConfig0Byte3Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig0Byte3Function.FormattingEnabled = true
        Me.cboUCPTdiConfig0Byte3Function.Location = New System.Drawing.Point(119, 88)
        Me.cboUCPTdiConfig0Byte3Function.Name = "cboUCPTdiConfig0Byte3Function"
        Me.cboUCPTdiConfig0Byte3Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig0Byte3Function.TabIndex = 11
        '
        'cboUCPTdiConfig0Byte2Function
        '
        Me.cboUCPTdiConfig0Byte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig0Byte2Function.FormattingEnabled = true
        Me.cboUCPTdiConfig0Byte2Function.Location = New System.Drawing.Point(119, 61)
        Me.cboUCPTdiConfig0Byte2Function.Name = "cboUCPTdiConfig0Byte2Function"
        Me.cboUCPTdiConfig0Byte2Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig0Byte2Function.TabIndex = 8
        '
        'cboUCPTdiConfig0Byte1Function
        '
        Me.cboUCPTdiConfig0Byte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig0Byte1Function.FormattingEnabled = true
        Me.cboUCPTdiConfig0Byte1Function.Location = New System.Drawing.Point(119, 34)
        Me.cboUCPTdiConfig0Byte1Function.Name = "cboUCPTdiConfig0Byte1Function"
        Me.cboUCPTdiConfig0Byte1Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig0Byte1Function.TabIndex = 5
        '
        'cboUCPTdiConfig0Byte0Function
        '
        Me.cboUCPTdiConfig0Byte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig0Byte0Function.FormattingEnabled = true
        Me.cboUCPTdiConfig0Byte0Function.Location = New System.Drawing.Point(119, 7)
        Me.cboUCPTdiConfig0Byte0Function.Name = "cboUCPTdiConfig0Byte0Function"
        Me.cboUCPTdiConfig0Byte0Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig0Byte0Function.TabIndex = 2
        '
        'lblUCPTdiConfig0Byte3
        '
        Me.lblUCPTdiConfig0Byte3.AutoSize = true
        Me.lblUCPTdiConfig0Byte3.Location = New System.Drawing.Point(8, 91)
        Me.lblUCPTdiConfig0Byte3.Name = "lblUCPTdiConfig0Byte3"
        Me.lblUCPTdiConfig0Byte3.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig0Byte3.TabIndex = 9
        Me.lblUCPTdiConfig0Byte3.Text = "+Taster 4:"
        '
        'lblUCPTdiConfig0Byte2
        '
        Me.lblUCPTdiConfig0Byte2.AutoSize = true
        Me.lblUCPTdiConfig0Byte2.Location = New System.Drawing.Point(8, 64)
        Me.lblUCPTdiConfig0Byte2.Name = "lblUCPTdiConfig0Byte2"
        Me.lblUCPTdiConfig0Byte2.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig0Byte2.TabIndex = 6
        Me.lblUCPTdiConfig0Byte2.Text = "+Taster 3:"
        '
        'lblUCPTdiConfig0Byte1
        '
        Me.lblUCPTdiConfig0Byte1.AutoSize = true
        Me.lblUCPTdiConfig0Byte1.Location = New System.Drawing.Point(8, 37)
        Me.lblUCPTdiConfig0Byte1.Name = "lblUCPTdiConfig0Byte1"
        Me.lblUCPTdiConfig0Byte1.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig0Byte1.TabIndex = 3
        Me.lblUCPTdiConfig0Byte1.Text = "+Taster 2:"
        '
        'lblUCPTdiConfig0Byte0
        '
        Me.lblUCPTdiConfig0Byte0.AutoSize = true
        Me.lblUCPTdiConfig0Byte0.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTdiConfig0Byte0.Name = "lblUCPTdiConfig0Byte0"
        Me.lblUCPTdiConfig0Byte0.Size = New System.Drawing.Size(55, 13)
        Me.lblUCPTdiConfig0Byte0.TabIndex = 0
        Me.lblUCPTdiConfig0Byte0.Text = "+Taster 1:"
        '
        'pnlKeySettings
        '
        Me.pnlKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226,Byte),Integer), CType(CType(228,Byte),Integer), CType(CType(231,Byte),Integer))
        Me.pnlKeySettings.Controls.Add(Me.lblKeySettings)
        Me.pnlKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKeySettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlKeySettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlKeySettings.Name = "pnlKeySettings"
        Me.pnlKeySettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlKeySettings.Size = New System.Drawing.Size(745, 22)
        Me.pnlKeySettings.TabIndex = 8
        '
        'lblKeySettings
        '
        Me.lblKeySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(242,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.lblKeySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKeySettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblKeySettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblKeySettings.Location = New System.Drawing.Point(0, 0)
        Me.lblKeySettings.Name = "lblKeySettings"
        Me.lblKeySettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblKeySettings.Size = New System.Drawing.Size(745, 21)
        Me.lblKeySettings.TabIndex = 0
        Me.lblKeySettings.Text = "++Taster"
        '
        'pnlHeadline
        '
        Me.pnlHeadline.Controls.Add(Me.lblHeadline)
        Me.pnlHeadline.Controls.Add(Me.picHeadline)
        Me.pnlHeadline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHeadline.Location = New System.Drawing.Point(7, 0)
        Me.pnlHeadline.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlHeadline.Name = "pnlHeadline"
        Me.pnlHeadline.Size = New System.Drawing.Size(741, 47)
        Me.pnlHeadline.TabIndex = 5
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = true
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(292, 16)
        Me.lblHeadline.TabIndex = 1
        Me.lblHeadline.Text = "+Einstellungen Digitale Eingänge und Taster"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.SensorObject
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = false
        '
        'pnlDigitalInputSettings
        '
        Me.pnlDigitalInputSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226,Byte),Integer), CType(CType(228,Byte),Integer), CType(CType(231,Byte),Integer))
        Me.pnlDigitalInputSettings.Controls.Add(Me.lblDigitalInputSettings)
        Me.pnlDigitalInputSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDigitalInputSettings.Location = New System.Drawing.Point(3, 290)
        Me.pnlDigitalInputSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlDigitalInputSettings.Name = "pnlDigitalInputSettings"
        Me.pnlDigitalInputSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlDigitalInputSettings.Size = New System.Drawing.Size(745, 22)
        Me.pnlDigitalInputSettings.TabIndex = 9
        '
        'lblDigitalInputSettings
        '
        Me.lblDigitalInputSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(242,Byte),Integer), CType(CType(245,Byte),Integer))
        Me.lblDigitalInputSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDigitalInputSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblDigitalInputSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer), CType(CType(59,Byte),Integer))
        Me.lblDigitalInputSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblDigitalInputSettings.Name = "lblDigitalInputSettings"
        Me.lblDigitalInputSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblDigitalInputSettings.Size = New System.Drawing.Size(745, 21)
        Me.lblDigitalInputSettings.TabIndex = 1
        Me.lblDigitalInputSettings.Text = "++Digitale Eingänge"
        '
        'pnlDigitalInputSettingsControls
        '
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.cboUCPTdiConfig2Byte0Function)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.cboUCPTdiConfig1Byte3Function)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.cboUCPTdiConfig1Byte2Function)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblUCPTdiConfig2Byte0)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblUCPTdiConfig1Byte3)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblUCPTdiConfig1Byte2)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.cboUCPTdiConfig1Byte1Function)
        Me.pnlDigitalInputSettingsControls.Controls.Add(Me.lblUCPTdiConfig1Byte1)
        Me.pnlDigitalInputSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDigitalInputSettingsControls.Location = New System.Drawing.Point(3, 316)
        Me.pnlDigitalInputSettingsControls.Name = "pnlDigitalInputSettingsControls"
        Me.pnlDigitalInputSettingsControls.Size = New System.Drawing.Size(745, 443)
        Me.pnlDigitalInputSettingsControls.TabIndex = 10
        '
        'cboUCPTdiConfig1Byte2Function
        '
        Me.cboUCPTdiConfig1Byte2Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig1Byte2Function.FormattingEnabled = true
        Me.cboUCPTdiConfig1Byte2Function.Location = New System.Drawing.Point(123, 39)
        Me.cboUCPTdiConfig1Byte2Function.Name = "cboUCPTdiConfig1Byte2Function"
        Me.cboUCPTdiConfig1Byte2Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig1Byte2Function.TabIndex = 6
        '
        'lblUCPTdiConfig1Byte2
        '
        Me.lblUCPTdiConfig1Byte2.AutoSize = true
        Me.lblUCPTdiConfig1Byte2.Location = New System.Drawing.Point(12, 42)
        Me.lblUCPTdiConfig1Byte2.Name = "lblUCPTdiConfig1Byte2"
        Me.lblUCPTdiConfig1Byte2.Size = New System.Drawing.Size(105, 13)
        Me.lblUCPTdiConfig1Byte2.TabIndex = 5
        Me.lblUCPTdiConfig1Byte2.Text = "+Digitaler Eingang 2:"
        '
        'cboUCPTdiConfig1Byte1Function
        '
        Me.cboUCPTdiConfig1Byte1Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig1Byte1Function.FormattingEnabled = true
        Me.cboUCPTdiConfig1Byte1Function.Location = New System.Drawing.Point(123, 12)
        Me.cboUCPTdiConfig1Byte1Function.Name = "cboUCPTdiConfig1Byte1Function"
        Me.cboUCPTdiConfig1Byte1Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig1Byte1Function.TabIndex = 4
        '
        'lblUCPTdiConfig1Byte1
        '
        Me.lblUCPTdiConfig1Byte1.AutoSize = true
        Me.lblUCPTdiConfig1Byte1.Location = New System.Drawing.Point(12, 15)
        Me.lblUCPTdiConfig1Byte1.Name = "lblUCPTdiConfig1Byte1"
        Me.lblUCPTdiConfig1Byte1.Size = New System.Drawing.Size(105, 13)
        Me.lblUCPTdiConfig1Byte1.TabIndex = 3
        Me.lblUCPTdiConfig1Byte1.Text = "+Digitaler Eingang 1:"
        '
        'cboUCPTdiConfig1Byte3Function
        '
        Me.cboUCPTdiConfig1Byte3Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig1Byte3Function.FormattingEnabled = true
        Me.cboUCPTdiConfig1Byte3Function.Location = New System.Drawing.Point(123, 66)
        Me.cboUCPTdiConfig1Byte3Function.Name = "cboUCPTdiConfig1Byte3Function"
        Me.cboUCPTdiConfig1Byte3Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig1Byte3Function.TabIndex = 8
        '
        'cboUCPTdiConfig2Byte0Function
        '
        Me.cboUCPTdiConfig2Byte0Function.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTdiConfig2Byte0Function.FormattingEnabled = true
        Me.cboUCPTdiConfig2Byte0Function.Location = New System.Drawing.Point(123, 93)
        Me.cboUCPTdiConfig2Byte0Function.Name = "cboUCPTdiConfig2Byte0Function"
        Me.cboUCPTdiConfig2Byte0Function.Size = New System.Drawing.Size(325, 21)
        Me.cboUCPTdiConfig2Byte0Function.TabIndex = 10
        '
        'lblUCPTdiConfig1Byte3
        '
        Me.lblUCPTdiConfig1Byte3.AutoSize = true
        Me.lblUCPTdiConfig1Byte3.Location = New System.Drawing.Point(12, 69)
        Me.lblUCPTdiConfig1Byte3.Name = "lblUCPTdiConfig1Byte3"
        Me.lblUCPTdiConfig1Byte3.Size = New System.Drawing.Size(105, 13)
        Me.lblUCPTdiConfig1Byte3.TabIndex = 7
        Me.lblUCPTdiConfig1Byte3.Text = "+Digitaler Eingang 3:"
        '
        'lblUCPTdiConfig2Byte0
        '
        Me.lblUCPTdiConfig2Byte0.AutoSize = true
        Me.lblUCPTdiConfig2Byte0.Location = New System.Drawing.Point(12, 96)
        Me.lblUCPTdiConfig2Byte0.Name = "lblUCPTdiConfig2Byte0"
        Me.lblUCPTdiConfig2Byte0.Size = New System.Drawing.Size(105, 13)
        Me.lblUCPTdiConfig2Byte0.TabIndex = 9
        Me.lblUCPTdiConfig2Byte0.Text = "+Digitaler Eingang 4:"
        '
        'ctlWRF07Keys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlp)
        Me.Name = "ctlWRF07Keys"
        Me.Size = New System.Drawing.Size(751, 762)
        Me.tlp.ResumeLayout(false)
        Me.pnlKeySettingsControls.ResumeLayout(false)
        Me.pnlKeySettingsControls.PerformLayout
        Me.pnlKeySettings.ResumeLayout(false)
        Me.pnlHeadline.ResumeLayout(false)
        Me.pnlHeadline.PerformLayout
        CType(Me.picHeadline,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlDigitalInputSettings.ResumeLayout(false)
        Me.pnlDigitalInputSettingsControls.ResumeLayout(false)
        Me.pnlDigitalInputSettingsControls.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents cboUCPTdiConfig1Byte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig1Byte0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig0Byte3Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfig0Byte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfig0Byte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfig0Byte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig0Byte3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfig0Byte2 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfig0Byte1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfig0Byte0 As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblKeySettings As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents btShowButtonInfo As System.Windows.Forms.Button
    Friend WithEvents pnlDigitalInputSettings As System.Windows.Forms.Panel
    Friend WithEvents lblDigitalInputSettings As System.Windows.Forms.Label
    Friend WithEvents pnlDigitalInputSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents cboUCPTdiConfig1Byte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig1Byte1 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig1Byte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig1Byte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfig2Byte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfig1Byte3Function As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfig2Byte0 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfig1Byte3 As System.Windows.Forms.Label

End Class
