' Moves this open-loop object's settings between the control's editors and the object. PrintValues
' lists each readable setting as a labelled Value in the device information. WriteSnvtIds writes
' the selected SNVT IDs to the network variables. TransferValues copies edited values into the
' object's pending values and reports whether any need updating. Every setting is gated by
' ReadControl together with the object's Available flag, so absent items are skipped in all three
' methods. The display-configuration combos do not map one to one onto properties; TransferValues
' packs them into bit fields of shared words, at a position chosen by a room index taken from the
' object's name.
Partial Friend Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Appends one Value per shown setting to objDeviceInformation.Parameters, in on-screen order.
    ''' Each Value carries the object name, the headline, the section label, the setting label and
    ''' the control's own text or number. Only ReadControl's Boolean result is used here; intValue
    ''' is passed to it but never read afterwards.
    ''' </summary>
    Public Sub PrintValues(ByRef objLonMarkObject As LnsOpenLoop, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)

        Dim intValue As String = Nothing
        Dim strValue As String = Nothing
        Dim strValue1 As String = Nothing
        Dim strValue2 As String = Nothing

        With objLonMarkObject

            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxSendTime.Text, nudSCPTmaxSendTime.Value))
            ' A network variable's type entry is printed only when the variable exists and its
            ' SNVT type may be changed; the printed text is the selected entry of its SNVT combo.
            If .nviMultiIn.Available AndAlso .nviMultiIn.NetworkVariable.SnvtTypeIsModifiable Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblMultiInSettings.Text, lblnviMultiIn.Text, cboSNVTnviMultiIn.Text))
            If ReadControl(txtUCPTstring20, .UCPTstring20.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblMultiInSettings.Text, lblUCPTstring20.Text, txtUCPTstring20.Text))
            If ReadControl(txtUCPTstring21, .UCPTstring21.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblMultiInSettings.Text, lblUCPTstring21.Text, txtUCPTstring21.Text))
            ' Both combos belong to one configuration property, so both are checked against
            ' UCPTdisplConfig10.Available and printed together or not at all. AndAlso skips the
            ' second ReadControl when the first fails.
            If ReadControl(cboUCPTdisplConfig10, .UCPTdisplConfig10.Available, intValue) AndAlso ReadControl(cboUCPTdisplConfig11, .UCPTdisplConfig10.Available, intValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblMultiInSettings.Text, lblUCPTdisplConfig10.Text, cboUCPTdisplConfig10.Text))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblMultiInSettings.Text, lblUCPTdisplConfig11.Text, cboUCPTdisplConfig11.Text))
            End If

            If .nvoSetpt_Offset.Available AndAlso .nvoSetpt_Offset.NetworkVariable.SnvtTypeIsModifiable Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblnvoSetpt_Offset.Text, cboSNVTnvoSetpt_Offset.Text))
            If ReadControl(txtSCPTminRnge, .SCPTminRnge.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblSCPTminRnge.Text, txtSCPTminRnge.Text))
            If ReadControl(txtSCPTmaxRnge, .SCPTmaxRnge.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblSCPTmaxRnge.Text, txtSCPTmaxRnge.Text))
            If ReadControl(txtSCPTvalueDefinition, .SCPTvalueDefinition.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblSCPTvalueDefinition.Text, txtSCPTvalueDefinition.Text))
            If ReadControl(txtSCPTsetpoint, .SCPTsetpoint.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblSCPTsetpoint.Text, txtSCPTsetpoint.Text))
            If ReadControl(txtUCPTstring10, .UCPTstring10.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTstring10.Text, txtUCPTstring10.Text))
            If ReadControl(txtUCPTstring11, .UCPTstring11.Available, intValue) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTstring11.Text, txtUCPTstring11.Text))
            ' The four combos share UCPTdisplConfig20.Available and are printed as a group only
            ' when every ReadControl succeeds, evaluated left to right with short-circuiting.
            If ReadControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, intValue) AndAlso ReadControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, intValue) AndAlso ReadControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, intValue) AndAlso ReadControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, intValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTdisplConfig20.Text, cboUCPTdisplConfig20.Text))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTdisplConfig21.Text, cboUCPTdisplConfig21.Text))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTdisplConfig22.Text, cboUCPTdisplConfig22.Text))
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetptSettings.Text, lblUCPTdisplConfig23.Text, cboUCPTdisplConfig23.Text))
            End If

        End With
    End Sub


    ''' <summary>
    ''' For each available variable, converts the selected combo value to a Short, stores it as the
    ''' pending SNVT ID and calls WriteSnvtId. The two flags are passed through to it unchanged.
    ''' </summary>
    Public Sub WriteSnvtIds(ByRef objLonMarkObject As LnsOpenLoop, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        Dim strValue As String = Nothing


        With objLonMarkObject

            ' On a single-line If, every colon-separated statement after Then belongs to the If,
            ' so WriteSnvtId runs only when ReadControl succeeded. CShort throws if the combo
            ' value is not numeric.
            If ReadControl(cboSNVTnvoSetpt_Offset, .nvoSetpt_Offset.Available, strValue) Then .nvoSetpt_Offset.SnvtIdPending = CShort(strValue) : .nvoSetpt_Offset.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            ' The setpoint offset combo's selection also drives nvoSetpt_Effect, nviSetpt_Offset
            ' and nviSetpt_Basic, each gated by its own Available flag, so the four setpoint
            ' variables receive the same SNVT ID.
            If ReadControl(cboSNVTnvoSetpt_Offset, .nvoSetpt_Effect.Available, strValue) Then .nvoSetpt_Effect.SnvtIdPending = CShort(strValue) : .nvoSetpt_Effect.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            If ReadControl(cboSNVTnvoSetpt_Offset, .nviSetpt_Offset.Available, strValue) Then .nviSetpt_Offset.SnvtIdPending = CShort(strValue) : .nviSetpt_Offset.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            If ReadControl(cboSNVTnvoSetpt_Offset, .nviSetpt_Basic.Available, strValue) Then .nviSetpt_Basic.SnvtIdPending = CShort(strValue) : .nviSetpt_Basic.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            ' The multi-input variable is the only one here that takes its ID from a combo of its
            ' own.
            If ReadControl(cboSNVTnviMultiIn, .nviMultiIn.Available, strValue) Then .nviMultiIn.SnvtIdPending = CShort(strValue) : .nviMultiIn.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)

        End With

    End Sub


    ''' <summary>
    ''' The result starts False and is only ever set to True, so a single setting whose
    ''' UpdateRequired is set after assignment makes the whole call return True. Each contributing
    ''' control is passed to MarkControl with that same flag.
    ''' </summary>
    Public Function TransferValues(ByRef objLonMarkObject As LnsOpenLoop) As Boolean

        Dim intValue As Integer
        Dim iRoom As Integer
        Dim strValue As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing

        TransferValues = False

        With objLonMarkObject

            ' The room index is the first character of what CHRRight returns for the object name.
            ' CInt throws if that character is not numeric, and only values 0 to 4 have branches
            ' below. The index selects which bit field of the display-configuration words this
            ' instance edits.
            iRoom = CInt(Mid(CHRRight(.LonMarkObject.LonMarkObject.Name, 2), 1, 1))

            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) Then
                ' While mfrmMain.LoadFileFlag is set, the control value is not copied into the
                ' pending value. UpdateRequired is still read and the control still marked, using
                ' whatever pending value the object already holds.
                If mfrmMain.LoadFileFlag Then
                Else
                    ' Formats to one decimal place, so an entry of 5 becomes "5.0" and 12.34
                    ' becomes "12.3". CSng throws on non-numeric text.
                    .SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue), "###0.0")
                End If
                If .SCPTmaxSendTime.UpdateRequired Then TransferValues = True
                MarkControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.UpdateRequired)
            End If

            ' The following text settings repeat the send-time pattern but store the control text
            ' as is, without formatting.
            If ReadControl(txtSCPTvalueDefinition, .SCPTvalueDefinition.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTvalueDefinition.FormattedValuePending = strValue
                End If
                If .SCPTvalueDefinition.UpdateRequired Then TransferValues = True
                MarkControl(txtSCPTvalueDefinition, .SCPTvalueDefinition.UpdateRequired)
            End If

            If ReadControl(txtSCPTminRnge, .SCPTminRnge.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTminRnge.FormattedValuePending = strValue
                End If
                If .SCPTminRnge.UpdateRequired Then TransferValues = True
                MarkControl(txtSCPTminRnge, .SCPTminRnge.UpdateRequired)
            End If

            If ReadControl(txtSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTmaxRnge.FormattedValuePending = strValue
                End If
                If .SCPTmaxRnge.UpdateRequired Then TransferValues = True
                MarkControl(txtSCPTmaxRnge, .SCPTmaxRnge.UpdateRequired)
            End If

            If ReadControl(txtSCPTsetpoint, .SCPTsetpoint.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTsetpoint.FormattedValuePending = strValue
                End If
                If .SCPTsetpoint.UpdateRequired Then TransferValues = True
                MarkControl(txtSCPTsetpoint, .SCPTsetpoint.UpdateRequired)
            End If

            If ReadControl(txtUCPTstring10, .UCPTstring10.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTstring10.FormattedValuePending = strValue
                End If
                If .UCPTstring10.UpdateRequired Then TransferValues = True
                MarkControl(txtUCPTstring10, .UCPTstring10.UpdateRequired)
            End If

            If ReadControl(txtUCPTstring11, .UCPTstring11.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTstring11.FormattedValuePending = strValue
                End If
                If .UCPTstring11.UpdateRequired Then TransferValues = True
                MarkControl(txtUCPTstring11, .UCPTstring11.UpdateRequired)
            End If

            If ReadControl(txtUCPTstring20, .UCPTstring20.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTstring20.FormattedValuePending = strValue
                End If
                If .UCPTstring20.UpdateRequired Then TransferValues = True
                MarkControl(txtUCPTstring20, .UCPTstring20.UpdateRequired)
            End If

            If ReadControl(txtUCPTstring21, .UCPTstring21.Available, strValue) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .UCPTstring21.FormattedValuePending = strValue
                End If
                If .UCPTstring21.UpdateRequired Then TransferValues = True
                MarkControl(txtUCPTstring21, .UCPTstring21.UpdateRequired)
            End If

            ' Both combos are checked against UCPTdisplConfig10.Available. The first combo
            ' supplies bit 0 and the second bit 1 of a two-bit field. The sum is not masked, so
            ' combo values other than 0 or 1 would reach neighbouring bits.
            If ReadControl(cboUCPTdisplConfig10, .UCPTdisplConfig10.Available, strValue) AndAlso ReadControl(cboUCPTdisplConfig11, .UCPTdisplConfig10.Available, strValue2) Then
                ' Each room's two-bit field sits at bit 2 times iRoom. The mask clears that field:
                ' 1020 clears bits 0-1, 1011 bits 2-3, 975 bits 4-5, 831 bits 6-7 and 255 bits
                ' 8-9. Every mask also clears bits above 9. Example for iRoom 2 with current value
                ' 1023 and combos 1 and 0: 1023 And 975 gives 975, plus 1 << 4 = 16, gives 991.
                If iRoom = 0 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And 1020) + (CInt(strValue) * 1 + CInt(strValue2) * 2)
                ElseIf iRoom = 1 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And 1011) + ((CInt(strValue) * 1 + CInt(strValue2) * 2) << 2)
                ElseIf iRoom = 2 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And 975) + ((CInt(strValue) * 1 + CInt(strValue2) * 2) << 4)
                ElseIf iRoom = 3 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And 831) + ((CInt(strValue) * 1 + CInt(strValue2) * 2) << 6)
                ElseIf iRoom = 4 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig10.FormattedValue) And 255) + ((CInt(strValue) * 1 + CInt(strValue2) * 2) << 8)
                End If

                If mfrmMain.LoadFileFlag Then
                Else
                    ' Integer_to_SNVTstate turns the packed word back into the property's
                    ' formatted form before it becomes the pending value.
                    .UCPTdisplConfig10.FormattedValuePending = Integer_to_SNVTstate(intValue)
                End If
                If .UCPTdisplConfig10.UpdateRequired Then TransferValues = True
                MarkControl(cboUCPTdisplConfig10, .UCPTdisplConfig10.UpdateRequired)
                ' Both combos represent the one property, so both receive its UpdateRequired flag.
                MarkControl(cboUCPTdisplConfig11, .UCPTdisplConfig10.UpdateRequired)
            End If

            ' The four combos form a four-bit field, with the first combo as bit 0 and the fourth
            ' as bit 3. All four are gated by UCPTdisplConfig20.Available, including in rooms 3
            ' and 4, whose field lives in UCPTdisplConfig30.
            If ReadControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.Available, strValue) AndAlso ReadControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.Available, strValue2) AndAlso ReadControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.Available, strValue3) AndAlso ReadControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.Available, strValue4) Then
                If iRoom = 0 Then
                    ' Rooms 0 to 2 use fields of UCPTdisplConfig20 at bits 4-7, 8-11 and 12-15.
                    ' Masks 65295, 61695 and 4095 clear exactly that field of a 16-bit word and
                    ' drop any bits above 15. Bits 0-3 are never touched by these three rooms.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 65295) + ((CInt(strValue) * 1 + CInt(strValue2) * 2 + CInt(strValue3) * 4 + CInt(strValue4) * 8) << 4)

                    If mfrmMain.LoadFileFlag Then
                    Else
                        .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    End If
                    If .UCPTdisplConfig20.UpdateRequired Then TransferValues = True
                    MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.UpdateRequired)

                ElseIf iRoom = 1 Then
                    ' Example with combos 1, 0, 1, 1: the field is 1 + 4 + 8 = 13. With a current
                    ' value of 65535, 65535 And 61695 gives 61695; adding 13 << 8 = 3328 gives
                    ' 65023.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 61695) + ((CInt(strValue) * 1 + CInt(strValue2) * 2 + CInt(strValue3) * 4 + CInt(strValue4) * 8) << 8)

                    If mfrmMain.LoadFileFlag Then
                    Else
                        .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    End If
                    If .UCPTdisplConfig20.UpdateRequired Then TransferValues = True
                    MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.UpdateRequired)

                ElseIf iRoom = 2 Then
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig20.FormattedValue) And 4095) + ((CInt(strValue) * 1 + CInt(strValue2) * 2 + CInt(strValue3) * 4 + CInt(strValue4) * 8) << 12)

                    If mfrmMain.LoadFileFlag Then
                    Else
                        .UCPTdisplConfig20.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    End If
                    If .UCPTdisplConfig20.UpdateRequired Then TransferValues = True
                    MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig20.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig20.UpdateRequired)

                ElseIf iRoom = 3 Then
                    ' Rooms 3 and 4 continue in UCPTdisplConfig30: room 3 at bits 0-3, where mask
                    ' 240 keeps bits 4-7, and room 4 at bits 4-7, where mask 15 keeps bits 0-3.
                    ' Both masks drop everything above bit 7. The same four combos are then marked
                    ' with UCPTdisplConfig30's flag.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And 240) + ((CInt(strValue) * 1 + CInt(strValue2) * 2 + CInt(strValue3) * 4 + CInt(strValue4) * 8) << 0)

                    If mfrmMain.LoadFileFlag Then
                    Else
                        .UCPTdisplConfig30.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    End If
                    If .UCPTdisplConfig30.UpdateRequired Then TransferValues = True
                    MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig30.UpdateRequired)

                ElseIf iRoom = 4 Then
                    ' Example with current value 255 and combos 0, 1, 0, 0: 255 And 15 gives 15,
                    ' plus 2 << 4 = 32, gives 47.
                    intValue = (SNVTstate_to_Integer(.UCPTdisplConfig30.FormattedValue) And 15) + ((CInt(strValue) * 1 + CInt(strValue2) * 2 + CInt(strValue3) * 4 + CInt(strValue4) * 8) << 4)

                    If mfrmMain.LoadFileFlag Then
                    Else
                        .UCPTdisplConfig30.FormattedValuePending = Integer_to_SNVTstate(intValue)
                    End If
                    If .UCPTdisplConfig30.UpdateRequired Then TransferValues = True
                    MarkControl(cboUCPTdisplConfig20, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig21, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig22, .UCPTdisplConfig30.UpdateRequired)
                    MarkControl(cboUCPTdisplConfig23, .UCPTdisplConfig30.UpdateRequired)

                End If
            End If

        End With

    End Function


End Class
