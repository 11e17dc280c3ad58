' A Windows Forms user control that shows and edits six configuration properties of a device's
' controller and watches six of its network variables live through an LNS temporary monitor set.
' UpdateControls fills the widgets from the controller, using either the committed or the pending
' values. ReadValues and WriteValues exchange values with the device and then refresh the widgets.
' TransferValues, PrintValues and CreateParameterCopyEntries copy widget contents into the
' controller's pending values, a print list or a copy tree. CreateMonitorSet must run before the
' monitoring checkbox, SetMgmtMode and the send buttons are used, because it stores the object
' server, the controller, the monitor set and the data points they all read. After that, monitor
' updates from the object server reach the text boxes by matching each point's tag.
Imports LnsPlugInConfiguration
Imports Echelon.LNS.Plugin.Framework
Imports Echelon.LNS.Interop
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra
Imports C1.Win.C1Gauge
Imports Evrilor.General
Imports Evrilor.General.Basic


''' <summary>
''' Holds two sets of state. The first is the Device given through the Device property, which the
''' connection-change handler filters on. The second is the LNS objects, tags and data points that
''' CreateMonitorSet stores for the monitoring handlers, the send buttons and SetMgmtMode.
''' </summary>
Friend Class ctlWRF07ControlSettings

#Region "Constructor-Section"

    '''<summary>Konstruktor.</summary>
    Public Sub New(ByRef mainForm As frmMain)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mfrmMain = mainForm

    End Sub

#End Region

