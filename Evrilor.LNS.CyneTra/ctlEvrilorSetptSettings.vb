' Shows and edits the setpoint settings of a device's controller object, and monitors four of its
' network variables live. UpdateControls copies either the current or the pending formatted values
' of six configuration properties into labelled controls. ReadValues refreshes those values from
' the device first, while WriteValues and TransferValues stage the control contents as pending
' values, and only WriteValues also writes them. CreateMonitorSet must run before SetMgmtMode, the
' monitoring checkbox and the two write buttons, because it sets the controller, monitor set, tags
' and data points they use. Monitor updates arrive through the server events of mlns and are
' routed by the tag strings stored at creation.
Imports System.Reflection.Assembly
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Interop.LcaExceptionCode
Imports Echelon.LNS.Plugin.Framework
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra
Imports Evrilor.LNS.CyneTra.frmMain
Imports Evrilor.General
Imports Evrilor.General.DialogsFunctions
Imports Microsoft.VisualBasic.ErrObject
Imports Evrilor.General.Basic

Partial Class ctlEvrilorSetptSettings : Inherits System.Windows.Forms.UserControl

#Region "Variablendefinitionen"
#Region "LNS-Variablen"
    ''' <summary>
    ''' Declared WithEvents so that the two server event handlers at the end of the file receive its
    ''' events; it is assigned only in CreateMonitorSet, so no events are handled before that call.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing 'LNS Server
    Private mnwk As LcaNetwork = Nothing                 'LNS Network
    Private msys As LcaSystem = Nothing                  'LNS System
    Private mobjLonMarkObject As LnsController = Nothing 'Controller
    Private mmst As LcaMonitorSet = Nothing              'LNS Monitorset
    Private mnvmo As LcaNvMonitorOptions = Nothing       'optionen des Monitorsets
    Private mshtTag As Short
    ''' <summary>
    ''' The four tag fields hold the strings returned by AddNvMonitorPoint in CreateMonitorSet; the
    ''' monitor update handler compares an incoming point's Tag against them to decide which text
    ''' box to fill.
    ''' </summary>
    Private mstrTagnviSetpoint As String                'Tag nvi Wert
    Private mstrTagnviSetptOffset As String             'Tag nvi Offset
    Private mstrTagnvoSetptEffect As String             'Tag nvo Effekt
    Private mstrTagnvoSetptOffset As String             'Tag nvo Offset
    ''' <summary>
    ''' Passed to AddNvMonitorPoint in CreateMonitorSet and later used by the write button of the
    ''' input; the two output variables get no data point field because nothing in this control
    ''' writes to them.
    ''' </summary>
    Private mdtpnviSetpoint As LcaDataPoint = Nothing  'Datenpunkt nvi Wert
    Private mdtpnviSetptOffset As LcaDataPoint = Nothing 'Datenpunkt nvi Offset
#End Region

#End Region

#Region "UserControl"

#Region "Ereignisse"
    ''' <summary>
    ''' Raised by the numeric, text and combo handlers of the general settings whenever the user
    ''' edits one of them; the monitored text boxes do not raise it.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Exposes the control's own child collection to callers, for example to walk the inner
    ''' controls.
    ''' </summary>
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
        End Get
    End Property

