' A WinForms user control that shows and edits the LED configuration property of one LonMark
' object on a WRF07 device and live-monitors two of its input network variables. ReadValues,
' WriteValues, PrintValues and TransferValues move the configuration value between the combo box
' and the LnsLed wrapper; Read and Write finish by refreshing the display through UpdateControls.
' CreateMonitorSet must run before monitoring works: it stores the LNS server, network and system,
' builds a temporary monitor set, and keeps a tag and a data point for each variable. The server's
' update event then routes values to the text boxes by tag, and the send buttons write text back
' through the stored data points. SetMgmtMode reads mobjLonMarkObject, so UpdateControls must have
' stored it first.
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework
Imports Evrilor.General
Imports Evrilor.General.Dialogs
Imports Evrilor.LNS.Interop

''' <summary>
''' Control for devices of type WRF07
''' </summary>
''' <remarks></remarks>
Partial Friend Class ctlWRF07LedSettings
    Inherits UserControl

    ''' <summary>
    ''' Declared WithEvents so the two mlns_ handlers below start receiving server events once
    ''' CreateMonitorSet assigns this field.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing ' Lns server object        
    Private mnwk As LcaNetwork = Nothing ' Lns network object
    Private msys As LcaSystem = Nothing ' Lns system object
    Private mobjLonMarkObject As LnsLed = Nothing ' Lns LonMark object
    Private mmst As LcaMonitorSet = Nothing ' Monitor set object
    Private mnvmo As LcaNvMonitorOptions = Nothing ' Monitor options object
    Private mshtTag As Int16 ' Unique tag for NV monitor points
    ''' <summary>
    ''' Holds the tag returned when nviLED_sw is added to the monitor set; the update event compares
    ''' incoming tags against it to pick the text box.
    ''' </summary>
    Private mstrTagnviLED_sw As String ' Unique tag for specific NV monitor point
    Private mstrTagnviLED_occ As String ' Unique tag for specific NV monitor point
    ''' <summary>
    ''' Data point filled in by AddNvMonitorPoint; the send button writes through it, so it stays
    ''' Nothing until CreateMonitorSet has succeeded.
    ''' </summary>
    Private mdtpnviLED_sw As LcaDataPoint = Nothing
    Private mdtpnviLED_occ As LcaDataPoint = Nothing

    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Used by the connection-change handler to filter events down to this device's handle.
    ''' </summary>
    Private mobjDevice As Device
    Private mfrmMain As CyneTra.frmMain = Nothing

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

    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Remembers the LonMark object for SetMgmtMode and the monitor handlers, then shows either its
    ''' committed or its pending configuration value.
    ''' </summary>
    Public Sub UpdateControls(ByRef objLonMarkObject As LnsLed, Optional ByVal PendingValue As Boolean = False)

        ' A Nothing argument leaves the previously stored object and the display unchanged.
        If objLonMarkObject Is Nothing Then Exit Sub

        mobjLonMarkObject = objLonMarkObject

        With objLonMarkObject
            Try
                ' Any failure while building the headline is swallowed, so the headline keeps its
                ' earlier text rather than stopping the update.
                Me.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07LedSettings.lblHeadline.Text").Text, .LonMarkObject.LonMarkObject.Name)
            Catch ex As Exception
                ' Do nothing
            End Try

            ' PendingValue picks which side of the property is shown: FormattedValue for the
            ' committed value, FormattedValuePending for a value staged but not yet written.
            If Not PendingValue Then
                UpdateControl(Me.lblUCPTledConfig, Me.cboUCPTledConfig, .UCPTledConfig.Available, .UCPTledConfig.FormattedValue)
            Else
                UpdateControl(Me.lblUCPTledConfig, Me.cboUCPTledConfig, .UCPTledConfig.Available, .UCPTledConfig.FormattedValuePending)
            End If

        End With

    End Sub

    Public Sub ReadValues(ByRef objLonMarkObject As LnsLed)

        With objLonMarkObject
            ' WRITE HERE ANY SPECIFIC Read() CODE FOR THE PARAMETERS OF A WRF07 DEVICE
            .UCPTledConfig.ReadValue()

            UpdateControls(objLonMarkObject)
        End With

    End Sub

    Public Sub WriteValues(ByRef objLonMarkObject As LnsLed, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        Dim strUCPTledConfig As String = Nothing

        With objLonMarkObject
            ' WRITE HERE ANY SPECIFIC Write() CODE FOR THE PARAMETERS OF A WRF07 DEVICE
            If ReadControl(Me.cboUCPTledConfig, .UCPTledConfig.Available, strUCPTledConfig) Then
                .UCPTledConfig.FormattedValuePending = strUCPTledConfig
                .UCPTledConfig.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' Called with PendingValue left False, so after the write the combo shows the
            ' committed value.
            UpdateControls(objLonMarkObject)
        End With

    End Sub

    Public Sub PrintValues(ByRef objLonMarkObject As LnsLed, ByRef objDeviceInformation As DeviceInformation)

        Dim strUCPTledConfig As String = Nothing

        With objLonMarkObject
            ' WRITE HERE ANY SPECIFIC Print() CODE FOR THE PARAMETERS OF A WRF07 DEVICE
            If ReadControl(Me.cboUCPTledConfig, .UCPTledConfig.Available, strUCPTledConfig) Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTledConfig.Text, Me.cboUCPTledConfig.Text))
            End If

        End With

    End Sub

    ''' <summary>
    ''' Returns True when the configuration property still needs an update, and marks the combo box
    ''' to match.
    ''' </summary>
    Public Function TransferValues(ByRef objLonMarkObject As LnsLed) As Boolean

        Dim strUCPTledConfig As String = Nothing

        Dim bolTransferValues As Boolean = False


        ' WRITE HERE ANY SPECIFIC Transfer() CODE FOR THE PARAMETERS OF A WRF07 DEVICE


        With objLonMarkObject
            If ReadControl(Me.cboUCPTledConfig, .UCPTledConfig.Available, strUCPTledConfig) Then
                ' When the main form's LoadFileFlag is set, the pending value is not overwritten
                ' from the combo box; only UpdateRequired is checked. mfrmMain must be non-Nothing
                ' here, which the constructor arranges.
                If Not mfrmMain.LoadFileFlag Then
                    .UCPTledConfig.FormattedValuePending = strUCPTledConfig
                End If
                If .UCPTledConfig.UpdateRequired Then bolTransferValues = True
                MarkControl(Me.cboUCPTledConfig, .UCPTledConfig.UpdateRequired)
            End If

        End With

        Return bolTransferValues

    End Function

    Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As LnsLed, ByVal rootName As String, ByRef parentContainer As Container)

        Dim objContainer As Container = Nothing

        ' CREATE HIERARCHY
        objContainer = New Container(rootName, rootName, False, objLonMarkObject.LonMarkObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)
        ' CREATE PARAMETERS AND CONTAINERS
        With objLonMarkObject
            ' Builds the display text as label, value, bar, value again, then the property name in
            ' brackets. For example, label "LED config", combo "Mode A" and property
            ' "UCPTledConfig" give "LED config Mode A | Mode A [UCPTledConfig]".
            If .UCPTledConfig.Available Then objContainer.Parameters.Add(New Parameter(.UCPTledConfig.ConfigProperty.Name, Me.lblUCPTledConfig.Text & " " & Me.cboUCPTledConfig.Text & " | " & Me.cboUCPTledConfig.Text & " [" & .UCPTledConfig.ConfigProperty.Name & "]", False, .UCPTledConfig))
        End With

    End Sub

    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef lnsSystem As LcaSystem, ByRef objLonMarkObject As LnsLed) As Boolean
        ' Create a temporary monitor set for SNVT monitoring

        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing

        ' Storing the server here activates the WithEvents handlers; the network and system are
        ' kept for the handle checks in the connection-change handler.
        mlns = lns
        mnwk = network
        msys = lnsSystem

        ' If leaving transaction pending before exiting application
        ' then locks become invalid and application halts beginning on the 
        ' 9th iteration of this subroutine.

        ' Start transaction
        Try
            ' If the transaction cannot start, nothing has been created yet, so the function just
            ' returns False.
            lnsSystem.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        ' Create monitor set
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            ' Each step after the start cancels the transaction on failure, so a half-built
            ' monitor set is never committed.
            lnsSystem.CancelTransaction()
            Return False
        End Try

        ' Get monitoring options
        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        ' Set monitoring options
        Try
            ' Options are edited on the local copy and then assigned back to mmst.NvOptions, so
            ' every change is applied in one assignment.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval ' milliseconds
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        ' Get NVs
        ' Add NVs of interest into monitor set
        Try
            nvmps = mmst.NvMonitorPoints
            ' Each returned tag is stored for routing update events, and the ByRef data point is
            ' kept for the send buttons.
            mstrTagnviLED_sw = AddNvMonitorPoint(nvmps, objLonMarkObject.nviLED_sw, mdtpnviLED_sw)
            mstrTagnviLED_occ = AddNvMonitorPoint(nvmps, objLonMarkObject.nviLED_occ, mdtpnviLED_occ)
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        ' Commit transaction
        Try
            ' A failed commit returns False without cancelling, unlike the earlier steps.
            lnsSystem.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Sets the mode and state icons, then enables monitoring controls only for a device that is
    ''' on-net and configured online.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef objDevice As Device, ByVal mgmtMode As LnsConstMgmtModes)

        Dim deviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim bolOnline As Boolean = False

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                Me.picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07LedSettings.lblMgmtModeText.Onnet")
                Try
                    ' If reading the state throws, bolOnline stays False, so the monitoring
                    ' controls end up disabled.
                    deviceState = objDevice.AppDevice.State
                    If deviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                        Me.picDeviceState.Image = My.Resources.Online_24
                        Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07LedSettings.lblDeviceStateText.Online")
                        bolOnline = True
                    Else
                        Me.picDeviceState.Image = My.Resources.Offline_24
                        Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07LedSettings.lblDeviceStateText.Offline")
                    End If
                Catch ex As Exception
                    ' Do nothing
                End Try
            Case LnsConstMgmtModes.lnsMgmtModeDeferConfigUpdates
                Me.picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07LedSettings.lblMgmtModeText.Offnet")
                Me.picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07LedSettings.lblDeviceStateText.Offline")
        End Select

        ' Monitoring
        Me.chkMonitoring.Enabled = bolOnline
        ' Buttons for unavailable variables are not touched, so they keep whatever enabled state
        ' they already had.
        If mobjLonMarkObject.nviLED_sw.Available Then Me.btnnviLED_sw.Enabled = bolOnline
        If mobjLonMarkObject.nviLED_occ.Available Then Me.btnnviLED_occ.Enabled = bolOnline
        ' Unchecking raises CheckedChanged when the box was checked, which disables the monitor
        ' set and clears both text boxes.
        If Not bolOnline Then Me.chkMonitoring.Checked = False

    End Sub

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim intPoint As Integer = 0
        Dim mp As LcaNvMonitorPoint = Nothing
        Dim mps As LcaNvMonitorPoints = Nothing

        Try
            ' Enable or disable the monitor points
            If chkMonitoring.Checked Then
                ' Enabling turns on the set and then each point in turn. If CreateMonitorSet never
                ' ran, mmst is Nothing and the resulting message appears in a box.
                mmst.Enable(True)
                mps = mmst.NvMonitorPoints
                ' Walks items 1 through Count, the indexing this collection is used with here.
                For intPoint = 1 To mps.Count
                    mp = mps.Item(intPoint)
                    mp.Enable(True)
                Next
            Else
                mmst.Enable(False)
                Me.txtnviLED_sw.Text = Nothing
                Me.txtnviLED_occ.Text = Nothing
            End If
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Drops events, in order, for another network, another system, a removed device or a different
    ''' target device.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        ' Check to make sure LNS object server has not been destroyed
        If mnwk Is Nothing Then Exit Sub

        ' Check to make sure correct network is being queried
        If mnwk.Handle <> NetworkHandle Then Exit Sub

        ' Check to make sure LNS object server has not been destroyed
        If msys Is Nothing Then Exit Sub

        ' Check to make sure correct system is being queried
        If msys.Handle <> SystemHandle Then Exit Sub

        ' Check to make sure device still exists
        If mobjDevice.AppDevice Is Nothing Then Exit Sub

        ' Check to make sure correct target device is being queried
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

    End Sub

    ''' <summary>
    ''' Runs for every monitored point update the server reports; the point's tag decides which text
    ''' box is refreshed.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim mpt As LcaNvMonitorPoint = Nothing
        Dim dat As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        ' This sub is used to record the changes in NV values.

        Try
            ' If the sender is not a monitor point or its tag cannot be read, the event is ignored
            ' silently.
            mpt = DirectCast(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = mpt.Tag
        Catch exp As Exception
            'hide
            Return
        End Try

        ' Tags that match neither stored tag fall through without any change.
        Select Case strTag

            Case mstrTagnviLED_sw
                dat = DirectCast(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviLED_sw, Me.txtnviLED_sw, mobjLonMarkObject.nviLED_sw.Available, dat.FormattedValue)

            Case mstrTagnviLED_occ
                dat = DirectCast(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviLED_occ, Me.txtnviLED_occ, mobjLonMarkObject.nviLED_occ.Available, dat.FormattedValue)

        End Select

    End Sub

    Private Sub btnnviLED_sw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviLED_sw.Click
        Try
            ' If monitoring was never set up, mdtpnviLED_sw is Nothing, and the resulting
            ' exception message is shown to the user.
            mdtpnviLED_sw.FormattedValue = Me.txtnviLED_sw.Text
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Sub
    Private Sub btnnviLED_occ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviLED_occ.Click
        Try
            ' Sends the text as the variable's new value; parse or write errors are shown in a
            ' message box.
            mdtpnviLED_occ.FormattedValue = Me.txtnviLED_occ.Text
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try

    End Sub

    Private Sub btShowButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShowButtonInfo.Click
        ' Each click opens a new modeless info window.
        Dim Frm As Form = New frmWRF07LedInfo
        Frm.Show()
    End Sub

    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTledConfig.SelectedIndexChanged
        ' Raised on every selection change, whether the user or code changed it, so listeners can
        ' mark the settings as modified.
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim intWidth As Integer = 0

        intWidth = pnlGeneralSettingsControls.Width - 501


    End Sub
    Public Sub New(ByRef frmMainForm As CyneTra.frmMain)
        InitializeComponent()
        ' Keeps the main form so that TransferValues can read its LoadFileFlag.
        mfrmMain = frmMainForm

    End Sub

End Class
