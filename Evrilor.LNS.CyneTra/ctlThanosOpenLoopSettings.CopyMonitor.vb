' Builds copy entries for an open-loop object's parameters, creates a temporary LNS monitor set,
' and keeps the monitoring controls in step with the device's management mode and state.
' CreateMonitorSet stores the object server, network and system in fields and records a tag for
' each monitor point. The update event matches incoming points against those tags to pick the text
' box to fill. The monitoring checkbox switches the set on and off, so CreateMonitorSet has to
' succeed first; otherwise the handler's error lands in a message box. SetMgmtMode enables the
' checkbox and write buttons only for an online device, and connection-change events refresh the
' SNVT type combo boxes.
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework

Partial Friend Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

#Region "   Implementation "
    ''' <summary>
    ''' Adds one child container named rootName under parentContainer and fills it with one
    ''' Parameter per available item. Each parameter's text is the label, the control's current
    ''' value and the item name in brackets, so a label "Max send time", a value of 30 and a name
    ''' "X" give "Max send time 30 [X]".
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As Evrilor.LNS.LnsOpenLoop, ByVal rootName As String, ByRef parentContainer As Container)

        Dim objContainer As Container = Nothing

        objContainer = New Container(rootName, rootName, False, objLonMarkObject.LonMarkObject, ContainerType.LonMarkObject)
        ' The container joins the parent before any parameter is added, so an object with no
        ' available items still leaves an empty container in the parent.
        parentContainer.Containers.Add(objContainer)

        With objLonMarkObject

            ' The numeric box's Decimal value is concatenated straight into the text, so it
            ' appears in its default string form.
            If .SCPTmaxSendTime.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .SCPTmaxSendTime.ConfigProperty.Name, lblSCPTmaxSendTime.Text & " " & nudSCPTmaxSendTime.Value & " [" & .SCPTmaxSendTime.ConfigProperty.Name & "]", _
                        False, .SCPTmaxSendTime))
            End If

            If .SCPTvalueDefinition.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .SCPTvalueDefinition.ConfigProperty.Name, lblSCPTvalueDefinition.Text & " " & txtSCPTvalueDefinition.Text & " [" & .SCPTvalueDefinition.ConfigProperty.Name & "]", _
                        False, .SCPTvalueDefinition))
            End If

            If .SCPTminRnge.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .SCPTminRnge.ConfigProperty.Name, lblSCPTminRnge.Text & " " & txtSCPTminRnge.Text & " [" & .SCPTminRnge.ConfigProperty.Name & "]", _
                        False, .SCPTminRnge))
            End If

            If .SCPTmaxRnge.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .SCPTmaxRnge.ConfigProperty.Name, lblSCPTmaxRnge.Text & " " & txtSCPTmaxRnge.Text & " [" & .SCPTmaxRnge.ConfigProperty.Name & "]", _
                        False, .SCPTmaxRnge))
            End If

            If .SCPTsetpoint.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .SCPTsetpoint.ConfigProperty.Name, lblSCPTsetpoint.Text & " " & txtSCPTsetpoint.Text & " [" & .SCPTsetpoint.ConfigProperty.Name & "]", _
                        False, .SCPTsetpoint))
            End If

            If .UCPTstring10.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTstring10.ConfigProperty.Name, lblUCPTstring10.Text & " " & txtUCPTstring10.Text & " [" & .UCPTstring10.ConfigProperty.Name & "]", _
                        False, .UCPTstring10))
            End If

            If .UCPTstring11.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTstring11.ConfigProperty.Name, lblUCPTstring11.Text & " " & txtUCPTstring11.Text & " [" & .UCPTstring11.ConfigProperty.Name & "]", _
                        False, .UCPTstring11))
            End If

            If .UCPTstring20.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTstring20.ConfigProperty.Name, lblUCPTstring20.Text & " " & txtUCPTstring20.Text & " [" & .UCPTstring20.ConfigProperty.Name & "]", _
                        False, .UCPTstring20))
            End If

            If .UCPTstring21.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTstring21.ConfigProperty.Name, lblUCPTstring21.Text & " " & txtUCPTstring21.Text & " [" & .UCPTstring21.ConfigProperty.Name & "]", _
                        False, .UCPTstring21))
            End If

            ' The display configuration items take their value from the combo box text, not from a
            ' text box.
            If .UCPTdisplConfig10.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTdisplConfig10.ConfigProperty.Name, lblUCPTdisplConfig10.Text & " " & cboUCPTdisplConfig10.Text & " [" & .UCPTdisplConfig10.ConfigProperty.Name & "]", _
                        False, .UCPTdisplConfig10))
            End If

            If .UCPTdisplConfig20.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .UCPTdisplConfig20.ConfigProperty.Name, lblUCPTdisplConfig20.Text & " " & cboUCPTdisplConfig20.Text & " [" & .UCPTdisplConfig20.ConfigProperty.Name & "]", _
                        False, .UCPTdisplConfig20))
            End If

            ' The network variable entries use NetworkVariable.Name rather than
            ' ConfigProperty.Name, and their value is the SNVT type chosen in the combo box.
            If .nvoSetpt_Offset.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .nvoSetpt_Offset.NetworkVariable.Name, lblSNVTnvoSetpt_Offset.Text & " " & cboSNVTnvoSetpt_Offset.Text & _
                        " [" & .nvoSetpt_Offset.NetworkVariable.Name & "]", _
                        False, .nvoSetpt_Offset))
            End If

            If .nviMultiIn.Available Then
                objContainer.Parameters.Add(New Parameter( _
                        .nviMultiIn.NetworkVariable.Name, lblSNVTnviMultiIn.Text & " " & cboSNVTnviMultiIn.Text & _
                        " [" & .nviMultiIn.NetworkVariable.Name & "]", _
                        False, .nviMultiIn))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Returns True only if every step succeeds. Once the transaction has started, any failure
    ''' cancels it before returning False. The three connection fields are assigned before the
    ''' transaction starts, so they keep the new values even when this returns False.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As Evrilor.LNS.LnsOpenLoop) As Boolean

        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        mlns = lns
        mnwk = network
        msys = system


        '------------------------------------------------------------------
        '---    Start system transaction
        '------------------------------------------------------------------
        Try

            ' A failure here happens before any transaction exists, so there is nothing to cancel.
            system.StartTransaction()

        Catch ex As Exception

            Return False

        End Try

        '------------------------------------------------------------------
        '---    Create monitor set
        '------------------------------------------------------------------
        Try

            ' The set lives in mmst, which the monitoring checkbox and the write buttons rely on
            ' later.
            mmst = network.CreateTemporaryMonitorSet

        Catch ex As Exception

            system.CancelTransaction()
            Return False

        End Try

        '------------------------------------------------------------------
        '---    Create NVO monitor options
        '------------------------------------------------------------------
        Try

            mnvmo = mmst.NvOptions

        Catch ex As Exception

            system.CancelTransaction()
            Return False

        End Try

        '------------------------------------------------------------------
        '---    Define NVO monitor options
        '------------------------------------------------------------------
        Try

            ' The options are read from the set, changed here, and then assigned back to
            ' mmst.NvOptions. Without that assignment the changes are not applied to the set.
            With mnvmo

                .GenerateInitialFetch = BooleanEnum.TRUE_
                ' Both the poll interval and report-by-exception are switched on, so the set uses
                ' both kinds of update.
                .PollInterval = modDefinitions.PollInterval
                .ReportByException = BooleanEnum.TRUE_

            End With

            '------------------------------------------------------------------
            '---    Apply NVO monitor options
            '------------------------------------------------------------------
            mmst.NvOptions = mnvmo

        Catch ex As Exception

            system.CancelTransaction()
            Return False

        End Try

        '------------------------------------------------------------------
        '---    Associate monitor set with monitor points
        '------------------------------------------------------------------
        Try

            ' Each tag returned here is kept in a field, and the update event compares point tags
            ' against these fields to route values. The input points pass the data point fields
            ' that the write buttons assign to. The two output points pass Nothing because they
            ' have no write button.
            nvmps = mmst.NvMonitorPoints

            mstrTagnviMultiIn = modLNS.AddNvMonitorPoint(nvmps, objLonMarkObject.nviMultiIn, mdtpnviMultiIn)
            mstrTagnviSetpt_Basic = modLNS.AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetpt_Basic, mdtpnviSetpt_Basic)
            mstrTagnviSetpt_Offset = modLNS.AddNvMonitorPoint(nvmps, objLonMarkObject.nviSetpt_Offset, mdtpnviSetpt_Offset)
            mstrTagnvoSetpt_Effect = modLNS.AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetpt_Effect, Nothing)
            mstrTagnvoSetpt_Offset = modLNS.AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSetpt_Offset, Nothing)

        Catch ex As Exception

            system.CancelTransaction()
            Return False

        End Try

        Try

            ' A failed commit returns False without calling CancelTransaction.
            system.CommitTransaction()

        Catch ex As Exception

            Return False

        End Try

        Return True

    End Function
    ''' <summary>
    ''' Only the propagate-config-updates mode can count as online. Any other mode shows off-net and
    ''' offline without reading the device state.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As Evrilor.LNS.Interop.LnsConstMgmtModes)

        Dim objDeviceState As Interop.LnsConstDeviceStates = Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim blnOnline As Boolean = False

        Select Case mgmtMode

            Case Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates

                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)

                Try

                    ' If reading the state throws, objDeviceState stays lnsStateInvalid and the
                    ' device is shown offline.
                    objDeviceState = CType(device.AppDevice.State, Interop.LnsConstDeviceStates)

                Catch ex As Exception

                End Try

                If objDeviceState = Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then

                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    blnOnline = True

                Else

                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)

                End If

            Case Else

                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)

        End Select

        ' The checkbox is enabled only when the device is in propagate mode and online.
        chkMonitoring.Enabled = blnOnline

        ' A button is updated only if its point is available, so the button of an unavailable
        ' point keeps whatever Enabled state it already had.
        If mobjLonMarkObject.nviMultiIn.Available Then btnnviMultiIn.Enabled = blnOnline
        If mobjLonMarkObject.nviSetpt_Offset.Available Then btnnviSetpt_Offset.Enabled = blnOnline
        If mobjLonMarkObject.nviSetpt_Basic.Available Then btnnviSetpt_Basic.Enabled = blnOnline
        ' Unchecking raises CheckedChanged, which disables the monitor set and clears the value
        ' boxes. This means going offline also stops monitoring.
        If blnOnline = False Then chkMonitoring.Checked = False

    End Sub

    ''' <summary>
    ''' Disables the label and combo box when the SNVT type cannot be changed or the variable is
    ''' bound. Or evaluates both tests. This routine only ever disables the controls, and
    ''' re-enabling is left to UpdateControl.
    ''' </summary>
    Private Sub CheckStateOfNvoSetpt_Offset(ByRef objLonMarkObject As Evrilor.LNS.LnsOpenLoop)
        With objLonMarkObject
            If .nvoSetpt_Offset.Available Then
                If .nvoSetpt_Offset.NetworkVariable.SnvtTypeIsModifiable = False Or .nvoSetpt_Offset.Bound = True Then
                    lblnvoSetpt_Offset.Enabled = False
                    cboSNVTnvoSetpt_Offset.Enabled = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the same disable rule as CheckStateOfNvoSetpt_Offset, to the multi-input variable.
    ''' </summary>
    Private Sub CheckStateOfNviMultiIn(ByRef objLonMarkObject As Evrilor.LNS.LnsOpenLoop)
        With objLonMarkObject
            If .nviMultiIn.Available Then
                If .nviMultiIn.NetworkVariable.SnvtTypeIsModifiable = False Or .nviMultiIn.Bound = True Then
                    lblnviMultiIn.Enabled = False
                    cboSNVTnviMultiIn.Enabled = False
                End If
            End If
        End With
    End Sub
