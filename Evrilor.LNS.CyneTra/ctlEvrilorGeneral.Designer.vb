<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlEvrilorGeneral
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
        Me.lblSCPTmaxSendTime = New System.Windows.Forms.Label()
        Me.nudSCPTmaxSendTime = New System.Windows.Forms.NumericUpDown()
        Me.cboUCPTgeneralCP1 = New System.Windows.Forms.ComboBox()
        Me.lblUCPTgeneralCP1 = New System.Windows.Forms.Label()
        Me.pnlSensorSettings = New System.Windows.Forms.Panel()
        Me.lblSensorSettings = New System.Windows.Forms.Label()
        Me.pnlReceiverSettings = New System.Windows.Forms.Panel()
        Me.lblReceiverSettings = New System.Windows.Forms.Label()
        Me.pnlSensorSettingsControls = New System.Windows.Forms.Panel()
        Me.lblUCPTenoceanRcvTm = New System.Windows.Forms.Label()
        Me.lblSCPTbypassTime = New System.Windows.Forms.Label()
        Me.lblUCPTfanSpdStages = New System.Windows.Forms.Label()
        Me.lblUCPTspMaxValue = New System.Windows.Forms.Label()
        Me.nudUCPTenoceanRcvTm = New System.Windows.Forms.NumericUpDown()
        Me.nudSCPTbypassTime = New System.Windows.Forms.NumericUpDown()
        Me.cboUCPTfanSpdStages = New System.Windows.Forms.ComboBox()
        Me.nudUCPTspMaxValue = New System.Windows.Forms.NumericUpDown()
        Me.nudUCPTspMinValue = New System.Windows.Forms.NumericUpDown()
        Me.lblUCPTspMinValue = New System.Windows.Forms.Label()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlp.SuspendLayout()
        Me.pnlReceiverSettingsControls.SuspendLayout()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSensorSettings.SuspendLayout()
        Me.pnlReceiverSettings.SuspendLayout()
        Me.pnlSensorSettingsControls.SuspendLayout()
        CType(Me.nudUCPTenoceanRcvTm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSCPTbypassTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTspMaxValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUCPTspMinValue, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(511, 320)
        Me.tlp.TabIndex = 1
        '
        'pnlReceiverSettingsControls
        '
        Me.pnlReceiverSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblSCPTmaxSendTime)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.nudSCPTmaxSendTime)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.cboUCPTgeneralCP1)
        Me.pnlReceiverSettingsControls.Controls.Add(Me.lblUCPTgeneralCP1)
        Me.pnlReceiverSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReceiverSettingsControls.Location = New System.Drawing.Point(7, 237)
        Me.pnlReceiverSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlReceiverSettingsControls.Name = "pnlReceiverSettingsControls"
        Me.pnlReceiverSettingsControls.Size = New System.Drawing.Size(501, 60)
        Me.pnlReceiverSettingsControls.TabIndex = 6
        '
        'lblSCPTmaxSendTime
        '
        Me.lblSCPTmaxSendTime.AutoSize = True
        Me.lblSCPTmaxSendTime.Location = New System.Drawing.Point(8, 34)
        Me.lblSCPTmaxSendTime.Name = "lblSCPTmaxSendTime"
        Me.lblSCPTmaxSendTime.Size = New System.Drawing.Size(126, 13)
        Me.lblSCPTmaxSendTime.TabIndex = 2
        Me.lblSCPTmaxSendTime.Text = "+Sendeintervall NV's [s]:"
        '
        'nudSCPTmaxSendTime
        '
        Me.nudSCPTmaxSendTime.Location = New System.Drawing.Point(208, 31)
        Me.nudSCPTmaxSendTime.Maximum = New Decimal(New Integer() {6553, 0, 0, 0})
        Me.nudSCPTmaxSendTime.Name = "nudSCPTmaxSendTime"
        Me.nudSCPTmaxSendTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTmaxSendTime.TabIndex = 3
        '
        'cboUCPTgeneralCP1
        '
        Me.cboUCPTgeneralCP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTgeneralCP1.FormattingEnabled = True
        Me.cboUCPTgeneralCP1.Location = New System.Drawing.Point(208, 7)
        Me.cboUCPTgeneralCP1.Name = "cboUCPTgeneralCP1"
        Me.cboUCPTgeneralCP1.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTgeneralCP1.TabIndex = 1
        '
        'lblUCPTgeneralCP1
        '
        Me.lblUCPTgeneralCP1.AutoSize = True
        Me.lblUCPTgeneralCP1.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTgeneralCP1.Name = "lblUCPTgeneralCP1"
        Me.lblUCPTgeneralCP1.Size = New System.Drawing.Size(116, 13)
        Me.lblUCPTgeneralCP1.TabIndex = 0
        Me.lblUCPTgeneralCP1.Text = "+Empfangs-LED blinkt:"
        '
        'pnlSensorSettings
        '
        Me.pnlSensorSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSensorSettings.Controls.Add(Me.lblSensorSettings)
        Me.pnlSensorSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSensorSettings.Location = New System.Drawing.Point(3, 53)
        Me.pnlSensorSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlSensorSettings.Name = "pnlSensorSettings"
        Me.pnlSensorSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlSensorSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlSensorSettings.TabIndex = 3
        '
        'lblSensorSettings
        '
        Me.lblSensorSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSensorSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSensorSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblSensorSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblSensorSettings.Name = "lblSensorSettings"
        Me.lblSensorSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblSensorSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblSensorSettings.TabIndex = 2
        Me.lblSensorSettings.Text = "++Sensor-Einstellungen"
        '
        'pnlReceiverSettings
        '
        Me.pnlReceiverSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlReceiverSettings.Controls.Add(Me.lblReceiverSettings)
        Me.pnlReceiverSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReceiverSettings.Location = New System.Drawing.Point(3, 214)
        Me.pnlReceiverSettings.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlReceiverSettings.Name = "pnlReceiverSettings"
        Me.pnlReceiverSettings.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlReceiverSettings.Size = New System.Drawing.Size(505, 22)
        Me.pnlReceiverSettings.TabIndex = 4
        '
        'lblReceiverSettings
        '
        Me.lblReceiverSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblReceiverSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReceiverSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiverSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblReceiverSettings.Location = New System.Drawing.Point(0, 0)
        Me.lblReceiverSettings.Name = "lblReceiverSettings"
        Me.lblReceiverSettings.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblReceiverSettings.Size = New System.Drawing.Size(505, 21)
        Me.lblReceiverSettings.TabIndex = 2
        Me.lblReceiverSettings.Text = "++Empfänger-Einstellungen"
        '
        'pnlSensorSettingsControls
        '
        Me.pnlSensorSettingsControls.BackColor = System.Drawing.Color.White
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTenoceanRcvTm)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblSCPTbypassTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTfanSpdStages)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTspMaxValue)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTenoceanRcvTm)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudSCPTbypassTime)
        Me.pnlSensorSettingsControls.Controls.Add(Me.cboUCPTfanSpdStages)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTspMaxValue)
        Me.pnlSensorSettingsControls.Controls.Add(Me.nudUCPTspMinValue)
        Me.pnlSensorSettingsControls.Controls.Add(Me.lblUCPTspMinValue)
        Me.pnlSensorSettingsControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSensorSettingsControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlSensorSettingsControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSensorSettingsControls.Name = "pnlSensorSettingsControls"
        Me.pnlSensorSettingsControls.Size = New System.Drawing.Size(501, 132)
        Me.pnlSensorSettingsControls.TabIndex = 5
        '
        'lblUCPTenoceanRcvTm
        '
        Me.lblUCPTenoceanRcvTm.AutoSize = True
        Me.lblUCPTenoceanRcvTm.Location = New System.Drawing.Point(8, 106)
        Me.lblUCPTenoceanRcvTm.Name = "lblUCPTenoceanRcvTm"
        Me.lblUCPTenoceanRcvTm.Size = New System.Drawing.Size(134, 13)
        Me.lblUCPTenoceanRcvTm.TabIndex = 8
        Me.lblUCPTenoceanRcvTm.Text = "+Überwachungszeit [min]:"
        '
        'lblSCPTbypassTime
        '
        Me.lblSCPTbypassTime.AutoSize = True
        Me.lblSCPTbypassTime.Location = New System.Drawing.Point(8, 82)
        Me.lblSCPTbypassTime.Name = "lblSCPTbypassTime"
        Me.lblSCPTbypassTime.Size = New System.Drawing.Size(109, 13)
        Me.lblSCPTbypassTime.TabIndex = 6
        Me.lblSCPTbypassTime.Text = "+Präsenztaste [min]:"
        '
        'lblUCPTfanSpdStages
        '
        Me.lblUCPTfanSpdStages.AutoSize = True
        Me.lblUCPTfanSpdStages.Location = New System.Drawing.Point(8, 58)
        Me.lblUCPTfanSpdStages.Name = "lblUCPTfanSpdStages"
        Me.lblUCPTfanSpdStages.Size = New System.Drawing.Size(79, 13)
        Me.lblUCPTfanSpdStages.TabIndex = 4
        Me.lblUCPTfanSpdStages.Text = "+Lüfterstufen:"
        '
        'lblUCPTspMaxValue
        '
        Me.lblUCPTspMaxValue.AutoSize = True
        Me.lblUCPTspMaxValue.Location = New System.Drawing.Point(8, 34)
        Me.lblUCPTspMaxValue.Name = "lblUCPTspMaxValue"
        Me.lblUCPTspMaxValue.Size = New System.Drawing.Size(181, 13)
        Me.lblUCPTspMaxValue.TabIndex = 2
        Me.lblUCPTspMaxValue.Text = "+Oberer Sollwertverstellbereich [K]:"
        '
        'nudUCPTenoceanRcvTm
        '
        Me.nudUCPTenoceanRcvTm.Location = New System.Drawing.Point(208, 104)
        Me.nudUCPTenoceanRcvTm.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudUCPTenoceanRcvTm.Name = "nudUCPTenoceanRcvTm"
        Me.nudUCPTenoceanRcvTm.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTenoceanRcvTm.TabIndex = 9
        '
        'nudSCPTbypassTime
        '
        Me.nudSCPTbypassTime.Location = New System.Drawing.Point(208, 80)
        Me.nudSCPTbypassTime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSCPTbypassTime.Name = "nudSCPTbypassTime"
        Me.nudSCPTbypassTime.Size = New System.Drawing.Size(59, 21)
        Me.nudSCPTbypassTime.TabIndex = 7
        '
        'cboUCPTfanSpdStages
        '
        Me.cboUCPTfanSpdStages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUCPTfanSpdStages.FormattingEnabled = True
        Me.cboUCPTfanSpdStages.Location = New System.Drawing.Point(208, 56)
        Me.cboUCPTfanSpdStages.Name = "cboUCPTfanSpdStages"
        Me.cboUCPTfanSpdStages.Size = New System.Drawing.Size(280, 21)
        Me.cboUCPTfanSpdStages.TabIndex = 5
        '
        'nudUCPTspMaxValue
        '
        Me.nudUCPTspMaxValue.DecimalPlaces = 1
        Me.nudUCPTspMaxValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTspMaxValue.Location = New System.Drawing.Point(208, 32)
        Me.nudUCPTspMaxValue.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudUCPTspMaxValue.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudUCPTspMaxValue.Name = "nudUCPTspMaxValue"
        Me.nudUCPTspMaxValue.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTspMaxValue.TabIndex = 3
        '
        'nudUCPTspMinValue
        '
        Me.nudUCPTspMinValue.DecimalPlaces = 1
        Me.nudUCPTspMinValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudUCPTspMinValue.Location = New System.Drawing.Point(208, 8)
        Me.nudUCPTspMinValue.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudUCPTspMinValue.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.nudUCPTspMinValue.Name = "nudUCPTspMinValue"
        Me.nudUCPTspMinValue.Size = New System.Drawing.Size(59, 21)
        Me.nudUCPTspMinValue.TabIndex = 1
        '
        'lblUCPTspMinValue
        '
        Me.lblUCPTspMinValue.AutoSize = True
        Me.lblUCPTspMinValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUCPTspMinValue.Location = New System.Drawing.Point(8, 10)
        Me.lblUCPTspMinValue.Name = "lblUCPTspMinValue"
        Me.lblUCPTspMinValue.Size = New System.Drawing.Size(184, 13)
        Me.lblUCPTspMinValue.TabIndex = 0
        Me.lblUCPTspMinValue.Text = "+Unterer Sollwertverstellbereich [K]:"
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
        'ctlEvrilorGeneral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 300)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.tlp)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlEvrilorGeneral"
        Me.Size = New System.Drawing.Size(511, 320)
        Me.tlp.ResumeLayout(False)
        Me.pnlReceiverSettingsControls.ResumeLayout(False)
        Me.pnlReceiverSettingsControls.PerformLayout()
        CType(Me.nudSCPTmaxSendTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSensorSettings.ResumeLayout(False)
        Me.pnlReceiverSettings.ResumeLayout(False)
        Me.pnlSensorSettingsControls.ResumeLayout(False)
        Me.pnlSensorSettingsControls.PerformLayout()
        CType(Me.nudUCPTenoceanRcvTm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSCPTbypassTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTspMaxValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUCPTspMinValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSensorSettings As System.Windows.Forms.Panel
    Friend WithEvents lblSensorSettings As System.Windows.Forms.Label
    Friend WithEvents pnlReceiverSettings As System.Windows.Forms.Panel
    Friend WithEvents lblReceiverSettings As System.Windows.Forms.Label
    Friend WithEvents pnlSensorSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTspMinValue As System.Windows.Forms.Label
    Friend WithEvents nudUCPTspMinValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboUCPTfanSpdStages As System.Windows.Forms.ComboBox
    Friend WithEvents nudUCPTspMaxValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudUCPTenoceanRcvTm As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTbypassTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTenoceanRcvTm As System.Windows.Forms.Label
    Friend WithEvents lblSCPTbypassTime As System.Windows.Forms.Label
    Friend WithEvents lblUCPTfanSpdStages As System.Windows.Forms.Label
    Friend WithEvents lblUCPTspMaxValue As System.Windows.Forms.Label
    Friend WithEvents pnlReceiverSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCPTmaxSendTime As System.Windows.Forms.Label
    Friend WithEvents nudSCPTmaxSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboUCPTgeneralCP1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTgeneralCP1 As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label

End Class
