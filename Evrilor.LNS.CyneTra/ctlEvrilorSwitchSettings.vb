' Hosts the settings page for one switch function block: two configuration properties edited in
' numeric fields, plus live monitoring of three network variables. The owner hands an LnsSwitch to
' UpdateControls, which remembers it. ReadValues, WriteValues, TransferValues, PrintValues and
' CreateParameterCopyEntries then move the two values between the fields, the object, reports and
' copy containers. CreateMonitorSet builds a temporary monitor set inside a system transaction and
' records one tag per monitor point, and the object server's update event uses that tag to route
' each value into its text box. SetMgmtMode reads the remembered function block, so UpdateControls
' must have run before it.
Imports Echelon.LNS.Interop

Imports Resources

Imports Evrilor.General.Basic
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra

Friend Class ctlEvrilorSwitchSettings

    ''' <summary>
    ''' Declared WithEvents so the object server's node-connection and monitor-point events reach
    ''' the handlers below; it is only set in CreateMonitorSet, so no events arrive before that
    ''' call.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' The function block last passed to UpdateControls; SetMgmtMode and the monitor update handler
    ''' read its Available flags, so it must be set before either runs.
    ''' </summary>
    Private mobjLonMarkObject As LnsSwitch = Nothing
    ''' <summary>
    ''' Temporary monitor set created in CreateMonitorSet; chkMonitoring_CheckedChanged enables and
    ''' disables it, and while it is still Nothing toggling the checkbox ends in the message box.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing

    Private mshtTag As Int16
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint, one per monitored variable; the update handler compares
    ''' each incoming point's Tag against these to pick the text box.
    ''' </summary>
    Private mstrTagnviSwitchFb As String
    Private mstrTagnvoSwitch As String
    Private mstrTagnvoSetting As String
    ''' <summary>
    ''' Data point of the input variable, handed to AddNvMonitorPoint in CreateMonitorSet;
    ''' btnnviSwitchFb_Click writes the typed text through it.
    ''' </summary>
    Private mdtpnviSwitchFb As LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised with this control as sender for any numeric field change, so listeners learn that
    ''' something changed but not which field.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

#Region "Public properties"

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    Private mobjDevice As Device
    Property Device() As Device
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
        Get
            Return mobjDevice
        End Get
    End Property

    Private mfrmMain As frmMain = Nothing
    Friend Property MainForm() As frmMain
        Set(ByVal Value As frmMain)
            mfrmMain = Value
        End Set
        Get
            Return mfrmMain
        End Get
    End Property

#End Region

