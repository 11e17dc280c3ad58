' Handles the sensor settings control's reactions to user input and to LNS events. Each
' function-group combo reloads the language-keyed entries of its dependent combo, re-applies the
' device's stored value through UpdateControl and falls back to index 0. The device-type group
' combo then forces a pass through the device-type handler, which sets enabled states and proposes
' SNVT types for the two multi-outputs. The monitoring checkbox switches the monitor set mmst on
' or off, and LNS connection-change and monitor-point events are filtered to this control's device
' before rows are refreshed. The remaining handlers write feedback text to data points and push a
' chosen SNVT type to nvoMultiOut_1, all sharing mobjLonMarkObject and mmst, which are set
' elsewhere in the class and may be Nothing.
Imports Evrilor.Basic
Imports Evrilor.General
Imports System.Runtime.InteropServices

Partial Friend Class ctlEvrilorSensorSettings
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    '(Private components in this control get for its property 'modifiers' the value 'friend' to make these components testable.)

#End Region


    ''' <summary>
    ''' Order matters here: the dependent list is reloaded first, then the device's current value is
    ''' re-applied to it, then an unselected list falls back to index 0, and only then are the
    ''' enable rules run. The closing direct call is needed because SelectedIndexChanged is raised
    ''' only when the index really changes, so if the reloaded list keeps the same index the enable
    ''' rules for cboUCPTdeviceType would otherwise not run.
    ''' </summary>
    Private Sub cboUCPTdeviceTypeSelection_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
    Handles cboUCPTdeviceTypeSelection.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing
        'get the index of selected item
        itmSelected = CType(cboUCPTdeviceTypeSelection.SelectedItem, ComboBoxItem)
        ' The item's Value picks the language key prefix for the device type list. Value 3
        ' loads the keys under "DorveLio.frmMain.ctlEvrilorSensorSettings.3.".
        lngItemIndex = itmSelected.Value
        'make language change
        gclsLanguage.LoadLanguageToControls(cboUCPTdeviceType, _
                "DorveLio" & ".frmMain" & _
                ".ctlEvrilorSensorSettings" & _
                "." & lngItemIndex & ".", Nothing)
        'check if update is necessary
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject
                ' With the list reloaded, the stored device type is passed in again so the new
                ' entries can reflect the device's value. When mobjLonMarkObject is Nothing this
                ' step is skipped and only the fallback below applies.
                UpdateControl(lblUCPTdeviceType, _
                                    cboUCPTdeviceType, _
                                    .UCPTdeviceType.Available, _
                                    .UCPTdeviceType.FormattedValue, 0, 0, 0, Nothing)
            End With
        End If

        'if selected item index is wrong, will be set to available index (0=default) 
        Try
            ' SelectedIndex is -1 when no entry is selected. Setting 0 on an empty list throws
            ' ArgumentOutOfRangeException, which the empty Catch swallows, leaving the combo
            ' unselected.
            If cboUCPTdeviceType.SelectedIndex < 0 Then
                cboUCPTdeviceType.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

        'check if the basic settings can be seen or enabled
        'in this case function has no check of visibility and enable state 
        cboUCPTdeviceType_SelectedIndexChanged(cboUCPTdeviceType, e)

    End Sub

    ''' <summary>
    ''' Works like the device-type group handler for the first of four digital-input config rows,
    ''' but without the closing call into the device-type rules. The four byte handlers differ only
    ''' in their controls and in the position argument, 1 to 4, that they pass with a comma
    ''' separator to gobjStrings.GetString together with UCPTdiConfig.FormattedValue.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte0FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
    Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing

        'get the index of selected item
        itmSelected = CType(cboUCPTdiConfigByte0FunctionGroup.SelectedItem, ComboBoxItem)
        ' Both kinds of group combo build the key prefix from Value alone, so a function group and
        ' a device-type group with equal Values load the same key set.
        lngItemIndex = itmSelected.Value

        'make language change
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte0Function, _
                "DorveLio" & ".frmMain" & _
                ".ctlEvrilorSensorSettings" & _
                "." & lngItemIndex & ".", Nothing)
        'check if update is necessary
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject
                ' Byte 0 passes position 1, and the row's availability comes from the whole
                ' UCPTdiConfig property, not from a per-byte flag.
                UpdateControl(lblUCPTdiConfigByte0, _
                                    cboUCPTdiConfigByte0Function, _
                                    .UCPTdiConfig.Available, _
                                    gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 1, ","), 0, 0, 0, Nothing)
            End With
        End If

        'if selected item index is wrong, will be set to available index (0=default) 
        Try
            ' Same fallback as in the device-type group handler; an exception from an empty list
            ' is ignored.
            If cboUCPTdiConfigByte0Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte0Function.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Byte 1 row: identical flow to byte 0, passing position 2 to GetString.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte1FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
    Handles cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing

        'get the index of selected item
        itmSelected = CType(cboUCPTdiConfigByte1FunctionGroup.SelectedItem, ComboBoxItem)
        lngItemIndex = itmSelected.Value

        'make language change
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Function, _
                "DorveLio" & ".frmMain" & _
                ".ctlEvrilorSensorSettings" & _
                "." & lngItemIndex & ".", Nothing)
        'check if update is necessary
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject
                UpdateControl(lblUCPTdiConfigByte1, _
                                    cboUCPTdiConfigByte1Function, _
                                    .UCPTdiConfig.Available, _
                                    gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 2, ","), 0, 0, 0, Nothing)
            End With
        End If

        'if selected item index is wrong, will be set to available index (0=default) 
        Try
            If cboUCPTdiConfigByte1Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte1Function.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Byte 2 row: identical flow to byte 0, passing position 3 to GetString.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte2FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
    Handles cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing

        'get the index of selected item
        itmSelected = CType(cboUCPTdiConfigByte2FunctionGroup.SelectedItem, ComboBoxItem)
        lngItemIndex = itmSelected.Value

        'make language change
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Function, _
                "DorveLio" & ".frmMain" & _
                ".ctlEvrilorSensorSettings" & _
                "." & lngItemIndex & ".", Nothing)
        'check if update is necessary
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject
                UpdateControl(lblUCPTdiConfigByte2, _
                                    cboUCPTdiConfigByte2Function, _
                                    .UCPTdiConfig.Available, _
                                    gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 3, ","), 0, 0, 0, Nothing)
            End With
        End If

        'if selected item index is wrong, will be set to available index (0=default) 
        Try
            If cboUCPTdiConfigByte2Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte2Function.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Byte 3 row: identical flow to byte 0, passing position 4 to GetString.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte3FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
    Handles cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing

        'get the index of selected item
        itmSelected = CType(cboUCPTdiConfigByte3FunctionGroup.SelectedItem, ComboBoxItem)
        lngItemIndex = itmSelected.Value

        'make language change
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Function, _
                "DorveLio" & ".frmMain" & _
                ".ctlEvrilorSensorSettings" & _
                "." & lngItemIndex & ".", Nothing)
        'check if update is necessary
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject
                UpdateControl(lblUCPTdiConfigByte3, _
                                    cboUCPTdiConfigByte3Function, _
                                    .UCPTdiConfig.Available, _
                                    gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 4, ","), 0, 0, 0, Nothing)
            End With
        End If

        'if selected item index is wrong, will be set to available index (0=default) 
        Try
            If cboUCPTdiConfigByte3Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte3Function.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets which settings are editable and proposes SNVT names from the selected device-type
    ''' Value, in four independent Select Case blocks, so one Value can match in several. For Value
    ''' 7: range controls enabled if available, temperature offset enabled, all four config rows
    ''' disabled, nvoMultiOut_1 set to SNVT_switch and nvoMultiOut_2 to SNVT_occupancy. For Value 5:
    ''' range controls disabled, offset disabled, config rows enabled if UCPTdiConfig is available,
    ''' and neither SNVT text changed.
    ''' </summary>
    Private Sub cboUCPTdeviceType_SelectedIndexChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
    Handles cboUCPTdeviceType.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing

        'write out code for deviceType selection

        'get the index of selected item
        itmSelected = CType(cboUCPTdeviceType.SelectedItem, ComboBoxItem)
        ' An empty selection, as left when the fallback to index 0 fails on an empty list, ends
        ' here with every enabled state unchanged.
        If itmSelected Is Nothing Then Exit Sub
        lngItemIndex = itmSelected.Value

        'enable lblSCPTminRnge >>0x7
        Select Case lngItemIndex
            ' In this branch controls are only ever enabled: if mobjLonMarkObject is Nothing or a
            ' range property is not available, those controls keep whatever state they had before.
            Case 7
                If Not mobjLonMarkObject Is Nothing Then
                    If mobjLonMarkObject.SCPTminRnge.Available = True Then
                        lblSCPTminRnge.Enabled = True
                        nudSCPTminRnge.Enabled = True
                    End If
                    If mobjLonMarkObject.SCPTmaxRnge.Available = True Then
                        lblSCPTmaxRnge.Enabled = True
                        nudSCPTmaxRnge.Enabled = True
                    End If
                End If
            ' Every other Value disables both range rows regardless of availability.
            Case Else
                lblSCPTminRnge.Enabled = False
                nudSCPTminRnge.Enabled = False
                lblSCPTmaxRnge.Enabled = False
                nudSCPTmaxRnge.Enabled = False
        End Select

        'disable nudSCPTtempOffset >>48017 (0xBB91), 6017 (0x1781), 7017 (0x1B69), 8017 (0x1F51), 6 (0x06), 5 (0x05), 501 (0x01F5)- 600 (0x0258)
        Select Case lngItemIndex
            ' 501 To 600 is inclusive at both ends, so 501, 550 and 600 disable the offset while
            ' 601 enables it.
            Case 48017, 6017, 7017, 8017, 6, 5, 501 To 600
                nudSCPTtempOffset.Enabled = False
            Case Else
                nudSCPTtempOffset.Enabled = True
        End Select

        'UCPTdiConfig must be shown always if deviceType = 0x5
        Select Case lngItemIndex
            ' As in the range block, the config rows are only enabled here and keep their previous
            ' state when the object is Nothing or the property is not available.
            Case 5
                If Not mobjLonMarkObject Is Nothing Then
                    If mobjLonMarkObject.UCPTdiConfig.Available = True Then
                        lblUCPTdiConfigByte0.Enabled = True
                        cboUCPTdiConfigByte0Function.Enabled = True
                        cboUCPTdiConfigByte0FunctionGroup.Enabled = True
                        lblUCPTdiConfigByte1.Enabled = True
                        cboUCPTdiConfigByte1Function.Enabled = True
                        cboUCPTdiConfigByte1FunctionGroup.Enabled = True
                        lblUCPTdiConfigByte2.Enabled = True
                        cboUCPTdiConfigByte2Function.Enabled = True
                        cboUCPTdiConfigByte2FunctionGroup.Enabled = True
                        lblUCPTdiConfigByte3.Enabled = True
                        cboUCPTdiConfigByte3Function.Enabled = True
                        cboUCPTdiConfigByte3FunctionGroup.Enabled = True
                    End If
                End If
            ' Any Value other than 5 disables all twelve controls of the four config rows.
            Case Else
                lblUCPTdiConfigByte0.Enabled = False
                cboUCPTdiConfigByte0Function.Enabled = False
                cboUCPTdiConfigByte0FunctionGroup.Enabled = False
                lblUCPTdiConfigByte1.Enabled = False
                cboUCPTdiConfigByte1Function.Enabled = False
                cboUCPTdiConfigByte1FunctionGroup.Enabled = False
                lblUCPTdiConfigByte2.Enabled = False
                cboUCPTdiConfigByte2Function.Enabled = False
                cboUCPTdiConfigByte2FunctionGroup.Enabled = False
                lblUCPTdiConfigByte3.Enabled = False
                cboUCPTdiConfigByte3Function.Enabled = False
                cboUCPTdiConfigByte3FunctionGroup.Enabled = False
        End Select

        'SNVT selection for changeout, nvoMultiOut_1
        Select Case lngItemIndex
            ' Values matching no case leave the text untouched: 16160 lies in neither 16017 To
            ' 16157 nor 16167 To 16317, so cboSNVTnvoMultiOut_1 keeps its previous text. If
            ' assigning Text selects a different item of that combo, its SelectedIndexChanged
            ' handler below runs and may try to change the network variable type.
            Case 7, 16017 To 16157, 48017, 7017, 6, 502, 503, 9047
                cboSNVTnvoMultiOut_1.Text = "SNVT_switch"
            Case 4017, 16167 To 16317, 32017
                cboSNVTnvoMultiOut_1.Text = "SNVT_lev_percent"
            Case 6017, 8017
                cboSNVTnvoMultiOut_1.Text = "SNVT_lux"
        End Select

        'SNVT selection for changeout, nvoMultiOut_2
        Select Case lngItemIndex
            ' 16017 To 16327 spans further than either nvoMultiOut_1 range, so 16320 proposes
            ' SNVT_occupancy here while leaving nvoMultiOut_1 unchanged.
            Case 7, 16017 To 16327, 505, 7017, 8017, 501
                cboSNVTnvoMultiOut_2.Text = "SNVT_occupancy"
            Case 9047
                cboSNVTnvoMultiOut_2.Text = "SNVT_ppm"
        End Select


    End Sub

    ''' <summary>
    ''' Keys.D0 to D9 are the top-row digits, NumPad0 to NumPad9 the keypad digits and A to F the
    ''' letters A to F; together with the cursor keys these are the only keys let through. And
    ''' binds tighter than Or, so each pair forms one range.
    ''' </summary>
    Private Sub mtbUCPTenoceanID_KeyDown(ByVal sender As Object, _
                  ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles mtbUCPTenoceanID.KeyDown

        'first check fo allowed keys
        If (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Or _
             e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or _
             e.KeyCode >= Keys.A And e.KeyCode <= Keys.F Or _
            e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Or _
            e.KeyCode = Keys.Left Or _
            e.KeyCode = Keys.Right) Then

            ' KeyCode carries no modifier bits, so lowercase a to f and shifted digit keys such as
            ' Shift+1 also pass this test.
            e.SuppressKeyPress = False

        Else
            ' Setting SuppressKeyPress to True also marks the event handled, so no KeyPress
            ' follows and no character is entered; Backspace, Delete and Tab take this branch as
            ' well.
            e.SuppressKeyPress = True

        End If

    End Sub

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) _
    Handles chkMonitoring.CheckedChanged

        Dim mnvmpsColl As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        Dim mnvmpThis As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim lngCounter As Integer = 0

        ' Any exception from LNS in either branch is shown in a message box, and the checkbox
        ' keeps its new state.
        Try
            If chkMonitoring.Checked = True Then

                ' The set is enabled before its points, then each point is enabled on its own; the
                ' loop runs 1 To Count, so an empty collection skips it.
                mmst.Enable(True)

                mnvmpsColl = mmst.NvMonitorPoints
                For lngCounter = 1 To mnvmpsColl.Count
                    mnvmpThis = mnvmpsColl.Item(lngCounter)
                    mnvmpThis.Enable(True)
                Next

            Else
                ' Only the set is disabled here, not each point; the value text boxes are then
                ' cleared so no old readings stay visible.
                mmst.Enable(False)
                'set all dpVal to = Nothing, if disabled
                'NVI
                txtnviMultiOut_1_Fb.Text = Nothing
                txtnviMultiOut_2_Fb.Text = Nothing
                'NVO
                txtnvoHVACTemp.Text = Nothing
                txtnvoMultiOut_1.Text = Nothing
                txtnvoMultiOut_2.Text = Nothing
                txtnvoSetpoint.Text = Nothing
                txtnvoBattReplace.Text = Nothing
                txtnvoMountError.Text = Nothing
            End If

        Catch excError As System.Exception

            MsgBox(excError.Message)

        End Try

    End Sub

    ''' <summary>
    ''' LNS raises this for connection changes on any device; the guards below end the handler
    ''' unless network, system and target device all match this control.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, _
                                ByVal SystemHandle As Integer, _
                                ByVal EventTag As Short, _
                                ByVal TargetDeviceHandle As Integer, _
                                ByVal Version As Short, _
                                ByVal ConnectionChangeType As Short, _
                                ByVal TargetNvMtIndex As Short, _
                                ByVal HubDeviceHandle As Integer, _
                                ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        ' check if any of the event parameters match with the
        ' device applicable to this control
        If mnwk Is Nothing Then Exit Sub
        ' Each Handle comparison follows its own Nothing check, so a missing network or system
        ' ends the handler before its Handle is read.
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

        ' For each of the two multi-outputs the SnvtId is passed to UpdateControl first and the
        ' matching CheckStateOf helper is called after it.
        If Not mobjLonMarkObject Is Nothing Then
            With mobjLonMarkObject 'check state for all variables, that can be changed by binding
                UpdateControl(lblnvoMultiOut_1, _
                                   cboSNVTnvoMultiOut_1, _
                                   .nvoMultiOut_1.Available, _
                                   .nvoMultiOut_1.SnvtId, 0, _
                                   255, 95, Nothing)
                CheckStateOfNvoMultiOut_1(mobjLonMarkObject)
                UpdateControl(lblnvoMultiOut_2, _
                                   cboSNVTnvoMultiOut_2, _
                                   .nvoMultiOut_2.Available, _
                                   .nvoMultiOut_2.SnvtId, 0, _
                                   255, 95, Nothing)
                CheckStateOfNvoMultiOut_2(mobjLonMarkObject)

            End With
        End If

    End Sub

    ''' <summary>
    ''' LNS raises this for every monitor point update; the point's Tag string decides which display
    ''' row receives the data point's FormattedValue.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, _
                                ByVal DataPoint As Object, _
                                ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim dpVal As Echelon.LNS.Interop.LcaDataPoint = Nothing

        'get the NV Monitor Point that corresponds to the given NvMonitorPoint object
        Dim nvmp As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim strNvMonitorPointTag As String = Nothing

        ' A failed cast of either the point or its Tag ends the handler without any message.
        Try
            nvmp = CType(NvMonitorPoint, Echelon.LNS.Interop.LcaNvMonitorPoint)
            strNvMonitorPointTag = CType(nvmp.Tag, String)
        Catch excError As Exception
            'couldn't find it
            Exit Sub
        End Try

        ' Tags equal to none of the mstrTag fields are ignored, and each matched case casts
        ' DataPoint itself, outside the Try above.
        Select Case strNvMonitorPointTag

            '******    NVI    *******
            Case mstrTagnviMultiOut_1_Fb
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnviMultiOut_1_Fb, _
                          txtnviMultiOut_1_Fb, _
                          mobjLonMarkObject.nviMultiOut_1_Fb.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviMultiOut_2_Fb
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnviMultiOut_2_Fb, _
                          txtnviMultiOut_2_Fb, _
                          mobjLonMarkObject.nviMultiOut_2_Fb.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)

                '******   NVO   ********
            Case mstrTagnvoHVACTemp
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoHVACTemp, _
                          txtnvoHVACTemp, _
                          mobjLonMarkObject.nvoHVACTemp.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoMultiOut_1
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoMultiOut_1, _
                          txtnvoMultiOut_1, _
                          mobjLonMarkObject.nvoMultiOut_1.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoMultiOut_2
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoMultiOut_2, _
                          txtnvoMultiOut_2, _
                          mobjLonMarkObject.nvoMultiOut_2.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoSetpoint
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoSetpoint, _
                          txtnvoSetpoint, _
                          mobjLonMarkObject.nvoSetpoint.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoBattReplace
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoBattReplace, _
                          txtnvoBattReplace, _
                          mobjLonMarkObject.nvoBattReplace.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoMountError
                dpVal = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoMountError, _
                          txtnvoMountError, _
                          mobjLonMarkObject.nvoMountError.Available, _
                          dpVal.FormattedValue, 0, 0, 0, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Sends the first feedback input's text box content to its data point mdtpnviMultiOut_1_Fb.
    ''' </summary>
    Private Sub btnnviMultiOut_1_Fb_Click(ByVal sender As System.Object,
                                           ByVal e As System.EventArgs) _
                                       Handles btnnviMultiOut_1_Fb.Click

        Try
            ' The text is handed to LNS as a formatted value to parse and send. An exception
            ' is caught and its message is shown, so the text box keeps the entered text.
            mdtpnviMultiOut_1_Fb.FormattedValue = txtnviMultiOut_1_Fb.Text

        Catch excError As System.Exception
            MsgBox(excError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the first feedback button for the second input; a Nothing data point and a
    ''' rejected text both end in the message box.
    ''' </summary>
    Private Sub btnnviMultiOut_2_Fb_Click(ByVal sender As System.Object,
                                           ByVal e As System.EventArgs) _
                                       Handles btnnviMultiOut_2_Fb.Click

        Try
            mdtpnviMultiOut_2_Fb.FormattedValue = txtnviMultiOut_2_Fb.Text

        Catch excError As System.Exception
            MsgBox(excError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Pushes the chosen SNVT to nvoMultiOut_1 on the device: the item's Value becomes SnvtId, the
    ''' combo's display text becomes DsFormatType, then DsSaveOptions is called. On success the
    ''' monitor point display is refreshed; on any failure an error dialog is shown and the row is
    ''' updated again from the network variable's SnvtId.
    ''' </summary>
    Private Sub cboSNVTnvoMultiOut_1_SelectedIndexChanged(ByVal sender As System.Object,
                                                    ByVal e As System.EventArgs) _
    Handles cboSNVTnvoMultiOut_1.SelectedIndexChanged

        Dim lngItemIndex As Integer = 0
        Dim itmSelected As ComboBoxItem = Nothing
        Dim lnvType As Echelon.LNS.Interop.LcaNetworkVariable
        Dim booRefreshNvMonitorPoint As Boolean = False

        'get the index of selected item
        itmSelected = CType(cboSNVTnvoMultiOut_1.SelectedItem, ComboBoxItem)
        ' Unlike the group combos, where Value picks a key prefix, here Value is written unchanged
        ' as the SnvtId.
        lngItemIndex = itmSelected.Value

        'make changes on instalation
        If Not mmst Is Nothing Then

            ' Without mmst, a LonMark object, a network variable or a modifiable type, nothing is
            ' written and the combo keeps the user's choice.
            If Not mobjLonMarkObject Is Nothing Then
                If Not mobjLonMarkObject.nvoMultiOut_1.NetworkVariable Is Nothing Then
                    ' Get the LcaNetworkVariable reference
                    lnvType = mobjLonMarkObject.nvoMultiOut_1.NetworkVariable

                    ' Make user changes only if SNVT is modifiable
                    If lnvType.SnvtTypeIsModifiable Then                ' If 1

                        Try
                            ' Change the selected type
                            lnvType.SnvtId = lngItemIndex
                            lnvType.DsFormatType = cboSNVTnvoMultiOut_1.Text
                            ' Reached only after both properties are set; if setting SnvtId
                            ' throws, the format and save steps are skipped.
                            lnvType.DsSaveOptions()
                        Catch ecError As COMException
                            ' Display error dialog
                            Select Case ecError.ErrorCode - &H80040000
                                ' Subtracting &H80040000 leaves the LNS error number: an ErrorCode
                                ' of &H800404E9 gives &H4E9, which is 1257. Both cases set the
                                ' refresh flag, so the row is reset afterwards.
                                Case 1257 'ensured that SNVT are currently configured or bound.
                                    MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                    mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    booRefreshNvMonitorPoint = True
                                Case Else 'other failed functions possibility
                                    MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), _
                                                                            ecError.Message), _
                                                    mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    booRefreshNvMonitorPoint = True
                            End Select

                            ' Exit Try jumps past End Try to the flag check below, the same place
                            ' a successful write reaches. The COMException clause must stay first,
                            ' since the general Exception clause would otherwise catch
                            ' COMExceptions too.
                            Exit Try
                        Catch excError As Exception
                            ' Display error dialog
                            MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), excError.Message), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            booRefreshNvMonitorPoint = True
                            Exit Try
                        End Try

                        ' Check the SNVT state, because the exception COMException doesn't set the color to red.
                        If booRefreshNvMonitorPoint = True Then
                            ' On failure the combo and label are updated from the SnvtId the
                            ' network variable reports after the failed write, not from the
                            ' rejected item; the Else path refreshes the monitor points for
                            ' nvoMultiOut_1 after a successful change.
                            If Not mobjLonMarkObject Is Nothing Then
                                With mobjLonMarkObject
                                    UpdateControl(lblnvoMultiOut_1, _
                                               cboSNVTnvoMultiOut_1, _
                                               .nvoMultiOut_1.Available, _
                                               .nvoMultiOut_1.NetworkVariable.SnvtId, 0, _
                                               255, 95, Nothing)
                                    CheckStateOfNvoMultiOut_1(mobjLonMarkObject)
                                End With
                            End If
                        Else
                            ' Update the NV Monitor Points onscreen
                            RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                  mobjLonMarkObject.nvoMultiOut_1, _
                                                  Nothing)
                        End If

                    End If              ' If 1
                End If
            End If
        End If
    End Sub
End Class
