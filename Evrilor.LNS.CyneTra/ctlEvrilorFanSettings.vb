' Shows a controller's fan settings (speed stages, minimum on-time and one combo-box option) and
' moves them between the form controls and the controller's configuration properties, and also
' watches four fan network variables live. UpdateControls fills the controls from either the
' current or the pending property values. ReadValues reads the properties from the device first,
' then refreshes. WriteValues, TransferValues, PrintValues and CreateParameterCopyEntries all go
' the other way, from the controls to the device, a change check, a report or a copy container.
' For live values, CreateMonitorSet must run first: it stores the LNS objects, tags and data
' points that SetMgmtMode, the monitoring checkbox, the update event handler and the write buttons
' rely on.
Imports Echelon.LNS.Interop
Imports Evrilor
Imports Evrilor.LNS.Plugin

Partial Friend Class ctlEvrilorFanSettings

    ''' <summary>
    ''' Declared WithEvents so the OnNodeConnChangeEvent and OnNvMonitorPointUpdateEvent handlers
    ''' below start receiving events as soon as CreateMonitorSet assigns it.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Network and system stored by CreateMonitorSet, used only to match event handles; both stay
    ''' Nothing until then.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Controller stored by CreateMonitorSet; SetMgmtMode and the update handler read Available
    ''' flags from it, so they need CreateMonitorSet to have run.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set built in CreateMonitorSet and switched on and off by the monitoring
    ''' checkbox.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for each watched variable; the update handler compares
    ''' the incoming point's Tag against these to pick which text box to fill.
    ''' </summary>
    Private mstrTagnviFanSpeedCmd As String
    Private mstrTagnviFanSpeedCtrl As String
    Private mstrTagnvoFanSpeedCmd As String
    Private mstrTagnvoFanSpeedCtrl As String
    ''' <summary>
    ''' Data points for the two input variables, kept so the write buttons can assign a new
    ''' formatted value; output variables get no data point.
    ''' </summary>
    Private mdtpnviFanSpeedCmd As LcaDataPoint = Nothing
    Private mdtpnviFanSpeedCtrl As LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised whenever the stage combo box or the on-time control changes, so a host can react to
    ''' user edits.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "ILnsDialog-Interface"

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
        End Get
    End Property


    ''' <summary>
    ''' Device shown by this control; the connection-change handler compares its AppDevice handle
    ''' with incoming events.
    ''' </summary>
    Private mobjDevice As Device

    ''' <summary>
    ''' Gets or sets the current control configuration device.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    ''' <summary>
    ''' Main form passed to the constructor; TransferValues reads its LoadFileFlag, so it must be
    ''' set before that call.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain = Nothing
    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Updates the control configuration controls.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' Returns without touching any control when no device is given.
        Dim objLonMarkObject As LnsController
        If objDevice Is Nothing Then Exit Sub
        objLonMarkObject = objDevice.Controller

        ' PendingValue chooses the source: False shows the value last read from the device, True
        ' shows FormattedValuePending, for example values set by TransferValues that have not been
        ' written yet.
        If Not PendingValue Then
            UpdateControl(Me.lblUCPTfanSpdStages, Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.Available, objLonMarkObject.UCPTfanSpdStages.FormattedValue, 0, 0, 3, Nothing)
            ' GetString is called with index 3 and separator ";", the position of the minimum
            ' on-time in the four-part string that WriteValues builds
            ' (lead;follow-up;min-on;min-off).
            UpdateControl(Me.lblUCPTfanTimingMinOnTime, Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 3, ";"), 0, 65535, 0, Nothing)
            ' The stored value goes through UCPTfanAccByCtr_to_UCPTfanAccByCtrSelection before
            ' display; WriteValues and TransferValues use the reverse-named function on the way
            ' back.
            UpdateControl(Me.lblUCPTfanAccByCtr, Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.Available, UCPTfanAccByCtr_to_UCPTfanAccByCtrSelection(objLonMarkObject.UCPTfanAccByCtr.FormattedValue), 0, 0, 1, Nothing)
        Else
            UpdateControl(Me.lblUCPTfanSpdStages, Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.Available, objLonMarkObject.UCPTfanSpdStages.FormattedValuePending, 0, 0, 3, Nothing)
            UpdateControl(Me.lblUCPTfanTimingMinOnTime, Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValuePending, 3, ";"), 0, 65535, 0, Nothing)
            UpdateControl(Me.lblUCPTfanAccByCtr, Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.Available, UCPTfanAccByCtr_to_UCPTfanAccByCtrSelection(objLonMarkObject.UCPTfanAccByCtr.FormattedValuePending), 0, 0, 1, Nothing)
        End If

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Reads values from the plugin.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objLonMarkObject As LnsController

        ' No null check here, unlike UpdateControls, so objDevice must not be Nothing.
        objLonMarkObject = objDevice.Controller

        ' Each property is read from the device before the refresh, so UpdateControls below shows
        ' fresh current values (PendingValue defaults to False).
        objLonMarkObject.UCPTfanSpdStages.ReadValue()
        objLonMarkObject.UCPTfanTiming.ReadValue()
        objLonMarkObject.UCPTfanAccByCtr.ReadValue()


        Me.UpdateControls(objDevice)

        objLonMarkObject = Nothing
    End Sub


    ''' <summary>
    ''' Writes the values to the plugin.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim strValue As String = Nothing
        Dim strLeadTime As String = Nothing
        Dim strFollowUpTime As String = Nothing
        Dim strMinOnTime As String = Nothing
        Dim strMinOffTime As String = Nothing
        Dim objLonMarkObject As LnsController

        ' Each block below writes only when ReadControl returns True for a control whose property
        ' is Available; strValue is reused between the two combo boxes.
        objLonMarkObject = objDevice.Controller

        If ReadControl(Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.Available, strValue) Then
            ' The control value is set as the pending value first, then WriteValue sends it,
            ' passing through the changed-only and checked-only flags.
            objLonMarkObject.UCPTfanSpdStages.FormattedValuePending = strValue
            objLonMarkObject.UCPTfanSpdStages.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' The four parts of the current timing value are split out here, but only the minimum
        ' on-time is taken from the control below.
        If objLonMarkObject.UCPTfanTiming.Available Then
            strLeadTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 1, ";")
            strFollowUpTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 2, ";")
            strMinOnTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 3, ";")
            strMinOffTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 4, ";")
        End If

        ' Lead and follow-up times are set to 0 whatever the device holds, and the minimum
        ' off-time is set to 0 inside the block, so only the on-time comes from the form.
        strLeadTime = "0"
        strFollowUpTime = "0"

        If ReadControl(Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.Available, strMinOnTime) Then

            strMinOffTime = "0"
            ' Each part is formatted with "##0.0", so an on-time of 12 gives "0.0;0.0;12.0;0.0";
            ' the decimal separator follows the current culture, and CSng throws if strMinOnTime
            ' is not numeric.
            objLonMarkObject.UCPTfanTiming.FormattedValuePending = _
                Format(CSng(strLeadTime), "##0.0") & ";" & _
                Format(CSng(strFollowUpTime), "##0.0") & ";" & _
                Format(CSng(strMinOnTime), "##0.0") & ";" & _
                Format(CSng(strMinOffTime), "##0.0")

            objLonMarkObject.UCPTfanTiming.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.Available, strValue) Then
            ' The combo selection is turned back into the property's value form before it becomes
            ' pending.
            objLonMarkObject.UCPTfanAccByCtr.FormattedValuePending = UCPTfanAccByCtrSelection_to_UCPTfanAccByCtr(strValue)
            objLonMarkObject.UCPTfanAccByCtr.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If


        ' The refresh shows current values (PendingValue False), so the controls reflect what the
        ' properties report after the writes.
        Me.UpdateControls(objDevice)

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Prints the informations to the device information object
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, _
                           ByRef objDeviceInformation As Evrilor.General.DeviceInformation)

        Dim strValue As String = Nothing
        Dim strLeadTime As String = Nothing
        Dim strMinOnTime As String = Nothing
        Dim strMinOffTime As String = Nothing
        Dim objLonMarkObject As LnsController

        ' Adds one report entry per setting that is Available and accepted by ReadControl; each
        ' entry carries the device name, the headline, the general-settings group, the setting's
        ' label and the text shown in the control.
        objLonMarkObject = objDevice.Controller

        If ReadControl(Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.Available, strValue) Then
            objDeviceInformation.Parameters.Add( _
                New Evrilor.General.Value( _
                    objDevice.AppDevice.Name, _
                    Me.lblHeadline.Text, Me.lblGeneralSettings.Text, _
                    Me.lblUCPTfanSpdStages.Text, _
                    (Me.cboUCPTfanSpdStages.Text)))
        End If

        If ReadControl(Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.Available, strMinOnTime) Then
            objDeviceInformation.Parameters.Add( _
                New Evrilor.General.Value( _
                    objDevice.AppDevice.Name, _
                    Me.lblHeadline.Text, Me.lblGeneralSettings.Text, _
                    Me.lblUCPTfanTimingMinOnTime.Text, _
                    CStr(Me.nudUCPTfanTimingMinOnTime.Value)))
        End If

        If ReadControl(Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.Available, strValue) Then
            objDeviceInformation.Parameters.Add( _
                New Evrilor.General.Value( _
                    objDevice.AppDevice.Name, _
                    Me.lblHeadline.Text, Me.lblGeneralSettings.Text, _
                    Me.lblUCPTfanAccByCtr.Text, _
                    Me.cboUCPTfanAccByCtr.Text))
        End If

        objLonMarkObject = Nothing
    End Sub


    ''' <summary>
    ''' Updates the device object with the entries of the plugin.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        ' Returns True when at least one of the three properties reports UpdateRequired after its
        ' pending value is set, and marks each control by that same flag.
        Dim blnChanged As Boolean = False
        Dim strValue As String = Nothing
        Dim strLeadTime As String = Nothing
        Dim strFollowUpTime As String = Nothing
        Dim strMinOnTime As String = Nothing
        Dim strMinOffTime As String = Nothing
        Dim objLonMarkObject As LnsController

        blnChanged = False
        objLonMarkObject = objDevice.Controller

        If ReadControl(Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.Available, strValue) Then
            ' While the main form's LoadFileFlag is True the control value is not copied, so
            ' UpdateRequired reflects whatever pending value the property already holds.
            If mfrmMain.LoadFileFlag = True Then

            Else
                ' Write pending value to LNS configuration property object.
                objLonMarkObject.UCPTfanSpdStages.FormattedValuePending = strValue
            End If
            If objLonMarkObject.UCPTfanSpdStages.UpdateRequired Then
                blnChanged = True
            End If
            ' MarkControl is called for every handled control, whether it changed or not, so the
            ' marking is cleared as well as set.
            MarkControl(Me.cboUCPTfanSpdStages, objLonMarkObject.UCPTfanSpdStages.UpdateRequired)
        End If

        If objLonMarkObject.UCPTfanTiming.Available = True Then
            strLeadTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 1, ";")
            strFollowUpTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 2, ";")
            strMinOnTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 3, ";")
            strMinOffTime = gobjStrings.GetString(objLonMarkObject.UCPTfanTiming.FormattedValue, 4, ";")
        End If

        ' As in WriteValues, lead, follow-up and off-time are sent as 0 and only the on-time comes
        ' from the control.
        strLeadTime = "0"
        strFollowUpTime = "0"

        If ReadControl(Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.Available, strMinOnTime) Then

            strMinOffTime = "0"
            If mfrmMain.LoadFileFlag = True Then

            Else
                ' Same four-part "##0.0" string as WriteValues, for example on-time 5 becomes
                ' "0.0;0.0;5.0;0.0".
                objLonMarkObject.UCPTfanTiming.FormattedValuePending = _
                    Format(CSng(strLeadTime), "##0.0") & ";" & _
                    Format(CSng(strFollowUpTime), "##0.0") & ";" & _
                    Format(CSng(strMinOnTime), "##0.0") & ";" & _
                    Format(CSng(strMinOffTime), "##0.0")
            End If

            If objLonMarkObject.UCPTfanTiming.UpdateRequired Then
                blnChanged = True
            End If
            MarkControl(Me.nudUCPTfanTimingMinOnTime, objLonMarkObject.UCPTfanTiming.UpdateRequired)
        End If

        If ReadControl(Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.Available, strValue) Then
            If mfrmMain.LoadFileFlag = True Then

            Else
                ' The combo selection is converted back before it becomes pending, so
                ' UpdateRequired compares values in the property's own form.
                objLonMarkObject.UCPTfanAccByCtr.FormattedValuePending = UCPTfanAccByCtrSelection_to_UCPTfanAccByCtr(strValue)
            End If
            If objLonMarkObject.UCPTfanAccByCtr.UpdateRequired Then
                blnChanged = True
            End If
            MarkControl(Me.cboUCPTfanAccByCtr, objLonMarkObject.UCPTfanAccByCtr.UpdateRequired)
        End If

        objLonMarkObject = Nothing
        ' One True from any block keeps the result True; a property that is unavailable or
        ' rejected by ReadControl never affects it.
        Return blnChanged
    End Function