#Region "Device"
    Private mobjDevice As Device
    ''' <summary>
    ''' Read by the node connection handler, which compares its AppDevice handle with the event's
    ''' target device.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return Me.mobjDevice
        End Get
        Set(ByVal value As Device)
            Me.mobjDevice = value
        End Set
    End Property
#End Region

#Region "MainForm"
    Private mfrmMain As frmMain = Nothing
    ''' <summary>
    ''' TransferValues reads LoadFileFlag from this form, so it must be set, which the constructor
    ''' does.
    ''' </summary>
    Friend Property MainForm() As frmMain
        Get
            Return Me.mfrmMain
        End Get
        Set(ByVal value As frmMain)
            Me.mfrmMain = value
        End Set
    End Property
#End Region

#End Region

#Region "Methoden"
    ''' <summary>
    ''' Each UpdateControl call gets a label, an editor, the availability flag, the value to show
    ''' and three numbers; PendingValue picks FormattedValuePending, the values staged by
    ''' WriteValues or TransferValues, instead of FormattedValue. A Nothing device changes nothing.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If Not objDevice Is Nothing Then
            With objDevice.Controller
                '-----Titel----
                Try
                    ' The headline text is a language string with a placeholder filled by the
                    ' object's name; any failure is swallowed and the label keeps its previous
                    ' text.
                    lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, .LonMarkObject.LonMarkObject.Name)
                Catch ex As Exception
                End Try
                '----- Sollwert -----
                Call UpdateControl(lblnviSetpoint, txtnviSetpoint, .nviSetpoint.Available, "", 0D, 0D, 0D, Nothing)
                '----- Sollwert Offset -----
                Call UpdateControl(lblnviSetptOffset, txtnviSetptOffset, .nviSetptOffset.Available, "", 0D, 0D, 0D, Nothing)
                '----- Sollwert Effect -----
                Call UpdateControl(lblnvoSetptEffect, txtnvoSetptEffect, .nvoSetptEffect.Available, "", 0D, 0D, 0D, Nothing)
                '----- Sollwert Offset-----
                Call UpdateControl(lblnvoSetptOffset, txtnvoSetptOffset, .nvoSetptOffset.Available, "", 0D, 0D, 0D, Nothing)
                '----- General Settings -----
                If PendingValue = False Then
                    ' All four combos share the one property UCPTdisplConfig20, so they all test
                    ' its availability. Each one gets a single masked bit. For example, a value of
                    ' 13 gives 1, 0, 4 and 8 for the combos 20 to 23. A mask matches no item of the
                    ' Off (0) / On (1) combo, so the fallback 1 selects On.
                    Call UpdateControl(lblUCPTdisplConfig20, cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 1, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig21, cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 2, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig22, cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 4, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig23, cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 8, 0D, 65535D, 1D, Nothing)
                    ' The numeric settings share the bounds −327.66 to 327.67; only the maximum
                    ' range passes 40 as its last number, while the others pass 0.
                    Call UpdateControl(lblUCPTspEditDelta, nudUCPTspEditDelta, .UCPTspEditDelta.Available, .UCPTspEditDelta.FormattedValue, CType(-327.66, Decimal), CType(327.67, Decimal), 0D, Nothing)
                    Call UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValue, CType(-327.66, Decimal), CType(327.67, Decimal), 0D, Nothing)
                    Call UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValue, CType(-327.66, Decimal), CType(327.67, Decimal), CType(40.0, Decimal), Nothing)
                    Call UpdateControl(lblUCPTstring40, txtUCPTstring40, .UCPTstring40.Available, .UCPTstring40.FormattedValue, 0D, 0D, 0D, Nothing)
                    Call UpdateControl(lblUCPTstring41, txtUCPTstring41, .UCPTstring41.Available, .UCPTstring41.FormattedValue, 0D, 0D, 0D, Nothing)
                Else
                    ' The pending branch repeats the same calls as the current branch, reading
                    ' FormattedValuePending instead.
                    Call UpdateControl(lblUCPTdisplConfig20, cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And 1, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig21, cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And 2, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig22, cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And 4, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTdisplConfig23, cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And 8, 0D, 65535D, 1D, Nothing)
                    Call UpdateControl(lblUCPTspEditDelta, nudUCPTspEditDelta, .UCPTspEditDelta.Available, .UCPTspEditDelta.FormattedValuePending, CType(-327.66, Decimal), CType(327.67, Decimal), 0D, Nothing)
                    Call UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValuePending, CType(-327.66, Decimal), CType(327.67, Decimal), 0D, Nothing)
                    Call UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValuePending, CType(-327.66, Decimal), CType(327.67, Decimal), CType(40.0, Decimal), Nothing)
                    Call UpdateControl(lblUCPTstring40, txtUCPTstring40, .UCPTstring40.Available, .UCPTstring40.FormattedValuePending, 0D, 0D, 0D, Nothing)
                    Call UpdateControl(lblUCPTstring41, txtUCPTstring41, .UCPTstring41.Available, .UCPTstring41.FormattedValuePending, 0D, 0D, 0D, Nothing)
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Unlike UpdateControls, objDevice must not be Nothing here. Only the six configuration
    ''' properties are read, not the four monitored variables, and the refresh afterwards shows
    ''' current values since PendingValue defaults to False.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.Controller
            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()
            .UCPTstring40.ReadValue()
            .UCPTstring41.ReadValue()
            .UCPTspEditDelta.ReadValue()
            .UCPTdisplConfig20.ReadValue()
            UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' A property is staged and written only when ReadControl returns True for its control and
    ''' availability flag; WhenChangedOnly and WhenCheckedOnly are passed straight to each
    ''' WriteValue call.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim strValue As String = Nothing
        Dim strValue21 As String = Nothing
        Dim strValue22 As String = Nothing
        Dim strValue23 As String = Nothing
        Dim intValue As Integer
        With objDevice.Controller
            If ReadControl(nudUCPTspEditDelta, .UCPTspEditDelta.Available, strValue) Then
                ' The edit delta and the range limits are formatted to two decimals. CType
                ' and Format both use the current culture's decimal separator.
                .UCPTspEditDelta.FormattedValuePending = Format(CType(strValue, Single), "#0.00")
                Call .UCPTspEditDelta.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) Then
                ' "##0.00" and "#0.00" produce the same text, for example 12.5 becomes "12.50" and
                ' −3 becomes "-3.00".
                .SCPTmaxRnge.FormattedValuePending = Format(CType(strValue, Single), "##0.00")
                Call .SCPTmaxRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) Then
                .SCPTminRnge.FormattedValuePending = Format(CType(strValue, Single), "##0.00")
                Call .SCPTminRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) Then
                .UCPTstring40.FormattedValuePending = strValue
                Call .UCPTstring40.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) Then
                .UCPTstring41.FormattedValuePending = strValue
                Call .UCPTstring41.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' The display configuration is written only when all four combos yield a value,
            ' because the four bits go into one property in a single write.
            If ReadControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, strValue) Then
            If ReadControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, strValue21) Then
            If ReadControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, strValue22) Then
            If ReadControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, strValue23) Then
                ' Bits 4 to 7 come from the current value, and bits 0 to 3 come from the combos.
                ' For example, a current value of 53 with combos 1, 0, 0 and 1 gives (53 And 240)
                ' = 48, plus 1 and 8, which is 57. Bits above 7 are dropped.
                intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 240) + (CType(strValue, Integer) * 1) + (CType(strValue21, Integer) * 2) + (CType(strValue22, Integer) * 4) + (CType(strValue23, Integer) * 8)
                .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                Call .UCPTdisplConfig20.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            End If
            End If
            End If
            ' Refreshes with current values after the writes, so the controls show what the
            ' properties now hold rather than the pending values.
            UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' Each exported entry carries the device name, the headline, the group label, the item label
    ''' and the value taken from the control, not from the property.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim strValue As String = Nothing
        Dim strValue21 As String = Nothing
        Dim strValue22 As String = Nothing
        Dim strValue23 As String = Nothing
        With objDevice.Controller
            If ReadControl(nudUCPTspEditDelta, .UCPTspEditDelta.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTspEditDelta.Text, CStr(nudUCPTspEditDelta.Value)))
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTminRnge.Text, CStr(nudSCPTminRnge.Value)))
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxRnge.Text, CStr(nudSCPTmaxRnge.Value)))
            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTstring40.Text, txtUCPTstring40.Text))
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTstring41.Text, txtUCPTstring41.Text))
            ' AndAlso stops at the first combo that fails, so either all four display entries are
            ' added or none; strValue only receives the discarded output here.
            If ReadControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, strValue) AndAlso _
            ReadControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, strValue) AndAlso _
            ReadControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, strValue) AndAlso _
            ReadControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdisplConfig20.Text, cboUCPTdisplConfig20.Text))
                objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdisplConfig21.Text, cboUCPTdisplConfig21.Text))
                objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdisplConfig22.Text, cboUCPTdisplConfig22.Text))
                objDeviceInformation.Parameters.Add(New Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdisplConfig23.Text, cboUCPTdisplConfig23.Text))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stages control contents as pending values without writing them, marks each control by its
    ''' property's UpdateRequired, and returns True when at least one property needs an update.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim strValue As String = Nothing
        Dim strValue21 As String = Nothing
        Dim strValue22 As String = Nothing
        Dim strValue23 As String = Nothing


        Dim intValue As Integer
        Dim blnReturn As Boolean = False
        With objDevice.Controller
            If ReadControl(nudUCPTspEditDelta, .UCPTspEditDelta.Available, strValue) Then
                ' While the main form's LoadFileFlag is set, the pending value already on the
                ' property is kept and only its UpdateRequired state is shown on the control.
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .UCPTspEditDelta.FormattedValuePending = Format(CType(strValue, Single), "#0.00")
                End If
                If .UCPTspEditDelta.UpdateRequired = True Then blnReturn = True
                Call MarkControl(nudUCPTspEditDelta, .UCPTspEditDelta.UpdateRequired)
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) Then
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .SCPTminRnge.FormattedValuePending = Format(CType(strValue, Single), "#0.00")
                End If
                If .SCPTminRnge.UpdateRequired = True Then blnReturn = True
                Call MarkControl(nudSCPTminRnge, .SCPTminRnge.UpdateRequired)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) Then
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .SCPTmaxRnge.FormattedValuePending = Format(CType(strValue, Single), "#0.00")
                End If
                If .SCPTmaxRnge.UpdateRequired = True Then blnReturn = True
                Call MarkControl(nudSCPTmaxRnge, .SCPTmaxRnge.UpdateRequired)
            End If
            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) Then
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .UCPTstring40.FormattedValuePending = strValue
                End If
                If .UCPTstring40.UpdateRequired = True Then blnReturn = True
                Call MarkControl(txtUCPTstring40, .UCPTstring40.UpdateRequired)
            End If
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) Then
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .UCPTstring41.FormattedValuePending = strValue
                End If
                If .UCPTstring41.UpdateRequired = True Then blnReturn = True
                Call MarkControl(txtUCPTstring41, .UCPTstring41.UpdateRequired)
            End If
            ' The four combos are combined only when all of them yield a value, the same as in
            ' WriteValues.
            If ReadControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, strValue) Then
            If ReadControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, strValue21) Then
            If ReadControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, strValue22) Then
            If ReadControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, strValue23) Then
                ' Uses the same bit merge as WriteValues, keeping bits 4 to 7 of the current
                ' value, and the result is only staged when no file load is running.
                intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 240) + (CType(strValue, Integer) * 1) + (CType(strValue21, Integer) * 2) + (CType(strValue22, Integer) * 4) + (CType(strValue23, Integer) * 8)
                If mfrmMain.LoadFileFlag = True Then
                Else
                    .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                End If
                If .UCPTdisplConfig20.UpdateRequired = True Then blnReturn = True
                ' All four combos are marked with the same flag because they edit bits of one
                ' shared property.
                Call MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.UpdateRequired)
                Call MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.UpdateRequired)
                Call MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.UpdateRequired)
                Call MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.UpdateRequired)
            End If
            End If
            End If
            End If
        End With
        ' False means no available property reported UpdateRequired, including the case where no
        ' control was read.
        Return blnReturn
    End Function

    ''' <summary>
    ''' Adds one child container named rootName to parentContainer, then one Parameter for each
    ''' available configuration property. The four monitored variables are not included.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim cntDevice As Container = Nothing
        cntDevice = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(cntDevice)
        With objDevice.Controller
            ' The display text is the label, the value shown in the control and the property name
            ' in brackets, for example "Label 21.5 [name]".
            If .SCPTminRnge.Available Then cntDevice.Parameters.Add(New Parameter(CType(.SCPTminRnge.ConfigProperty, ILcaConfigProperty).Name, lblSCPTminRnge.Text & " " & CStr(nudSCPTminRnge.Value) & " [" & CType(.SCPTminRnge.ConfigProperty, ILcaConfigProperty).Name & "]", False, .SCPTminRnge))
            If .SCPTmaxRnge.Available Then cntDevice.Parameters.Add(New Parameter(CType(.SCPTmaxRnge.ConfigProperty, ILcaConfigProperty).Name, lblSCPTmaxRnge.Text & " " & CStr(nudSCPTmaxRnge.Value) & " [" & CType(.SCPTmaxRnge.ConfigProperty, ILcaConfigProperty).Name & "]", False, .SCPTmaxRnge))
            If .UCPTspEditDelta.Available Then cntDevice.Parameters.Add(New Parameter(CType(.UCPTspEditDelta.ConfigProperty, ILcaConfigProperty).Name, lblUCPTspEditDelta.Text & " " & CStr(nudUCPTspEditDelta.Value) & " [" & CType(.UCPTspEditDelta.ConfigProperty, ILcaConfigProperty).Name & "]", False, .UCPTspEditDelta))
            If .UCPTstring40.Available Then cntDevice.Parameters.Add(New Parameter(CType(.UCPTstring40.ConfigProperty, ILcaConfigProperty).Name, lblUCPTstring40.Text & " " & txtUCPTstring40.Text & " [" & CType(.UCPTstring40.ConfigProperty, ILcaConfigProperty).Name & "]", False, .UCPTstring40))
            If .UCPTstring41.Available Then cntDevice.Parameters.Add(New Parameter(CType(.UCPTstring41.ConfigProperty, ILcaConfigProperty).Name, lblUCPTstring41.Text & " " & txtUCPTstring41.Text & " [" & CType(.UCPTstring41.ConfigProperty, ILcaConfigProperty).Name & "]", False, .UCPTstring41))
            ' The display configuration gets one entry, and its text shows only the first combo,
            ' even though the property carries all four bits.
            If .UCPTdisplConfig20.Available Then cntDevice.Parameters.Add(New Parameter(CType(.UCPTdisplConfig20.ConfigProperty, ILcaConfigProperty).Name, lblUCPTdisplConfig20.Text & " " & cboUCPTdisplConfig20.Text & " [" & CType(.UCPTdisplConfig20.ConfigProperty, ILcaConfigProperty).Name & "]", False, .UCPTdisplConfig20))
        End With
    End Sub
