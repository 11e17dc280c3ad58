' Shows, edits and live-monitors one controller's settings inside a form control. Configuration
' properties follow one path: ReadValues reads them from the device and UpdateControls fills the
' controls. In the other direction, ReadControl pulls values out of the controls; WriteValues
' stages and writes them, and TransferValues only stages them and flags differences. Network
' variables come from a temporary monitor set that CreateMonitorSet builds, and object-server
' update events route their values to text boxes by tag. CreateMonitorSet must run before
' SetMgmtMode, the monitoring check box or the send buttons, because it sets the controller,
' monitor set and data point fields they use.
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.Interop

Partial Friend Class ctlEvrilorControlSettings

    ''' <summary>
    ''' Raised by the numeric up-downs and the three configuration combo boxes, with empty
    ''' EventArgs, so a listener learns that something changed but not which control.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Declared WithEvents so the handlers below receive the server's monitor-point and
    ''' connection-change events; it stays Nothing, and no events arrive, until CreateMonitorSet
    ''' assigns it.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Kept so CreateMonitorSet can create the monitor set and so connection-change events can be
    ''' filtered by network handle.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    ''' <summary>
    ''' Runs the transaction around monitor set creation and filters connection-change events by
    ''' system handle.
    ''' </summary>
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Set in CreateMonitorSet and read afterwards by SetMgmtMode and the update handler for the
    ''' network variables' Available flags.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set holding all six network variable points; the monitoring check box
    ''' enables and disables it as a whole.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing 'Interop
    Private mnvmo As LcaNvMonitorOptions = Nothing 'Interop
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint; the update handler matches each incoming point's Tag
    ''' against these six strings to pick the control to fill.
    ''' </summary>
    Private mstrTagnviDewPtSensor As String
    Private mstrTagnviEnergyHoldOff As String
    Private mstrTagnviApplicMode As String
    Private mstrTagnvoDewPtSensor As String
    Private mstrTagnvoEnergyHoldOff As String
    Private mstrTagnvoUnitStatus As String
    ''' <summary>
    ''' Only the three inputs have data point fields, because only inputs have send buttons; the
    ''' outputs are display-only.
    ''' </summary>
    Private mdtpnviApplicMode As LcaDataPoint = Nothing
    Private mdtpnviDewPtSensor As LcaDataPoint = Nothing
    Private mdtpnviEnergyHoldOff As LcaDataPoint = Nothing

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    ''' <summary>
    ''' True once the designer has added child controls.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Every row gets its availability; only configuration properties also get a value, taken from
    ''' FormattedValue or, when PendingValue is True, from the staged FormattedValuePending. Network
    ''' variable text is left to monitor updates. A Nothing device returns without touching any
    ''' control.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice Is Nothing Then Return

        With objDevice.Controller
            ' The existing handler also means a missing object name leaves the headline unchanged.
            Try
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, .LonMarkObject.LonMarkObject.Name)
            Catch ex As Exception
                ' dummy exception handler, avoids execution error when displayed on ce/vs automatically
            End Try

            ' Network variable rows are only shown or hidden here; their values arrive through
            ' mlns_OnNvMonitorPointUpdateEvent.
            Call modControls.UpdateControl(lblnviApplicMode, cbonviApplicMode, .nviApplicMode.Available)
            Call modControls.UpdateControl(lblnviDewPtSensor, txtnviDewPtSensor, .nviDewPtSensor.Available)
            Call modControls.UpdateControl(lblnviEnergyHoldOff, txtnviEnergyHoldOff, .nviEnergyHoldOff.Available)

            Call modControls.UpdateControl(lblnvoEnergyHoldOff, txtnvoEnergyHoldOff, .nvoEnergyHoldOff.Available)
            Call modControls.UpdateControl(lblnvoDewPtSensor, txtnvoDewPtSensor, .nvoDewPtSensor.Available)
            Call modControls.UpdateControl(lblnvoUnitStatus, txtnvoUnitStatus, .nvoUnitStatus.Available)

            If PendingValue = False Then
                ' Both branches pass the same trailing numbers, so only the value source differs
                ' between device and pending mode.
                Call modControls.UpdateControl(lblUCPTpwmCycleTime, nudUCPTpwmCycleTime, .UCPTpwmCycleTime.Available, .UCPTpwmCycleTime.FormattedValue, 0, 100, 15)
                Call modControls.UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValue, 0, 6553.5, 0.3)

                ' Device values are turned into combo selection keys here; WriteValues and
                ' TransferValues use the reverse conversions.
                Call modControls.UpdateControl(lblSCPThvacMode, cboSCPThvacMode, .SCPThvacMode.Available, SCPThvacMode_to_SCPThvacModeSelection(.SCPThvacMode.FormattedValue))
                Call modControls.UpdateControl(lblSCPTnumValves, cboSCPTnumValves, .SCPTnumValves.Available, SCPTnumValves_to_SCPTnumValvesSelection(.SCPTnumValves.FormattedValue))
                ' Shifts take precedence over And, so this is (value >> 0) And 1, and a zero shift
                ' leaves only bit 0. For example 5 gives "1" and 6 gives "0".
                Call modControls.UpdateControl(lblUCPTgeneralCP10, cboUCPTgeneralCP10, .UCPTgeneralCP1.Available, CStr(SNVTstate_to_Integer(.UCPTgeneralCP1.FormattedValue) >> 0 And 1), 0, 65535, 1)

            Else ' use pending values
                Call modControls.UpdateControl(lblUCPTpwmCycleTime, nudUCPTpwmCycleTime, .UCPTpwmCycleTime.Available, .UCPTpwmCycleTime.FormattedValuePending, 0, 100, 15)
                Call modControls.UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValuePending, 0, 6553.5, 0.3)

                Call modControls.UpdateControl(lblSCPThvacMode, cboSCPThvacMode, .SCPThvacMode.Available, SCPThvacMode_to_SCPThvacModeSelection(.SCPThvacMode.FormattedValuePending))
                Call modControls.UpdateControl(lblSCPTnumValves, cboSCPTnumValves, .SCPTnumValves.Available, SCPTnumValves_to_SCPTnumValvesSelection(.SCPTnumValves.FormattedValuePending))
                Call modControls.UpdateControl(lblUCPTgeneralCP10, cboUCPTgeneralCP10, .UCPTgeneralCP1.Available, CStr(SNVTstate_to_Integer(.UCPTgeneralCP1.FormattedValuePending) >> 0 And 1), 0, 65535, 1)

            End If

        End With

    End Sub

    ''' <summary>
    ''' Reads the five configuration properties from the device, then refreshes with PendingValue
    ''' False so the controls show the freshly read values. Network variables are not read here.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.Controller
            .UCPTpwmCycleTime.ReadValue()
            .SCPTmaxSendTime.ReadValue()
            .SCPThvacMode.ReadValue()
            .SCPTnumValves.ReadValue()
            .UCPTgeneralCP1.ReadValue()

            Call UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' For each property that ReadControl yields, the control text is formatted, staged as the
    ''' pending value and then written with the two flags. The closing UpdateControls uses device
    ''' values, so after the writes the controls show what the device holds. The Hook locals are not
    ''' used.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, WhenChangedOnly As Boolean, WhenCheckedOnly As Boolean)
        Dim tmpValue As String = Nothing
        Dim HookBegin As String = Nothing
        Dim HookMiddle As String = Nothing
        Dim HookEnd As String = Nothing
        Dim Hook0 As String = Nothing
        Dim Hook1 As String = Nothing
        Dim Hook2 As String = Nothing

        With objDevice.Controller
            ' ReadControl gets the availability flag and fills tmpValue by reference; the property
            ' is touched only when it returns True.
            If ReadControl(nudUCPTpwmCycleTime, .UCPTpwmCycleTime.Available, tmpValue) Then
                ' "##0" rounds to a whole number, so a control value of 14.6 is staged as "15".
                .UCPTpwmCycleTime.FormattedValuePending = Format(CSng(tmpValue), "##0")
                .UCPTpwmCycleTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, tmpValue) Then
                ' One decimal place: 12.34 is staged as "12.3" and 0 as "0.0".
                .SCPTmaxSendTime.FormattedValuePending = Format(CSng(tmpValue), "###0.0")
                .SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(cboSCPThvacMode, .SCPThvacMode.Available, tmpValue) Then
                .SCPThvacMode.FormattedValuePending = SCPThvacModeSelection_to_SCPThvacMode(tmpValue)
                .SCPThvacMode.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboSCPTnumValves, .SCPTnumValves.Available, tmpValue) Then
                .SCPTnumValves.FormattedValuePending = SCPTnumValvesSelection_to_SCPTnumValves(tmpValue)
                .SCPTnumValves.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTgeneralCP10, .UCPTgeneralCP1.Available, tmpValue) Then
                ' The combo's selected value is converted to an integer and then to the property's
                ' state form.
                .UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(CInt(tmpValue))
                .UCPTgeneralCP1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            Call UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' Adds one printable entry per available property: device name, headline, section label, row
    ''' label and the value shown on screen. Numeric rows use the up-down Value and combo rows use
    ''' the visible text, not device values; ReadControl only decides whether a row is printed.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim tmpValue As String = Nothing
        Dim HookBegin As String = Nothing
        Dim HookMiddle As String = Nothing
        Dim HookEnd As String = Nothing

        With objDevice.Controller
            If ReadControl(nudUCPTpwmCycleTime, .UCPTpwmCycleTime.Available, tmpValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTpwmCycleTime.Text, CStr(nudUCPTpwmCycleTime.Value)))
            End If
            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, tmpValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxSendTime.Text, CStr(nudSCPTmaxSendTime.Value)))
            End If

            If ReadControl(cboSCPThvacMode, .SCPThvacMode.Available, tmpValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPThvacMode.Text, cboSCPThvacMode.Text))
            End If
            If ReadControl(cboSCPTnumValves, .SCPTnumValves.Available, tmpValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTnumValves.Text, cboSCPTnumValves.Text))
            End If
            If ReadControl(cboUCPTgeneralCP10, .UCPTgeneralCP1.Available, tmpValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTgeneralCP10.Text, cboUCPTgeneralCP10.Text))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Stages control values as pending values, unless the main form's LoadFileFlag is set, and
    ''' then reads each property's UpdateRequired flag. Nothing is written to the device. For
    ''' example, if only SCPTnumValves reports UpdateRequired, the result is True and
    ''' cboSCPTnumValves is the control marked for it. mfrmMain must be set, which the constructor
    ''' does.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim tmpValue As String = Nothing
        Dim HookBegin As String = Nothing
        Dim HookMiddle As String = Nothing
        Dim HookEnd As String = Nothing
        Dim Hook0 As String = Nothing
        Dim Hook1 As String = Nothing
        Dim Hook2 As String = Nothing
        Dim UpdateRequired As Boolean = False

        With objDevice.Controller
            If ReadControl(nudUCPTpwmCycleTime, .UCPTpwmCycleTime.Available, tmpValue) Then
                ' While a file is loading, the pending value already in place is kept, and only
                ' its UpdateRequired state is checked and marked.
                If mfrmMain.LoadFileFlag Then
                Else
                    ' "#0" gives the same whole-number rounding as "##0" in WriteValues; 100 is
                    ' still formatted as "100".
                    .UCPTpwmCycleTime.FormattedValuePending = Format(CSng(tmpValue), "#0")
                End If

                If .UCPTpwmCycleTime.UpdateRequired Then UpdateRequired = True
                ' Called whether the flag is True or False, so each control's mark follows the
                ' current flag.
                Call MarkControl(nudUCPTpwmCycleTime, .UCPTpwmCycleTime.UpdateRequired)
            End If
            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, tmpValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTmaxSendTime.FormattedValuePending = Format(CSng(tmpValue), "###0.0")
                End If

                If .SCPTmaxSendTime.UpdateRequired Then UpdateRequired = True
                Call MarkControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.UpdateRequired)
            End If

            If ReadControl(cboSCPThvacMode, .SCPThvacMode.Available, tmpValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPThvacMode.FormattedValuePending = SCPThvacModeSelection_to_SCPThvacMode(tmpValue)
                End If

                If .SCPThvacMode.UpdateRequired Then UpdateRequired = True
                Call MarkControl(cboSCPThvacMode, .SCPThvacMode.UpdateRequired)
            End If
            If ReadControl(cboSCPTnumValves, .SCPTnumValves.Available, tmpValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTnumValves.FormattedValuePending = SCPTnumValvesSelection_to_SCPTnumValves(tmpValue)
                End If

                If .SCPTnumValves.UpdateRequired Then UpdateRequired = True
                Call MarkControl(cboSCPTnumValves, .SCPTnumValves.UpdateRequired)
            End If
            If ReadControl(cboUCPTgeneralCP10, .UCPTgeneralCP1.Available, tmpValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(CInt(tmpValue))
                End If

                If .UCPTgeneralCP1.UpdateRequired Then UpdateRequired = True
                Call MarkControl(cboUCPTgeneralCP10, .UCPTgeneralCP1.UpdateRequired)
            End If
        End With
        Return UpdateRequired
    End Function

    ''' <summary>
    ''' The category container is added to the parent before it is filled, so it stays there even
    ''' when no property is available. Each available property adds one Parameter whose text is the
    ''' row label, the current control value and the property name in brackets, e.g. label, then 15,
    ''' then [name].
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim ctnCategory As Container = Nothing

        ctnCategory = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(ctnCategory)

        With objDevice.Controller
            If .UCPTpwmCycleTime.Available Then ctnCategory.Parameters.Add(New Parameter(.UCPTpwmCycleTime.ConfigProperty.Name, lblUCPTpwmCycleTime.Text & " " & nudUCPTpwmCycleTime.Value & " [" & .UCPTpwmCycleTime.ConfigProperty.Name & "]", False, .UCPTpwmCycleTime))
            If .SCPTmaxSendTime.Available Then ctnCategory.Parameters.Add(New Parameter(.SCPTmaxSendTime.ConfigProperty.Name, lblSCPTmaxSendTime.Text & " " & nudSCPTmaxSendTime.Value & " [" & .SCPTmaxSendTime.ConfigProperty.Name & "]", False, .SCPTmaxSendTime))

            If .SCPThvacMode.Available Then ctnCategory.Parameters.Add(New Parameter(.SCPThvacMode.ConfigProperty.Name, lblSCPThvacMode.Text & " " & cboSCPThvacMode.Text & " [" & .SCPThvacMode.ConfigProperty.Name & "]", False, .SCPThvacMode))
            If .SCPTnumValves.Available Then ctnCategory.Parameters.Add(New Parameter(.SCPTnumValves.ConfigProperty.Name, lblSCPTnumValves.Text & " " & cboSCPTnumValves.Text & " [" & .SCPTnumValves.ConfigProperty.Name & "]", False, .SCPTnumValves))
            If .UCPTgeneralCP1.Available Then ctnCategory.Parameters.Add(New Parameter(.UCPTgeneralCP1.ConfigProperty.Name, lblUCPTgeneralCP10.Text & " " & cboUCPTgeneralCP10.Text & " [" & .UCPTgeneralCP1.ConfigProperty.Name & "]", False, .UCPTgeneralCP1))

        End With
    End Sub

    ''' <summary>
    ''' Builds the temporary monitor set inside a system transaction and returns True only if the
    ''' commit succeeds. Each step has its own Try block: a failure cancels the transaction and
    ''' returns False, while a commit failure returns False without cancelling. The references are
    ''' stored before the transaction starts, so they stay set even when False is returned.
    ''' </summary>
    Public Function CreateMonitorSet( _
                            ByRef lns As LcaObjectServer, _
                            ByRef network As LcaNetwork, _
                            ByRef system As LcaSystem, _
                            ByRef objLonMarkObject As LnsController) As Boolean
        Dim mnps As LcaNvMonitorPoints = Nothing 'Interop
        Dim mnp As LcaNvMonitorPoint = Nothing 'Interop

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
            mmst = network.CreateTemporaryMonitorSet() 'Interop
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try
        Try
            mnvmo = mmst.NvOptions 'Interop
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try
        Try
            ' The options object is taken from the set, changed, then assigned back through
            ' NvOptions.
            mnvmo.GenerateInitialFetch = CShort(1)
            mnvmo.PollInterval = modDefinitions.PollInterval ' every half second
            mnvmo.ReportByException = CShort(1)
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            msys.CancelTransaction()
            Return False
        End Try
        Try
            mnps = mmst.NvMonitorPoints
            ' Inputs pass their data point field as well, so the send buttons have something to
            ' write through; outputs are registered with only a tag.
            mstrTagnviDewPtSensor = AddNvMonitorPoint(mnps, objLonMarkObject.nviDewPtSensor, mdtpnviDewPtSensor)
            mstrTagnviEnergyHoldOff = AddNvMonitorPoint(mnps, objLonMarkObject.nviEnergyHoldOff, mdtpnviEnergyHoldOff)
            mstrTagnviApplicMode = AddNvMonitorPoint(mnps, objLonMarkObject.nviApplicMode, mdtpnviApplicMode)

            mstrTagnvoDewPtSensor = AddNvMonitorPoint(mnps, objLonMarkObject.nvoDewPtSensor)

            mstrTagnvoEnergyHoldOff = AddNvMonitorPoint(mnps, objLonMarkObject.nvoEnergyHoldOff)
            mstrTagnvoUnitStatus = AddNvMonitorPoint(mnps, objLonMarkObject.nvoUnitStatus)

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
    ''' Sets the management-mode and device-state icons and texts, and allows monitoring only in
    ''' propagate mode with the device state at lnsStateCnfgOnline. Defer mode always shows offline.
    ''' A mode matching neither case leaves the icons unchanged but still disables monitoring.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' Starts at lnsStateInvalid so that an on-net device whose state cannot be read counts as offline.
        Dim DeviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim EnableMonitoring As Boolean = False
        ' update device state information
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)
                Try
                    DeviceState = CType(device.AppDevice.State, LnsConstDeviceStates)
                Catch ex As Exception

                End Try
                If DeviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    EnableMonitoring = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case LnsConstMgmtModes.lnsMgmtModeDeferConfigUpdates
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)

                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
        End Select

        ' This check box is the only way the user can enable the monitor set.
        chkMonitoring.Enabled = EnableMonitoring

        ' Needs CreateMonitorSet to have run first, because mobjLonMarkObject is set there. The
        ' hold-off button follows the monitoring state only when nviEnergyHoldOff is available.
        ' Otherwise its enabled state is left as it was.
        If mobjLonMarkObject.nviEnergyHoldOff.Available Then
            btnnviEnergyHoldOff.Enabled = EnableMonitoring
        End If

        ' Setting Checked to False raises CheckedChanged only if the box was checked, which
        ' disables the monitor set and clears the displayed values.
        If Not EnableMonitoring Then chkMonitoring.Checked = False
    End Sub

    ''' <summary>
    ''' Checking enables the set and then every point in it; the collection is walked from 1 to
    ''' Count. Unchecking disables only the set, so points stay enabled and are re-enabled on the
    ''' next check. Any exception, such as mmst still Nothing because CreateMonitorSet failed, is
    ''' shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim mnps As LcaNvMonitorPoints = Nothing
        Dim mnp As LcaNvMonitorPoint = Nothing
        Dim i As Integer = 0
        Try
            If chkMonitoring.Checked Then


                mmst.Enable(True)
                mnps = mmst.NvMonitorPoints()
                For i = 1 To mnps.Count
                    mnp = mnps.Item(i)
                    mnp.Enable(True)
                Next
            Else
                mmst.Enable(False)

                ' The text boxes are cleared so stale readings are not shown while monitoring is
                ' off; cbonviApplicMode keeps its selection.
                txtnviEnergyHoldOff.Text = Nothing
                txtnvoEnergyHoldOff.Text = Nothing

                txtnvoDewPtSensor.Text = Nothing
                txtnviDewPtSensor.Text = Nothing

                txtnvoUnitStatus.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns unless the event belongs to this control's network, system and device handles; past
    ''' those checks the event causes no change.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        If mnwk Is Nothing Then
            Exit Sub
        Else
            If mnwk.Handle <> NetworkHandle Then Exit Sub
        End If
        If msys Is Nothing Then
            Exit Sub
        Else
            If msys.Handle <> SystemHandle Then Exit Sub
        End If
        ' Reads mobjDevice, which the Device property sets.
        If mobjDevice.AppDevice Is Nothing Then
            Exit Sub
        Else
            If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub
        End If

        If mobjLonMarkObject Is Nothing = False Then
            With mobjLonMarkObject
            End With
        End If
    End Sub

    ''' <summary>
    ''' Routes a monitor update to its control by comparing the point's Tag with the tags stored in
    ''' CreateMonitorSet. If the cast or the tag read fails, the event is dropped, and a tag
    ''' matching none of the cases is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim mnp As LcaNvMonitorPoint = Nothing
        Dim dtp As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try
            mnp = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(mnp.Tag)
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case strTag
            Case mstrTagnviEnergyHoldOff
                dtp = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(lblnviEnergyHoldOff, txtnviEnergyHoldOff, mobjLonMarkObject.nviEnergyHoldOff.Available, dtp.FormattedValue)
            Case mstrTagnviApplicMode
                dtp = CType(DataPoint, LcaDataPoint)
                ' The application-mode input uses the SCPThvacMode conversion, so its combo holds
                ' the same selection keys that btnnviApplicMode converts back.
                Call modControls.UpdateControl(lblnviApplicMode, cbonviApplicMode, mobjLonMarkObject.nviApplicMode.Available, SCPThvacMode_to_SCPThvacModeSelection(dtp.FormattedValue)) 'modifikation wegen combobox änderung
            Case mstrTagnviDewPtSensor
                dtp = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(lblnviDewPtSensor, txtnviDewPtSensor, mobjLonMarkObject.nviDewPtSensor.Available, dtp.FormattedValue)


            Case mstrTagnvoEnergyHoldOff
                dtp = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(lblnvoEnergyHoldOff, txtnvoEnergyHoldOff, mobjLonMarkObject.nvoEnergyHoldOff.Available, dtp.FormattedValue)

            Case mstrTagnvoUnitStatus
                dtp = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(lblnvoUnitStatus, txtnvoUnitStatus, mobjLonMarkObject.nvoUnitStatus.Available, dtp.FormattedValue)

            Case mstrTagnvoDewPtSensor
                dtp = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(lblnvoDewPtSensor, txtnvoDewPtSensor, mobjLonMarkObject.nvoDewPtSensor.Available, dtp.FormattedValue)
        End Select
    End Sub


    ''' <summary>
    ''' Both up-downs share this handler.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSCPTmaxSendTime.ValueChanged, nudUCPTpwmCycleTime.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub tbx_TextChanged_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim SizeHook As Integer = 0
        SizeHook = pnlGeneralSettingsControls.Width - 501
    End Sub


    ''' <summary>
    ''' The text is written as a formatted value straight to the input's data point. Any error is
    ''' shown in a message box and nothing is written, for example text the data point rejects or
    ''' no data point yet.
    ''' </summary>
    Private Sub btnnviEnergyHoldOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviEnergyHoldOff.Click
        Try
            mdtpnviEnergyHoldOff.FormattedValue = txtnviEnergyHoldOff.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the hold-off button: the typed text goes to the dew point input's data point, and
    ''' any error appears in a message box.
    ''' </summary>
    Private Sub btnnviDewPtSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviDewPtSensor.Click
        Try
            mdtpnviDewPtSensor.FormattedValue = txtnviDewPtSensor.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnnviApplicMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviApplicMode.Click
        Try
            ' With no item selected, SelectedItem is Nothing and reading Value throws; the
            ' exception is caught and shown, so nothing is sent.
            mdtpnviApplicMode.FormattedValue = SCPThvacModeSelection_to_SCPThvacMode(CStr(CType(cbonviApplicMode.SelectedItem, ComboBoxItem).Value))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All three configuration combo boxes share this handler.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSCPThvacMode.SelectedIndexChanged, cboSCPTnumValves.SelectedIndexChanged, cboUCPTgeneralCP10.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Used by the connection-change handler to filter events by device handle.
    ''' </summary>
    Private mobjDevice As Device
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    ''' <summary>
    ''' TransferValues reads LoadFileFlag from this form.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing
    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent creates the designer controls before anything else runs. Storing the
    ''' main form here lets TransferValues check LoadFileFlag; mainForm is never reassigned, so
    ''' ByRef has no effect on the caller.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        MyBase.New()

        InitializeComponent()

        mfrmMain = mainForm
    End Sub

End Class