#End Region

#Region "Loading and saving of configuration files"
    ''' <summary> Creates the parameter copy entries of the fan settings. </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim currentContainer As Container = Nothing

        ' One new container per call, named by rootName and tied to the controller, added to the
        ' caller's parent container before parameters are filled.
        currentContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(currentContainer)

        With objDevice.Controller

            ' GENERAL

            If .UCPTfanSpdStages.Available Then
                ' Each available property becomes a parameter whose description joins the label,
                ' the displayed value and the property name in brackets.
                currentContainer.Parameters.Add(New Parameter(.UCPTfanSpdStages.ConfigProperty.Name, _
                                                              Me.lblUCPTfanSpdStages.Text & " " & Me.cboUCPTfanSpdStages.Text & " [" & .UCPTfanSpdStages.ConfigProperty.Name & "]", _
                                                              False, .UCPTfanSpdStages))
            End If

            If .UCPTfanTiming.Available Then
                ' The timing description shows all four parts with only the on-time taken from the
                ' control, for example "0 | 0 | 12 | 0" for an on-time of 12.
                currentContainer.Parameters.Add(New Parameter(.UCPTfanTiming.ConfigProperty.Name, _
                                                              lblGeneralSettings.Text & " " & CStr(0) & " | " & CStr(0) & " | " & CStr(Me.nudUCPTfanTimingMinOnTime.Value) & " | " & CStr(0) & " [" & .UCPTfanTiming.ConfigProperty.Name & "]", _
                                                              False, .UCPTfanTiming))
            End If

            If .UCPTfanAccByCtr.Available Then
                currentContainer.Parameters.Add(New Parameter(.UCPTfanAccByCtr.ConfigProperty.Name, _
                                                              Me.lblUCPTfanAccByCtr.Text & " " & Me.cboUCPTfanAccByCtr.Text & " [" & .UCPTfanAccByCtr.ConfigProperty.Name & "]", _
                                                              False, .UCPTfanAccByCtr))
            End If

        End With

    End Sub

#End Region

#Region "Monitoring"
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        ' Store references to LNS objects.
        mobjLonMarkObject = objLonMarkObject
        ' These references are stored before any step can fail, so they stay set even when the
        ' function returns False.
        mlns = lns
        mnwk = network
        msys = system

        Try
            ' The steps below run inside one LNS transaction; if any step after the start fails,
            ' the transaction is cancelled and False is returned.
            system.StartTransaction()
        Catch exp As Exception
            Return False
        End Try

        Try
            ' Create a new, temporary monitor set.
            mmst = network.CreateTemporaryMonitorSet
        Catch exp As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' Get the monitor options
            mnvmo = mmst.NvOptions
        Catch exp As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' Initial fetch is requested so the points can report a value once monitoring starts,
            ' before the first change arrives.
            mnvmo.GenerateInitialFetch = 1
            ' Set the poll interval to 0.5 seconds (time measured in milliseconds)
            mnvmo.PollInterval = modDefinitions.PollInterval
            ' Set the data driven reporting (simple on change threshold)
            mnvmo.ReportByException = 1
            ' Commit the monitor options to the monitor set
            mmst.NvOptions = mnvmo

        Catch exp As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            nvmps = mmst.NvMonitorPoints

            ' Input variables pass their data point field so it is filled for the write buttons;
            ' output variables pass Nothing because they are only displayed.
            mstrTagnviFanSpeedCmd = AddNvMonitorPoint(nvmps, objLonMarkObject.nviFanSpeedCmd, mdtpnviFanSpeedCmd)
            mstrTagnviFanSpeedCtrl = AddNvMonitorPoint(nvmps, objLonMarkObject.nviFanSpeedCtrl, mdtpnviFanSpeedCtrl)

            mstrTagnvoFanSpeedCmd = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoFanSpeedCmd, Nothing)
            mstrTagnvoFanSpeedCtrl = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoFanSpeedCtrl, Nothing)
        Catch exp As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' A failed commit returns False without cancelling, since the transaction was already
            ' handed to the commit call.
            system.CommitTransaction()
        Catch exp As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary> Shows the management mode and the device state. </summary>
    Public Sub SetMgmtMode(ByRef device As Device, _
                           ByVal mgmtMode As Evrilor.LNS.Interop.LnsConstMgmtModes)
        Dim objDeviceState As Evrilor.LNS.Interop.LnsConstDeviceStates = Nothing
        Dim blnDeviceOnline As Boolean = False

        ' If reading the device state throws, lnsStateInvalid stays. The device is shown as online only
        ' when the read yields Online.
        objDeviceState = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateInvalid
        blnDeviceOnline = False

        ' Only in management mode on-net is the device state read. Every other mode shows the device
        ' as offline and turns monitoring off.
        Select Case mgmtMode
            Case Evrilor.LNS.Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                ' The on-net text uses the resource keys under ctlEvrilorSensorSettings, shared
                ' with that control.
                Me.picMgmtMode.Image = My.Resources.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    objDeviceState = CType(device.AppDevice.State, Evrilor.LNS.Interop.LnsConstDeviceStates)
                Catch exp As Exception
                End Try
                If objDeviceState = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    Me.picDeviceState.Image = My.Resources.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    blnDeviceOnline = True

                Else
                    Me.picDeviceState.Image = My.Resources.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case Else
                Me.picMgmtMode.Image = My.Resources.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
                Me.picDeviceState.Image = My.Resources.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)

        End Select

        ' Monitoring can only be switched on while the device is shown online.
        Me.chkMonitoring.Enabled = blnDeviceOnline

        ' A write button is enabled or disabled only when its variable is Available; otherwise its
        ' enabled state is left as it was.
        If mobjLonMarkObject.nviFanSpeedCmd.Available Then
            Me.btnnviFanSpeedCmd.Enabled = blnDeviceOnline
        End If
        If mobjLonMarkObject.nviFanSpeedCtrl.Available Then
            Me.btnnviFanSpeedCtrl.Enabled = blnDeviceOnline
        End If

        If blnDeviceOnline = False Then
            ' Clearing the checkbox raises CheckedChanged, which switches the monitor set off and
            ' empties the four value boxes.
            Me.chkMonitoring.Checked = False
        End If

    End Sub

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim idx As Integer = 0
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        Try
            If Me.chkMonitoring.Checked Then
                ' The monitor set and then each of its points are enabled; the points are indexed
                ' from 1 to Count.
                mmst.Enable(True)
                nvmps = mmst.NvMonitorPoints
                For idx = 1 To nvmps.Count
                    nvmp = nvmps.Item(idx)
                    nvmp.Enable(True)
                Next

            Else
                ' Switching off disables the whole set and clears the displayed values so stale
                ' readings are not shown.
                mmst.Enable(False)
                Me.txtnviFanSpeedCtrl.Text = Nothing
                Me.txtnviFanSpeedCmd.Text = Nothing
                Me.txtnvoFanSpeedCmd.Text = Nothing
                Me.txtnvoFanSpeedCtrl.Text = Nothing
            End If
        Catch ex As Exception
            ' Any failure, including a monitor set that CreateMonitorSet never created, is shown
            ' in a message box instead of being raised.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, _
                                           ByVal SystemHandle As Integer, _
                                           ByVal EventTag As System.Int16, _
                                           ByVal TargetDeviceHandle As Integer, _
                                           ByVal Version As System.Int16, _
                                           ByVal ConnectionChangeType As System.Int16, _
                                           ByVal TargetNvMtIndex As System.Int16, _
                                           ByVal HubDeviceHandle As Integer, _
                                           ByVal HubNvMtIndex As System.Int16) _
                                    Handles mlns.OnNodeConnChangeEvent
        ' Events pass only after CreateMonitorSet has stored the network and system, and only when
        ' the network, system and device handles all match this control's.
        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub

        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub

        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub
    End Sub

    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim dtp As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try
            ' A point that cannot be cast or has no string tag makes the handler return silently.
            nvmp = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CType(nvmp.Tag, String)

        Catch exp As Exception
            Exit Sub
        End Try

        ' The tag picks the text box; a tag matching none of the four stored tags is ignored, and
        ' if two stored tags were equal the first matching case would win.
        Select Case strTag
            Case Me.mstrTagnviFanSpeedCtrl
                dtp = CType(DataPoint, LcaDataPoint)
                ' The data point's formatted value is shown as text; the variable's Available flag
                ' is passed along so an unavailable variable is handled by UpdateControl.
                UpdateControl(Me.lblnviFanSpeedCtrl, Me.txtnviFanSpeedCtrl, Me.mobjLonMarkObject.nviFanSpeedCtrl.Available, CStr(dtp.FormattedValue), 0, 0, 0, Nothing)
            Case Me.mstrTagnviFanSpeedCmd
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviFanSpeedCmd, Me.txtnviFanSpeedCmd, Me.mobjLonMarkObject.nviFanSpeedCmd.Available, CStr(dtp.FormattedValue), 0, 0, 0, Nothing)

            Case Me.mstrTagnvoFanSpeedCtrl
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnvoFanSpeedCtrl, Me.txtnvoFanSpeedCtrl, Me.mobjLonMarkObject.nvoFanSpeedCtrl.Available, CStr(dtp.FormattedValue), 0, 0, 0, Nothing)
            Case Me.mstrTagnvoFanSpeedCmd
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnvoFanSpeedCmd, Me.txtnvoFanSpeedCmd, Me.mobjLonMarkObject.nvoFanSpeedCmd.Available, CStr(dtp.FormattedValue), 0, 0, 0, Nothing)

        End Select

    End Sub
#End Region

    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            nudUCPTfanTimingMinOnTime.ValueChanged

        ' A fresh EventArgs is raised with this control as sender, so listeners cannot tell which
        ' setting changed.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub


    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            cboUCPTfanSpdStages.SelectedIndexChanged

        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(sender As Object, e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim intTextBoxWidth As Integer = 0

        intTextBoxWidth = pnlGeneralSettingsControls.Width - 501
    End Sub

    Private Sub btnnviFanSpeedCmd_Click(sender As System.Object, e As System.EventArgs) Handles btnnviFanSpeedCmd.Click
        Try
            ' The text is assigned to the data point kept by CreateMonitorSet; a bad value or a
            ' missing data point ends in a message box.
            mdtpnviFanSpeedCmd.FormattedValue = Me.txtnviFanSpeedCmd.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnnviFanSpeedCtrl_Click(sender As System.Object, e As System.EventArgs) Handles btnnviFanSpeedCtrl.Click
        Try
            mdtpnviFanSpeedCtrl.FormattedValue = Me.txtnviFanSpeedCtrl.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The main form is taken here because TransferValues reads its LoadFileFlag.
    ''' </summary>
    Sub New(ByRef mainForm As CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm
    End Sub
End Class
