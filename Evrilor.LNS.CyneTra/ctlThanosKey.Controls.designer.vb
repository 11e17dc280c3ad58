Partial Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettings As System.Windows.Forms.Panel
    Friend WithEvents lblKeySettings As System.Windows.Forms.Label
    Friend WithEvents pnlKeySettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblUCPTdiConfigByte1 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte0 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte0FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte3FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte3 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte2 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte3Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte0Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte13Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte13FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte13 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte12Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte12FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte12 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte11Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte10Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte9Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte8Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte11FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte10FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte11 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte10 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte9FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte8FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte9 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte8 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte7Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte6Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte5Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte7FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte6FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte7 As System.Windows.Forms.Label
    Friend WithEvents lblUCPTdiConfigByte6 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdiConfigByte5FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4FunctionGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdiConfigByte5 As System.Windows.Forms.Label

End Class
