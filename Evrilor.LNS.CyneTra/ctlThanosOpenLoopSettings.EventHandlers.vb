' Event handlers for a settings user control that push a network-variable type chosen in a combo
' box into the current LonMark object and forward ordinary field edits as one ValueChanged
' notification. Both type handlers follow the same path. The selected ComboBoxItem value becomes
' the variable's SnvtId and the combo text becomes its format type, and the options are saved. A
' failure shows a resource message and reloads the combo box from the object; a success refreshes
' the matching monitor point in mmst. The handlers act only when mmst and mobjLonMarkObject are
' set, and their message boxes use mfrmMain, which the constructor stores.
Imports Evrilor.LNS.CDefinitions
Imports Evrilor.LNS.CyneTra
Imports Evrilor.General
Imports Evrilor.General.Dialogs
Partial Friend Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Has the same parameter shape as System.EventHandler, so any handler written for a standard
    ''' EventHandler fits it.
    ''' </summary>
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "wegen Datenpunktbeschreibungen"
    ''' <summary>
    ''' Applies one selection to four network variables in a fixed order: nvoSetpt_Offset,
    ''' nvoSetpt_Effect, nviSetpt_Offset, then nviSetpt_Basic. All four therefore end up sharing the
    ''' type picked in this single combo box. Each block is independent: a failure in one does not
    ''' stop the later blocks. ReadValues runs once at the end whatever happened.
    ''' </summary>
    Private Sub cboSNVTnvoSetpt_Offset_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNVTnvoSetpt_Offset.SelectedIndexChanged
        Dim nSnvtIDnvoSetpt_Offset As Integer = 0
        Dim cbi As ComboBoxItem = Nothing
        Dim bError As Boolean = False

        ' The selected item is cast to ComboBoxItem and its Value read without a check, so the
        ' handler expects every entry to be a ComboBoxItem with an item selected.
        cbi = cboSNVTnvoSetpt_Offset.SelectedItem
        nSnvtIDnvoSetpt_Offset = cbi.Value

        '#########################################################################################################
        If Not mmst Is Nothing Then
            ' Nothing is written, and no message shown, unless mmst, the LonMark object and this
            ' network variable all exist and the variable's type may be changed; otherwise the
            ' whole block is skipped silently.
            If Not mobjLonMarkObject Is Nothing Then
                If Not mobjLonMarkObject.nvoSetpt_Offset.NetworkVariable Is Nothing Then
                    With mobjLonMarkObject.nvoSetpt_Offset.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            'Achtung!!! Die DisplayFormats werden bei der Andieferug des Gerätes in 
                            'der Methode LoadDeviceTemplates geladen und konfiguriert.

                            'Übertragen der neuen Order geschieht hier:
                            Try
                                ' SnvtId is set before DsFormatType because the format name taken
                                ' from the combo text belongs to the newly chosen type;
                                ' DsSaveOptions then stores both together.
                                .SnvtId = CType(nSnvtIDnvoSetpt_Offset, Short)
                                .DsFormatType = cboSNVTnvoSetpt_Offset.Text
                                .DsSaveOptions()
                            Catch exCom As System.Runtime.InteropServices.COMException
                                ' ErrorCode is a signed HRESULT and &H80040000 is a negative
                                ' Integer literal, so the subtraction leaves the low part. An
                                ' HRESULT of &H800404E9 gives &H4E9, which is 1257 and selects the
                                ' first case.
                                Select Case exCom.ErrorCode - &H80040000
                                    Case &H4E9 '1257
                                        ' 1257: Invalid Format Type for the SNVT (something like this)
                                        MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                    ' Any other COM code shows the generic Message02 text, filled
                                    ' with the exception's own message through
                                    ' gobjStrings.PlaceHolder.
                                    Case Else
                                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), exCom.Message), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                End Select
                            Catch ex As Exception
                                ' The COMException catch comes first because COMException derives
                                ' from Exception; non-COM failures land here with the same generic
                                ' message.
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), _
                                                Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                bError = True
                            End Try
                            ' Every failure path sets bError, so the combo box is reloaded from
                            ' the object's stored values instead of keeping a selection that was
                            ' not accepted.
                            If bError Then
                                If Not mobjLonMarkObject Is Nothing Then
                                    With mobjLonMarkObject
                                        ' The restore call receives the same combo box that raised
                                        ' this event, so the selection it shows after this line
                                        ' can differ from the one read at the start.
                                        UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, CType(.nvoSetpt_Offset.NetworkVariable.SnvtId, String), 0, 255, 95, Nothing)
                                        CheckStateOfNvoSetpt_Offset(mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                ' Refresh device
                                Call RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                           mobjLonMarkObject.nvoSetpt_Offset, Nothing)
                            End If
                        End If
                    End With
                End If
            End If
        End If


        ' The selection is read again so the next block uses whatever the combo box shows after
        ' the previous block's restore call, not the value captured before it.
        cbi = cboSNVTnvoSetpt_Offset.SelectedItem
        nSnvtIDnvoSetpt_Offset = cbi.Value
        ' Resetting the flag keeps an earlier block's failure from sending this block into the
        ' restore path when its own save succeeds.
        bError = False


        '#########################################################################################################
        If Not mmst Is Nothing Then
            If Not mobjLonMarkObject Is Nothing Then
                ' Same procedure as the first block, applied to nvoSetpt_Effect with the type from
                ' the offset combo box.
                If Not mobjLonMarkObject.nvoSetpt_Effect.NetworkVariable Is Nothing Then
                    With mobjLonMarkObject.nvoSetpt_Effect.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            'Achtung!!! Die DisplayFormats werden bei der Andieferug des Gerätes in 
                            'der Methode LoadDeviceTemplates geladen und konfiguriert.

                            'Übertragen der neuen Order geschieht hier:
                            Try
                                .SnvtId = CType(nSnvtIDnvoSetpt_Offset, Short)
                                .DsFormatType = cboSNVTnvoSetpt_Offset.Text
                                .DsSaveOptions()
                            Catch exCom As System.Runtime.InteropServices.COMException
                                Select Case exCom.ErrorCode - &H80040000
                                    Case &H4E9 '1257
                                        ' 1257: Invalid Format Type for the SNVT (something like this)
                                        MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                    Case Else
                                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), exCom.Message), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                End Select
                            Catch ex As Exception
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), _
                                                Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                bError = True
                            End Try

                            If bError Then
                                If Not mobjLonMarkObject Is Nothing Then
                                    With mobjLonMarkObject
                                        ' Reloads the shared offset combo box and label from
                                        ' nvoSetpt_Effect's availability and current SnvtId.
                                        UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Effect.Available, CType(.nvoSetpt_Effect.NetworkVariable.SnvtId, String), 0, 255, 95, Nothing)
                                        CheckStateOfNvoSetpt_Offset(mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                ' Refresh device
                                Call RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                           mobjLonMarkObject.nvoSetpt_Effect, Nothing)
                            End If
                        End If
                    End With
                End If
            End If
        End If


        cbi = cboSNVTnvoSetpt_Offset.SelectedItem
        nSnvtIDnvoSetpt_Offset = cbi.Value
        bError = False

        '#########################################################################################################
        If Not mmst Is Nothing Then
            If Not mobjLonMarkObject Is Nothing Then
                ' For the input variables the refresh call passes a field of this control as its
                ' third argument, whereas the two output blocks pass Nothing.
                If Not mobjLonMarkObject.nviSetpt_Offset.NetworkVariable Is Nothing Then
                    With mobjLonMarkObject.nviSetpt_Offset.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            'Achtung!!! Die DisplayFormats werden bei der Andieferug des Gerätes in 
                            'der Methode LoadDeviceTemplates geladen und konfiguriert.

                            'Übertragen der neuen Order geschieht hier:
                            Try
                                ' The value comes from the offset combo box, so the input
                                ' nviSetpt_Offset takes the same type as the two outputs above.
                                .SnvtId = CType(nSnvtIDnvoSetpt_Offset, Short)
                                .DsFormatType = cboSNVTnvoSetpt_Offset.Text
                                .DsSaveOptions()
                            Catch exCom As System.Runtime.InteropServices.COMException
                                Select Case exCom.ErrorCode - &H80040000
                                    Case &H4E9 '1257
                                        ' 1257: Invalid Format Type for the SNVT (something like this)
                                        MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                    Case Else
                                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), exCom.Message), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                End Select
                            Catch ex As Exception
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), _
                                                Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                bError = True
                            End Try

                            If bError Then
                                If Not mobjLonMarkObject Is Nothing Then
                                    With mobjLonMarkObject
                                        UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nviSetpt_Offset.Available, CType(.nviSetpt_Offset.NetworkVariable.SnvtId, String), 0, 255, 95, Nothing)
                                        CheckStateOfNvoSetpt_Offset(mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                ' Refresh device
                                Call RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                           mobjLonMarkObject.nviSetpt_Offset, Me.mdtpnviSetpt_Offset)
                            End If
                        End If
                    End With
                End If
            End If
        End If


        ' Re-read for the same reason as before, so a restore in the nviSetpt_Offset block is
        ' picked up by the nviSetpt_Basic block.
        cbi = cboSNVTnvoSetpt_Offset.SelectedItem
        nSnvtIDnvoSetpt_Offset = cbi.Value
        bError = False


        '#########################################################################################################
        If Not mmst Is Nothing Then
            If Not mobjLonMarkObject Is Nothing Then
                If Not mobjLonMarkObject.nviSetpt_Basic.NetworkVariable Is Nothing Then
                    With mobjLonMarkObject.nviSetpt_Basic.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            'Achtung!!! Die DisplayFormats werden bei der Andieferug des Gerätes in 
                            'der Methode LoadDeviceTemplates geladen und konfiguriert.

                            'Übertragen der neuen Order geschieht hier:
                            Try
                                ' Same write, format and save sequence for nviSetpt_Basic, still
                                ' driven by cboSNVTnvoSetpt_Offset.
                                .SnvtId = CType(nSnvtIDnvoSetpt_Offset, Short)
                                .DsFormatType = cboSNVTnvoSetpt_Offset.Text
                                .DsSaveOptions()
                            Catch exCom As System.Runtime.InteropServices.COMException
                                Select Case exCom.ErrorCode - &H80040000
                                    Case &H4E9 '1257
                                        ' 1257: Invalid Format Type for the SNVT (something like this)
                                        MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                    Case Else
                                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), exCom.Message), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                End Select
                            Catch ex As Exception
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), _
                                                Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                bError = True
                            End Try

                            If bError Then
                                If Not mobjLonMarkObject Is Nothing Then
                                    With mobjLonMarkObject
                                        UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nviSetpt_Basic.Available, CType(.nviSetpt_Basic.NetworkVariable.SnvtId, String), 0, 255, 95, Nothing)
                                        CheckStateOfNvoSetpt_Offset(mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                ' Refresh device
                                Call RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                           mobjLonMarkObject.nviSetpt_Basic, Me.mdtpnviSetpt_Basic)
                            End If
                        End If
                    End With
                End If
            End If
        End If

        ' Runs even when all four blocks were skipped or failed, so the control is always reloaded
        ' from mobjLonMarkObject after a selection change.
        ReadValues(mobjLonMarkObject)
    End Sub
    ''' <summary>
    ''' Single-variable version of the handler above: the selection in cboSNVTnviMultiIn sets the
    ''' type of nviMultiIn only. There is no final ReadValues call; only the restore or refresh step
    ''' runs.
    ''' </summary>
    Private Sub cboSNVTnviMultiIn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNVTnviMultiIn.SelectedIndexChanged
        Dim nSnvtIDnviMultiIn As Integer = 0
        Dim cbi As ComboBoxItem = Nothing
        Dim bError As Boolean = False

        ' As in the other handler, the selection must be a ComboBoxItem; its Value is converted to
        ' Short when written to SnvtId.
        cbi = cboSNVTnviMultiIn.SelectedItem
        nSnvtIDnviMultiIn = cbi.Value


        '#########################################################################################################
        If Not mmst Is Nothing Then
            If Not mobjLonMarkObject Is Nothing Then
                ' As above, the block runs only when mmst, the LonMark object and the network
                ' variable exist and the type is modifiable.
                If Not mobjLonMarkObject.nviMultiIn.NetworkVariable Is Nothing Then
                    With mobjLonMarkObject.nviMultiIn.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            'Achtung!!! Die DisplayFormats werden bei der Andieferug des Gerätes in 
                            'der Methode LoadDeviceTemplates geladen und konfiguriert.

                            'Übertragen der neuen Order geschieht hier:
                            Try
                                .SnvtId = CType(nSnvtIDnviMultiIn, Short)
                                .DsFormatType = cboSNVTnviMultiIn.Text
                                .DsSaveOptions()
                            Catch exCom As System.Runtime.InteropServices.COMException
                                ' Same HRESULT arithmetic as in the offset handler, so code 1257
                                ' gets the specific message and everything else the generic one.
                                Select Case exCom.ErrorCode - &H80040000
                                    Case &H4E9 '1257
                                        ' 1257: Invalid Format Type for the SNVT (something like this)
                                        MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                    Case Else
                                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), exCom.Message), _
                                                        Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        bError = True
                                End Select
                            Catch ex As Exception
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), _
                                                Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                bError = True
                            End Try

                            If bError Then
                                If Not mobjLonMarkObject Is Nothing Then
                                    With mobjLonMarkObject
                                        ' On failure the combo box is reloaded from nviMultiIn's
                                        ' stored availability and SnvtId, and
                                        ' CheckStateOfNviMultiIn updates the related controls from
                                        ' the object.
                                        UpdateControl(Me.lblnvoSetpt_Effect, Me.cboSNVTnviMultiIn, .nviMultiIn.Available, CType(.nviMultiIn.NetworkVariable.SnvtId, String), 0, 255, 95, Nothing)
                                        CheckStateOfNviMultiIn(mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                ' Refresh device
                                Call RefreshNvMonitorPoint(mmst.NvMonitorPoints, _
                                                           mobjLonMarkObject.nviMultiIn, Me.mdtpnviMultiIn)
                            End If

                        End If
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "Selected Index Changed Events"
    ''' <summary>
    ''' Only the maximum-send-time field is wired here; its change raises ValueChanged with this
    ''' control as sender.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSCPTmaxSendTime.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' One handler covers all eight text boxes, so listeners learn only that something changed, not
    ''' which box or what the new text is.
    ''' </summary>
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles txtSCPTminRnge.TextChanged, txtSCPTmaxRnge.TextChanged, txtSCPTsetpoint.TextChanged, _
                txtSCPTvalueDefinition.TextChanged, txtUCPTstring10.TextChanged, txtUCPTstring11.TextChanged, _
                txtUCPTstring20.TextChanged, txtUCPTstring21.TextChanged
        ' Raised on every keystroke, since TextChanged fires for each edit, including changes made
        ' in code.
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Display configuration combo boxes share the same notification; the sender passed on is
    ''' always this control rather than the combo box that changed.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles cboUCPTdisplConfig11.SelectedIndexChanged, cboUCPTdisplConfig10.SelectedIndexChanged, _
              cboUCPTdisplConfig21.SelectedIndexChanged, cboUCPTdisplConfig20.SelectedIndexChanged, _
              cboUCPTdisplConfig23.SelectedIndexChanged, cboUCPTdisplConfig22.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub
#End Region

#Region "wegen Resize"
    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize

    End Sub
#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the child controls and their Handles wiring exist. The
    ''' main form is then kept in mfrmMain, whose Text is the caption of every error message box
    ''' shown by the handlers above.
    ''' </summary>
    Public Sub New(ByRef mainForm As frmMain)
        Me.InitializeComponent()

        Me.mfrmMain = mainForm
    End Sub
End Class
