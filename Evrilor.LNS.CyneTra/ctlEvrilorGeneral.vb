' Binds seven configuration properties of a device's node object to numeric and combo controls and
' moves values both ways. UpdateControls shows either the current or the pending property values,
' and ReadValues refreshes the current values from the device before showing them. WriteValues and
' TransferValues copy control contents back into the pending values: the first then writes them,
' the second only reports and marks what still needs an update. PrintValues and
' CreateParameterCopyEntries turn the same controls into printable entries and copy parameters.
' CreateMonitorSet builds a temporary monitor set inside a transaction and keeps it in shared
' global fields, and any control edit surfaces as one ValueChanged event.
Partial Friend Class ctlEvrilorGeneral
    ''' <summary>
    ''' Raised for an edit in any of the five numeric and two combo controls; the sender is always
    ''' this control, not the edited child, so listeners have to read the values again themselves.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Filled only by the constructor taking a form or by the MainForm setter. TransferValues reads
    ''' its LoadFileFlag, so it must be set before that call.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing

    ''' <summary>
    ''' Hands out the base class's own child collection, so callers adding or removing controls
    ''' through it change this control's children.
    ''' </summary>
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return MyBase.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return MyBase.Controls.Count > 0
        End Get
    End Property

    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' PendingValue False shows the values last read, True shows the values queued for writing.
    ''' Each call passes the matching label and input, the Available flag, the value, a lower and an
    ''' upper bound and one further number, with the same bounds and numbers in both branches.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' A missing device leaves the controls as they are instead of failing.
        If objDevice Is Nothing Then Return
        With objDevice.NodeObject
            ' Steuerelemente aktuallisieren.
            If Not PendingValue Then
                ' Aktuelle Werte aktualisieren.
                UpdateControl(lblUCPTspMinValue, nudUCPTspMinValue, .UCPTspMinValue.Available, .UCPTspMinValue.FormattedValue, -273.17D, 327.67D, -3, Nothing)
                UpdateControl(lblUCPTspMaxValue, nudUCPTspMaxValue, .UCPTspMaxValue.Available, .UCPTspMaxValue.FormattedValue, -273.17D, 327.67D, 3, Nothing)
                ' The fan stage combo gets zero for both bounds, unlike the numeric inputs.
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValue, 0, 0, 3, Nothing)
                UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, .SCPTbypassTime.Available, .SCPTbypassTime.FormattedValue, 0, 65535, 90, Nothing)
                UpdateControl(lblUCPTenoceanRcvTm, nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.Available, .UCPTenoceanRcvTime.FormattedValue, 0, 65535, 60, Nothing)
                ' This text goes through SNVTstate_to_Integer before reaching the combo;
                ' WriteValues and TransferValues use Integer_to_SNVTstate on the way back.
                UpdateControl(lblUCPTgeneralCP1, cboUCPTgeneralCP1, .UCPTgeneralCP1.Available, SNVTstate_to_Integer(.UCPTgeneralCP1.FormattedValue), 0, 65535, 1, Nothing)
                ' The upper bound has one decimal, matching the "###0.0" format used when this
                ' value is written.
                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValue, 0, 6553.5D, 0, Nothing)
            Else
                ' Aktuellen Wert aktualisieren.
                UpdateControl(lblUCPTspMinValue, nudUCPTspMinValue, .UCPTspMinValue.Available, .UCPTspMinValue.FormattedValuePending, -273.17D, 327.67D, -3, Nothing)
                UpdateControl(lblUCPTspMaxValue, nudUCPTspMaxValue, .UCPTspMaxValue.Available, .UCPTspMaxValue.FormattedValuePending, -273.17D, 327.67D, 3, Nothing)
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValuePending, 0, 0, 3, Nothing)
                UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, .SCPTbypassTime.Available, .SCPTbypassTime.FormattedValuePending, 0, 65535, 90, Nothing)
                UpdateControl(lblUCPTenoceanRcvTm, nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.Available, .UCPTenoceanRcvTime.FormattedValuePending, 0, 65535, 60, Nothing)
                UpdateControl(lblUCPTgeneralCP1, cboUCPTgeneralCP1, .UCPTgeneralCP1.Available, SNVTstate_to_Integer(.UCPTgeneralCP1.FormattedValuePending), 0, 65535, 1, Nothing)
                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValuePending, 0, 6553.5D, 0, Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads all seven properties from the device and then shows them. objDevice must not be
    ''' Nothing, because NodeObject is read before anything else.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.NodeObject
            .UCPTspMinValue.ReadValue()
            .UCPTspMaxValue.ReadValue()
            .UCPTfanSpdStages.ReadValue()
            .SCPTbypassTime.ReadValue()
            .UCPTenoceanRcvTime.ReadValue()
            .UCPTgeneralCP1.ReadValue()
            .SCPTmaxSendTime.ReadValue()
            ' Called without PendingValue, so the freshly read current values are shown, not the
            ' pending ones.
            UpdateControls(objDevice)
        End With
    End Sub
    ''' <summary>
    ''' Copies each available control value into the matching pending value and writes it.
    ''' WhenChangedOnly and WhenCheckedOnly are passed unchanged to every WriteValue call.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        ' Objekt aktuallisieren.
        Dim value As String = Nothing
        ' value is shared by all seven ReadControl calls and is only used on the line whose
        ' ReadControl returned True.
        With objDevice.NodeObject
        ' The colon makes both statements part of the single-line If, so the pending value is
        ' assigned and then written only when ReadControl succeeds, and always in that order.
        If ReadControl(nudUCPTspMinValue, .UCPTspMinValue.Available, value) Then .UCPTspMinValue.FormattedValuePending = Format(CSng(value), "###0.00") : .UCPTspMinValue.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        If ReadControl(nudUCPTspMaxValue, .UCPTspMaxValue.Available, value) Then .UCPTspMaxValue.FormattedValuePending = Format(CSng(value), "###0.00") : .UCPTspMaxValue.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        ' Combo and whole-number texts are passed on without formatting.
        If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, value) Then .UCPTfanSpdStages.FormattedValuePending = value : .UCPTfanSpdStages.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, value) Then .SCPTbypassTime.FormattedValuePending = value : .SCPTbypassTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        If ReadControl(nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.Available, value) Then .UCPTenoceanRcvTime.FormattedValuePending = value : .UCPTenoceanRcvTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        ' CInt converts the combo's value text; a text that is not a number throws here.
        If ReadControl(cboUCPTgeneralCP1, .UCPTgeneralCP1.Available, value) Then .UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(CInt(value)) : .UCPTgeneralCP1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        ' Max send time keeps one decimal, e.g. 12 becomes "12.0".
        If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, value) Then .SCPTmaxSendTime.FormattedValuePending = Format(CSng(value), "###0.0") : .SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End With

        ' Steuerelement aktuallisieren.
        UpdateControls(objDevice)
    End Sub
    ''' <summary>
    ''' Appends one entry per available property to objDeviceInformation.Parameters. Each entry
    ''' carries the device name, the headline, a section label, the property label and the shown
    ''' value.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        ' Steuerung bedingt den Ausdruck von bedienrelevanten Informationen.
        Dim strValue As String = Nothing
        With objDevice.NodeObject
            ' ReadControl only serves as the availability gate here; the printed value comes
            ' straight from the control's Value or Text, not from strValue.
            If ReadControl(nudUCPTspMinValue, .UCPTspMinValue.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblSensorSettings.Text, lblUCPTspMinValue.Text, CStr(nudUCPTspMinValue.Value)))
            If ReadControl(nudUCPTspMaxValue, .UCPTspMaxValue.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblSensorSettings.Text, lblUCPTspMaxValue.Text, CStr(nudUCPTspMaxValue.Value)))
            ' Combos print their visible text rather than the value behind it.
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblSensorSettings.Text, lblUCPTfanSpdStages.Text, cboUCPTfanSpdStages.Text))
            If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblSensorSettings.Text, lblSCPTbypassTime.Text, CStr(nudSCPTbypassTime.Value)))
            If ReadControl(nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblSensorSettings.Text, lblUCPTenoceanRcvTm.Text, CStr(nudUCPTenoceanRcvTm.Value)))
            ' The last two entries go under the receiver section label, the first five under the
            ' sensor section.
            If ReadControl(cboUCPTgeneralCP1, .UCPTgeneralCP1.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblReceiverSettings.Text, lblUCPTgeneralCP1.Text, cboUCPTgeneralCP1.Text))
            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblReceiverSettings.Text, lblSCPTmaxSendTime.Text, CStr(nudSCPTmaxSendTime.Value)))
        End With

    End Sub
    ''' <summary>
    ''' Pushes control contents into the pending values and marks each control by whether its
    ''' property still needs an update. Returns True if at least one property does.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        ' Steuerung bedingt die Übertragung von Inhalten in ermöglichte oder benötigte Controls.
        Dim value As String = Nothing, updateWasRequired As Boolean = False
        ' Unlike WriteValues, nothing is written to the device here.
        With objDevice.NodeObject
            If ReadControl(nudUCPTspMinValue, .UCPTspMinValue.Available, value) Then
                ' Setpoint limits get two decimals, e.g. -1.5 becomes "-1.50", as in WriteValues.
                ' Format and CSng follow the current culture, so the separator may be a comma.
                If Not mfrmMain.LoadFileFlag Then .UCPTspMinValue.FormattedValuePending = Format(CSng(value), "###0.00")
                ' UpdateRequired is checked even when LoadFileFlag blocked the assignment, so
                ' values loaded from a file are still compared and marked.
                If .UCPTspMinValue.UpdateRequired Then updateWasRequired = True
                ' The flag is passed whether True or False, so every available control is marked
                ' again on each call, not only when an update is pending.
                MarkControl(nudUCPTspMinValue, .UCPTspMinValue.UpdateRequired)
            End If
            If ReadControl(nudUCPTspMaxValue, .UCPTspMaxValue.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTspMaxValue.FormattedValuePending = Format(CSng(value), "###0.00")
                If .UCPTspMaxValue.UpdateRequired Then updateWasRequired = True
                MarkControl(nudUCPTspMaxValue, .UCPTspMaxValue.UpdateRequired)
            End If
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTfanSpdStages.FormattedValuePending = value
                If .UCPTfanSpdStages.UpdateRequired Then updateWasRequired = True
                MarkControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.UpdateRequired)
            End If
            If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .SCPTbypassTime.FormattedValuePending = value
                If .SCPTbypassTime.UpdateRequired Then updateWasRequired = True
                MarkControl(nudSCPTbypassTime, .SCPTbypassTime.UpdateRequired)
            End If
            If ReadControl(nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTenoceanRcvTime.FormattedValuePending = value
                If .UCPTenoceanRcvTime.UpdateRequired Then updateWasRequired = True
                MarkControl(nudUCPTenoceanRcvTm, .UCPTenoceanRcvTime.UpdateRequired)
            End If
            If ReadControl(cboUCPTgeneralCP1, .UCPTgeneralCP1.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(CInt(value))
                If .UCPTgeneralCP1.UpdateRequired Then updateWasRequired = True
                MarkControl(cboUCPTgeneralCP1, .UCPTgeneralCP1.UpdateRequired)
            End If
            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, value) Then
                If Not mfrmMain.LoadFileFlag Then .SCPTmaxSendTime.FormattedValuePending = Format(CSng(value), "###0.0")
                If .SCPTmaxSendTime.UpdateRequired Then updateWasRequired = True
                MarkControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.UpdateRequired)
            End If
        End With
        ' E.g. if only the bypass time still differs, five flags stay False, one is True and the
        ' result is True.
        Return updateWasRequired
    End Function

    ''' <summary>
    ''' Builds a LonMark object container named rootName under parentContainer and fills it with one
    ''' copy parameter per available property.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objConfig As Container = Nothing

        objConfig = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        ' The container is added to the parent first; its parameters are added to the same
        ' objConfig afterwards.
        parentContainer.Containers.Add(objConfig)

        With objDevice.NodeObject
            ' Availability is checked directly on the property here, not through ReadControl as in
            ' the other methods.
            If .UCPTspMinValue.Available Then
                ' The display text is the label, the current control value and the config property
                ' name in brackets, e.g. label "Min", value 18 and name X give "Min 18 [X]". The
                ' property object itself is attached for the later copy.
                objConfig.Parameters.Add(New Parameter(CType(.UCPTspMinValue.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTspMinValue.Text & " " & CStr(nudUCPTspMinValue.Value) & " [" & CType(.UCPTspMinValue.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTspMinValue))
            End If
            If .UCPTspMaxValue.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.UCPTspMaxValue.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTspMaxValue.Text & " " & CStr(nudUCPTspMaxValue.Value) & " [" & CType(.UCPTspMaxValue.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTspMaxValue))
            End If
            If .UCPTfanSpdStages.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.UCPTfanSpdStages.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTfanSpdStages.Text & " " & cboUCPTfanSpdStages.Text & " [" & CType(.UCPTfanSpdStages.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTfanSpdStages))
            End If
            If .SCPTbypassTime.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.SCPTbypassTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblSCPTbypassTime.Text & " " & CStr(nudSCPTbypassTime.Value) & " [" & CType(.SCPTbypassTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .SCPTbypassTime))
            End If
            If .UCPTenoceanRcvTime.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.UCPTenoceanRcvTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTenoceanRcvTm.Text & " " & CStr(nudUCPTenoceanRcvTm.Value) & " [" & CType(.UCPTenoceanRcvTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTenoceanRcvTime))
            End If
            If .UCPTgeneralCP1.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.UCPTgeneralCP1.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTgeneralCP1.Text & " " & cboUCPTgeneralCP1.Text & " [" & CType(.UCPTgeneralCP1.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTgeneralCP1))
            End If
            If .SCPTmaxSendTime.Available Then
                objConfig.Parameters.Add(New Parameter(CType(.SCPTmaxSendTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblSCPTmaxSendTime.Text & " " & CStr(nudSCPTmaxSendTime.Value) & " [" & CType(.SCPTmaxSendTime.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .SCPTmaxSendTime))
            End If

        End With
    End Sub
    ''' <summary>
    ''' Creates a temporary monitor set on the network that watches two learn inputs of
    ''' objLonMarkObject, all inside one system transaction. Returns False at the first failing
    ''' step.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean
        ' Aufzeichnung konfigurieren!
        Dim nvMonitorOptions As Echelon.LNS.Interop.LcaNvMonitorOptions
        Dim nvMonitorPoint As Echelon.LNS.Interop.LcaNvMonitorPoint
        Dim nvMonitorPoints As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        nvMonitorPoint = Nothing
        nvMonitorOptions = Nothing

        Try
            ' If the transaction cannot start, nothing has been changed yet, so it returns without
            ' cancelling.
            system.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        Try
            ' Kept in the global gmstLearn, replacing any set held there before.
            gmstLearn = network.CreateTemporaryMonitorSet
        Catch ex As Exception
            ' Each failing step between start and commit cancels the transaction, so a half-built
            ' monitor set is not committed.
            system.CancelTransaction()
            Return False
        End Try

        Try
            nvMonitorOptions = gmstLearn.NvOptions
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' Asks for an initial fetch, polling at modDefinitions.PollInterval and reporting by
            ' exception; these settings take 1 rather than True.
            nvMonitorOptions.GenerateInitialFetch = 1
            nvMonitorOptions.PollInterval = modDefinitions.PollInterval
            nvMonitorOptions.ReportByException = 1
            ' The options are read, changed and assigned back as a whole object.
            gmstLearn.NvOptions = nvMonitorOptions
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            nvMonitorPoints = gmstLearn.NvMonitorPoints
            ' The tag returned for each point goes into a global field, next to the global data
            ' point type passed in.
            gstrTagnviLearnSensor = AddNvMonitorPoint(nvMonitorPoints, objLonMarkObject.nviLearnSensor, gdtpnviLearnSensor)
            ' nviLearnTrans is registered under the trans sensor tag and data point type.
            gstrTagnviTransSensor = AddNvMonitorPoint(nvMonitorPoints, objLonMarkObject.nviLearnTrans, gdtpnviTransSensor)
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try


        Try
            ' A failing commit returns False without calling CancelTransaction.
            system.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ' Erzeugt ein neues Steuerelement.
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm
    End Sub


    ' Erzeugt ein neues Steuerelement.
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTenoceanRcvTm.ValueChanged, nudSCPTmaxSendTime.ValueChanged, nudSCPTbypassTime.ValueChanged, nudUCPTspMinValue.ValueChanged, nudUCPTspMaxValue.ValueChanged
        ' One handler serves all five numeric inputs, so the event does not say which value
        ' changed.
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' A selection change in either combo raises the same event as a numeric edit.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTfanSpdStages.SelectedIndexChanged, cboUCPTgeneralCP1.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

End Class
