' Windows Forms control that shows the setpoint-related network variables of a device's controller
' and edits one configuration property, the setpoint offset range, through the numeric box
' nudUCPTspOffsetRng. Reading, writing, printing, transferring and parameter-copy work all go
' through objDevice.Controller and this one box, and reading and writing end by refreshing the
' display. The four network-variable text boxes are filled live instead: CreateMonitorSet must run
' first to build a temporary monitor set and keep the tag of each point in a field, and the update
' event matches incoming tags against those fields. SetMgmtMode decides from management mode and
' device state whether monitoring and the two write buttons may be used.
#Region "Imports ..."

Option Explicit On

Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.Interop

#End Region

Friend Class ctlWRF07SetptSettings
#Region "Edit ..."

#Region "Attributes ..."
    ''' <summary>
    ''' The LonMaker main object (module/class lcaObjectServer).
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Network and system kept from CreateMonitorSet so the node-connection event can compare their
    ''' handles with those the event carries.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
#End Region

#End Region

#Region "Constructor ..."
    ''' <summary>
    ''' Controller captured in CreateMonitorSet; SetMgmtMode and the monitor update event read its
    ''' Available flags, so both need CreateMonitorSet to have run first.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' The four tag fields hold what AddNvMonitorPoint returned for each point and are the Case
    ''' values that route monitor updates to text boxes.
    ''' </summary>
    Private mstrTagnviSetpoint As String
    Private mstrTagnviSetptOffset As String
    Private mstrTagnvoSetptEffect As String
    Private mstrTagnvoSetptOffset As String
    ''' <summary>
    ''' Data points for the two input variables, which the write buttons assign to; the two outputs
    ''' get no such field and are passed Nothing.
    ''' </summary>
    Private mdtpnviSetpoint As LcaDataPoint = Nothing
    Private mdtpnviSetptOffset As LcaDataPoint = Nothing
#End Region

#Region "Events ..."
    ''' <summary>
    ''' Raised when the offset-range box changes and from tbx_TextChanged_TextChanged, letting the
    ''' owner react to edits.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region "Properties ..."

    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

#Region "DeviceAttached..."
    Private mobjDevice As Device
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property
#End Region

#End Region

#Region "Method Implementations ..."


#Region "Framework (ucl) ..."

    ''' <summary>
    ''' With no device nothing is touched. The four network-variable rows get an empty value and
    ''' zero limits, since their text comes from monitor updates; only the offset range row carries
    ''' a stored value and limits.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        If Not (objDevice Is Nothing) Then
            With objDevice.Controller
                Try
                    ' The headline is a language string with the LonMark object's name filled into
                    ' its placeholder; any failure is swallowed and the headline keeps its
                    ' previous text.
                    lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, ((.LonMarkObject).LonMarkObject.Name))
                Catch ex As Exception

                End Try

                UpdateControl(lblnviSetpoint, txtnviSetpoint, .nviSetpoint.Available, "", 0, 0, 0, Nothing)
                UpdateControl(lblnviSetptOffset, txtnviSetptOffset, .nviSetptOffset.Available, "", 0, 0, 0, Nothing)
                UpdateControl(lblnvoSetptEffect, txtnvoSetptEffect, .nvoSetptEffect.Available, "", 0, 0, 0, Nothing)
                UpdateControl(lblnvoSetptOffset, txtnvoSetptOffset, .nvoSetptOffset.Available, "", 0, 0, 0, Nothing)

                ' PendingValue picks which value is shown: False shows FormattedValue, True shows
                ' FormattedValuePending, a value that may not have been written yet.
                If PendingValue = False Then
                    ' Limits are the signed 16-bit range in hundredths: 2^16/2/100 = 327.68, so
                    ' the minimum is -(327.68 - 0.02) = -327.66 and the maximum 327.68 - 0.01 =
                    ' 327.67.
                    UpdateControl(lblUCPTspOffsetRng, nudUCPTspOffsetRng, .UCPTspOffsetRng.Available, .UCPTspOffsetRng.FormattedValue, -1 * (2 ^ 16 / 2 / 100 - 2 / 100), 2 ^ 16 / 2 / 100 - 1 / 100, 0, Nothing)
                Else
                    UpdateControl(lblUCPTspOffsetRng, nudUCPTspOffsetRng, .UCPTspOffsetRng.Available, .UCPTspOffsetRng.FormattedValuePending, -1 * (2 ^ 16 / 2 / 100 - 2 / 100), 2 ^ 16 / 2 / 100 - 1 / 100, 0, Nothing)
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Reads the property from the device, then redraws with PendingValue left False so the freshly
    ''' read FormattedValue is shown.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)

        With objDevice.Controller
            .UCPTspOffsetRng.ReadValue()

            UpdateControls(objDevice)
        End With

    End Sub

    ''' <summary>
    ''' WhenChangedOnly and WhenCheckedOnly are passed straight to WriteValue; the property is
    ''' written only when ReadControl returns True for the box, and the display is refreshed
    ''' afterwards in either case.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        Dim strValue As String = Nothing
        Dim strColumn1 As String = Nothing
        Dim strColumn2 As String = Nothing
        Dim strColumn3 As String = Nothing

        With objDevice.Controller

            If ReadControl(nudUCPTspOffsetRng, .UCPTspOffsetRng.Available, strValue) Then
                ' The pending value is formatted to two decimals, as TransferValues does, so 2.3 becomes "2.30".
                .UCPTspOffsetRng.FormattedValuePending = Format(CSng(strValue), "#0.00")
                .UCPTspOffsetRng.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            UpdateControls(objDevice)
        End With

    End Sub