#End Region

#Region "Monitoring"
    ''' <summary>
    ''' Stores the server, network, system and controller in fields before anything can fail, so
    ''' they stay set even when False is returned. Every step after StartTransaction cancels the
    ''' transaction on failure, except a failed commit, which only returns False.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                     ByRef network As LcaNetwork, _
                                     ByRef system As LcaSystem, _
                                     ByRef objLonMarkObject As LnsController) As Boolean
        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        Try
            msys.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        Try
            mmst = mnwk.CreateTemporaryMonitorSet()
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try

        Try
            mnvmo = CType(mmst.NvOptions, LcaNvMonitorOptions)
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try

        Try
            ' Both flags are Short values set to 1, which enables them; the poll interval is
            ' shared through modDefinitions.
            mnvmo.GenerateInitialFetch = CType(1, Short)
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = CType(1, Short)
            ' The options object is assigned back to the monitor set so that the changed settings
            ' apply to it.
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try

        Try
            nvmps = mmst.NvMonitorPoints
            ' Each returned tag is kept so the update handler can match events to points. Only the
            ' two inputs receive data point fields, and these are what the write buttons use.
            mstrTagnviSetpoint = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetpoint, mdtpnviSetpoint)
            mstrTagnviSetptOffset = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetptOffset, mdtpnviSetptOffset)
            mstrTagnvoSetptEffect = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetptEffect, Nothing)
            mstrTagnvoSetptOffset = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetptOffset, Nothing)
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try

        Try
            msys.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Controls are enabled only in the propagate-configuration mode with a device that reports the
    ''' configured-online state; any other mode shows off-net and offline. mobjLonMarkObject must
    ''' already be set by CreateMonitorSet.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' The default of lnsStateInvalid matches no device state, so a failed state read shows the device as
        ' offline.
        Dim state As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim blnEnable As Boolean = False
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)
                ' A failed state read leaves the state at its invalid default, so the device is
                ' shown offline.
                Try : state = CType(CType(device.AppDevice, ILcaAppDevice).State, LnsConstDeviceStates) : Catch ex As Exception : End Try
                If state = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    blnEnable = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
        End Select

        chkMonitoring.Enabled = blnEnable
        ' A button whose variable is unavailable is not touched, so it keeps whatever enabled
        ' state it had.
        If mobjLonMarkObject.nviSetpoint.Available = True Then btnnviSetpoint.Enabled = blnEnable
        If mobjLonMarkObject.nviSetptOffset.Available = True Then btnnviSetptOffset.Enabled = blnEnable
        ' Unchecking fires CheckedChanged only if the box was checked, and that handler then
        ' disables the monitor set and clears the monitored text boxes.
        If blnEnable = False Then chkMonitoring.Checked = False
    End Sub

    ''' <summary>
    ''' Checking enables the monitor set and then each of its points, which are indexed from 1 to
    ''' Count. Unchecking disables only the set and clears the four boxes. Any error, including a
    ''' monitor set not yet created, is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim i As Integer = 0
        Try
            If chkMonitoring.Checked Then
                mmst.Enable(True)
                nvmps = mmst.NvMonitorPoints
                For i = 1 To nvmps.Count
                    nvmp = nvmps.Item(i)
                    nvmp.Enable(True)
                Next
            Else
                mmst.Enable(False)
                txtnviSetpoint.Text = Nothing
                txtnviSetptOffset.Text = Nothing
                txtnvoSetptOffset.Text = Nothing
                txtnvoSetptEffect.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mlns_OnNodeConnChangeEvent( _
        ByVal NetworkHandle As Integer, _
        ByVal SystemHandle As Integer, _
        ByVal EventTag As Short, _
        ByVal TargetDeviceHandle As Integer, _
        ByVal Version As Short, _
        ByVal ConnectionChangeType As Short, _
        ByVal TargetNvMtIndex As Short, _
        ByVal HubDeviceHandle As Integer, _
        ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        ' Each handle check comes after its Nothing check, so an event that arrives before
        ' CreateMonitorSet exits without dereferencing a field. Only events for this network,
        ' system and device get past these checks.
        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject

            End With
        End If
    End Sub

    ''' <summary>
    ''' Updates from every monitor point on the server arrive here, so the handler relies on the tag
    ''' to pick the control to fill. A point whose Tag cannot be read as a string is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, _
                                                 ByVal DataPoint As Object, _
                                                 ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim dtp As LcaDataPoint = Nothing
        Dim strTag As String = Nothing
        Try
            nvmp = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CType(nvmp.Tag, String)
        Catch ex As Exception
            Exit Sub
        End Try

        ' The tags are compared as strings, so an update whose tag matches none of the four stored
        ' tags falls through without any effect.
        Select Case strTag
            Case mstrTagnviSetpoint
                dtp = CType(DataPoint, LcaDataPoint)
                ' The data point's formatted value is shown through the same UpdateControl path
                ' used by UpdateControls, with the availability of the matching variable.
                UpdateControl(lblnviSetpoint, txtnviSetpoint, mobjLonMarkObject.nviSetpoint.Available, CStr(CType(dtp, ILcaDataPoint).FormattedValue), 0D, 0D, 0D, Nothing)
            Case mstrTagnviSetptOffset
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetptOffset, txtnviSetptOffset, mobjLonMarkObject.nviSetptOffset.Available, CStr(CType(dtp, ILcaDataPoint).FormattedValue), 0D, 0D, 0D, Nothing)
            Case mstrTagnvoSetptOffset
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetptOffset, txtnvoSetptOffset, mobjLonMarkObject.nvoSetptOffset.Available, CStr(CType(dtp, ILcaDataPoint).FormattedValue), 0D, 0D, 0D, Nothing)
            Case mstrTagnvoSetptEffect
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetptEffect, txtnvoSetptEffect, mobjLonMarkObject.nvoSetptEffect.Available, CStr(CType(dtp, ILcaDataPoint).FormattedValue), 0D, 0D, 0D, Nothing)
        End Select
    End Sub
#End Region

#Region "Ereignisse"
    ''' <summary>
    ''' Only edits of the three numeric settings raise ValueChanged from here; the text boxes and
    ''' combos have their own handlers.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxRnge.ValueChanged, nudSCPTminRnge.ValueChanged, nudUCPTspEditDelta.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Any text change in the two string settings, including one made by UpdateControls, raises
    ''' ValueChanged.
    ''' </summary>
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUCPTstring41.TextChanged, txtUCPTstring40.TextChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim w As Integer = 0

        w = Me.pnlGeneralSettingsControls.Width - 501

    End Sub

    Private Sub btnnviSetpoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetpoint.Click
        Try
            ' The text box content is written as the formatted value of the input. Errors are
            ' shown in a message box, including an invalid entry or a data point that was never
            ' created, and the box keeps its text.
            CType(mdtpnviSetpoint, ILcaDataPoint).FormattedValue = txtnviSetpoint.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the offset text box in the same way the setpoint button writes its value, with errors
    ''' reported in a message box.
    ''' </summary>
    Private Sub btnnviSetptOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetptOffset.Click
        Try
            CType(mdtpnviSetptOffset, ILcaDataPoint).FormattedValue = txtnviSetptOffset.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A selection change on any of the four display combos raises the same ValueChanged event as
    ''' the other settings.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdisplConfig20.SelectedIndexChanged, cboUCPTdisplConfig23.SelectedIndexChanged, cboUCPTdisplConfig22.SelectedIndexChanged, cboUCPTdisplConfig21.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
#End Region

#Region "Init"
    ''' <summary>
    ''' The main form is stored after the designer controls are built; TransferValues depends on it
    ''' for LoadFileFlag.
    ''' </summary>
    Sub New(ByRef mainForm As frmMain)

        InitializeComponent()
        Me.mfrmMain = mainForm
    End Sub
#End Region

#End Region

End Class