#Region "Public functions (Control manipulation)"

    ''' <summary>
    ''' With Nothing, both the fields and the remembered function block keep their previous state.
    ''' With PendingValue True, the fields show the values staged for writing rather than the last
    ''' values read, and the same numeric arguments are used in both branches.
    ''' </summary>
    Public Sub UpdateControls(ByRef objLonMarkObject As LnsSwitch, Optional ByVal PendingValue As Boolean = False)
        ' gets called every time a new LnsFunctionBlock object gets assigned

        If Not objLonMarkObject Is Nothing Then
            ' get a reference to the given LnsFunctionBlock object
            mobjLonMarkObject = objLonMarkObject

            With objLonMarkObject
                Try
                    ' A failure while building the localized headline is swallowed so that the two
                    ' fields below still get refreshed.
                    Me.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSwitchSettings.lblHeadline.Text").Text, New Object() {.LonMarkObject.LonMarkObject.Name})
                Catch ex As Exception
                End Try

                If PendingValue = False Then
                    modControls.UpdateControl(Me.lblSCPTmaxSendTime, Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValue, 0D, 6553.5D, 0D, Nothing)
                    modControls.UpdateControl(Me.lblSCTPmaxOut, Me.nudSCTPmaxOut, .SCPTmaxOut.Available, .SCPTmaxOut.FormattedValue, 0D, 127.5D, 100D, Nothing)
                Else
                    modControls.UpdateControl(Me.lblSCPTmaxSendTime, Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValuePending, 0D, 6553.5D, 0D, Nothing)
                    modControls.UpdateControl(Me.lblSCTPmaxOut, Me.nudSCTPmaxOut, .SCPTmaxOut.Available, .SCPTmaxOut.FormattedValuePending, 0D, 127.5D, 100D, Nothing)
                End If

            End With


        End If

    End Sub

    ''' <summary>
    ''' Reads both properties from the device and then refreshes the fields; PendingValue is left at
    ''' False, so the fields show the freshly read values.
    ''' </summary>
    Public Sub ReadValues(ByRef objLonMarkObject As LnsSwitch)
        ' get the current values of the corresponding LonMarkObject member

        With objLonMarkObject
            .SCPTmaxSendTime.ReadValue()
            .SCPTmaxOut.ReadValue()

            UpdateControls(objLonMarkObject)

        End With

    End Sub

    ''' <summary>
    ''' Each value is written only if ReadControl accepts its field and the property is available;
    ''' the two flags are passed on unchanged to WriteValue.
    ''' </summary>
    Public Sub WriteValues(ByRef objLonMarkObject As LnsSwitch, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        ' write the current configuration to the device

        Dim strValue As String = Nothing
        Dim strUnit As String = Nothing
        Dim strComment As String = Nothing
        Dim strError As String = Nothing

        With objLonMarkObject

            ' write values to device
            If modControls.ReadControl(Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) = True Then
                ' Normalizes the field text to one decimal before staging it, e.g. "12.34" becomes
                ' "12.3" and "5" becomes "5.0".
                .SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue), "###0.0")
                .SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If modControls.ReadControl(Me.nudSCTPmaxOut, .SCPTmaxOut.Available, strValue) = True Then
                .SCPTmaxOut.FormattedValuePending = Format(CSng(strValue), "##0.0")
                .SCPTmaxOut.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            UpdateControls(objLonMarkObject)

        End With

    End Sub

    ''' <summary>
    ''' ReadControl only decides whether a line is added; the reported value comes from the numeric
    ''' field itself. Each line carries the block name, headline and group label so report rows can
    ''' be grouped.
    ''' </summary>
    Public Sub PrintValues(ByRef objLonMarkObject As LnsSwitch, ByRef objDeviceInformation As General.DeviceInformation)
        ' export all values to a report object

        Dim strValue As String = Nothing
        Dim strUnit As String = Nothing
        Dim strComment As String = Nothing
        Dim strError As String = Nothing

        With objLonMarkObject

            ' add the current control values to the report
            If modControls.ReadControl(Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblSCPTmaxSendTime.Text, CStr(Me.nudSCPTmaxSendTime.Value)))
            End If

            If modControls.ReadControl(Me.nudSCTPmaxOut, .SCPTmaxOut.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblSCTPmaxOut.Text, CStr(Me.nudSCTPmaxOut.Value)))
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns True if at least one property reports UpdateRequired after staging. For example, if
    ''' only the maximum output differs, the result is True and only that field is highlighted.
    ''' </summary>
    Public Function TransferValues(ByRef objLonMarkObject As LnsSwitch) As Boolean
        ' transfer the current values from the user interface into the LonMarkObject

        Dim strValue As String = Nothing
        Dim strUnit As String = Nothing
        Dim strComment As String = Nothing
        Dim strError As String = Nothing

        ' Starts from False so that an empty result, with neither field available, reports that no
        ' update is needed.
        TransferValues = False

        With objLonMarkObject

            If modControls.ReadControl(Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) = True Then

                ' transfer the new device values
                If mfrmMain.LoadFileFlag = False Then
                    ' Skipped while the main form is loading a file, so pending values set by the
                    ' load are not overwritten by the field text; UpdateRequired is still checked
                    ' and the field still marked.
                    .SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue), "###0.0")
                End If

                ' update the field according to the device value?
                If .SCPTmaxSendTime.UpdateRequired = True Then
                    TransferValues = True
                End If

                ' highlight field if update is necessary?
                modControls.MarkControl(Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.UpdateRequired)

            End If

            ' Same staging and marking steps as for the send time, with a format that allows three
            ' integer digits.
            If modControls.ReadControl(Me.nudSCTPmaxOut, .SCPTmaxOut.Available, strValue) = True Then

                ' transfer the new device values
                If mfrmMain.LoadFileFlag = False Then
                    .SCPTmaxOut.FormattedValuePending = Format(CSng(strValue), "##0.0")
                End If

                ' update the field according to the device value?
                If .SCPTmaxOut.UpdateRequired = True Then
                    TransferValues = True
                End If

                ' highlight field if update is necessary?
                modControls.MarkControl(Me.nudSCTPmaxOut, .SCPTmaxOut.UpdateRequired)

            End If

        End With

        Return TransferValues
    End Function

    ''' <summary>
    ''' Adds one new container per call under the parent, even when no property is available. Each
    ''' parameter label reads "&lt;field label&gt; &lt;value&gt; [&lt;property name&gt;]", e.g.
    ''' label X and value 60 give "X 60 [N]" for property N.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As LnsSwitch, ByVal rootName As String, ByRef parentContainer As Container)
        ' export all device parameters visible in the user interface to a parameter copy container

        Dim objContainer As Container = Nothing

        ' The block's LonMarkObject is stored in the container so the copy can be tied back to its
        ' source block.
        objContainer = New Container(rootName, rootName, False, objLonMarkObject.LonMarkObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)

        With objLonMarkObject

            ' add the current control values to the parameter copy container
            If .SCPTmaxSendTime.Available Then objContainer.Parameters.Add(New Parameter(.SCPTmaxSendTime.ConfigProperty.Name, Me.lblSCPTmaxSendTime.Text & " " & CStr(Me.nudSCPTmaxSendTime.Value) & " [" & .SCPTmaxSendTime.ConfigProperty.Name & "]", False, .SCPTmaxSendTime))
            ' Unavailable properties are simply left out of the container.
            If .SCPTmaxOut.Available Then objContainer.Parameters.Add(New Parameter(.SCPTmaxOut.ConfigProperty.Name, Me.lblSCTPmaxOut.Text & " " & CStr(Me.nudSCTPmaxOut.Value) & " [" & .SCPTmaxOut.ConfigProperty.Name & "]", False, .SCPTmaxOut))

        End With

    End Sub