#End Region

#Region "Print ..."

    ''' <summary>
    ''' Adds one printable entry, made of device name, headline, section label, property label and
    ''' current box value, only when ReadControl accepts the box.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim strValue As String = Nothing
        Dim strColumn1 As String = Nothing
        Dim strColumn2 As String = Nothing
        Dim strColumn3 As String = Nothing

        With objDevice.Controller
            If ReadControl(nudUCPTspOffsetRng, .UCPTspOffsetRng.Available, strValue) Then objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTspOffsetRng.Text, nudUCPTspOffsetRng.Value))
        End With
    End Sub

#End Region

#Region "TransferValues ..."

    ''' <summary>
    ''' Returns True only when the offset range still needs an update after the box value has been
    ''' taken over, and marks the box to match.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim strValue As String = Nothing
        Dim strColumn1 As String = Nothing
        Dim strColumn2 As String = Nothing
        Dim strColumn3 As String = Nothing

        TransferValues = False

        With objDevice.Controller
            If ReadControl(nudUCPTspOffsetRng, .UCPTspOffsetRng.Available, strValue) Then
                ' While the main form is loading a file the pending value is left as it is, so the
                ' box value does not overwrite it; UpdateRequired and the marking are still
                ' evaluated.
                If mfrmMain.LoadFileFlag Then

                Else
                    .UCPTspOffsetRng.FormattedValuePending = Format(CSng(strValue), "#0.00")
                End If

                If .UCPTspOffsetRng.UpdateRequired Then TransferValues = True

                MarkControl(nudUCPTspOffsetRng, .UCPTspOffsetRng.UpdateRequired)
            End If
        End With


    End Function

#End Region

#Region "CreateParameterCopyEntries ..."

    ''' <summary>
    ''' Creates one device container named rootName under parentContainer even when the property is
    ''' unavailable; the container then stays empty.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objCon As Container = Nothing

        objCon = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.Device)
        parentContainer.Containers.Add(objCon)

        With objDevice.Controller

            ' The entry text joins label, current box value and property name in brackets, giving
            ' for example "Offset 1.5 [name]".
            If .UCPTspOffsetRng.Available Then objCon.Parameters.Add(New Parameter(.UCPTspOffsetRng.ConfigProperty.Name, lblUCPTspOffsetRng.Text & " " & nudUCPTspOffsetRng.Value & " [" & .UCPTspOffsetRng.ConfigProperty.Name & "]", False, .UCPTspOffsetRng))

        End With

    End Sub

#End Region

#Region "CreateMonitorSet ..."

    ''' <summary>
    ''' Steps run inside one system transaction; a failure after StartTransaction cancels it and
    ''' returns False (Return 0 converts to False), and True comes only after CommitTransaction
    ''' succeeds.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean

        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing

        mobjLonMarkObject = objLonMarkObject

        'Init events
        mlns = lns
        mnwk = network
        msys = system

        ' Create a temporary monitor set.


        Try


            system.StartTransaction()

        Catch ex As Exception

            Return 0

        End Try

        Try

            mmst = network.CreateTemporaryMonitorSet

        Catch ex As Exception

            system.CancelTransaction()
            Return 0

        End Try

        ' Set monitor options.
        Try

            mnvmo = mmst.NvOptions

        Catch ex As Exception

            system.CancelTransaction()
            Return 0

        End Try

        Try

            ' Requests an initial fetch, reports by exception and polls at the shared
            ' PollInterval; the options are assigned back to the set so the changes take effect on
            ' it.
            mnvmo.GenerateInitialFetch = 1

            mnvmo.PollInterval = modDefinitions.PollInterval

            mnvmo.ReportByException = 1

            mmst.NvOptions = mnvmo

        Catch ex As Exception

            system.CancelTransaction()
            Return 0

        End Try

        Try

            nvmps = mmst.NvMonitorPoints

            mstrTagnviSetpoint = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetpoint, mdtpnviSetpoint)
            mstrTagnviSetptOffset = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetptOffset, mdtpnviSetptOffset)
            mstrTagnvoSetptEffect = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetptEffect, Nothing)
            mstrTagnvoSetptOffset = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetptOffset, Nothing)

        Catch ex As Exception

            system.CancelTransaction()
            Return 0

        End Try

        Try

            system.CommitTransaction()

        Catch ex As Exception

            Return 0

        End Try

        Return True


    End Function

#End Region

#Region "SetMgmtMode ..."
    ''' <summary>
    ''' Only propagate-config-updates mode with the device configured online enables monitoring;
    ''' every other mode shows offnet and offline.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef objDevice As Device, ByVal mgmtMode As Evrilor.LNS.Interop.LnsConstMgmtModes)

        Dim _State As Evrilor.Lns.Interop.LnsConstDeviceStates = 255
        Dim bolMonitoringEnabled As Boolean = False

        Select Case mgmtMode
            Case Evrilor.Lns.Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates

                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07SetptSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    ' A failed read of State is ignored and _State keeps its starting value, which
                    ' then goes through the same comparison.
                    _State = objDevice.AppDevice.State
                Catch ex As Exception

                End Try

                If _State = Evrilor.Lns.Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07SetptSettings.lblDeviceStateText.Online", True, True)
                    bolMonitoringEnabled = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07SetptSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07SetptSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07SetptSettings.lblDeviceStateText.Offline", True, True)
        End Select

        chkMonitoring.Enabled = bolMonitoringEnabled

        ' Write buttons change only for variables that are available; unavailable ones keep their
        ' enabled state.
        If mobjLonMarkObject.nviSetpoint.Available Then btnnviSetpoint.Enabled = bolMonitoringEnabled
        If mobjLonMarkObject.nviSetptOffset.Available Then btnnviSetptOffset.Enabled = bolMonitoringEnabled

        ' Unchecking here raises CheckedChanged, which disables the monitor set and clears the
        ' text boxes.
        If Not bolMonitoringEnabled Then chkMonitoring.Checked = False

    End Sub

