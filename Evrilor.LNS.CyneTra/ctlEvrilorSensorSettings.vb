' Designer half of a Windows Forms user control that lays out paired labels and inputs (combo
' boxes, numeric up-downs, text boxes, a button) for sensor settings. It also holds LNS interop
' objects, monitoring tag strings and data points, and a ValueChanged event for the rest of the
' class to use. Dispose releases the designer's component container before the base control is
' torn down.
Imports Evrilor.LNS.CyneTra.frmMain
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ctlEvrilorSensorSettings
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers elsewhere in the class attach through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents cboUCPTdeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents btnUCPTenoceanID As System.Windows.Forms.Button
    Friend WithEvents lblUCPTenoceanID As System.Windows.Forms.Label
    Friend WithEvents cboUCPTdeviceTypeSelection As System.Windows.Forms.ComboBox
    Friend WithEvents lblSCTPmaxOut As System.Windows.Forms.Label
    Friend WithEvents lblSCPTmaxSendTime As System.Windows.Forms.Label
    Friend WithEvents nudSCTPmaxOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSCPTmaxSendTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUCPTdeviceType As System.Windows.Forms.Label
    Friend WithEvents txtnvoMountError As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoMountError As System.Windows.Forms.Label
    Friend WithEvents txtnvoBattReplace As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoBattReplace As System.Windows.Forms.Label

#Region "Variables"
#Region "LNS Interop"
    ''' <summary>
    ''' Only the object server is WithEvents, so it is the only one of these three LNS objects whose
    ''' events can be handled with Handles.
    ''' </summary>
    Private WithEvents mlns As Echelon.LNS.Interop.LcaObjectServer
    Private mnwk As Echelon.LNS.Interop.LcaNetwork
    Private msys As Echelon.LNS.Interop.LcaSystem

    Private mobjLonMarkObject As LnsSensor '  Global reference to current LONMARK object
#End Region
    Private mmst As Echelon.LNS.Interop.LcaMonitorSet
    Private mnvmo As Echelon.LNS.Interop.LcaNvMonitorOptions
    Private mshtTag As Short ' Atribute value for referencing this control in a monitoring session
    Private mstrTagnviMultiOut_1_Fb As String
    Private mstrTagnviMultiOut_2_Fb As String
    Private mstrTagnvoHVACTemp As String
    Private mstrTagnvoSetpoint As String
    Private mstrTagnvoMultiOut_1 As String
    Private mstrTagnvoMultiOut_2 As String
    Private mstrTagnvoBattReplace As String
    Private mstrTagnvoMountError As String
    Private mdtpnviMultiOut_1_Fb As Echelon.LNS.Interop.LcaDataPoint
    Private mdtpnviMultiOut_2_Fb As Echelon.LNS.Interop.LcaDataPoint
    Private mobjDevice As Device
    Private mfrmMain As CyneTra.frmMain
#End Region

#Region "RaiseEvents"
    ''' <summary>
    ''' Shadows hides any inherited member with the same name, so code using this control's type
    ''' gets this event.
    ''' </summary>
    Public Shadows Event ValueChanged As ValueChangedEventHandler
#End Region

    'UserControl-Element überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' The components are released only on an explicit Dispose call, not when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
