' Moves the settings of an open-loop LonMark object back and forth between its configuration
' properties, its network variables and the controls of this user control. UpdateControls fills
' the controls from either the current or the pending values. ReadValues calls ReadValue on the
' configuration properties and then refreshes the controls. WriteValues takes each control's
' value, stages it as a pending value, calls WriteValue and then refreshes the controls. Several
' channels share packed display-configuration integers, and the channel is derived from the
' object's name. The field mstringHelp carries a packed value from one WriteValues call to the
' next, so the order of channel calls matters.
Imports Echelon.LNS.Interop

Partial Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

    Public Sub UpdateControls(ByRef objLonMarkObject As LnsOpenLoop, Optional ByVal PendingValue As Boolean = False)

        ' A Nothing argument makes the whole refresh a no-op and leaves the stored object
        ' unchanged.
        If objLonMarkObject IsNot Nothing Then
            ' Kept in a field so other members of the class can reach the object shown here.
            mobjLonMarkObject = objLonMarkObject

            Dim intChannel As Integer


            With objLonMarkObject

                ' A missing language string or a failed placeholder substitution only leaves the
                ' headline as it was; the rest of the refresh still runs.
                Try
                    Me.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosOpenLoopSettings.lblHeadline.Text").Text, .LonMarkObject.LonMarkObject.Name)
                Catch ex As Exception
                End Try

                ' The channel number is the first character of what CHRRight returns for the
                ' object's name. CInt throws if that character is not a digit, and this line is
                ' outside the Try. WriteValues derives the channel the same way, so that reads and
                ' writes touch the same bits.
                intChannel = CInt(Mid(CHRRight(.LonMarkObject.LonMarkObject.Name, 2), 1, 1))

                ' False shows the values currently held by each property (FormattedValue). True
                ' shows the staged FormattedValuePending values instead. ReadValues and
                ' WriteValues always pass False.
                If PendingValue = False Then

                    UpdateControl(Me.lblSCPTmaxSendTime, Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValue, 0D, 6553.5D, 0D, Nothing)

                    UpdateControl(Me.lblSCPTvalueDefinition, Me.txtSCPTvalueDefinition, .SCPTvalueDefinition.Available, .SCPTvalueDefinition.FormattedValue, 0D, 127.5D, 100D, Nothing)

                    UpdateControl(Me.lblSCPTminRnge, Me.txtSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValue, -327.66D, 327.67D, 0D, Nothing)
                    UpdateControl(Me.lblSCPTmaxRnge, Me.txtSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValue, -327.66D, 327.67D, 0D, Nothing)


                    UpdateControl(Me.lblUCPTstring10, Me.txtUCPTstring10, .UCPTstring10.Available, .UCPTstring10.FormattedValue, 0D, 0D, 0D, Nothing)
                    UpdateControl(Me.lblUCPTstring11, Me.txtUCPTstring11, .UCPTstring11.Available, .UCPTstring11.FormattedValue, 0D, 0D, 0D, Nothing)

                    UpdateControl(Me.lblUCPTstring20, Me.txtUCPTstring20, .UCPTstring20.Available, .UCPTstring20.FormattedValue, 0D, 0D, 0D, Nothing)
                    UpdateControl(Me.lblUCPTstring21, Me.txtUCPTstring21, .UCPTstring21.Available, .UCPTstring21.FormattedValue, 0D, 0D, 0D, Nothing)

                    UpdateControl(Me.lblSCPTsetpoint, Me.txtSCPTsetpoint, .SCPTsetpoint.Available, .SCPTsetpoint.FormattedValue, 0D, 0D, 0D, Nothing)


                    ' UCPTdisplConfig10 packs two bits per channel starting at bit channel*2. For
                    ' example, channel 2 masks with 2^4 = 16 and shifts right by 4, so the combo
                    ' box receives "0" or "1".
                    UpdateControl(Me.lblUCPTdisplConfig10, Me.cboUCPTdisplConfig10, .UCPTdisplConfig10.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And CInt(2 ^ (intChannel * 2))) >> intChannel * 2), 0D, 65535D, 1D, Nothing)
                    UpdateControl(Me.lblUCPTdisplConfig11, Me.cboUCPTdisplConfig11, .UCPTdisplConfig10.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And CInt(2 ^ (intChannel * 2 + 1))) >> intChannel * 2), 0D, 65535D, 1D, Nothing)

                    ' Channels 0 to 2 keep a 4-bit group in UCPTdisplConfig20 at bit
                    ' (channel+1)*4, which is 4, 8 or 12. Higher channels use UCPTdisplConfig30 at
                    ' bit (channel-3)*4, so channel 3 uses bit 0 and channel 4 uses bit 4. These
                    ' offsets match the masks used in WriteValues.
                    If intChannel < 3 Then

                        ' Channel 1 masks bit 8 (2^8 = 256) and shifts right by 8, which gives "0"
                        ' or "1".
                        UpdateControl(Me.lblUCPTdisplConfig20, Me.cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And CInt(2 ^ ((intChannel + 1) * 4))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig21, Me.cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And CInt(2 ^ ((intChannel + 1) * 4 + 1))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig22, Me.cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And CInt(2 ^ ((intChannel + 1) * 4 + 2))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig23, Me.cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And CInt(2 ^ ((intChannel + 1) * 4 + 3))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)

                    Else
                        ' Channel 4 uses UCPTdisplConfig30 with 2^4 and a right shift of 4.
                        ' Channel 3 uses 2^0 with no shift.
                        UpdateControl(Me.lblUCPTdisplConfig20, Me.cboUCPTdisplConfig20, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And CInt(2 ^ ((intChannel - 3) * 4))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig21, Me.cboUCPTdisplConfig21, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And CInt(2 ^ ((intChannel - 3) * 4 + 1))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig22, Me.cboUCPTdisplConfig22, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And CInt(2 ^ ((intChannel - 3) * 4 + 2))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig23, Me.cboUCPTdisplConfig23, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And CInt(2 ^ ((intChannel - 3) * 4 + 3))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)

                    End If

                Else

                    ' Mirrors the branch above, reading FormattedValuePending so staged edits
                    ' appear before they are written.
                    UpdateControl(Me.lblSCPTmaxSendTime, Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValuePending, 0D, 6553.5D, 0D, Nothing)

                    UpdateControl(Me.lblSCPTvalueDefinition, Me.txtSCPTvalueDefinition, .SCPTvalueDefinition.Available, .SCPTvalueDefinition.FormattedValuePending, 0D, 127.5D, 100D, Nothing)

                    UpdateControl(Me.lblSCPTminRnge, Me.txtSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)
                    UpdateControl(Me.lblSCPTmaxRnge, Me.txtSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)


                    UpdateControl(Me.lblUCPTstring10, Me.txtUCPTstring10, .UCPTstring10.Available, .UCPTstring10.FormattedValuePending, 0D, 0D, 0D, Nothing)
                    UpdateControl(Me.lblUCPTstring11, Me.txtUCPTstring11, .UCPTstring11.Available, .UCPTstring11.FormattedValuePending, 0D, 0D, 0D, Nothing)

                    UpdateControl(Me.lblUCPTstring20, Me.txtUCPTstring20, .UCPTstring20.Available, .UCPTstring20.FormattedValuePending, 0D, 0D, 0D, Nothing)
                    UpdateControl(Me.lblUCPTstring21, Me.txtUCPTstring21, .UCPTstring21.Available, .UCPTstring21.FormattedValuePending, 0D, 0D, 0D, Nothing)


                    UpdateControl(Me.lblSCPTsetpoint, Me.txtSCPTsetpoint, .SCPTsetpoint.Available, .SCPTsetpoint.FormattedValuePending, 0D, 0D, 0D, Nothing)

                    ' Uses the same two-bit layout as the current-value branch, applied to the
                    ' pending packed value.
                    UpdateControl(Me.lblUCPTdisplConfig10, Me.cboUCPTdisplConfig10, .UCPTdisplConfig10.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValuePending) And CInt(2 ^ (intChannel * 2))) >> intChannel * 2), 0D, 65535D, 1D, Nothing)
                    UpdateControl(Me.lblUCPTdisplConfig11, Me.cboUCPTdisplConfig11, .UCPTdisplConfig10.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValuePending) And CInt(2 ^ (intChannel * 2 + 1))) >> intChannel * 2), 0D, 65535D, 1D, Nothing)

                    ' Uses the same split between UCPTdisplConfig20 and UCPTdisplConfig30 as the
                    ' current-value branch.
                    If intChannel < 3 Then
                        UpdateControl(Me.lblUCPTdisplConfig20, Me.cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And CInt(2 ^ ((intChannel + 1) * 4))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig21, Me.cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And CInt(2 ^ ((intChannel + 1) * 4 + 1))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig22, Me.cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And CInt(2 ^ ((intChannel + 1) * 4 + 2))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig23, Me.cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValuePending) And CInt(2 ^ ((intChannel + 1) * 4 + 3))) >> (intChannel + 1) * 4), 0D, 65535D, 1D, Nothing)

                    Else
                        UpdateControl(Me.lblUCPTdisplConfig20, Me.cboUCPTdisplConfig20, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValuePending) And CInt(2 ^ ((intChannel - 3) * 4))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig21, Me.cboUCPTdisplConfig21, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValuePending) And CInt(2 ^ ((intChannel - 3) * 4 + 1))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig22, Me.cboUCPTdisplConfig22, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValuePending) And CInt(2 ^ ((intChannel - 3) * 4 + 2))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                        UpdateControl(Me.lblUCPTdisplConfig23, Me.cboUCPTdisplConfig23, .UCPTdisplConfig30.Available, CStr((SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValuePending) And CInt(2 ^ ((intChannel - 3) * 4 + 3))) >> (intChannel - 3) * 4), 0D, 65535D, 1D, Nothing)
                    End If

                End If

                ' The selector shows the network variable's SNVT type id as a string. This call
                ' runs regardless of PendingValue.
                UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, CStr(.nvoSetpt_Offset.NetworkVariable.SnvtId), 0D, 255D, 95D, Nothing)

                ' Not binds tighter than Or, so the label and selector are disabled when the
                ' variable is available and either its type cannot be modified or it is bound.
                If .nvoSetpt_Offset.Available = True AndAlso (Not .nvoSetpt_Offset.NetworkVariable.SnvtTypeIsModifiable Or .nvoSetpt_Offset.Bound = True) Then
                    Me.lblnvoSetpt_Offset.Enabled = False
                    Me.cboSNVTnvoSetpt_Offset.Enabled = False
                End If


                UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, CStr(.nvoSetpt_Offset.NetworkVariable.SnvtId), 0D, 255D, 95D, Nothing)

                If .nvoSetpt_Effect.Available = True AndAlso (Not .nvoSetpt_Effect.NetworkVariable.SnvtTypeIsModifiable Or .nvoSetpt_Effect.Bound = True) Then
                    Me.lblnvoSetpt_Offset.Enabled = False
                    Me.cboSNVTnvoSetpt_Offset.Enabled = False
                End If


                UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, CStr(.nvoSetpt_Offset.NetworkVariable.SnvtId), 0D, 255D, 95D, Nothing)

                If .nviSetpt_Offset.Available = True AndAlso (Not .nviSetpt_Offset.NetworkVariable.SnvtTypeIsModifiable Or .nviSetpt_Offset.Bound = True) Then
                    Me.lblnvoSetpt_Offset.Enabled = False
                    Me.cboSNVTnvoSetpt_Offset.Enabled = False
                End If

                UpdateControl(Me.lblnvoSetpt_Offset, Me.cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, CStr(.nvoSetpt_Offset.NetworkVariable.SnvtId), 0D, 255D, 95D, Nothing)

                If .nviSetpt_Basic.Available = True AndAlso (Not .nviSetpt_Basic.NetworkVariable.SnvtTypeIsModifiable Or .nviSetpt_Basic.Bound = True) Then
                    Me.lblnvoSetpt_Offset.Enabled = False
                    Me.cboSNVTnvoSetpt_Offset.Enabled = False
                End If

                ' The same pattern is applied to nviMultiIn and its own label and selector.
                UpdateControl(Me.lblnviMultiIn, Me.cboSNVTnviMultiIn, .nviMultiIn.Available, CStr(.nviMultiIn.NetworkVariable.SnvtId), 0D, 255D, 95D, Nothing)

                ' The lock test is the same as for the offset output: disable when the type is
                ' fixed or the variable is bound.
                If .nviMultiIn.Available = True AndAlso (Not .nviMultiIn.NetworkVariable.SnvtTypeIsModifiable Or .nviMultiIn.Bound = True) Then
                    Me.lblnviMultiIn.Enabled = False
                    Me.cboSNVTnviMultiIn.Enabled = False
                End If


            End With
        End If
    End Sub

    ''' <summary>
    ''' Only configuration properties are re-read here. The network-variable selectors are refreshed
    ''' from SnvtId by the closing UpdateControls call.
    ''' </summary>
    Public Sub ReadValues(ByRef objLonMarkObject As LnsOpenLoop)

        With objLonMarkObject

            .SCPTmaxSendTime.ReadValue()
            .SCPTvalueDefinition.ReadValue()
            .UCPTstring10.ReadValue()
            .UCPTstring11.ReadValue()
            .UCPTstring20.ReadValue()
            .UCPTstring21.ReadValue()

            .UCPTdisplConfig10.ReadValue()
            .UCPTdisplConfig20.ReadValue()
            .UCPTdisplConfig30.ReadValue()

            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()

            .SCPTsetpoint.ReadValue()

            ' Passing False makes the controls show the freshly read current values, not pending
            ' ones.
            Call UpdateControls(objLonMarkObject, False)

        End With

    End Sub

    ''' <summary>
    ''' WhenChangedOnly and WhenCheckedOnly are handed unchanged to every WriteValue call. Each
    ''' property is written only when ReadControl returns True for its control.
    ''' </summary>
    Public Sub WriteValues(ByRef objLonMarkObject As LnsOpenLoop, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim intValue As Integer
        Dim intChannel As Integer

        ' strBit0 is reused as the output of every single-value ReadControl call. strBit1 to
        ' strBit3 are needed only for the packed display bits.
        Dim strBit0 As String = Nothing
        Dim strBit1 As String = Nothing
        Dim strBit2 As String = Nothing
        Dim strBit3 As String = Nothing

        With objLonMarkObject

            ' This must produce the same channel as UpdateControls. Otherwise the bits written
            ' would differ from the bits that were displayed.
            intChannel = CInt(Mid(CHRRight(.LonMarkObject.LonMarkObject.Name, 2), 1, 1))

            If ReadControl(Me.nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strBit0) = True Then
                ' Re-formats the value to one decimal place, for example "12.34" becomes "12.3",
                ' before staging it.
                .SCPTmaxSendTime.FormattedValuePending = Format(CType(strBit0, Single), "###0.0")
                .SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtSCPTvalueDefinition, .SCPTvalueDefinition.Available, strBit0) = True Then
                .SCPTvalueDefinition.FormattedValuePending = strBit0
                .SCPTvalueDefinition.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If


            If ReadControl(Me.txtSCPTminRnge, .SCPTminRnge.Available, strBit0) = True Then
                .SCPTminRnge.FormattedValuePending = strBit0
                .SCPTminRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtSCPTmaxRnge, .SCPTmaxRnge.Available, strBit0) = True Then
                .SCPTmaxRnge.FormattedValuePending = strBit0
                .SCPTmaxRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtSCPTsetpoint, .SCPTsetpoint.Available, strBit0) = True Then
                .SCPTsetpoint.FormattedValuePending = strBit0
                .SCPTsetpoint.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If


            If ReadControl(Me.txtUCPTstring10, .UCPTstring10.Available, strBit0) = True Then
                .UCPTstring10.FormattedValuePending = strBit0
                .UCPTstring10.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtUCPTstring11, .UCPTstring11.Available, strBit0) = True Then
                .UCPTstring11.FormattedValuePending = strBit0
                .UCPTstring11.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtUCPTstring20, .UCPTstring20.Available, strBit0) = True Then
                .UCPTstring20.FormattedValuePending = strBit0
                .UCPTstring20.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(Me.txtUCPTstring21, .UCPTstring21.Available, strBit0) = True Then
                .UCPTstring21.FormattedValuePending = strBit0
                .UCPTstring21.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' AndAlso stops at the first failed read, so both combo boxes must yield a value
            ' before UCPTdisplConfig10 is rebuilt.
            If ReadControl(Me.cboUCPTdisplConfig10, .UCPTdisplConfig10.Available, strBit0) = True AndAlso ReadControl(Me.cboUCPTdisplConfig11, .UCPTdisplConfig10.Available, strBit1) = True Then

                If intChannel = 0 Then
                    ' The new value is built by read-modify-write on the current packed value. The
                    ' mask clears only this channel's two bits, and the new pair is added in. For
                    ' example, current 240 with both boxes at 1 gives (240 And &H3FC) + 3 = 243.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And &H3FC) + (CInt(strBit0) * 1 + CInt(strBit1) * 2)
                ElseIf intChannel = 1 Then
                    ' Shifts bind looser than + and *, so the pair (b0 + 2*b1) is shifted as a
                    ' whole. With b0=1 and b1=0 this gives 1 << 2 = 4, landing in bits 2 to 3,
                    ' which &H3F3 has cleared.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And &H3F3) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 << 2)
                ElseIf intChannel = 2 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And &H3CF) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 << 4)
                ElseIf intChannel = 3 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And &H33F) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 << 6)
                ElseIf intChannel = 4 Then
                    ' &HFF keeps bits 0 to 7 and clears bits 8 to 9 for channel 4's pair.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And &HFF) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 << 8)
                End If

                ' Converted back to the property's formatted form before being staged and written.
                .UCPTdisplConfig10.FormattedValuePending = Integer_to_SNVTstate(intValue)
                .UCPTdisplConfig10.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' All four combo boxes must be read successfully. The same Available flag guards each
            ' of them even when the target is UCPTdisplConfig30.
            If ReadControl(Me.cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, strBit0) = True AndAlso ReadControl(Me.cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, strBit1) = True _
                    AndAlso ReadControl(Me.cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, strBit2) = True AndAlso ReadControl(Me.cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, strBit3) = True Then

                If intChannel = 0 Then
                    ' The nibble b0 + 2*b1 + 4*b2 + 8*b3 is shifted as a whole. For example, bits
                    ' 1,0,1,0 give 5 << 4 = 80, placed into bits 4 to 7 that &HFF0F clears.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And &HFF0F) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 + CInt(strBit2) * 4 + CInt(strBit3) * 8 << 4)
                    .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    .UCPTdisplConfig20.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                    ' Saves the packed value so the channel 1 and channel 2 calls build on it.
                    mstringHelp = .UCPTdisplConfig20.FormattedValue
                ElseIf intChannel = 1 Then
                    ' Channel 1 starts from the value saved by an earlier call rather than the
                    ' property's own FormattedValue. Its result is therefore correct only if the
                    ' channel 0 control was written first through this same instance.
                    .UCPTdisplConfig20.FormattedValue = mstringHelp
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And &HF0FF) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 + CInt(strBit2) * 4 + CInt(strBit3) * 8 << 8)
                    .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    .UCPTdisplConfig20.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                    mstringHelp = .UCPTdisplConfig20.FormattedValue
                ElseIf intChannel = 2 Then
                    .UCPTdisplConfig20.FormattedValue = mstringHelp
                    ' &HFFF keeps bits 0 to 11, and channel 2's nibble goes into bits 12 to 15.
                    ' Nothing is saved afterwards, so this ends the UCPTdisplConfig20 chain.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And &HFFF) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 + CInt(strBit2) * 4 + CInt(strBit3) * 8 << 12)
                    .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    .UCPTdisplConfig20.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                ElseIf intChannel = 3 Then
                    ' Channel 3 starts a new chain on UCPTdisplConfig30. &HF0 clears bits 0 to 3
                    ' for the unshifted nibble.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And &HF0) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 + CInt(strBit2) * 4 + CInt(strBit3) * 8 << 0)
                    .UCPTdisplConfig30.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    .UCPTdisplConfig30.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                    ' Saved for channel 4, which must be written after channel 3 for its base
                    ' value to include channel 3's bits.
                    mstringHelp = .UCPTdisplConfig30.FormattedValue
                ElseIf intChannel = 4 Then
                    .UCPTdisplConfig30.FormattedValue = mstringHelp
                    ' &HF keeps channel 3's nibble, and channel 4's nibble goes into bits 4 to 7.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And &HF) + (CInt(strBit0) * 1 + CInt(strBit1) * 2 + CInt(strBit2) * 4 + CInt(strBit3) * 8 << 4)
                    .UCPTdisplConfig30.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    .UCPTdisplConfig30.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                End If

            End If


            ' Refreshes the controls from the current values after all writes, so the user sees
            ' what the object now holds.
            Call UpdateControls(objLonMarkObject, False)

        End With

    End Sub


End Class