#End Region

#Region "Monitoring ..."

    ''' <summary>
    ''' Checking enables the monitor set and then each of its points, walked with 1-based indexes;
    ''' unchecking disables the set and blanks the four value boxes. Errors, including a monitor set
    ''' never created, are shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing

        Dim intNvNr As Integer = 0

        Try

            If chkMonitoring.Checked Then

                ' Enable monitoring.
                mmst.Enable(1)

                nvmps = mmst.NvMonitorPoints

                'Set all MonitorPoints Enbabled
                For intNvNr = 1 To nvmps.Count

                    nvmp = nvmps.Item(intNvNr)
                    nvmp.Enable(1)

                Next

            Else

                ' Disable monitoring.
                mmst.Enable(0)

                txtnviSetpoint.Text = Nothing
                txtnviSetptOffset.Text = Nothing

                txtnvoSetptOffset.Text = Nothing
                txtnvoSetptEffect.Text = Nothing

            End If
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

#End Region

#Region "NetworkEvents..."

    ''' <summary>
    ''' Leaves early unless network, system and target device handles all match the ones this
    ''' control holds.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        If Me.mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Return

        If Me.msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Return

        If mobjDevice.AppDevice Is Nothing Then Exit Sub

        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Return


    End Sub

    ''' <summary>
    ''' Parameters are untyped, so they are converted by late binding; if the point or its tag
    ''' cannot be read, the update is dropped.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint, ByVal DataPoint, ByVal SrcAddr) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim mnvmp As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try

            'Convert the nvmp into the corresponding interop object
            mnvmp = NvMonitorPoint
            strTag = mnvmp.Tag

        Catch exnvmpdp As Exception

            Exit Sub

        End Try

        ' Select Case takes the first tag that matches, and each match puts the data point's
        ' formatted value into the box for that variable.
        Select Case strTag

            Case mstrTagnviSetpoint
                objDataPoint = DataPoint
                UpdateControl(lblnviSetpoint, txtnviSetpoint, mobjLonMarkObject.nviSetpoint.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnviSetptOffset
                objDataPoint = DataPoint
                UpdateControl(lblnviSetptOffset, txtnviSetptOffset, mobjLonMarkObject.nviSetptOffset.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoSetptOffset
                objDataPoint = DataPoint
                UpdateControl(lblnvoSetptOffset, txtnvoSetptOffset, mobjLonMarkObject.nvoSetptOffset.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoSetptEffect
                objDataPoint = DataPoint
                UpdateControl(lblnvoSetptEffect, txtnvoSetptEffect, mobjLonMarkObject.nvoSetptEffect.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)

        End Select

    End Sub
#End Region

    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudUCPTspOffsetRng.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for text boxes attached to it with AddHandler.
    ''' </summary>
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub


#End Region

    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property
    Private mfrmMain As CyneTra.frmMain = Nothing

    ''' <summary>
    ''' The main form kept here supplies LoadFileFlag to TransferValues.
    ''' </summary>
    Public Sub New(ByRef frmMainForm As CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = frmMainForm

    End Sub

    ''' <summary>
    ''' Usable only after SetMgmtMode enabled it, which needs the device online and the variable
    ''' available.
    ''' </summary>
    Private Sub btnnviSetpoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetpoint.Click
        Try
            ' Any exception from this assignment is shown in a message box.
            mdtpnviSetpoint.FormattedValue = txtnviSetpoint.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub btnnviSetptOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetptOffset.Click
        Try
            ' Any exception from this assignment is shown in a message box.
            mdtpnviSetptOffset.FormattedValue = txtnviSetptOffset.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
