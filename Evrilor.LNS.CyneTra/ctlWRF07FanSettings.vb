' Edits a controller's fan settings, a speed stage selection and four timing values, and shows the
' current values of four fan network variables. Reading, writing, transferring, printing and
' parameter copying all go through the UCPTfanSpdStages and UCPTfanTiming properties of
' objDevice.Controller. They move text between those properties and one combo box and four numeric
' fields; the timing property carries its four values as one string joined by ';'.
' CreateMonitorSet must run before SetMgmtMode, the monitoring check box or the send buttons are
' used, because it stores the LNS objects, the monitor set, the data points and the tags the
' update handler compares against. SetMgmtMode then enables monitoring and sending only for an
' on-net device that is configured online.
Option Strict On
Option Explicit On 
Option Infer Off
Imports Echelon.LNS.Interop
''' <summary>
''' Lüfter: Lüfterstufen (0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe),
''' Lüfter-Timing, nviFanSpeedCmd, nviFanSpeedCtrl
''' </summary>
Friend Class ctlWRF07FanSettings : Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Raised with this control as sender when the speed stage combo box or any of the four timing
    ''' fields reports a change.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Declared WithEvents, so assigning the object server in CreateMonitorSet attaches the two
    ''' event handlers below; they receive the server's events and filter them by handle or tag.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Kept from CreateMonitorSet, together with msys, so the connection change handler can compare
    ''' their handles with those in the event.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Holds the LNS object passed to CreateMonitorSet; SetMgmtMode and the update handler read the
    ''' availability of its fan variables, so both depend on CreateMonitorSet having run.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set created in CreateMonitorSet and switched on and off by the monitoring
    ''' check box.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for the four monitored variables; the update handler
    ''' matches a point's Tag against them to choose which text box to fill.
    ''' </summary>
    Private mstrTagnviFanSpeedCmd As String
    Private mstrTagnviFanSpeedCtrl As String
    Private mstrTagnvoFanSpeedCmd As String
    Private mstrTagnvoFanSpeedCtrl As String
    ''' <summary>
    ''' Data points for the two input variables, filled in by AddNvMonitorPoint; the send buttons
    ''' write the typed text through them.
    ''' </summary>
    Private mdtpnviFanSpeedCmd As LcaDataPoint = Nothing
    Private mdtpnviFanSpeedCtrl As LcaDataPoint = Nothing
    ''' <summary>
    ''' Gives callers this control's own child collection; HasInternalChildren is True as soon as it
    ''' holds any child.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Controls.Count > 0
        End Get
    End Property
    Private mobjDevice As Device
    ''' <summary>
    ''' Must be set before connection change events arrive, because that handler reads
    ''' mobjDevice.AppDevice without checking mobjDevice for Nothing.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property
    Private mfrmMain As CyneTra.frmMain = Nothing
    ''' <summary>
    ''' TransferValues reads LoadFileFlag from this form, so it must not be Nothing by then; the
    ''' constructor sets it.
    ''' </summary>
    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As CyneTra.frmMain)
            mfrmMain = Value
        End Set
    End Property
    ''' <summary>
    ''' Fills each label and editor pair from the controller. With PendingValue False it shows each
    ''' property's current formatted value, with True the value queued for writing. A Nothing device
    ''' leaves the controls as they are.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice Is Nothing Then Return
        With objDevice.Controller
            ' The timing value holds four parts joined by ';'. GetString with indexes 1 to 4 and
            ' that separator gives lead time, follow-up time, minimum on time and minimum off time
            ' in turn, the same order in which WriteValues and TransferValues join them.
            If PendingValue = False Then
                '------------------------------------------------------------------------------------------
                'Lüfterstufen
                '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
                '------------------------------------------------------------------------------------------
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValue,
                              0, 0, 3, Nothing)
                '------------------------------------------------------------------------------------------
                'CPT_FAN_TIMING
                '------------------------------------------------------------------------------------------
                UpdateControl(lblUCPTfanTimingLeadTime, nudUCPTfanTimingLeadTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 1, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingFollowUpTime, nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 2, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingMinOnTime, nudUCPTfanTimingMinOnTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 3, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingMinOffTime, nudUCPTfanTimingMinOffTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 4, ";"),
                              0, 65535, 0, Nothing)
            Else
                '------------------------------------------------------------------------------------------
                'Lüfterstufen
                '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
                '------------------------------------------------------------------------------------------
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValuePending,
                              0, 0, 3, Nothing)
                '------------------------------------------------------------------------------------------
                'CPT_FAN_TIMING
                '------------------------------------------------------------------------------------------
                UpdateControl(lblUCPTfanTimingLeadTime, nudUCPTfanTimingLeadTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValuePending, 1, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingFollowUpTime, nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValuePending, 2, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingMinOnTime, nudUCPTfanTimingMinOnTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValuePending, 3, ";"),
                              0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanTimingMinOffTime, nudUCPTfanTimingMinOffTime, .UCPTfanTiming.Available, gobjStrings.GetString(.UCPTfanTiming.FormattedValuePending, 4, ";"),
                              0, 65535, 0, Nothing)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reads both properties from the device and then refreshes the controls from the current
    ''' values. Unlike UpdateControls, objDevice must not be Nothing here, since .Controller is used
    ''' at once.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.Controller
            '------------------------------------------------------------------------------------------
            'Lüfterstufen
            '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
            '------------------------------------------------------------------------------------------
            .UCPTfanSpdStages.ReadValue()
            '------------------------------------------------------------------------------------------
            'CPT_FAN_TIMING
            '------------------------------------------------------------------------------------------
            .UCPTfanTiming.ReadValue()
            UpdateControls(objDevice)
        End With
    End Sub
    ''' <summary>
    ''' Copies the editors into each property's pending value and writes it; WhenChangedOnly and
    ''' WhenCheckedOnly are passed to WriteValue unchanged.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim strvalue1 As String = Nothing
        Dim strvalue2 As String = Nothing
        Dim strvalue3 As String = Nothing
        Dim strvalue4 As String = Nothing
        Dim strvalue5 As String = Nothing
        With objDevice.Controller
            '------------------------------------------------------------------------------------------
            'Lüfterstufen
            '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
            '------------------------------------------------------------------------------------------
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strvalue1) = True Then
                ' The value from the combo box becomes the pending value only when ReadControl
                ' returns True; otherwise the speed stage is not written.
                .UCPTfanSpdStages.FormattedValuePending = strvalue1
                .UCPTfanSpdStages.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            '------------------------------------------------------------------------------------------
            'CPT_FAN_TIMING
            '------------------------------------------------------------------------------------------
            If .UCPTfanTiming.Available = True Then
                ' Each part is pre-filled from the current value before its variable is handed to
                ' ReadControl, so every variable holds the device's part before the field is read.
                strvalue2 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 1, ";")
                strvalue3 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 2, ";")
                strvalue4 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 3, ";")
                strvalue5 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 4, ";")
            End If
            ' AndAlso stops at the first ReadControl that returns False, so the remaining fields
            ' are not read and the timing property is not written; the four parts are only ever
            ' written together.
            If ReadControl(nudUCPTfanTimingLeadTime, .UCPTfanTiming.Available, strvalue2) = True AndAlso
                ReadControl(nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.Available, strvalue3) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOnTime, .UCPTfanTiming.Available, strvalue4) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOffTime, .UCPTfanTiming.Available, strvalue5) = True Then
                ' Each part is converted to Single and formatted with one decimal in the current
                ' culture. For example, parts 30, 60, 120 and 0 give "30.0;60.0;120.0;0.0". A part
                ' that cannot be converted makes CType throw.
                .UCPTfanTiming.FormattedValuePending = Format(CType(strvalue2, Single), "##0.0") & ";" & Format(CType(strvalue3, Single), "##0.0") & ";" &
                                                       Format(CType(strvalue4, Single), "##0.0") & ";" & Format(CType(strvalue5, Single), "##0.0")
                .UCPTfanTiming.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' Refreshes with PendingValue left False, so the controls show each property's current
            ' value after the writes.
            UpdateControls(objDevice)
        End With
    End Sub
    ''' <summary>
    ''' Adds one entry per shown setting to objDeviceInformation.Parameters. Each entry carries the
    ''' device name, the headline, the general settings heading, the setting's label and the text
    ''' currently displayed, not a value read from the device.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        Dim strvalue1 As String = Nothing
        Dim strvalue2 As String = Nothing
        Dim strvalue3 As String = Nothing
        Dim strvalue4 As String = Nothing
        With objDevice.Controller
            '------------------------------------------------------------------------------------------
            'Lüfterstufen
            '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
            '------------------------------------------------------------------------------------------
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strvalue1) = True Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanSpdStages.Text, cboUCPTfanSpdStages.Text))
            End If
            '------------------------------------------------------------------------------------------
            'CPT_FAN_TIMING
            '------------------------------------------------------------------------------------------
            If ReadControl(nudUCPTfanTimingLeadTime, .UCPTfanTiming.Available, strvalue1) = True AndAlso
                ReadControl(nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.Available, strvalue2) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOnTime, .UCPTfanTiming.Available, strvalue3) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOffTime, .UCPTfanTiming.Available, strvalue3) = True Then
                ' The four timing entries are added only when every ReadControl call in the
                ' condition returns True; CStr turns the Decimal values into text in the current
                ' culture.
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanTimingLeadTime.Text, CStr(nudUCPTfanTimingLeadTime.Value)))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanTimingFollowUpTime.Text, CStr(nudUCPTfanTimingFollowUpTime.Value)))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanTimingMinOnTime.Text, CStr(nudUCPTfanTimingMinOnTime.Value)))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanTimingMinOffTime.Text, CStr(nudUCPTfanTimingMinOffTime.Value)))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Moves the editor values into the pending values without writing to the device. Returns True
    ''' when either property then reports UpdateRequired, and MarkControl flags each editor with
    ''' that same result.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim strvalue1 As String = Nothing
        Dim strvalue2 As String = Nothing
        Dim strvalue3 As String = Nothing
        Dim strvalue4 As String = Nothing
        Dim strvalue5 As String = Nothing
        TransferValues = False
        With objDevice.Controller
            '------------------------------------------------------------------------------------------
            'Lüfterstufen
            '0 = Automatik, 1 = Aus, 2 = Kleine Stufe, 3 = Große Stufe
            '------------------------------------------------------------------------------------------
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strvalue1) = True Then
                ' While LoadFileFlag is set, the pending value is not overwritten from the combo
                ' box, but UpdateRequired is still checked and the control is still marked.
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTfanSpdStages.FormattedValuePending = strvalue1
                End If
                If .UCPTfanSpdStages.UpdateRequired Then TransferValues = True
                MarkControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.UpdateRequired)
            End If
            '------------------------------------------------------------------------------------------
            'CPT_FAN_TIMING
            '------------------------------------------------------------------------------------------
            If .UCPTfanTiming.Available = True Then
                ' Pre-filled from the current value, as in WriteValues, before ReadControl
                ' receives each variable.
                strvalue2 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 1, ";")
                strvalue3 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 2, ";")
                strvalue4 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 3, ";")
                strvalue5 = gobjStrings.GetString(.UCPTfanTiming.FormattedValue, 4, ";")
            End If
            If ReadControl(nudUCPTfanTimingLeadTime, .UCPTfanTiming.Available, strvalue2) = True AndAlso
                ReadControl(nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.Available, strvalue3) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOnTime, .UCPTfanTiming.Available, strvalue4) = True AndAlso
                ReadControl(nudUCPTfanTimingMinOffTime, .UCPTfanTiming.Available, strvalue5) = True Then
                ' The same LoadFileFlag guard applies here; when it is clear, the four parts are
                ' joined into one string in the same format as in WriteValues.
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTfanTiming.FormattedValuePending = Format(CType(strvalue2, Single), "##0.0") & ";" & Format(CType(strvalue3, Single), "##0.0") & ";" &
                                                       Format(CType(strvalue4, Single), "##0.0") & ";" & Format(CType(strvalue5, Single), "##0.0")
                End If
                If .UCPTfanTiming.UpdateRequired Then TransferValues = True
                ' All four timing fields get the same mark because they share one property.
                MarkControl(nudUCPTfanTimingLeadTime, .UCPTfanTiming.UpdateRequired)
                MarkControl(nudUCPTfanTimingFollowUpTime, .UCPTfanTiming.UpdateRequired)
                MarkControl(nudUCPTfanTimingMinOnTime, .UCPTfanTiming.UpdateRequired)
                MarkControl(nudUCPTfanTimingMinOffTime, .UCPTfanTiming.UpdateRequired)
            End If
        End With
    End Function
    ''' <summary>
    ''' Adds a container named rootName for the controller under parentContainer, then one Parameter
    ''' for each available property. The descriptions are built from the labels and the current
    ''' control contents, so the controls should be filled first.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objContainer As Container = Nothing
        objContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)
        With objDevice.Controller
            If .UCPTfanSpdStages.Available Then
                objContainer.Parameters.Add(
                    New Parameter(.UCPTfanSpdStages.ConfigProperty.Name, lblUCPTfanSpdStages.Text & " " & cboUCPTfanSpdStages.Text & " [" & .UCPTfanSpdStages.ConfigProperty.Name & "]", False, .UCPTfanSpdStages))
            End If
            If .UCPTfanTiming.Available Then
                ' The timing description joins the four field values with " | ", so values a, b, c
                ' and d appear as "label a | b | c | d [name]", with the general settings label
                ' and the property name.
                objContainer.Parameters.Add(
                    New Parameter(.UCPTfanTiming.ConfigProperty.Name, lblGeneralSettings.Text & " " & CType(nudUCPTfanTimingLeadTime.Value, String) & " | " & CType(nudUCPTfanTimingFollowUpTime.Value, String) & " | " &
                                  CType(nudUCPTfanTimingMinOnTime.Value, String) & " | " & CType(nudUCPTfanTimingMinOffTime.Value, String) & " [" & .UCPTfanTiming.ConfigProperty.Name & "]",
                                  False, .UCPTfanTiming))

            End If
        End With
    End Sub
    'Set Monitorpoints
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef objSystem As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean
        ' Stores the LNS objects, then builds a temporary monitor set with four fan variables
        ' inside one system transaction. Each failing step after StartTransaction cancels the
        ' transaction and returns False; a failing commit returns False without cancelling. The
        ' fields are assigned before the transaction starts, so they keep the passed objects even
        ' when False is returned.
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim ex As Exception = Nothing
        mobjLonMarkObject = objLonMarkObject
        ' Assigning the WithEvents field connects the object server's events to this control's
        ' handlers from here on.
        mlns = lns
        mnwk = network
        msys = objSystem
        Try
            objSystem.StartTransaction()
        Catch ex
            Return False
        End Try
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex
            objSystem.CancelTransaction()
            Return False
        End Try
        Try
            mnvmo = CType(mmst.NvOptions, LcaNvMonitorOptions)
        Catch ex
            objSystem.CancelTransaction()
            Return False
        End Try
        Try
            ' The options ask for an initial fetch, polling at modDefinitions.PollInterval and
            ' report by exception, and are assigned back to the set once all three are set.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex
            objSystem.CancelTransaction()
            Return False
        End Try
        Try
            'Get new set of monitorpoints
            objMonitorPoints = mmst.NvMonitorPoints
            ' Data points are kept only for the two input variables, which the send buttons write;
            ' the two output variables are only displayed.
            mstrTagnviFanSpeedCmd = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviFanSpeedCmd, mdtpnviFanSpeedCmd)
            mstrTagnviFanSpeedCtrl = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviFanSpeedCtrl, mdtpnviFanSpeedCtrl)
            mstrTagnvoFanSpeedCmd = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nvoFanSpeedCmd)
            mstrTagnvoFanSpeedCtrl = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nvoFanSpeedCtrl)
        Catch ex
            objSystem.CancelTransaction()
            Return False
        End Try
        Try
            objSystem.CommitTransaction()
        Catch ex
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows the management mode and device state. Monitoring and the send buttons are enabled only
    ''' when the mode is lnsMgmtModePropagateConfigUpdates and the device state is
    ''' lnsStateCnfgOnline. Any other mode shows off-net and offline without reading the device
    ''' state.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef objDevice As Device, ByVal mgmtMode As Interop.LnsConstMgmtModes)
        Dim lngDeviceState As Interop.LnsConstDeviceStates = Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim flgEnable As Boolean = False
        Select Case mgmtMode
            Case Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07FanSettings.lblMgmtModeText.Onnet", True, True)
                Try
                    ' If reading the state throws, lngDeviceState stays lnsStateInvalid and the
                    ' device is shown as offline.
                    lngDeviceState = CType(objDevice.AppDevice.State, Interop.LnsConstDeviceStates)
                Catch ex As Exception
                    'Empty error handler
                End Try
                If lngDeviceState = Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07FanSettings.lblDeviceStateText.Online", True, True)
                    flgEnable = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07FanSettings.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07FanSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07FanSettings.lblDeviceStateText.Offline", True, True)
        End Select
        'Handle Telegram related control
        chkMonitoring.Enabled = flgEnable
        ' A button whose variable is unavailable keeps its previous Enabled state;
        ' mobjLonMarkObject must already be set by CreateMonitorSet.
        If mobjLonMarkObject.nviFanSpeedCmd.Available Then btnnviFanSpeedCmd.Enabled = flgEnable
        If mobjLonMarkObject.nviFanSpeedCtrl.Available Then btnnviFanSpeedCtrl.Enabled = flgEnable
        If flgEnable = False Then
            ' Unchecking raises CheckedChanged, which disables the monitor set and clears the four
            ' value boxes.
            chkMonitoring.Checked = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Checking enables the monitor set and then each of its points, indexed from 1 to Count
    ''' inclusive; unchecking disables only the set and clears the text boxes. Any exception,
    ''' including one from a monitor set that was never created, is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim i As Int32 = Nothing
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing
        Try
            If chkMonitoring.Checked = True Then
                mmst.Enable(True)
                objMonitorPoints = mmst.NvMonitorPoints
                For i = 1 To objMonitorPoints.Count
                    objMonitorPoint = objMonitorPoints.Item(i)
                    objMonitorPoint.Enable(True)
                Next
            Else
                mmst.Enable(False)
                txtnviFanSpeedCtrl.Text = Nothing
                txtnviFanSpeedCmd.Text = Nothing
                txtnvoFanSpeedCmd.Text = Nothing
                txtnvoFanSpeedCtrl.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Acts only on events whose network, system and target device handles match the stored
    ''' network, system and this control's device; mobjDevice itself must already be set.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(NetworkHandle As Integer, SystemHandle As Integer, EventTag As Short, TargetDeviceHandle As Integer, Version As Short, ConnectionChangeType As Short, TargetNvMtIndex As Short, HubDeviceHandle As Integer, HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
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
    ''' Monitor point updates from the object server arrive here. The point's Tag selects which of
    ''' the four label and text box pairs receives the data point's formatted value, and other tags
    ''' are ignored. A point that cannot be cast, or whose Tag cannot be converted to String, ends
    ''' the handler without a message.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDatapoint As LcaDataPoint = Nothing
        Dim strtag As String = Nothing
        Try
            objMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strtag = CType(objMonitorPoint.Tag, String)
        Catch ex As Exception
            Exit Sub
        End Try
        Select Case strtag
            Case mstrTagnviFanSpeedCtrl
                objDatapoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviFanSpeedCtrl, txtnviFanSpeedCtrl, mobjLonMarkObject.nviFanSpeedCtrl.Available,
                objDatapoint.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviFanSpeedCmd
                objDatapoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviFanSpeedCmd, txtnviFanSpeedCmd, mobjLonMarkObject.nviFanSpeedCmd.Available,
                objDatapoint.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoFanSpeedCtrl
                objDatapoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoFanSpeedCtrl, txtnvoFanSpeedCtrl, mobjLonMarkObject.nvoFanSpeedCtrl.Available,
                objDatapoint.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoFanSpeedCmd
                objDatapoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoFanSpeedCmd, txtnvoFanSpeedCmd, mobjLonMarkObject.nvoFanSpeedCmd.Available,
                objDatapoint.FormattedValue, 0, 0, 0, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Handles all four timing fields and passes this control on as the sender rather than the
    ''' field that changed.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        nudUCPTfanTimingLeadTime.ValueChanged, nudUCPTfanTimingFollowUpTime.ValueChanged, nudUCPTfanTimingMinOnTime.ValueChanged, nudUCPTfanTimingMinOffTime.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cboUCPTfanSpdStages.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim intnewcols As Int32 = 0
        intnewcols = pnlGeneralSettingsControls.Width - 501
    End Sub
    Private Sub btnnviFanSpeedCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviFanSpeedCmd.Click
        Try
            ' The text is assigned unchanged as the data point's formatted value. Any exception,
            ' including text that cannot be parsed or no data point yet, is shown in a message
            ' box.
            mdtpnviFanSpeedCmd.FormattedValue = txtnviFanSpeedCmd.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviFanSpeedCtrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviFanSpeedCtrl.Click
        Try
            ' Sends the typed text to nviFanSpeedCtrl through its data point, handling errors the
            ' same way as the command button.
            mdtpnviFanSpeedCtrl.FormattedValue = txtnviFanSpeedCtrl.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub New(ByRef objMainForm As CyneTra.frmMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' InitializeComponent has already built the child controls; the form is stored for the
        ' LoadFileFlag check in TransferValues.
        mfrmMain = objMainForm
    End Sub
End Class