#End Region

#Region "   Event handlers "
    ''' <summary>
    ''' Checking the box enables the set and then each of its points. Unchecking disables only the
    ''' set and blanks the five value boxes. Any exception, including one from a set that was never
    ''' created, is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim lngIndex As Integer
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        lngIndex = 0

        Try

            If chkMonitoring.Checked = True Then

                'Include all points in this monitor set for
                'monitoring
                mmst.Enable(True)
                nvmps = mmst.NvMonitorPoints

                ' The points collection is indexed from 1, and an empty collection skips the loop.
                For lngIndex = 1 To nvmps.Count

                    nvmp = nvmps.Item(lngIndex)
                    nvmp.Enable(True)

                Next

            Else

                'Exclude all points in this monitor set from
                'monitoring
                mmst.Enable(False)

                ' The boxes are cleared so that stale values do not remain visible after
                ' monitoring stops.
                txtnviMultiIn.Text = vbNullString
                txtnviSetpt_Offset.Text = vbNullString
                txtnviSetpt_Basic.Text = vbNullString
                txtnvoSetpt_Offset.Text = vbNullString
                txtnvoSetpt_Effect.Text = vbNullString

            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Acts only on events whose network, system and target device handles all match this control's
    ''' own. Events for any other device return early.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

        With mobjLonMarkObject
            If Not mobjLonMarkObject Is Nothing Then

                ' The combo box is refreshed from the current SNVT id first, and the state check
                ' then disables it if needed. Reversing the order would let the refresh override
                ' the disable.
                UpdateControl(lblnvoSetpt_Offset, cboSNVTnvoSetpt_Offset, _
                              .nvoSetpt_Offset.Available, .nvoSetpt_Offset.SnvtId, _
                              0, 255, 95, Nothing)
                CheckStateOfNvoSetpt_Offset(mobjLonMarkObject)


                UpdateControl(lblnviMultiIn, cboSNVTnviMultiIn, _
                          .nviMultiIn.Available, .nviMultiIn.SnvtId, _
                          0, 255, 95, Nothing)
                CheckStateOfNviMultiIn(mobjLonMarkObject)

            End If

        End With


    End Sub

    ''' <summary>
    ''' Routes each update by the point's Tag to the matching text box. If the sender is not a
    ''' monitor point or its tag cannot be read, the event is dropped. A tag that matches none of
    ''' the stored tags is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim dtp As LcaDataPoint = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim strTag As String = Nothing

        Try

            nvmp = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(nvmp.Tag)

        Catch ex As Exception
            Exit Sub
        End Try

        ' Select Case takes the first matching branch, so the tags stored by CreateMonitorSet must
        ' be distinct for each point to reach its own box.
        Select Case strTag
            Case mstrTagnviMultiIn

                ' The data point is cast only inside a matched branch, so updates from unrelated
                ' points never touch DataPoint.
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviMultiIn, txtnviMultiIn, mobjLonMarkObject.nviMultiIn.Available, _
                dtp.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnviSetpt_Basic

                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetpt_Basic, txtnviSetpt_Basic, mobjLonMarkObject.nviSetpt_Basic.Available, _
                dtp.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnviSetpt_Offset

                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetpt_Offset, txtnviSetpt_Offset, mobjLonMarkObject.nviSetpt_Offset.Available, _
                dtp.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoSetpt_Effect

                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetpt_Effect, txtnvoSetpt_Effect, mobjLonMarkObject.nvoSetpt_Effect.Available, _
                dtp.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoSetpt_Offset

                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetpt_Offset, txtnvoSetpt_Offset, mobjLonMarkObject.nvoSetpt_Offset.Available, _
                dtp.FormattedValue, 0, 0, 0, Nothing)

        End Select
    End Sub

    ''' <summary>
    ''' The text is parsed by the data point. Rejected text, or a missing data point, is shown in a
    ''' message box.
    ''' </summary>
    Private Sub btnnviMultiIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMultiIn.Click
        Try
            mdtpnviMultiIn.FormattedValue = txtnviMultiIn.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the other write buttons: failures are shown in a message box and the box
    ''' keeps the typed text.
    ''' </summary>
    Private Sub btnnviSetpt_Offset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetpt_Offset.Click

        Try
            mdtpnviSetpt_Offset.FormattedValue = txtnviSetpt_Offset.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Assigning the text lets the data point parse it and write it to the input variable. A parse
    ''' or write failure appears in a message box, and the typed text stays in the box.
    ''' </summary>
    Private Sub btnnviSetpt_Basic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetpt_Basic.Click

        Try
            mdtpnviSetpt_Basic.FormattedValue = txtnviSetpt_Basic.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