#End Region

#Region "Public functions"

    ''' <summary>
    ''' Returns False on any failure. Every failing step after the transaction starts cancels it,
    ''' except a failing commit, which only returns False. The three references are stored before
    ''' the transaction, so event filtering uses them even when creation fails.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsSwitch) As Boolean

        Dim mnvmp As LcaNvMonitorPoint = Nothing
        Dim colNvMp As LcaNvMonitorPoints = Nothing

        ' Assigning the WithEvents field attaches the event handlers to this server.
        mlns = lns
        mnwk = network
        msys = system

        Try
            DirectCast(system, ILcaSystem).StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        Try
            mmst = network.CreateTemporaryMonitorSet
        Catch ex As Exception
            DirectCast(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            DirectCast(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            ' Asks for an initial value fetch, polling at the shared interval and
            ' report-by-exception delivery, then assigns the options back so the set uses them.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            DirectCast(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            colNvMp = mmst.NvMonitorPoints

            ' Only the input variable's data point is kept, because it is the only one this
            ' control writes; the two outputs are display-only.
            mstrTagnviSwitchFb = AddNvMonitorPoint(colNvMp, objLonMarkObject.nviSwitchFb, mdtpnviSwitchFb)

            mstrTagnvoSwitch = AddNvMonitorPoint(colNvMp, objLonMarkObject.nvoSwitch, Nothing)
            mstrTagnvoSetting = AddNvMonitorPoint(colNvMp, objLonMarkObject.nvoSetting, Nothing)

        Catch ex As Exception
            DirectCast(system, ILcaSystem).CancelTransaction()
            Return False
        End Try

        Try
            DirectCast(system, ILcaSystem).CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Only the propagate-config-updates mode can count as online, and only if the device state
    ''' reads exactly as configured-online. Any other mode, or a state that cannot be read, leaves
    ''' monitoring and the write button disabled.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' set the icons for setting the pending mgmt mode and the device state

        Dim blnEnableControls As Boolean = False
        ' lnsStateInvalid marks "state unknown". If reading State fails, it stays lnsStateInvalid, is
        ' not online, and the device is shown offline.
        Dim enumDeviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                Me.picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSwitchSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    ' The state read sits in its own Try so that a device whose state cannot be
                    ' read is shown offline instead of aborting the whole update.
                    enumDeviceState = DirectCast(device.AppDevice, ILcaAppDevice).State
                Catch ex As Exception
                End Try

                If enumDeviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    Me.picDeviceState.Image = My.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSwitchSettings.lblDeviceStateText.Online", True, True)
                    blnEnableControls = True
                Else
                    Me.picDeviceState.Image = My.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSwitchSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case Else
                Me.picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSwitchSettings.lblMgmtModeText.Offnet", True, True)
                Me.picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSwitchSettings.lblDeviceStateText.Offline", True, True)
        End Select

        Me.chkMonitoring.Enabled = blnEnableControls

        ' The write button's enabled state changes only when the input variable exists, so a block
        ' without it never gets the button enabled here.
        If mobjLonMarkObject.nviSwitchFb.Available Then
            Me.btnnviSwitchFb.Enabled = blnEnableControls
        End If

        ' Unchecking raises CheckedChanged, which disables the monitor set and clears the three
        ' text boxes; going offline therefore stops monitoring.
        If blnEnableControls = False Then
            Me.chkMonitoring.Checked = False
        End If

    End Sub

#End Region

#Region "LonMark 671 events"

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim mnvmp As LcaNvMonitorPoint = Nothing
        Dim i As Int32 = 0
        Dim colNvMp As LcaNvMonitorPoints = Nothing

        ' start/stop monitoring

        Try
            ' Enabling the set alone is not enough here: each point is enabled too.
            If Me.chkMonitoring.Checked Then

                mmst.Enable(True)

                colNvMp = mmst.NvMonitorPoints

                ' The monitor point collection is indexed from 1, so the loop runs 1 to Count
                ' inclusive.
                For i = 1 To colNvMp.Count
                    mnvmp = colNvMp(i)
                    mnvmp.Enable(True)
                Next

            Else

                ' The text boxes are cleared so that stale values are not mistaken for live ones
                ' after monitoring stops.
                mmst.Enable(False)

                Me.txtnviSwitchFb.Text = Nothing
                Me.txtnvoSwitch.Text = Nothing
                Me.txtnvoSetting.Text = Nothing

            End If

        Catch ex As Exception
            ' Any failure, including a missing monitor set, is shown to the user rather than
            ' passed up.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, _
                                            ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, _
                                            ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        ' triggered if the connections of a device have changed

        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

    End Sub

    ''' <summary>
    ''' Events from any monitor set arrive here; only points whose Tag matches one of the three
    ''' stored tags update a text box, and all others are ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim dtp As LcaDataPoint = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim strTag As String = Nothing

        nvmp = Nothing
        dtp = Nothing

        ' If the sender is not a monitor point, or its Tag cannot be read, the event is dropped
        ' silently.
        Try
            nvmp = DirectCast(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = nvmp.Tag
        Catch ex As Exception
            Exit Sub
        End Try

        ' The stored tags tell apart the three points created in CreateMonitorSet; each branch
        ' casts the data point and shows its formatted value.
        Select Case strTag
            Case Me.mstrTagnviSwitchFb
                dtp = DirectCast(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviSwitchFb, Me.txtnviSwitchFb, Me.mobjLonMarkObject.nviSwitchFb.Available, dtp.FormattedValue, 0D, 0D, 0D, Nothing)

            Case Me.mstrTagnvoSwitch
                dtp = DirectCast(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnvoSwitch, Me.txtnvoSwitch, Me.mobjLonMarkObject.nvoSwitch.Available, dtp.FormattedValue, 0D, 0D, 0D, Nothing)

            Case Me.mstrTagnvoSetting
                dtp = DirectCast(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnvoSetting, Me.txtnvoSetting, Me.mobjLonMarkObject.nvoSetting.Available, dtp.FormattedValue, 0D, 0D, 0D, Nothing)

        End Select

    End Sub

    Private Sub btnnviSwitchFb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviSwitchFb.Click
        ' send a new value to the LonMark function block

        Try
            ' Any failure is shown in a message box. That includes text the data point rejects
            ' and mdtpnviSwitchFb still being Nothing.
            Me.mdtpnviSwitchFb.FormattedValue = Me.txtnviSwitchFb.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

#End Region

#Region "Internal control events"

    ''' <summary>
    ''' One handler serves both numeric fields, since the owner only needs to know that some value
    ''' changed.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxSendTime.ValueChanged, _
                                                                                              nudSCTPmaxOut.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize

        Dim intControlWidth As Int32 = 0

        intControlWidth = Me.pnlGeneralSettingsControls.Width - 501

    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the child controls exist. The main form passed here
    ''' must not be Nothing, because TransferValues reads its LoadFileFlag.
    ''' </summary>
    Public Sub New(ByRef mainForm As frmMain)

        ' this call is required by the Windows Form Designer.
        InitializeComponent()

        mfrmMain = mainForm

    End Sub

End Class
