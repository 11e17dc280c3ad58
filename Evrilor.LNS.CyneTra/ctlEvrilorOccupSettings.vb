' Shows and edits a controller's occupancy settings: one configuration property, the bypass time,
' in a numeric field, and live values of three network variables (sensor input, manual command
' input, effective occupancy output). The host drives the configuration side per device through
' UpdateControls, ReadValues, WriteValues, TransferValues, PrintValues and
' CreateParameterCopyEntries. These all work through the controller's SCPTbypassTime, keeping a
' current and a pending value. CreateMonitorSet must run before SetMgmtMode, the monitoring
' checkbox or the send buttons, because they use the monitor set, controller object and data
' points it stores. Server update events are routed to text boxes by the tag strings it records.
Imports Echelon.LNS.Interop
Imports Evrilor.LNS.Interop
Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Evrilor.Logger
Imports Evrilor.LNS.CyneTra
Imports LnsParameterCopy
Imports LnsSupport
Imports C1.Win.C1Gauge

Friend Class ctlEvrilorOccupSettings

    ' Steuerelement für Raumregler

    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Zugriff auf den Server
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' The network and system kept here let the node connection event discard events that belong to
    ''' other networks or systems.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    Private mobjLonMarkObject As LnsController = Nothing
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Int16
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint in CreateMonitorSet, compared in the update event to find
    ''' which text box an incoming value belongs to.
    ''' </summary>
    Private mstrTagnviOccSensor As String
    Private mstrTagnviOccManCmd As String
    Private mstrTagnvoOccupEffect As String
    ''' <summary>
    ''' Only the two inputs keep a data point, which their send buttons write to; the output is
    ''' added with Nothing and only displayed.
    ''' </summary>
    Private mdtpnviOccSensor As LcaDataPoint = Nothing
    Private mdtpnviOccManCmd As LcaDataPoint = Nothing

    Private mobjDevice As Device
    Private mfrmMain As frmMain = Nothing

#Region "ILnsDialog"

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            ' True as soon as there is at least one child control.
            If Me.Controls.Count > 0 Then
                HasInternalChildren = True
            Else
                HasInternalChildren = False
            End If
        End Get
    End Property

#End Region

    Public Property Device As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property

    Friend Property MainForm As Global.Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As Global.Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = Value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing for Nothing. A failure while building the headline from the localized template
    ''' and the object name is swallowed, so the previous headline stays.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice IsNot Nothing Then
            With objDevice.Controller
                Try
                    lblHeadline.Text = gobjStrings. _
                        PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, _
                        .LonMarkObject.LonMarkObject.Name)
                Catch ex As Exception
                End Try

                UpdateControl(lblnviOccManCmd, txtnviOccManCmd, .nviOccManCmd.Available)
                UpdateControl(lblnviOccSensor, txtnviOccSensor, .nviOccSensor.Available)
                UpdateControl(lblnvoOccupEffect, txtnvoOccupEffect, .nvoOccupEffect.Available)

                ' PendingValue picks which value the field shows: the value last read from or
                ' written to the device, or the pending one not yet written.
                If Not PendingValue Then
                    UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, .SCPTbypassTime.Available, .SCPTbypassTime.FormattedValue, 0, 65535, 90)
                Else
                    UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, .SCPTbypassTime.Available, .SCPTbypassTime.FormattedValuePending, 0, 65535, 90)
                End If

                ' Hides the whole sensor row, send button included, when the input is missing;
                ' nothing in this class makes it visible again.
                If Not .nviOccSensor.Available Then
                    lblnviOccSensor.Visible = False
                    txtnviOccSensor.Visible = False
                    btnnviOccSensor.Visible = False
                End If

            End With

        End If
    End Sub

    ''' <summary>
    ''' Reads only the bypass time from the device, then redisplays the current value, because
    ''' UpdateControls is called without PendingValue. There is no check for Nothing here.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.Controller
            .SCPTbypassTime.ReadValue()

            UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' The two flags go unchanged to WriteValue. The display is then refreshed from the current
    ''' value rather than the pending one.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim strValue As String = Nothing
        Dim strdummy1 As String = Nothing
        Dim strdummy2 As String = Nothing
        Dim strdummy3 As String = Nothing

        With objDevice.Controller

            If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, strValue) Then
                ' Stored as the control text, as TransferValues stores it.
                .SCPTbypassTime.FormattedValuePending = strValue
                .SCPTbypassTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            UpdateControls(objDevice)
        End With


    End Sub

    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim strValue As String = Nothing
        Dim strdummy1 As String = Nothing
        Dim strdummy2 As String = Nothing
        Dim strdummy3 As String = Nothing

        With objDevice.Controller
            ' Adds at most one line: device name, headline, section label, field label and the
            ' numeric field's value. For example, a field showing 90 prints "90" rather than the
            ' pending string.
            If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTbypassTime.Text, CStr(nudSCPTbypassTime.Value)))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns True when the bypass time needs to be written, and marks the field so the user sees
    ''' which value differs.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim ret As Boolean
        Dim strValue As String = Nothing
        Dim strdummy2 As String = Nothing
        Dim strdummy3 As String = Nothing
        Dim strdummy4 As String = Nothing

        ret = False

        With objDevice.Controller

            If ReadControl(nudSCPTbypassTime, .SCPTbypassTime.Available, strValue) Then
                ' While the main form is loading a file, the pending value already set is kept and
                ' not overwritten from the field. Only the update check and marking run; mfrmMain
                ' comes from the constructor.
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTbypassTime.FormattedValuePending = strValue
                End If
                If .SCPTbypassTime.UpdateRequired Then ret = True
                MarkControl(nudSCPTbypassTime, .SCPTbypassTime.UpdateRequired)
            End If

        End With

        Return ret

    End Function

    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim container As Container = Nothing

        ' The container is added to the parent even when the device has no bypass time, so it may
        ' stay empty.
        container = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(container)

        With objDevice.Controller
            ' The entry text joins the field label, the field's value and the property name in
            ' brackets, such as label, then 90, then the name in brackets.
            If .SCPTbypassTime.Available Then container.Parameters.Add(New Parameter(.SCPTbypassTime.ConfigProperty.Name, lblSCPTbypassTime.Text & " " & CStr(nudSCPTbypassTime.Value) & " [" & .SCPTbypassTime.ConfigProperty.Name & "]", False, .SCPTbypassTime))
        End With

    End Sub

    ' Monitoring
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, _
           ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean

        ' Builds a temporary monitor set inside a database transaction. Any failure after the
        ' transaction starts cancels it and returns False, except a failed commit, which returns
        ' False without a cancel.
        Dim nvmpts As LcaNvMonitorPoints = Nothing
        Dim nvmpt As LcaNvMonitorPoint = Nothing

        ' These references are stored before anything can fail, so SetMgmtMode and the event
        ' handlers see them even when False is returned.
        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        'Netzwerkdatenbank verriegeln
        Try
            system.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        'temporäres MonitorSet erzeugen
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            'Netzwerkdatenbank wieder freigeben
            system.CancelTransaction()
            Return False
        End Try

        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            'Netzwerkdatenbank wieder freigeben
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' Fetch once at start, poll at the shared interval, and report by exception; the
            ' options only take effect after being assigned back to the set.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            'Netzwerkdatenbank wieder freigeben
            system.CancelTransaction()
            Return False
        End Try

        'Netzwerkvariablen hinzufügen
        Try
            nvmpts = mmst.NvMonitorPoints

            ' Each tag is needed later to route update events; the data points filled here are the
            ' ones the send buttons write to.
            mstrTagnviOccManCmd = AddNvMonitorPoint(nvmpts, objLonMarkObject.nviOccManCmd, mdtpnviOccManCmd)
            mstrTagnviOccSensor = AddNvMonitorPoint(nvmpts, objLonMarkObject.nviOccSensor, mdtpnviOccSensor)
            mstrTagnvoOccupEffect = AddNvMonitorPoint(nvmpts, objLonMarkObject.nvoOccupEffect, Nothing)

        Catch ex As Exception
            'Netzwerkdatenbank wieder freigeben
            system.CancelTransaction()
            Return False
        End Try

        ' Releases the network database lock taken at StartTransaction.
        Try
            'Netzwerkdatenbank wieder freigeben
            system.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Monitoring and the send buttons are enabled only in propagate mode with a device state of
    ''' configured online. In defer mode the device is always shown offline. Any other mode leaves
    ''' the images as they are but still disables monitoring. If reading the state throws, it stays
    ''' invalid and the device shows offline. Needs CreateMonitorSet to have stored the controller
    ''' object.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        Dim deviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim chkMonitoringEnabled As Boolean = False

        Select Case mgmtMode
            Case LNS.Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates

                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorOccupSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    deviceState = device.AppDevice.State
                Catch ex As Exception
                End Try

                If deviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorOccupSettings.lblDeviceStateText.Online", True, True)
                    chkMonitoringEnabled = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorOccupSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case LNS.Interop.LnsConstMgmtModes.lnsMgmtModeDeferConfigUpdates

                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorOccupSettings.lblMgmtModeText.Offnet", True, True)

                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorOccupSettings.lblDeviceStateText.Offline", True, True)

        End Select

        chkMonitoring.Enabled = chkMonitoringEnabled
        ' Buttons of inputs the controller lacks are left untouched.
        If mobjLonMarkObject.nviOccManCmd.Available Then
            btnnviOccManCmd.Enabled = chkMonitoringEnabled
        End If
        If mobjLonMarkObject.nviOccSensor.Available Then
            btnnviOccSensor.Enabled = chkMonitoringEnabled
        End If

        ' If the box was checked, clearing it raises CheckedChanged, which disables the monitor
        ' set and empties the three value boxes.
        If Not chkMonitoringEnabled Then
            chkMonitoring.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Checking enables the set and then each point; the collection is 1-based, so indices run from
    ''' 1 to Count. Unchecking disables only the set, leaving the points enabled for the next check.
    ''' Errors such as a monitor set never created are shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim nvmpts As LcaNvMonitorPoints = Nothing
        Dim nvmpt As LcaNvMonitorPoint = Nothing
        Dim i As Integer = 0

        Try
            If chkMonitoring.Checked Then
                mmst.Enable(True)

                nvmpts = mmst.NvMonitorPoints
                For i = 1 To nvmpts.Count

                    nvmpt = nvmpts(i)
                    nvmpt.Enable(True)
                Next
            Else
                mmst.Enable(False)

                txtnviOccManCmd.Text = Nothing
                txtnviOccSensor.Text = Nothing
                txtnvoOccupEffect.Text = Nothing

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub mlns_OnNodeConnChangeEvent( _
            ByVal NetworkHandle As Integer, _
            ByVal SystemHandle As Integer, _
            ByVal EventTag As Short, _
            ByVal TargetDeviceHandle As Integer, ByVal Version As Short, _
            ByVal ConnectionChangeType As Short, _
            ByVal TargetNvMtIndex As Short, _
            ByVal HubDeviceHandle As Integer, _
            ByVal HubNvMtIndex As Short _
          ) Handles mlns.OnNodeConnChangeEvent
        ' Returns early unless the event is for this network, system and device; each guard also
        ' covers references not yet set.
        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub

        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub

        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle() <> TargetDeviceHandle Then Exit Sub


        If mobjLonMarkObject IsNot Nothing Then
            With mobjLonMarkObject

            End With
        End If
    End Sub

    ''' <summary>
    ''' Routes a changed value to its text box by the point's tag. A point that cannot be cast or
    ''' tagged, or a tag that matches none of the three, is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent( _
            ByVal NvMonitorPoint As Object, _
            ByVal DataPoint As Object, _
            ByVal SrcAddr As Object _
          ) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim nvmpt As LcaNvMonitorPoint = Nothing
        Dim dtp As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try
            nvmpt = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(nvmpt.Tag)
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case strTag
            Case mstrTagnviOccManCmd
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviOccManCmd, txtnviOccManCmd, mobjLonMarkObject.nviOccManCmd.Available, dtp.FormattedValue)

            Case mstrTagnviOccSensor
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviOccSensor, txtnviOccSensor, mobjLonMarkObject.nviOccSensor.Available, dtp.FormattedValue)

            Case mstrTagnvoOccupEffect
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoOccupEffect, txtnvoOccupEffect, mobjLonMarkObject.nvoOccupEffect.Available, dtp.FormattedValue)

        End Select

    End Sub

    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTbypassTime.ValueChanged
        ' Passes edits of the numeric field on as this control's own event, with the control
        ' itself as sender.
        RaiseEvent ValueChanged(Me, New System.EventArgs())
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim descX As Integer = 0

        descX = pnlGeneralSettingsControls.Width() - 501

    End Sub


    Private Sub btnnviOccSensor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviOccSensor.Click
        Try
            ' The text is passed to the network variable as entered. A rejected value or a missing
            ' data point is shown in a message box.
            mdtpnviOccSensor.FormattedValue = txtnviOccSensor.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the text as entered to the manual command input; errors appear in a message box, as
    ''' for the sensor button.
    ''' </summary>
    Private Sub btnnviOccManCmd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviOccManCmd.Click
        Try
            mdtpnviOccManCmd.FormattedValue = txtnviOccManCmd.Text

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The main form is stored here because TransferValues reads its LoadFileFlag.
    ''' </summary>
    Public Sub New(ByRef mainForm As frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm


    End Sub

End Class