#Region "Local Variable Definition-Section"

    ''' <summary>
    ''' Declared WithEvents so that the two mlns handlers below are wired to whichever object server
    ''' CreateMonitorSet assigns. Until then it is Nothing and no events reach this control.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Network and system stored by CreateMonitorSet. The connection-change handler compares their
    ''' handles with the event's handles to ignore events from any other network or system.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing

    ''' <summary>
    ''' Controller stored by CreateMonitorSet. SetMgmtMode and the monitor update handler read its
    ''' Available flags, so both rely on CreateMonitorSet having run first.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set built by CreateMonitorSet. The monitoring checkbox enables and
    ''' disables it as a whole.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    ''' <summary>
    ''' Options object read from the monitor set, changed, and then assigned back to the set inside
    ''' CreateMonitorSet.
    ''' </summary>
    Private mnvmo As LcaNvMonitorOptions = Nothing

    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for each monitored variable. The update handler compares
    ''' an incoming point's Tag with these strings to decide which widget receives the value.
    ''' </summary>
    Private mstrTagnviDewPtSensor As String
    Private mstrTagnviEnergyHoldOff As String
    Private mstrTagnviApplicMode As String
    Private mstrTagnvoDewPtSensor As String
    Private mstrTagnvoEnergyHoldOff As String
    Private mstrTagnvoUnitStatus As String

    ''' <summary>
    ''' Data points passed to AddNvMonitorPoint for the three input variables. The send buttons
    ''' write the user's entry through them, so those buttons need CreateMonitorSet to have
    ''' completed.
    ''' </summary>
    Private mdtpnviApplicMode As LcaDataPoint = Nothing
    Private mdtpnviDewPtSensor As LcaDataPoint = Nothing
    Private mdtpnviEnergyHoldOff As LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised by the number-box and combo-box change handlers with Me as sender. Listeners learn
    ''' that some setting changed but not which one.
    ''' </summary>
    Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "ctlRememberTabPage specific Property Section"

    ''' <summary>
    ''' Exposes the control's own Controls collection so callers can walk the child widgets.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Controls
        End Get
    End Property

    ''' <summary>
    ''' True as soon as at least one child control exists, which the designer-built layout normally
    ''' provides.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Controls.Count > 0
        End Get
    End Property

    Private mobjDevice As Device
    ''' <summary>
    ''' Must be set before connection-change events arrive, because that handler dereferences
    ''' mobjDevice.AppDevice without checking mobjDevice itself.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property

    Private mfrmMain As frmMain = Nothing
    ''' <summary>
    ''' Also set by the constructor. TransferValues reads LoadFileFlag from it on every call, so it
    ''' must not be Nothing when TransferValues runs.
    ''' </summary>
    Friend Property MainForm() As frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As frmMain)
            mfrmMain = value
        End Set
    End Property

#End Region

#Region "Public Sub-Section"

    ''' <summary>
    ''' Pushes the controller's state into the widgets. The six network-variable widgets receive
    ''' only their availability, because their values arrive later through the monitor update
    ''' handler. The six configuration properties receive availability, a value and, for the number
    ''' boxes, three extra numeric arguments. PendingValue selects which value is shown:
    ''' FormattedValue, or the staged FormattedValuePending.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        ' A missing device leaves every widget unchanged instead of throwing.
        If objDevice Is Nothing Then Exit Sub

        Dim objLon As LnsController = objDevice.Controller

        ' If the string lookup or the cast to ILcaLonMarkObject fails, the previous headline text
        ' is kept and the widget update still continues.
        Try

            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07ControlSettings.lblHeadline.Text").Text, _
                                                     CType(objLon.LonMarkObject.LonMarkObject, ILcaLonMarkObject).Name)

        Catch ex As Exception

        End Try

        ' Network-variable widgets only switch with availability here. Their contents are filled
        ' by mlns_OnNvMonitorPointUpdateEvent.
        UpdateControl(lblnviApplicMode, cbonviApplicMode, objLon.nviApplicMode.Available)
        UpdateControl(lblnviDewPtSensor, txtnviDewPtSensor, objLon.nviDewPtSensor.Available)
        UpdateControl(lblnviEnergyHoldOff, txtnviEnergyHoldOff, objLon.nviEnergyHoldOff.Available)
        UpdateControl(lblnvoEnergyHoldOff, txtnvoEnergyHoldOff, objLon.nvoEnergyHoldOff.Available)
        UpdateControl(lblnvoDewPtSensor, txtnvoDewPtSensor, objLon.nvoDewPtSensor.Available)
        UpdateControl(lblnvoUnitStatus, txtnvoUnitStatus, objLon.nvoUnitStatus.Available)

        ' The default False path is used by ReadValues and WriteValues after a device exchange.
        ' Passing True shows the values staged by TransferValues or WriteValues instead.
        If PendingValue = False Then
            UpdateControl(lblUCPTpwmCycleTime, nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.Available, _
                          objLon.UCPTpwmCycleTime.FormattedValue, 0, 100, 15)
            UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.Available, _
                          objLon.SCPTmaxSendTime.FormattedValue, 0, 6553.5, 0.3)
            ' The combo boxes hold selection entries rather than raw property text, so the raw
            ' value is mapped first. WriteValues and TransferValues apply the reverse mapping.
            UpdateControl(lblSCPThvacMode, cboSCPThvacMode, objLon.SCPThvacMode.Available, _
              SCPThvacMode_to_SCPThvacModeSelection(objLon.SCPThvacMode.FormattedValue))
            UpdateControl(lblSCPTnumValves, cboSCPTnumValves, objLon.SCPTnumValves.Available, _
                SCPTnumValves_to_SCPTnumValvesSelection(objLon.SCPTnumValves.FormattedValue))
            UpdateControl(lblUCPTvalveServiceTime, nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.Available, _
                          objLon.UCPTvalveServiceTime.FormattedValue, 0, 65535, 2400)
            UpdateControl(lblUCPTvalveServiceDuration, nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.Available, _
                          objLon.UCPTvalveServiceDuration.FormattedValue, 0, 65535, 5)
        Else
            UpdateControl(lblUCPTpwmCycleTime, nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.Available, _
                          objLon.UCPTpwmCycleTime.FormattedValuePending, 0, 100, 15)
            UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.Available, _
                          objLon.SCPTmaxSendTime.FormattedValuePending, 0, 6553.5, 0.3)
            UpdateControl(lblSCPThvacMode, cboSCPThvacMode, objLon.SCPThvacMode.Available, _
              SCPThvacMode_to_SCPThvacModeSelection(objLon.SCPThvacMode.FormattedValuePending))
            UpdateControl(lblSCPTnumValves, cboSCPTnumValves, objLon.SCPTnumValves.Available, _
                SCPTnumValves_to_SCPTnumValvesSelection(objLon.SCPTnumValves.FormattedValuePending))
            UpdateControl(lblUCPTvalveServiceTime, nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.Available, _
                          objLon.UCPTvalveServiceTime.FormattedValuePending, 0, 65535, 2400)
            UpdateControl(lblUCPTvalveServiceDuration, nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.Available, _
                          objLon.UCPTvalveServiceDuration.FormattedValuePending, 0, 65535, 5)
        End If

    End Sub

    ''' <summary>
    ''' Reads all six configuration properties from the device in a fixed order and then redraws
    ''' them. Network variables are not touched here. Unlike UpdateControls, there is no Nothing
    ''' check, so a missing device raises an exception at the first line.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)

        Dim objLon As LnsController = objDevice.Controller

        With objLon
            .UCPTpwmCycleTime.ReadValue()
            .SCPTmaxSendTime.ReadValue()
            .SCPThvacMode.ReadValue()
            .SCPTnumValves.ReadValue()
            .UCPTvalveServiceTime.ReadValue()
            .UCPTvalveServiceDuration.ReadValue()
        End With

        ' Runs with PendingValue left at False, so the widgets show the values just read rather
        ' than any staged ones.
        UpdateControls(objDevice)

    End Sub

    ''' <summary>
    ''' For each widget that ReadControl accepts, the text is formatted, stored as the property's
    ''' pending value and then written with WriteValue. WhenChangedOnly and WhenCheckedOnly are
    ''' passed to every WriteValue call unchanged, so their effect is decided inside the
    ''' controller's property objects.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, _
                           ByVal WhenChangedOnly As Boolean, _
                           ByVal WhenCheckedOnly As Boolean)

        ' ReadControl read control's value from control, if control is available (it's avaiblality had been set in update_controls)
        ' and returns the calue as formatted string as proposed by the control

        Dim strValue1 As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing
        Dim strValue5 As String = Nothing
        Dim strValue6 As String = Nothing
        Dim strValue7 As String = Nothing

        Dim objLon As LnsController = objDevice.Controller

        ' strValue1 is reused by all six blocks. Each block reads it only when its own ReadControl
        ' call has returned True.
        If ReadControl(nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.Available, strValue1) Then
            ' CSng parses the widget text and Format renders it again as an integer. For example,
            ' "15" becomes "15", and "0" stays "0" because the last placeholder is 0. Both follow
            ' the current culture, so the decimal separator in the text stays consistent.
            objLon.UCPTpwmCycleTime.FormattedValuePending = Format(CSng(strValue1), "##0")
            objLon.UCPTpwmCycleTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.Available, strValue1) Then
            ' The "###0.0" pattern keeps exactly one decimal. For example, 0.3 becomes "0.3" and
            ' 6553.5 becomes "6553.5", matching the range given to this box in UpdateControls.
            objLon.SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue1), "###0.0")
            objLon.SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' The combo's selection is mapped back to the raw property value, which is the reverse of
        ' the mapping applied in UpdateControls.
        If ReadControl(cboSCPThvacMode, objLon.SCPThvacMode.Available, strValue1) Then
            objLon.SCPThvacMode.FormattedValuePending = SCPThvacModeSelection_to_SCPThvacMode(strValue1)
            objLon.SCPThvacMode.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(cboSCPTnumValves, objLon.SCPTnumValves.Available, strValue1) Then
            objLon.SCPTnumValves.FormattedValuePending = SCPTnumValvesSelection_to_SCPTnumValves(strValue1)
            objLon.SCPTnumValves.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.Available, strValue1) Then
            objLon.UCPTvalveServiceTime.FormattedValuePending = Format(CSng(strValue1), "###0")
            objLon.UCPTvalveServiceTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.Available, strValue1) Then
            objLon.UCPTvalveServiceDuration.FormattedValuePending = Format(CSng(strValue1), "###0")
            objLon.UCPTvalveServiceDuration.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Redraws the widgets from the committed values, so a write the device did not take shows
        ' up as the old value again.
        UpdateControls(objDevice)

    End Sub

    ''' <summary>
    ''' Appends one Value to objDeviceInformation.Parameters for each property whose widget
    ''' ReadControl accepts. Each Value carries the device name, the headline, the section label,
    ''' the property label and the shown value. Number boxes contribute their numeric Value through
    ''' CStr, while combos contribute their displayed text rather than the raw property value.
    ''' ReadControl acts only as the gate here, and its returned text is not used.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)

        ' ReadControl read control's value from control, if control is available (it's avaiblality had been set in update_controls)
        ' and returns the calue as formatted string as proposed by the control

        Dim strValue1 As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing

        Dim objLon As LnsController = objDevice.Controller

        If ReadControl(nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.Available, strValue1) Then
            ' Every entry uses the same device name, headline and section label, so entries differ
            ' only in their last two arguments.
            objDeviceInformation.Parameters.Add(New Value( _
                                                CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                                lblHeadline.Text, _
                                                lblGeneralSettings.Text, _
                                                lblUCPTpwmCycleTime.Text, _
                                                CStr(nudUCPTpwmCycleTime.Value)))
        End If

        If ReadControl(nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.Available, strValue1) Then
            objDeviceInformation.Parameters.Add(New Value( _
                                                CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                                lblHeadline.Text, _
                                                lblGeneralSettings.Text, _
                                                lblSCPTmaxSendTime.Text, _
                                                CStr(nudSCPTmaxSendTime.Value)))
        End If

        If ReadControl(cboSCPThvacMode, objLon.SCPThvacMode.Available, strValue1) Then
            objDeviceInformation.Parameters.Add(New Value( _
                                               CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                               lblHeadline.Text, _
                                               lblGeneralSettings.Text, _
                                               lblSCPThvacMode.Text, _
                                               cboSCPThvacMode.Text))
        End If

        If ReadControl(cboSCPTnumValves, objLon.SCPTnumValves.Available, strValue1) Then
            objDeviceInformation.Parameters.Add(New Value( _
                                               CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                               lblHeadline.Text, _
                                               lblGeneralSettings.Text, _
                                               lblSCPTnumValves.Text, _
                                               cboSCPTnumValves.Text))
        End If

        If ReadControl(nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.Available, strValue1) Then
            objDeviceInformation.Parameters.Add(New Value( _
                                               CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                               lblHeadline.Text, _
                                               lblGeneralSettings.Text, _
                                               lblUCPTvalveServiceTime.Text, _
                                               CStr(nudUCPTvalveServiceTime.Value)))
        End If

        If ReadControl(nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.Available, strValue1) Then
            objDeviceInformation.Parameters.Add(New Value( _
                                               CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                               lblHeadline.Text, _
                                               lblGeneralSettings.Text, _
                                               lblUCPTvalveServiceDuration.Text, _
                                               CStr(nudUCPTvalveServiceDuration.Value)))
        End If

    End Sub

    ''' <summary>
    ''' Stages each accepted widget value as the property's pending value, then asks the property
    ''' whether an update is required and marks the widget with that answer. The result is True when
    ''' at least one property needs an update. No value is written to the device here.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean

        ' ReadControl read control's value from control, if control is available (it's avaiblality had been set in update_controls)
        ' and returns the calue as formatted string as proposed by the control
        ' The Function returns true if at least one value differ

        Dim strValue1 As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing
        Dim strValue5 As String = Nothing
        Dim strValue6 As String = Nothing
        Dim strValue7 As String = Nothing
        Dim IsChanged As Boolean = False   'Merker für Wert geändert

        Dim objLon As LnsController = objDevice.Controller

        With objLon
            If ReadControl(nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.Available, strValue1) Then
                ' While the main form's LoadFileFlag is set, the pending value already staged is
                ' kept rather than replaced by the widget text. The change check and the marking
                ' still run on it. The "#0" pattern gives the same text as "##0" in WriteValues:
                ' 100 still prints "100", because extra integer digits are always shown.
                If Not mfrmMain.LoadFileFlag Then .UCPTpwmCycleTime.FormattedValuePending = Format(CSng(strValue1), "#0")
                ' IsChanged only ever goes from False to True, so a single property needing an
                ' update is enough. MarkControl also receives False, which lets a widget's mark be
                ' cleared again.
                If objLon.UCPTpwmCycleTime.UpdateRequired Then IsChanged = True
                MarkControl(nudUCPTpwmCycleTime, objLon.UCPTpwmCycleTime.UpdateRequired)
            End If

            ' Uses the same "###0.0" pattern as WriteValues, so staging and writing produce
            ' identical pending text for this property.
            If ReadControl(nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.Available, strValue1) Then
                If Not mfrmMain.LoadFileFlag Then .SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue1), "###0.0")
                If objLon.SCPTmaxSendTime.UpdateRequired Then IsChanged = True
                MarkControl(nudSCPTmaxSendTime, objLon.SCPTmaxSendTime.UpdateRequired)
            End If

            If ReadControl(cboSCPThvacMode, objLon.SCPThvacMode.Available, strValue1) Then
                If Not mfrmMain.LoadFileFlag Then .SCPThvacMode.FormattedValuePending = SCPThvacModeSelection_to_SCPThvacMode(strValue1)
                If objLon.SCPThvacMode.UpdateRequired Then IsChanged = True
                MarkControl(cboSCPThvacMode, objLon.SCPThvacMode.UpdateRequired)
            End If
            If ReadControl(cboSCPTnumValves, objLon.SCPTnumValves.Available, strValue1) Then
                If Not mfrmMain.LoadFileFlag Then .SCPTnumValves.FormattedValuePending = SCPTnumValvesSelection_to_SCPTnumValves(strValue1)
                If objLon.SCPTnumValves.UpdateRequired Then IsChanged = True
                MarkControl(cboSCPTnumValves, objLon.SCPTnumValves.UpdateRequired)
            End If

            If ReadControl(nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.Available, strValue1) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTvalveServiceTime.FormattedValuePending = Format(CSng(strValue1), "###0")
                If objLon.UCPTvalveServiceTime.UpdateRequired Then IsChanged = True
                MarkControl(nudUCPTvalveServiceTime, objLon.UCPTvalveServiceTime.UpdateRequired)
            End If
            If ReadControl(nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.Available, strValue1) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTvalveServiceDuration.FormattedValuePending = Format(CSng(strValue1), "###0")
                If objLon.UCPTvalveServiceDuration.UpdateRequired Then IsChanged = True
                MarkControl(nudUCPTvalveServiceDuration, objLon.UCPTvalveServiceDuration.UpdateRequired)
            End If

        End With

        ' False means either that no accepted widget differs or that no widget passed ReadControl
        ' at all.
        Return IsChanged

    End Function

    ''' <summary>
    ''' Adds a container named rootName under parentContainer and fills it with one Parameter per
    ''' available property. Each display text is built as label, space, shown value, then the
    ''' property name in brackets. For example, label "Cycle" with value 15 gives "Cycle 15 [name]".
    ''' Unlike PrintValues, availability is tested directly on the property rather than through
    ''' ReadControl.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)

        Dim ctrRoot As Container = Nothing
        ' The container is attached before any parameter is added, so parentContainer receives an
        ' entry even when no property is available.
        ctrRoot = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(ctrRoot)

        Dim objLon As LnsController = objDevice.Controller

        With objLon

            If .UCPTpwmCycleTime.Available Then
                ' The arguments are the configuration property's name, the display text, False,
                ' and the property object itself, so the copy entry keeps a reference to the live
                ' property.
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.UCPTpwmCycleTime.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblUCPTpwmCycleTime.Text & " " & CStr(nudUCPTpwmCycleTime.Value) & " [" & CType(.UCPTpwmCycleTime.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .UCPTpwmCycleTime))
            End If

            If .SCPTmaxSendTime.Available Then
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.SCPTmaxSendTime.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblSCPTmaxSendTime.Text & " " & CStr(nudSCPTmaxSendTime.Value) & " [" & CType(.SCPTmaxSendTime.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .SCPTmaxSendTime))
            End If

            ' The combo's displayed text goes into the label, which matches what PrintValues
            ' records for the same property.
            If .SCPThvacMode.Available Then
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.SCPThvacMode.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblSCPThvacMode.Text & " " & cboSCPThvacMode.Text & " [" & CType(.SCPThvacMode.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .SCPThvacMode))
            End If
            If .SCPTnumValves.Available Then
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.SCPTnumValves.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblSCPTnumValves.Text & " " & cboSCPTnumValves.Text & " [" & CType(.SCPTnumValves.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .SCPTnumValves))
            End If

            If .UCPTvalveServiceTime.Available Then
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.UCPTvalveServiceTime.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblUCPTvalveServiceTime.Text & " " & CStr(nudUCPTvalveServiceTime.Value) & " [" & CType(.UCPTvalveServiceTime.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .UCPTvalveServiceTime))
            End If
            If .UCPTvalveServiceDuration.Available Then
                ctrRoot.Parameters.Add(New Parameter( _
                                           CType(.UCPTvalveServiceDuration.ConfigProperty, ILcaConfigProperty).Name, _
                                           lblUCPTvalveServiceDuration.Text & " " & CStr(nudUCPTvalveServiceDuration.Value) & " [" & CType(.UCPTvalveServiceDuration.ConfigProperty, ILcaConfigProperty).Name & "]", _
                                           False, _
                                           .UCPTvalveServiceDuration))
            End If

        End With

    End Sub

    ''' <summary>
    ''' Stores the LNS objects first, so they are set even when False is returned. It then builds
    ''' the monitor set inside one transaction: start, create the temporary set, set the options,
    ''' add six monitor points, commit. Any failure after the start cancels the transaction and
    ''' returns False. True is returned only after a successful commit.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                     ByRef network As LcaNetwork, _
                                     ByRef system As LcaSystem, _
                                     ByRef objLonMarkObject As LnsController) As Boolean

        Dim mnvmps As LcaNvMonitorPoints = Nothing
        Dim mnvmp As LcaNvMonitorPoint = Nothing

        mobjLonMarkObject = objLonMarkObject

        mlns = lns
        mnwk = network
        msys = system

        'Start Transantion
        Try
            ' If the transaction cannot start, nothing needs to be cancelled, so the method
            ' returns straight away.
            CType(system, ILcaSystem).StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        'Create Temporary MonitorSet Collection
        Try
            ' Each later step cancels the transaction on failure, so a half-built set is not
            ' committed.
            mmst = CType(network, ILcaNetwork).CreateTemporaryMonitorSet()
        Catch Exp As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            ' NvOptions is read into mnvmo and changed below. Those changes reach the set through
            ' the assignment back to NvOptions at the end of the options block.
            mnvmo = CType(CType(mmst, ILcaMonitorSet).NvOptions, LcaNvMonitorOptions)
        Catch Exp As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        ' Set Monitor Options Collection 
        Try
            CType(mnvmo, ILcaNvMonitorOptions).GenerateInitialFetch = 1 ' False or True
            CType(mnvmo, ILcaNvMonitorOptions).PollInterval = modDefinitions.PollInterval ' Milliseconds - Will Be rounded to nearest 500 ms
            CType(mnvmo, ILcaNvMonitorOptions).ReportByException = 1 ' OnReportByException ; 0 not ok!!
            CType(mmst, ILcaMonitorSet).NvOptions = mnvmo
        Catch Exp As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        ' The three input variables also return their data point into the fields used by the send
        ' buttons. The three outputs are only monitored for display. Each returned tag is kept for
        ' routing in the update handler.
        Try

            'Add SensorNv Monitoring
            mnvmps = CType(mmst, ILcaMonitorSet).NvMonitorPoints

            'All Input Network Variables
            mstrTagnviDewPtSensor = AddNvMonitorPoint(mnvmps, objLonMarkObject.nviDewPtSensor, mdtpnviDewPtSensor)
            mstrTagnviEnergyHoldOff = AddNvMonitorPoint(mnvmps, objLonMarkObject.nviEnergyHoldOff, mdtpnviEnergyHoldOff)
            mstrTagnviApplicMode = AddNvMonitorPoint(mnvmps, objLonMarkObject.nviApplicMode, mdtpnviApplicMode)
            'All Output Network Variables
            mstrTagnvoDewPtSensor = AddNvMonitorPoint(mnvmps, objLonMarkObject.nvoDewPtSensor)
            mstrTagnvoEnergyHoldOff = AddNvMonitorPoint(mnvmps, objLonMarkObject.nvoEnergyHoldOff)
            mstrTagnvoUnitStatus = AddNvMonitorPoint(mnvmps, objLonMarkObject.nvoUnitStatus)

        Catch Exp As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            ' A failed commit returns False without cancelling. mmst stays assigned, but the
            ' caller is told that setup failed.
            CType(system, ILcaSystem).CommitTransaction()
        Catch Exp As Exception
            'In case of error - return error condition
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Shows the management mode and the device state as images and localized texts. The device
    ''' counts as on the network only when the mode is lnsMgmtModePropagateConfigUpdates and the
    ''' device state reads lnsStateCnfgOnline. That result then enables or disables monitoring and
    ''' the energy hold-off button. It reads mobjLonMarkObject, so CreateMonitorSet must have run
    ''' first.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)

        Dim onNet As Boolean
        Dim intDevStat As Integer
        ' lnsStateInvalid is never DevStateOnline, so a failed state read below counts as offline.
        intDevStat = LnsConstDeviceStates.lnsStateInvalid
        onNet = False

        Dim manCode As LnsConstManufacturerCodes
        manCode = CType(device.Controller.LonMarkObject.ManufacturerCode, LnsConstManufacturerCodes)

        ' Only the propagate mode reads the device state. Every other mode shows off-net and
        ' offline without contacting the device.
        Select Case mgmtMode

            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates

                picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource( _
                                                            "frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", _
                                                            True, True)
                Try
                    ' A failure reading the state is swallowed and leaves intDevStat at lnsStateInvalid.
                    intDevStat = CType(device.AppDevice, ILcaAppDevice).State
                Catch ex As Exception
                End Try

                ' Any state other than lnsStateCnfgOnline, including the failed-read default, is
                ' shown as offline and leaves onNet False.
                If intDevStat = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource( _
                                                                   "frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", _
                                                                   True, True)
                    onNet = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource( _
                                                                   "frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", _
                                                                   True, True)
                End If

            Case Else

                picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource( _
                                                            "frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", _
                                                            True, True)

                picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource( _
                                                               "frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", _
                                                               True, True)
        End Select

        ' Enabled is set before unchecking. Unchecking raises CheckedChanged only when the box was
        ' checked, and that handler then disables the monitor set and clears the value boxes.
        chkMonitoring.Enabled = onNet
        ' The button follows the online state only when nviEnergyHoldOff is available.
        ' Otherwise its Enabled value is left as it was.
        If mobjLonMarkObject.nviEnergyHoldOff.Available Then btnnviEnergyHoldOff.Enabled = onNet
        If onNet = False Then chkMonitoring.Checked = False

    End Sub

#End Region

#Region "General event handlers"

    ''' <summary>
    ''' Checking enables the monitor set and then every monitor point in it. Unchecking disables the
    ''' set and clears five of the value text boxes, while the applic-mode combo keeps its last
    ''' entry. It depends on mmst from CreateMonitorSet.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim intCount As Integer = 0 'zum durchlaufen der Nv-Monitore
        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing

        Try
            If chkMonitoring.Checked = True Then
                CType(mmst, ILcaMonitorSet).Enable(True)
                objMonitorPoints = CType(mmst, ILcaMonitorSet).NvMonitorPoints
                ' The point collection is walked from index 1 to Count. An empty collection simply
                ' skips the loop.
                For intCount = 1 To CType(objMonitorPoints, ILcaNvMonitorPoints).Count
                    objNvMonitorPoint = CType(objMonitorPoints, ILcaNvMonitorPoints).Item(intCount)
                    CType(objNvMonitorPoint, ILcaNvMonitorPoint).Enable(True)
                Next

            Else
                CType(mmst, ILcaMonitorSet).Enable(False)
                txtnviEnergyHoldOff.Text = Nothing
                txtnvoEnergyHoldOff.Text = Nothing
                txtnvoDewPtSensor.Text = Nothing
                txtnviDewPtSensor.Text = Nothing
                txtnvoUnitStatus.Text = Nothing
            End If
        Catch ex As Exception
            ' Any failure is shown to the user, for example when mmst is still Nothing. The
            ' checkbox keeps the state the user gave it.
            MsgBox(ex.Message)
        End Try


    End Sub

#End Region

#Region "LonFunctions-Section"

    ''' <summary>
    ''' Handles connection-change events from the object server. Each filter exits early unless the
    ''' network, system and target device handles all match the ones held by this control. The
    ''' network and system checks also exit while CreateMonitorSet has not yet stored those objects.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        If mnwk Is Nothing Then Exit Sub
        If CType(mnwk, ILcaNetwork).Handle <> NetworkHandle Then Exit Sub

        If msys Is Nothing Then Exit Sub
        If CType(msys, ILcaSystem).Handle <> SystemHandle Then Exit Sub

        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If CType(mobjDevice.AppDevice, ILcaAppDevice).Handle <> TargetDeviceHandle Then Exit Sub


    End Sub

    ''' <summary>
    ''' Routes a monitor update to the matching widget by the point's Tag. If the point cannot be
    ''' cast or its tag read, the update is dropped. A tag that matches none of the six stored tags
    ''' falls through without effect, which covers points from other monitor sets on the same
    ''' server.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing

        Dim strTag As String = Nothing

        Try
            objNvMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CType(CType(objNvMonitorPoint, ILcaNvMonitorPoint).Tag, String)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Cases are tried in order and the first match wins, so each update changes at most one
        ' widget.
        Select Case strTag

            Case mstrTagnviEnergyHoldOff
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviEnergyHoldOff, txtnviEnergyHoldOff, mobjLonMarkObject.nviEnergyHoldOff.Available, CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue))
            Case mstrTagnviApplicMode
                objDataPoint = CType(DataPoint, LcaDataPoint)
                ' The applic-mode value passes through the same HVAC-mode mapping as SCPThvacMode,
                ' because its combo uses that selection list. btnnviApplicMode applies the reverse
                ' mapping.
                UpdateControl(lblnviApplicMode, cbonviApplicMode, mobjLonMarkObject.nviApplicMode.Available, SCPThvacMode_to_SCPThvacModeSelection(CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue)))
            Case mstrTagnviDewPtSensor
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviDewPtSensor, txtnviDewPtSensor, mobjLonMarkObject.nviDewPtSensor.Available, CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue))
            Case mstrTagnvoEnergyHoldOff
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoEnergyHoldOff, txtnvoEnergyHoldOff, mobjLonMarkObject.nvoEnergyHoldOff.Available, CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue))
            Case mstrTagnvoUnitStatus
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoUnitStatus, txtnvoUnitStatus, mobjLonMarkObject.nvoUnitStatus.Available, CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue))
            Case mstrTagnvoDewPtSensor
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoDewPtSensor, txtnvoDewPtSensor, mobjLonMarkObject.nvoDewPtSensor.Available, CStr(CType(objDataPoint, ILcaDataPoint).FormattedValue))
        End Select
    End Sub

