' Declares the designer-held parts of a Windows Forms user control: an index and a switch combo
' box for each configuration byte from 0 to 13, two more selectors for byte 2, one label, one
' button, and references to a Device and to a frmMain. Disposal releases the designer's component
' container before the base control cleans up. Declaring the controls WithEvents lets Handles
' clauses in the class bind to their events.
Imports Echelon.LNS.Interop
Imports Evrilor.LNS.CyneTra.Thanos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container may be Nothing, and it is released only on an explicit Dispose call
            ' (disposing True), not during finalization, when managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base control still releases its handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This is the only label declared, and it is tied by name to byte 4.
    ''' </summary>
    Friend WithEvents lblUCPTdiConfigByte4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Index and Switch pairs are declared out of numeric order, with byte 2 coming last.
    ''' </summary>
    Friend WithEvents cboUCPTdiConfigByte7Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte7Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte6Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte6Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte5Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte5Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte4Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte3Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte3Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte1Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte0Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte0Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte13Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte13Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte12Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte12Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte11Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte11Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte10Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte10Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte9Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte9Index As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte8Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte8Index As System.Windows.Forms.ComboBox
    Friend WithEvents btShowButtonInfo As System.Windows.Forms.Button
    Friend WithEvents cboUCPTdiConfigByte2Switch As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte2Index As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Byte 2 alone gets Function and FunctionGroup selectors, giving it four boxes instead of two.
    ''' </summary>
    Friend WithEvents cboUCPTdiConfigByte2Function As System.Windows.Forms.ComboBox
    Friend WithEvents cboUCPTdiConfigByte2FunctionGroup As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Both Device fields start as Nothing, and nothing in this declaration assigns them.
    ''' </summary>
    Private mobjobjDevice As Device

    Private mobjDevice As Device

    ''' <summary>
    ''' Typed through the CyneTra namespace. It starts as Nothing until the class sets it.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain

End Class
