Imports Echelon.LNS.Interop
Imports Evrilor.LNS.Interop
Imports Evrilor.General

''' <summary>
''' "Allgemein" page of a Thanos device's node object. It shows and edits SCPTlocation and monitors
''' nviWriteConfig and nvoStatus through a temporary monitor set. After a parameter write the main
''' form switches monitoring on and calls WriteConfigFinally, which updates nviWriteConfig so the
''' device takes over the configuration just written.
''' </summary>
Friend Class ctlThanosCommon

    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private WithEvents mlns As LcaObjectServer = Nothing
    Private mobjLonMarkObject As LnsNodeObject = Nothing
    Private mmst As LcaMonitorSet = Nothing
    Private mstrTagnviWriteConfig As String
    Private mstrTagnvoStatus As String
    Private mdtpnviWriteConfig As LcaDataPoint = Nothing

    ''' <summary>
    ''' Set by UpdateControls, which the dialog calls only for the device family of this page, so
    ''' WriteConfigFinally does nothing for other devices.
    ''' </summary>
    Private mobjDevice As Device = Nothing
    Private mfrmMain As CyneTra.frmMain = Nothing

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Public Sub New(ByRef mainForm As CyneTra.frmMain)
        Me.New()
        mfrmMain = mainForm
    End Sub

    ''' <summary>
    ''' The form this page was given, else the form it is placed on.
    ''' </summary>
    Private ReadOnly Property MainForm() As CyneTra.frmMain
        Get
            If mfrmMain Is Nothing Then mfrmMain = TryCast(Me.FindForm(), CyneTra.frmMain)
            Return mfrmMain
        End Get
    End Property

    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice Is Nothing Then Return
        mobjDevice = objDevice
        With objDevice.NodeObject
            UpdateControl(lblnviWriteConfig, txtnviWriteConfig, .nviWriteConfig.Available)
            UpdateControl(lblnvoStatus, txtnvoStatus, .nvoStatus.Available)
            btnnviWriteConfig.Visible = .nviWriteConfig.Available

            If Not PendingValue Then
                UpdateControl(lblSCPTlocation, txtSCPTlocation, .SCPTlocation.Available, .SCPTlocation.FormattedValue)
            Else
                UpdateControl(lblSCPTlocation, txtSCPTlocation, .SCPTlocation.Available, .SCPTlocation.FormattedValuePending)
            End If
        End With
    End Sub

    Public Sub ReadValues(ByRef objDevice As Device)
        objDevice.NodeObject.SCPTlocation.ReadValue()
        UpdateControls(objDevice)
    End Sub

    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim value As String = Nothing
        With objDevice.NodeObject
            If ReadControl(txtSCPTlocation, .SCPTlocation.Available, value) Then .SCPTlocation.FormattedValuePending = value : .SCPTlocation.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End With
        UpdateControls(objDevice)
    End Sub

    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim value As String = Nothing
        With objDevice.NodeObject
            If ReadControl(txtSCPTlocation, .SCPTlocation.Available, value) Then objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTlocation.Text, value))
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the location still needs to be written, and marks the control then.
    ''' While the main form loads a file the pending value is left as the file gave it.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim value As String = Nothing
        With objDevice.NodeObject
            If Not ReadControl(txtSCPTlocation, .SCPTlocation.Available, value) Then Return False
            ' Before the form's Load places this page, it has no form yet: no file is being loaded then.
            If MainForm Is Nothing OrElse Not MainForm.LoadFileFlag Then .SCPTlocation.FormattedValuePending = value
            MarkControl(txtSCPTlocation, .SCPTlocation.UpdateRequired)
            Return .SCPTlocation.UpdateRequired
        End With
    End Function

    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objConfig As New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objConfig)

        With objDevice.NodeObject
            If .SCPTlocation.Available Then objConfig.Parameters.Add(New Parameter(.SCPTlocation.ConfigProperty.Name, lblSCPTlocation.Text & " " & txtSCPTlocation.Text & " [" & .SCPTlocation.ConfigProperty.Name & "]", False, .SCPTlocation))
        End With
    End Sub

    ''' <summary>
    ''' All steps run in one LNS transaction; a failing step cancels it and returns False.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean
        Dim nvmo As LcaNvMonitorOptions = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = lns

        Try
            system.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        Try
            mmst = network.CreateTemporaryMonitorSet()
            ' Fetch an initial value, poll every 500 and report on change.
            nvmo = mmst.NvOptions
            nvmo.GenerateInitialFetch = 1
            nvmo.PollInterval = modDefinitions.PollInterval
            nvmo.ReportByException = 1
            mmst.NvOptions = nvmo

            ' The input keeps its data point for writing; the output is display only.
            mstrTagnviWriteConfig = AddNvMonitorPoint(mmst.NvMonitorPoints, objLonMarkObject.nviWriteConfig, mdtpnviWriteConfig)
            mstrTagnvoStatus = AddNvMonitorPoint(mmst.NvMonitorPoints, objLonMarkObject.nvoStatus, Nothing)
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            system.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Monitoring and the write button are enabled only when the network is on-net and the device
    ''' is online.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        Dim deviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim blnOnline As Boolean = False
        Dim strKey As String = "frmMain." & Me.GetType().Name & "."

        If mgmtMode = LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates Then
            picMgmtMode.Image = My.Resources.Onnet_24
            lblMgmtModeText.Text = GetStringResource(strKey & "lblMgmtModeText.Onnet", True, True)

            ' A state that cannot be read shows the device as offline.
            Try
                deviceState = CType(device.AppDevice.State, LnsConstDeviceStates)
            Catch ex As Exception
            End Try
            blnOnline = (deviceState = LnsConstDeviceStates.lnsStateCnfgOnline)
        Else
            picMgmtMode.Image = My.Resources.Offnet_24
            lblMgmtModeText.Text = GetStringResource(strKey & "lblMgmtModeText.Offnet", True, True)
        End If

        If blnOnline Then
            picDeviceState.Image = My.Resources.Online_24
            lblDeviceStateText.Text = GetStringResource(strKey & "lblDeviceStateText.Online", True, True)
        Else
            picDeviceState.Image = My.Resources.Offline_24
            lblDeviceStateText.Text = GetStringResource(strKey & "lblDeviceStateText.Offline", True, True)
        End If

        chkMonitoring.Enabled = blnOnline
        btnnviWriteConfig.Enabled = blnOnline

        ' Clearing the check box disables the monitor set and empties the value boxes.
        If Not blnOnline Then chkMonitoring.Checked = False
    End Sub

    ''' <summary>
    ''' Called after a parameter write, with monitoring switched on: sends nviWriteConfig its
    ''' current value once more, so the device takes over the configuration just written.
    ''' </summary>
    Public Sub WriteConfigFinally()
        If mobjDevice Is Nothing OrElse mdtpnviWriteConfig Is Nothing Then Return
        Try
            mdtpnviWriteConfig.FormattedValue = mdtpnviWriteConfig.FormattedValue
        Catch ex As Exception
            mobjDevice.Log("WriteConfigFinally [ERROR]: " & ex.Message, False, True)
        End Try
    End Sub

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim i As Integer = 0

        ' Before CreateMonitorSet there is nothing to switch.
        If mmst Is Nothing Then Return
        Try
            If chkMonitoring.Checked Then
                mmst.Enable(True)
                nvmps = mmst.NvMonitorPoints
                ' The monitor point collection is indexed from 1.
                For i = 1 To nvmps.Count
                    nvmps.Item(i).Enable(True)
                Next
            Else
                mmst.Enable(False)
                txtnviWriteConfig.Text = Nothing
                txtnvoStatus.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim strTag As String = Nothing
        Dim dtp As LcaDataPoint = Nothing

        Try
            strTag = CStr(CType(NvMonitorPoint, LcaNvMonitorPoint).Tag)
            dtp = CType(DataPoint, LcaDataPoint)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Tags are Nothing for points the device does not have; updates of other pages match none.
        If strTag Is Nothing Then Exit Sub
        Select Case strTag
            Case mstrTagnviWriteConfig
                UpdateControl(lblnviWriteConfig, txtnviWriteConfig, mobjLonMarkObject.nviWriteConfig.Available, dtp.FormattedValue)
            Case mstrTagnvoStatus
                UpdateControl(lblnvoStatus, txtnvoStatus, mobjLonMarkObject.nvoStatus.Available, dtp.FormattedValue)
        End Select
    End Sub

    Private Sub btnnviWriteConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviWriteConfig.Click
        ' The text is sent as entered; a rejected value or a missing data point is shown in a
        ' message box.
        Try
            mdtpnviWriteConfig.FormattedValue = txtnviWriteConfig.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtSCPTlocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSCPTlocation.TextChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs())
    End Sub

End Class