#End Region

#Region "nup-units specific variables / properties"

#End Region

#Region "nup-units specific event handlers"

    'für Steuerelement ein ValueChanged-Event / entgegen nehmen
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxSendTime.ValueChanged, _
                                                                                              nudUCPTpwmCycleTime.ValueChanged, _
                                                                                              nudUCPTvalveServiceTime.ValueChanged, _
                                                                                              nudUCPTvalveServiceDuration.ValueChanged

        ' Any of the four number boxes raises the same event, so listeners cannot tell which one
        ' changed.
        RaiseEvent ValueChanged(Me, New System.EventArgs)

    End Sub

    'für Steuerelement ein ValueChanged-Event / entgegen nehmen
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim test As Integer = 0
        test = pnlGeneralSettingsControls.Width - 501
    End Sub

#End Region

#Region "Dornevia Wall specific event handlers"

    ''' <summary>
    ''' Enabled by SetMgmtMode only while the device is on the network and nviEnergyHoldOff is
    ''' available.
    ''' </summary>
    Private Sub btnnviEnergyHoldOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviEnergyHoldOff.Click
        Try
            ' Writes the text straight to the network variable. Exceptions, such as text the
            ' data point rejects or a data point not yet assigned, are shown in a message box.
            mdtpnviEnergyHoldOff.FormattedValue = txtnviEnergyHoldOff.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the text box contents as they are to nviDewPtSensor. A value the data point rejects,
    ''' or a data point not yet set by CreateMonitorSet, ends in a message box.
    ''' </summary>
    Private Sub btnnviDewPtSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviDewPtSensor.Click
        Try
            mdtpnviDewPtSensor.FormattedValue = txtnviDewPtSensor.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With no entry selected, SelectedItem is Nothing, so reading Value throws and the error is
    ''' shown in the message box.
    ''' </summary>
    Private Sub btnnviApplicMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviApplicMode.Click
        Try
            ' The chosen entry's value is sent as the HVAC mode it stands for, as for SCPThvacMode.
            mdtpnviApplicMode.FormattedValue = SCPThvacModeSelection_to_SCPThvacMode(CStr(CType(cbonviApplicMode.SelectedItem, ComboBoxItem).Value))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the two configuration combos are listed. Choosing an entry in cbonviApplicMode raises
    ''' no ValueChanged, and that value is sent only through its button.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboSCPThvacMode.SelectedIndexChanged, _
            cboSCPTnumValves.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs) 'Raise an event to the caller
    End Sub

#End Region

End Class
