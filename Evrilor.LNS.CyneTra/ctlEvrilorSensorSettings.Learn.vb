' Handles edits in the sensor settings control and pushes some of them to the device. Changing the
' nvoMultiOut_2 type rewrites that network variable's type and format. The learn button runs
' ControlLearnProcess with True, shows frmLearnSensor, writes a returned ID to UCPTenoceanID and
' then runs ControlLearnProcess with False. Both of those calls write into network variables
' shared through modLNS. Numeric and combo edits only raise ValueChanged, and the handlers rely on
' mfrmMain, which the constructor sets.
Imports Echelon.LNS.Interop

Partial Class ctlEvrilorSensorSettings
    Inherits System.Windows.Forms.UserControl

#Region "Private variables"
#End Region

#Region "Public events"
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Private variables"
#End Region


#Region "Eventhandlers SNVTs"
    ''' <summary>
    ''' Applies the type chosen in cboSNVTnvoMultiOut_2 to nvoMultiOut_2. The selected item's Value
    ''' becomes SnvtId, the combo text becomes DsFormatType, and the options are then saved. Nothing
    ''' happens if mmst or mobjLonMarkObject is Nothing, if the variable has no NetworkVariable, or
    ''' if its type is not modifiable.
    ''' </summary>
    Private Sub cboSNVTnvoMultiOut_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNVTnvoMultiOut_2.SelectedIndexChanged
        Dim liID As Integer
        Dim lblnError As Boolean
        Dim lobjItem As Evrilor.General.ComboBoxItem = Nothing

        liID = 0
        lblnError = False

        lobjItem = CType(Me.cboSNVTnvoMultiOut_2.SelectedItem, Evrilor.General.ComboBoxItem)
        liID = lobjItem.Value

        If mmst Is Nothing Then
        Else
            If Not Me.mobjLonMarkObject Is Nothing Then
                If Me.mobjLonMarkObject.nvoMultiOut_2.NetworkVariable Is Nothing Then
                Else
                    With Me.mobjLonMarkObject.nvoMultiOut_2.NetworkVariable
                        If .SnvtTypeIsModifiable Then
                            Try
                                ' CShort throws an OverflowException for a Value outside
                                ' -32768..32767, and the general Exception handler below catches
                                ' it.
                                .SnvtId = CShort(liID)
                                .DsFormatType = Me.cboSNVTnvoMultiOut_2.Text
                                .DsSaveOptions()
                            Catch ex As System.Runtime.InteropServices.COMException
                                ' The HRESULT is taken as an offset from &H80040000 so that one
                                ' code can be matched. For example, ErrorCode &H800404E9 gives
                                ' 1257 and shows Message01. Any other offset shows Message02 with
                                ' the exception text.
                                Select Case ex.ErrorCode - &H80040000
                                    Case 1257
                                        System.Windows.Forms.MessageBox.Show(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message01", True, False), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        lblnError = True
                                    Case Else
                                        System.Windows.Forms.MessageBox.Show(modDefinitions.gobjStrings.PlaceHolder(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        lblnError = True
                                End Select
                            Catch ex As Exception
                                System.Windows.Forms.MessageBox.Show(modDefinitions.gobjStrings.PlaceHolder(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.NVtypesSettings.Message02", True, False), ex.Message), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                lblnError = True
                            End Try
                            ' On error, the label and combo are reset from the SnvtId the network
                            ' variable now reports, and its availability is checked again. On
                            ' success, the monitor point for nvoMultiOut_2 is refreshed instead.
                            If lblnError Then
                                If Not Me.mobjLonMarkObject Is Nothing Then
                                    With Me.mobjLonMarkObject
                                        modControls.UpdateControl(Me.lblnvoMultiOut_2, Me.cboSNVTnvoMultiOut_2, .nvoMultiOut_2.Available, CStr(CInt(.nvoMultiOut_2.NetworkVariable.SnvtId)), 0, 255, 95, Nothing)
                                        Me.CheckStateOfNvoMultiOut_2(Me.mobjLonMarkObject)
                                    End With
                                End If
                            Else
                                With Me.mmst
                                    modLNS.RefreshNvMonitorPoint(.NvMonitorPoints, Me.mobjLonMarkObject.nvoMultiOut_2, Nothing)
                                End With
                            End If
                        End If
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "Eventhandlers simulated buttons UCPTs"
    ''' <summary>
    ''' Runs the learn sequence: confirm pending updates, start learning, show frmLearnSensor, store
    ''' an accepted ID, then stop learning.
    ''' </summary>
    Private Sub btnUCPTenoceanID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUCPTenoceanID.Click
        Dim lintResult As DialogResult = Windows.Forms.DialogResult.None
        Dim lstrErrorMessage As String = Nothing
        Dim lresult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.Cancel
        Dim lenoceanID As String = Nothing
        Dim lfrmLearnSensor As frmLearnSensor

        ' When required updates are pending, the user must choose. No aborts with a warning, and
        ' Yes writes parameters first. With nothing pending, lintResult stays None and both
        ' branches below are skipped.
        If Me.mfrmMain.CheckForRequiredUpdates Then
            lintResult = System.Windows.Forms.MessageBox.Show(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message01", True, False), Me.mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        If lintResult = Windows.Forms.DialogResult.No Then
            System.Windows.Forms.MessageBox.Show(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message02", True, False), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf lintResult = Windows.Forms.DialogResult.Yes Then
            Me.mfrmMain.RaiseCommandParameterWrite(False)
        End If

        ' If the learn state cannot be started, gmstLearn is disabled when present and the dialog
        ' is never shown.
        If Not Me.ControlLearnProcess(True, lstrErrorMessage) Then
            System.Windows.Forms.MessageBox.Show(modDefinitions.gobjStrings.PlaceHolder(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message03", True, False), lstrErrorMessage), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If Not modLNS.gmstLearn Is Nothing Then Call modLNS.gmstLearn.Disable()
            Exit Sub
        End If

        ' The form gets the device, its language strings and the object server before it is shown
        ' modally. Its Result is read after ShowDialog returns.
        lfrmLearnSensor = New frmLearnSensor(Me.mobjDevice)
        modDefinitions.gclsLanguage.LoadLanguageToForm(lfrmLearnSensor, "DorveLio", Nothing)
        lfrmLearnSensor.ObjectServer = Me.mlns
        lfrmLearnSensor.ShowDialog()
        lresult = lfrmLearnSensor.Result

        If lresult = System.Windows.Forms.DialogResult.OK Then
            ' Setting the text fires mtbUCPTenoceanID_TextChanged, which raises ValueChanged.
            Me.mtbUCPTenoceanID.Text = lfrmLearnSensor.EnoceanID
        End If

        lfrmLearnSensor.SuppressLearnEvents = True
        lfrmLearnSensor = Nothing

        If lresult = Windows.Forms.DialogResult.OK Then
            If Not Me.mobjLonMarkObject Is Nothing Then
                With Me.mobjLonMarkObject
                    ' The ID is read back from the box, subject to Available. It is converted by
                    ' HexString_to_EnoceanID, lower-cased and written. UpdateControls and
                    ' TransferValues then run, but only when a LonMark object exists.
                    If modControls.ReadControl(Me.mtbUCPTenoceanID, .UCPTenoceanID.Available, lenoceanID) Then
                        .UCPTenoceanID.FormattedValuePending = LCase(modControls.HexString_to_EnoceanID(lenoceanID))
                        .UCPTenoceanID.WriteValue(False, False)
                    End If
                End With
                Me.UpdateControls(Me.mobjLonMarkObject, False)
                Me.TransferValues(Me.mobjLonMarkObject)
            End If
        End If

        ' Learning is stopped whether or not the dialog returned OK. If stopping fails, a warning
        ' is shown and the method returns before gmstLearn.Disable.
        If Not Me.ControlLearnProcess(False, lstrErrorMessage) Then
            System.Windows.Forms.MessageBox.Show(modDefinitions.gobjStrings.PlaceHolder(modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message04", True, False), lstrErrorMessage), Me.mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Call modLNS.gmstLearn.Disable()
    End Sub

    ''' <summary>
    ''' Sets the learn state on the device. start chooses the bit value: True gives 1 and False
    ''' gives 0. That value, the object's ConsecutiveNumber and 0 are passed to
    ''' SetBit_in_SNVT_state. Returns True on success. On any exception it logs the message, copies
    ''' it into errorMessage and returns False. errorMessage is left unchanged on success.
    ''' </summary>
    Private Function ControlLearnProcess(ByVal start As Boolean, ByRef errorMessage As String) As Boolean
        Dim lstrLearnValue As String = Nothing
        Dim liStart As Integer
        ControlLearnProcess = True
        liStart = 0
        If start Then liStart = 1

        lstrLearnValue = modControls.SetBit_in_SNVT_state(Me.mobjLonMarkObject.LonMarkObject.ConsecutiveNumber, liStart, 0)

        Try
            ' gmstLearn is enabled on every call, including the stop call, before any value is
            ' written.
            Call modLNS.gmstLearn.Enable(True)
            If Not Me.mobjDevice Is Nothing Then
                ' The log entry shows the previous formatted value and the new one, each wrapped
                ' in > and < markers.
                Me.mobjDevice.Log("Learn Process Control: >" & CStr(modLNS.gdtpnviLearnSensor.FormattedValue) & "<" & vbNewLine & ">" & lstrLearnValue & "<", False, False)
            End If
            'Control learn process
            With modLNS.gdtpnviLearnSensor
                .FormattedValue = lstrLearnValue
            End With
            'On special sensor types also control the learnsensoraddress
            If Me.mobjDevice.AppDevice.ProgramId = "9FFFAD4600860423" Or Me.mobjDevice.AppDevice.ProgramId = "9FFFAD4600860424" Or Me.mobjDevice.AppDevice.ProgramId = "9FFFAD4600860425" Then
                Dim lobjItem As General.ComboBoxItem = Nothing
                Dim liSNVTdeviceType As Integer = 0
                lobjItem = CType(Me.cboUCPTdeviceTypeSelection.SelectedItem, General.ComboBoxItem)
                liSNVTdeviceType = lobjItem.Value
                If liSNVTdeviceType = 16 Then
                    With modLNS.gdtpnviTransSensor
                        .FormattedValue = lstrLearnValue
                    End With
                End If
            End If
        Catch ex As System.Exception
            If Not Me.mobjDevice Is Nothing Then
                Me.mobjDevice.Log("Learn Process Control [ERROR]: " & ex.Message, False, True)
            End If
            errorMessage = ex.Message
            ControlLearnProcess = False
        End Try
    End Function
#End Region

#Region "Eventhandlers SCPT"
    ''' <summary>
    ''' The numeric settings only signal ValueChanged; nothing is written to the device in this
    ''' handler.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxRnge.ValueChanged, nudSCPTmaxSendTime.ValueChanged, nudSCPTminRnge.ValueChanged, nudSCPTtempOffset.ValueChanged, nudSCTPmaxOut.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Every listed device type and config byte combo shares this handler and only raises
    ''' ValueChanged.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdeviceTypeSelection.SelectedIndexChanged, cboUCPTdeviceType.SelectedIndexChanged, cboUCPTdiConfigByte0Function.SelectedIndexChanged, cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte1Function.SelectedIndexChanged, cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte2Function.SelectedIndexChanged, cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte3Function.SelectedIndexChanged, cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
#End Region

#Region "Eventhandlers general"
    Private Sub mtbUCPTenoceanID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtbUCPTenoceanID.TextChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Normalizes the ID when focus leaves the box. Spaces become zeros, and the result goes
    ''' through RightFill with "0" and 11. For example, "12 34" becomes "12034" before RightFill.
    ''' </summary>
    Private Sub mtbUCPTenoceanID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbUCPTenoceanID.Leave

        Dim lstrEnoceanID As String = Nothing

        lstrEnoceanID = Me.mtbUCPTenoceanID.Text
        ' Replacing blanks with "0" gives HexString_to_EnoceanID digits rather than spaces when
        ' the text is later read back.
        lstrEnoceanID = lstrEnoceanID.Replace(" ", "0")
        lstrEnoceanID = modDefinitions.gobjStrings.RightFill(lstrEnoceanID, "0", 11)
        Me.mtbUCPTenoceanID.Text = lstrEnoceanID
    End Sub

    ''' <summary>
    ''' Both device type combos grow with whatever panel width exceeds 501. For example, a width of
    ''' 600 gives liWidth 99, so both combos become 379 wide. At a width of 501 or less they stay at
    ''' 280.
    ''' </summary>
    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim liWidth As Integer = 0
        liWidth = Me.pnlGeneralSettingsControls.Width - 501
        If liWidth > 0 Then
            Me.cboUCPTdeviceType.Width = 280 + liWidth
            Me.cboUCPTdeviceTypeSelection.Width = 280 + liWidth
        Else
            Me.cboUCPTdeviceType.Width = 280
            Me.cboUCPTdeviceTypeSelection.Width = 280
        End If
    End Sub
#End Region

#Region "Constructor/Destructor"
    ''' <summary>
    ''' mfrmMain is stored here because the handlers use its Text for every message box and call
    ''' CheckForRequiredUpdates and RaiseCommandParameterWrite on it.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.mfrmMain = mainForm
    End Sub


#End Region

End Class
