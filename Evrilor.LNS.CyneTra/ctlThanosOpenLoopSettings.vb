' Declares the designer half of a Windows Forms user control that shows setting and monitoring
' controls for an open-loop object, along with the LNS objects the rest of the class works with.
' The controls are declared WithEvents, so any handler with a Handles clause is attached as soon
' as the field is assigned. The LNS fields, tag strings, data points, device and main-form
' reference are private state for every member of this partial class. Dispose releases the
' designer's component container before the base control is torn down.
Imports Basic.Parameter.GUIComponents
Imports Basic.Parameter.GUIComponents.ComboBox.Enumeration
Imports Basic.Parameter.LNSFunctions
Imports Basic.Parameter.LnsParameter
Imports Basic.Parameter.LnsParameterLib
Imports Basic.Parameter.LnsType
Imports C1.Win.C1Command
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework
Imports LnsSupport
Imports Basic.Parameter.GUIComponents.UsrCtrl.Property

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives code elsewhere in the assembly direct access to every control. WithEvents lets
    ''' each control's events be handled through Handles clauses without AddHandler.
    ''' </summary>
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlGeneralSettings As System.Windows.Forms.Panel
    Friend WithEvents lblGeneralSettings As System.Windows.Forms.Label
    Friend WithEvents pnlNVtypesSettings As System.Windows.Forms.Panel
    Friend WithEvents lblMultiInSettings As System.Windows.Forms.Label
    Friend WithEvents pnlGeneralSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents nudSCPTmaxSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSCPTmaxSendTime As System.Windows.Forms.Label
    Friend WithEvents pnlNVtypesSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSNVTnviMultiIn As System.Windows.Forms.Label
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents cboSNVTnviMultiIn As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMonitoringControl As System.Windows.Forms.Panel
    Friend WithEvents lblMonitoringControl As System.Windows.Forms.Label
    Friend WithEvents pnlMonitoringControlControls As System.Windows.Forms.Panel
    ''' <summary>
    ''' The three input variables (nvi) each have a label, a text box and a button. The two output
    ''' variables (nvo) further down have only a label and a text box.
    ''' </summary>
    Friend WithEvents btnnviSetpt_Offset As System.Windows.Forms.Button
    Friend WithEvents lblnviSetpt_Offset As System.Windows.Forms.Label
    Friend WithEvents txtnviSetpt_Offset As System.Windows.Forms.TextBox
    Friend WithEvents lblnviMultiIn As System.Windows.Forms.Label
    Friend WithEvents btnnviMultiIn As System.Windows.Forms.Button
    Friend WithEvents txtnviMultiIn As System.Windows.Forms.TextBox
    Friend WithEvents txtnvoSetpt_Effect As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetpt_Effect As System.Windows.Forms.Label
    Friend WithEvents txtnvoSetpt_Offset As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoSetpt_Offset As System.Windows.Forms.Label
    Friend WithEvents chkMonitoring As System.Windows.Forms.CheckBox
    Friend WithEvents picMgmtMode As System.Windows.Forms.PictureBox
    Friend WithEvents lblDeviceStateText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtModeText As System.Windows.Forms.Label
    Friend WithEvents lblMgmtMode As System.Windows.Forms.Label
    Friend WithEvents lblDeviceState As System.Windows.Forms.Label
    Friend WithEvents picDeviceState As System.Windows.Forms.PictureBox
    Friend WithEvents btnnviSetpt_Basic As System.Windows.Forms.Button
    Friend WithEvents lblnviSetpt_Basic As System.Windows.Forms.Label
    Friend WithEvents txtnviSetpt_Basic As System.Windows.Forms.TextBox
    Friend WithEvents pnlSetptSettingsControls As System.Windows.Forms.Panel
    Friend WithEvents lblSCPTminRnge As System.Windows.Forms.Label
    Friend WithEvents lblSCPTmaxRnge As System.Windows.Forms.Label
    Friend WithEvents cboSNVTnvoSetpt_Offset As System.Windows.Forms.ComboBox
    Friend WithEvents lblSNVTnvoSetpt_Offset As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring10 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring10 As System.Windows.Forms.Label
    Friend WithEvents lblSCPTvalueDefinition As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring21 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring21 As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring20 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring20 As System.Windows.Forms.Label
    Friend WithEvents txtUCPTstring11 As System.Windows.Forms.TextBox
    Friend WithEvents lblUCPTstring11 As System.Windows.Forms.Label
    Friend WithEvents pnlSetptSettings As System.Windows.Forms.Panel
    Friend WithEvents txtSCPTvalueDefinition As System.Windows.Forms.TextBox
    Friend WithEvents txtSCPTmaxRnge As System.Windows.Forms.TextBox
    Friend WithEvents txtSCPTminRnge As System.Windows.Forms.TextBox
    Friend WithEvents txtSCPTsetpoint As System.Windows.Forms.TextBox
    Friend WithEvents lblSCPTsetpoint As System.Windows.Forms.Label
    Friend WithEvents lblSetptSettings As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig11 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig10 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig23 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig23 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig22 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig22 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig21 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig21 As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdisplConfig20 As System.Windows.Forms.ComboBox
    Friend WithEvents lblUCPTdisplConfig20 As System.Windows.Forms.Label

    ' Lns
    ''' <summary>
    ''' The network and system objects are held next to the object server declared just above, which
    ''' is declared WithEvents so that its events reach this class.
    ''' </summary>
    Private mnwk As LcaNetwork
    ''' <summary>
    ''' Together with mnwk, this keeps the LNS network and system objects available to the rest of
    ''' the class.
    ''' </summary>
    Private msys As LcaSystem
    ''' <summary>
    ''' Typed to LnsOpenLoop from the imported libraries rather than to a general LNS object type.
    ''' </summary>
    Private mobjLonMarkObject As LnsOpenLoop
    ''' <summary>
    ''' The monitor set and the network variable monitor options are LNS interop types. They are
    ''' kept as fields so that monitoring state lasts across calls.
    ''' </summary>
    Private mmst As LcaMonitorSet
    Private mnvmo As LcaNvMonitorOptions

    ''' <summary>
    ''' A signed 16-bit value, so it can only hold numbers from -32768 to 32767.
    ''' </summary>
    Private mshtTag As Int16

    ''' <summary>
    ''' One tag string per monitored network variable, five in all. Each matches one of the five
    ''' nvi/nvo text boxes.
    ''' </summary>
    Private mstrTagnviMultiIn As String
    Private mstrTagnviSetpt_Offset As String
    Private mstrTagnviSetpt_Basic As String
    Private mstrTagnvoSetpt_Offset As String
    Private mstrTagnvoSetpt_Effect As String

    ''' <summary>
    ''' Data points exist only for the three input variables. The two output variables have a tag
    ''' string but no data point field.
    ''' </summary>
    Private mdtpnviMultiIn As LcaDataPoint
    Private mdtpnviSetpt_Offset As LcaDataPoint
    Private mdtpnviSetpt_Basic As LcaDataPoint

    ' Variables
    Private Shared mstringHelp As String
    ''' <summary>
    ''' The delegate type ValueChangedEventHandler fixes the handler signature. Only code in this
    ''' class can raise the event with RaiseEvent.
    ''' </summary>
    Public Event ValueChanged As ValueChangedEventHandler

    Private mobjDevice As Device
    ''' <summary>
    ''' Typed to the application's frmMain, so this control can be used only alongside that form
    ''' type.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws. That
        ' way the base control still releases its own resources.
        Try
            ' When disposing is False, the call comes from finalization, and managed objects such
            ' as the container must not be touched. components is Nothing when the designer
            ' created no components that need disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class is disposed last, after this class has released what it owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
