Partial Friend Class ctlThanosKey
	Inherits UserControl

    ''' <summary>
    ''' Loads the fourteen key settings of a device into the combo boxes. It then shows only the
    ''' selectors that fit each key's function group. With PendingValue False it reads
    ''' FormattedValue, and with True it reads FormattedValuePending. Both branches repeat the same
    ''' steps for every key, so a change to one key's handling has to be made in both places.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        ' Holds the function group index of the key being processed. Each key block overwrites it
        ' from its own group combo before the visibility rules read it, so no value carries over
        ' from one key to the next.
        Dim intFunctionGroup As Integer = 0

        ' With no device nothing is read. Every combo box keeps its previous contents and
        ' visibility, and mobjobjDevice keeps the previous device.
        If Not objDevice Is Nothing Then
            ' Every key block below reads its UCPTdiConfigN through this one reference. It splits
            ' the comma-separated FormattedValue, or FormattedValuePending, with
            ' gobjStrings.GetString, puts "&H" in front and converts with Val, so field text such
            ' as "A3" is taken as the hex number 163. Field 1 feeds the group combo, field 2 the
            ' Index combo, field 3 the Switch combo and field 4 the Function combo, for all
            ' fourteen keys in both branches.
            Dim objLnsNodeObject As LnsNodeObject = objDevice.NodeObject
            ' The device is stored before any field is parsed, so it stays set even if a later
            ' step fails part way through the keys.
            mobjobjDevice = objDevice

            ' Keys fall into two schemes. Keys 0 and 6 to 13 map the group byte by subtracting 159
            ' and accept groups 0 to 8. Keys 1 to 5 use the group byte unchanged, except that &HC0
            ' becomes 12. They also have separate visibility rules for groups 1, 2 to 6, 7 and 12.
            If Not PendingValue Then

                ' Field 1 holds the group byte in hex. A zero byte is passed unshifted, so it
                ' stays index 0 instead of becoming -159. Any other byte becomes byte - 159. For
                ' example "A0" is 160, giving index 1, and "A8" is 168, giving index 9. "9F" also
                ' gives 0, the same index as a zero byte. Nonzero bytes below "9F" give negative
                ' values.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValue, 1, ","))) Then
                    ' In the zero case, field 1 is fetched and parsed a second time instead of
                    ' reusing the number from the test. The test has just found it equal to 0, so
                    ' the value handed to UpdateControl is 0.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLnsNodeObject.UCPTdiConfig0.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValue, 1, ",")))
                Else
                    ' Val returns a Double, so the subtraction is done in Double and UpdateControl
                    ' receives a Double. For example "A5" is 165 and gives 6. "01" is nonzero, so
                    ' it gives 1 - 159 = -158.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLnsNodeObject.UCPTdiConfig0.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValue, 1, ",")) - 159)
                End If

                ' Read after the group combo was updated, so the rules below follow this device's
                ' group rather than the one shown before. The combo's resulting selection decides
                ' visibility, not the parsed byte.
                intFunctionGroup = cboUCPTdiConfigByte0FunctionGroup.SelectedIndex
                ' Function, from field 4, is loaded only when the group index is 0. For any other
                ' group the Function combo keeps what it held before.
                If intFunctionGroup = 0 Then
                    ' This method hides key 0's Function combo in every case. In PrintValues, its
                    ' ReadControl result therefore never blocks key 0's entry. Its Text still
                    ' becomes the second part of that entry, so whatever is loaded here appears in
                    ' the report. For groups other than 0, whatever the combo held before appears
                    ' instead.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, objLnsNodeObject.UCPTdiConfig0.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValue, 4, ",")))
                End If
                ' Switch, from field 3, and Index are loaded for every group, including groups
                ' where they are hidden below. Hidden combos therefore still hold this device's
                ' values.
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Switch, objLnsNodeObject.UCPTdiConfig0.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValue, 3, ",")))
                ' Only the low four bits of field 2 form the index, giving 0 to 15. For example
                ' "3A" is 58, and 58 And 15 is 10.
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Index, objLnsNodeObject.UCPTdiConfig0.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig0.FormattedValue), 2, ","))) And &HF)
                ' For key 0, group 0 shows only Switch, and groups 1 to 8 show Index and Switch.
                ' This method never sets the Function combo visible for key 0.
                If intFunctionGroup = 0 Then
                    ' In group 0 only Switch stays visible. PrintValues then needs just the Switch
                    ' read, besides the group combo's own read, to succeed before it adds key 0's
                    ' entry. The Index and Function reads still run there, but their results are
                    ' ignored.
                    cboUCPTdiConfigByte0Index.Visible = False
                    cboUCPTdiConfigByte0Function.Visible = False
                    cboUCPTdiConfigByte0Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    ' Groups 1 to 8 add Index to the reads that PrintValues requires for key 0.
                    ' For example, a group byte of "A3" is 163, which gives 4. Once the combo
                    ' selects index 4, it lands in this case.
                    cboUCPTdiConfigByte0Function.Visible = False
                    cboUCPTdiConfigByte0Index.Visible = True
                    cboUCPTdiConfigByte0Switch.Visible = True
                Else
                    ' Any group index outside 0 to 8 hides all three selectors. That includes the
                    ' index 9 produced by a group byte of "A8".
                    cboUCPTdiConfigByte0Function.Visible = False
                    ' With all three hidden, PrintValues lets Function, Index and Switch pass
                    ' whatever ReadControl returns. This method never changes the group combo's
                    ' visibility. That combo's own read is then the only one that can keep key 0
                    ' out of the report.
                    cboUCPTdiConfigByte0Index.Visible = False
                    ' Every case of this If assigns all three Visible properties. No selector of
                    ' key 0 keeps a visibility left over from the previous device or the previous
                    ' call.
                    cboUCPTdiConfigByte0Switch.Visible = False
                End If


                ' Keys 1 to 5 check field 1 against &HC0 (192) first and show that byte as group
                ' 12. Any other byte is used as the group index with no offset, so "03" gives 3.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValue, 1, ",")) = &HC0 Then
                    ' Passed as the text "12". This must stay equal to the intFunctionGroup = 12 case below,
                    ' which hides all three selectors.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLnsNodeObject.UCPTdiConfig1.Available, _
                                       "12")
                Else
                    ' The &HC0 branch hands UpdateControl the String "12", while this branch hands
                    ' it the Double from Val, so the same argument receives both types. With no
                    ' offset, "05" passes 5 and "09" passes 9.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLnsNodeObject.UCPTdiConfig1.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValue, 1, ",")))
                End If

                ' As for key 0, read back from the combo only after the group was loaded into it.
                intFunctionGroup = cboUCPTdiConfigByte1FunctionGroup.SelectedIndex

                ' Same field layout as key 0: field 4 is Function, field 3 is Switch, and the low
                ' nibble of field 2 is Index.
                If intFunctionGroup = 0 Then
                    ' Field 4 is read as hex like the other fields, so "0A" passes 10 to key 1's
                    ' Function combo.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, objLnsNodeObject.UCPTdiConfig1.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValue, 4, ",")))
                End If
                ' All four UpdateControl calls for key 1 get the same label and the same
                ' UCPTdiConfig1.Available flag. PrintValues passes that same flag to ReadControl
                ' for each of key 1's combos. For example, a Switch field of "02" passes 2.
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Switch, objLnsNodeObject.UCPTdiConfig1.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValue, 3, ",")))
                ' Masked to 0 to 15 as for key 0, e.g. "1B" is 27, and 27 And 15 is 11.
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Index, objLnsNodeObject.UCPTdiConfig1.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig1.FormattedValue), 2, ","))) And &HF)

                ' Keys 1 to 5 use these cases. Group 0 shows Switch only, and group 1 hides all
                ' three. Groups 2 to 6 show Function and Index. Group 7 and group 12 hide all
                ' three. Every other index, such as 8 to 11 or above 12, shows Index and Switch.
                If intFunctionGroup = 0 Then
                    ' As for key 0 in group 0, only Switch stays visible. In PrintValues, the
                    ' Function and Index reads for key 1 cannot block its entry.
                    cboUCPTdiConfigByte1Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    ' In group 1 all three selectors are hidden, so key 1's report entry depends
                    ' only on the group combo's read. The entry still carries the Text of the
                    ' three hidden combos, including the Switch and Index values loaded above.
                    cboUCPTdiConfigByte1Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' In groups 2 to 6 Switch is hidden, but the switch value from field 3 was
                    ' still loaded above.
                    cboUCPTdiConfigByte1Function.Visible = True
                    ' Here PrintValues must read Function and Index for key 1 successfully, and
                    ' the result of the Switch read no longer matters.
                    cboUCPTdiConfigByte1Index.Visible = True
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    ' Group 7 hides all three selectors, the same as group 1 and group 12.
                    cboUCPTdiConfigByte1Function.Visible = False
                    ' A byte of "07" reaches this case directly through the plain branch, because
                    ' keys 1 to 5 apply no offset to the group byte.
                    cboUCPTdiConfigByte1Index.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    ' Group 12 is the index given to a group byte of &HC0 above.
                    cboUCPTdiConfigByte1Function.Visible = False
                    ' The plain branch also passes 12 for a byte of "0C". As long as the combo's
                    ' selection follows the value passed, that byte ends up in this case as well
                    ' as &HC0.
                    cboUCPTdiConfigByte1Index.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                Else
                    ' This catches 8 to 11, anything above 12 and negative indexes alike.
                    cboUCPTdiConfigByte1Function.Visible = False
                    ' Key 0 hides all three selectors for any index outside 0 to 8, but keys 1 to
                    ' 5 fall through to showing Index and Switch here. That includes a
                    ' SelectedIndex of -1, which a ComboBox reports when nothing is selected.
                    cboUCPTdiConfigByte1Index.Visible = True
                    cboUCPTdiConfigByte1Switch.Visible = True
                End If

                ' Key 2 follows the same &HC0 rule, field layout and five visibility cases as key
                ' 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValue, 1, ",")) = &HC0 Then
                    ' The test compares the Double from Val with the Integer 192, so only field
                    ' text whose hex value is exactly 192, such as "C0", takes this branch. "C1"
                    ' is 193 and goes to the plain branch, which passes 193 on.
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLnsNodeObject.UCPTdiConfig2.Available, _
                                       "12")
                Else
                    ' When the byte is not &HC0, field 1 of key 2 is fetched and parsed twice from
                    ' the same FormattedValue, once for the test and once here.
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLnsNodeObject.UCPTdiConfig2.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValue, 1, ",")))
                End If
                ' Read after the group combo was updated, as for key 1.
                intFunctionGroup = cboUCPTdiConfigByte2FunctionGroup.SelectedIndex

                ' For key 2, the Function load and the visibility cases both use this single
                ' SelectedIndex. They agree with each other even if the combo's selection differs
                ' from the byte that was parsed.
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, objLnsNodeObject.UCPTdiConfig2.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValue, 4, ",")))
                End If
                ' Switch gets the whole byte with no mask, unlike Index below. "0F" passes 15 and
                ' "1F" passes 31.
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Switch, objLnsNodeObject.UCPTdiConfig2.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValue, 3, ",")))
                ' Only the Index field is masked. "2C" is 44, and 44 And 15 gives 12, so the high
                ' digit of field 2 never reaches the combo.
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Index, objLnsNodeObject.UCPTdiConfig2.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig2.FormattedValue), 2, ","))) And &HF)
                ' Each case sets all three Visible properties, so key 2's result depends only on
                ' this call's group and not on what was shown before.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte2Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte2Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' With Switch hidden in groups 2 to 6, PrintValues ignores the Switch read for
                    ' key 2. The Switch combo's Text is still the third part of the report entry.
                    cboUCPTdiConfigByte2Function.Visible = True
                    cboUCPTdiConfigByte2Index.Visible = True
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    ' Group 7 hides all three, so for key 2 PrintValues then depends on the group
                    ' combo's read alone.
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                Else
                    ' In this fallback case PrintValues must read both Index and Switch for key 2
                    ' before it adds the entry.
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = True
                    cboUCPTdiConfigByte2Switch.Visible = True
                End If

                ' Key 3 follows the same &HC0 rule, field layout and five visibility cases as key
                ' 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValue, 1, ",")) = &HC0 Then
                    ' "12" is the only group value in this method written as a literal; every
                    ' other group value comes from parsing field 1. The intFunctionGroup = 12 case
                    ' for each of keys 1 to 5 depends on it.
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLnsNodeObject.UCPTdiConfig3.Available, _
                                       "12")
                Else
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLnsNodeObject.UCPTdiConfig3.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValue, 1, ",")))
                End If

                intFunctionGroup = cboUCPTdiConfigByte3FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    ' Key 3's Function field is parsed only on this path. "03" in field 4 passes
                    ' 3.
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, objLnsNodeObject.UCPTdiConfig3.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValue, 4, ",")))
                End If
                ' PrintValues names key 3's entry with lblUCPTdiConfigByte3.Text. That is the same
                ' label object that every UpdateControl call for key 3 receives.
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Switch, objLnsNodeObject.UCPTdiConfig3.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValue, 3, ",")))
                ' Masking example for key 3: "7E" is 126, and 126 And 15 is 14.
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Index, objLnsNodeObject.UCPTdiConfig3.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig3.FormattedValue), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte3Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte3Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' For key 3 in groups 2 to 6, PrintValues reads Function first. If that
                    ' visible read fails, AndAlso stops before the FunctionGroup, Index and Switch
                    ' reads.
                    cboUCPTdiConfigByte3Function.Visible = True
                    cboUCPTdiConfigByte3Index.Visible = True
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                Else
                    ' The fallback for key 3 matches keys 1, 2, 4 and 5: Function hidden, Index
                    ' and Switch shown.
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = True
                    cboUCPTdiConfigByte3Switch.Visible = True
                End If

                ' Key 4 follows the same &HC0 rule, field layout and five visibility cases as key
                ' 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValue, 1, ",")) = &HC0 Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLnsNodeObject.UCPTdiConfig4.Available, _
                                       "12")
                Else
                    ' A worked example for key 4: fields 1 to 4 of "03", "15", "01" and "02" pass
                    ' group 3 here. If the combo then selects 3, Function is not loaded, Switch
                    ' gets 1, and Index gets 21 And 15 = 5. The case for groups 2 to 6 then shows
                    ' Function and Index and hides Switch.
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLnsNodeObject.UCPTdiConfig4.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValue, 1, ",")))
                End If
                intFunctionGroup = cboUCPTdiConfigByte4FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Function, objLnsNodeObject.UCPTdiConfig4.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValue, 4, ",")))
                End If
                ' Switch is loaded before the group's visibility is decided. The combo holds this
                ' device's value even when the case below hides it.
                UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Switch, objLnsNodeObject.UCPTdiConfig4.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValue, 3, ",")))
                UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Index, objLnsNodeObject.UCPTdiConfig4.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig4.FormattedValue), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte4Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte4Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' For key 4 in groups 2 to 6, PrintValues reads Function, FunctionGroup, Index
                    ' and Switch in that order. A failing visible Function read stops the other
                    ' three reads.
                    cboUCPTdiConfigByte4Function.Visible = True
                    cboUCPTdiConfigByte4Index.Visible = True
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                Else
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = True
                    cboUCPTdiConfigByte4Switch.Visible = True
                End If

                ' Key 5 is the last key using the &HC0 rule and the five-case visibility of key 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValue, 1, ",")) = &HC0 Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLnsNodeObject.UCPTdiConfig5.Available, _
                                       "12")
                Else
                    ' Any byte other than 192 passes unchanged. "00" passes 0 and lands in the
                    ' group 0 case, the same index that keys 0 and 6 to 13 give a zero byte.
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLnsNodeObject.UCPTdiConfig5.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValue, 1, ",")))
                End If
                intFunctionGroup = cboUCPTdiConfigByte5FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Function, objLnsNodeObject.UCPTdiConfig5.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Switch, objLnsNodeObject.UCPTdiConfig5.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValue, 3, ",")))
                ' Masking example for key 5: "A3" is 163, and 163 And 15 is 3.
                UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Index, objLnsNodeObject.UCPTdiConfig5.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig5.FormattedValue), 2, ","))) And &HF)


                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte5Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte5Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    cboUCPTdiConfigByte5Function.Visible = True
                    cboUCPTdiConfigByte5Index.Visible = True
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                Else
                    ' This is the last fallback of the five-case scheme. From key 6 on, the cases
                    ' switch back to the three-case scheme of key 0.
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = True
                    cboUCPTdiConfigByte5Switch.Visible = True
                End If

                ' Keys 6 to 13 use the key 0 mapping: zero stays 0, and other bytes drop by 159,
                ' so "A2" (162) gives 3.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValue, 1, ","))) Then
                    ' The zero test is needed again from key 6 on, because these keys subtract
                    ' 159. Keys 1 to 5 subtract nothing and need no such test.
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6FunctionGroup, objLnsNodeObject.UCPTdiConfig6.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValue, 1, ",")))
                Else
                    ' "AA" is 170 and gives 11, which is outside 0 to 8. If the combo selects 11,
                    ' all three selectors of key 6 are hidden.
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6FunctionGroup, objLnsNodeObject.UCPTdiConfig6.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValue, 1, ",")) - 159)
                End If
                ' Read after the group combo was updated, so the Function load and visibility
                ' follow this key's group.
                intFunctionGroup = cboUCPTdiConfigByte6FunctionGroup.SelectedIndex
                ' For keys 6 to 13, the only group that loads Function is also the only group that
                ' shows it. When Function is visible, it holds the value passed in this same call.
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Function, objLnsNodeObject.UCPTdiConfig6.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Switch, objLnsNodeObject.UCPTdiConfig6.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValue, 3, ",")))

                ' Index masking example for key 6: "5D" is 93, and 93 And 15 is 13.
                UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Index, objLnsNodeObject.UCPTdiConfig6.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig6.FormattedValue), 2, ","))) And &HF)

                ' Unlike key 0, group 0 on keys 6 to 13 shows Function together with Switch. The
                ' Function combo shown is the one loaded just above for group 0.
                If intFunctionGroup = 0 Then
                    ' Group 0 makes PrintValues require both the Function and the Switch reads for
                    ' key 6. That is one more read than key 0 requires in group 0.
                    cboUCPTdiConfigByte6Index.Visible = False
                    cboUCPTdiConfigByte6Function.Visible = True
                    cboUCPTdiConfigByte6Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte6Function.Visible = False
                    cboUCPTdiConfigByte6Index.Visible = True
                    cboUCPTdiConfigByte6Switch.Visible = True
                Else
                    ' Outside 0 to 8, including a SelectedIndex of -1, all three are hidden.
                    ' PrintValues then needs only the group combo's read for key 6.
                    cboUCPTdiConfigByte6Function.Visible = False
                    cboUCPTdiConfigByte6Index.Visible = False
                    cboUCPTdiConfigByte6Switch.Visible = False
                End If


                ' Key 7 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValue, 1, ","))) Then
                    ' 00 is simply the integer 0. CInt turns Val's Double into an Integer before
                    ' the comparison.
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7FunctionGroup, objLnsNodeObject.UCPTdiConfig7.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValue, 1, ",")))
                Else
                    ' "A7" is 167 and gives 8, the highest index that still shows Index and
                    ' Switch. "A8" is one more and hides them.
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7FunctionGroup, objLnsNodeObject.UCPTdiConfig7.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValue, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte7FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Function, objLnsNodeObject.UCPTdiConfig7.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValue, 4, ",")))
                End If
                ' Switch example for key 7: "03" in field 3 passes 3, whatever the group is.
                UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Switch, objLnsNodeObject.UCPTdiConfig7.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValue, 3, ",")))
                UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Index, objLnsNodeObject.UCPTdiConfig7.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig7.FormattedValue), 2, ","))) And &HF)

                ' Key 7 shows the same selectors for the same index as key 6, so a change to one
                ' of keys 6 to 13 has to be repeated in the other seven and in the pending branch.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte7Index.Visible = False
                    cboUCPTdiConfigByte7Function.Visible = True
                    cboUCPTdiConfigByte7Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte7Function.Visible = False
                    cboUCPTdiConfigByte7Index.Visible = True
                    cboUCPTdiConfigByte7Switch.Visible = True
                Else
                    cboUCPTdiConfigByte7Function.Visible = False
                    cboUCPTdiConfigByte7Index.Visible = False
                    cboUCPTdiConfigByte7Switch.Visible = False
                End If


                ' Key 8 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValue, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8FunctionGroup, objLnsNodeObject.UCPTdiConfig8.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValue, 1, ",")))
                Else
                    ' Bytes above "A8" keep climbing: "B0" is 176 and gives 17, which is still in
                    ' the hide-all case. Bytes from "01" to "9E" give -158 to -1.
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8FunctionGroup, objLnsNodeObject.UCPTdiConfig8.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValue, 1, ",")) - 159)
                End If

                intFunctionGroup = cboUCPTdiConfigByte8FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Function, objLnsNodeObject.UCPTdiConfig8.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Switch, objLnsNodeObject.UCPTdiConfig8.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValue, 3, ",")))
                ' "0F" passes 15, the largest index the mask allows. "10" is 16 and wraps to 0.
                UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Index, objLnsNodeObject.UCPTdiConfig8.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig8.FormattedValue), 2, ","))) And &HF)

                ' Key 8 makes the same three-way choice as keys 6 and 7, driven by the
                ' SelectedIndex read just above.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte8Index.Visible = False
                    cboUCPTdiConfigByte8Function.Visible = True
                    cboUCPTdiConfigByte8Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte8Function.Visible = False
                    cboUCPTdiConfigByte8Index.Visible = True
                    cboUCPTdiConfigByte8Switch.Visible = True
                Else
                    cboUCPTdiConfigByte8Function.Visible = False
                    cboUCPTdiConfigByte8Index.Visible = False
                    cboUCPTdiConfigByte8Switch.Visible = False
                End If


                ' Key 9 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValue, 1, ","))) Then
                    ' A worked example for key 9: a group byte of "A2" is 162 and gives 3. With
                    ' fields 2 to 4 of "34", "01" and "05", Function is skipped because the group
                    ' is not 0. Switch gets 1, Index gets 52 And 15 = 4, and the visibility shows
                    ' Index and Switch.
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9FunctionGroup, objLnsNodeObject.UCPTdiConfig9.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValue, 1, ",")))
                Else
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9FunctionGroup, objLnsNodeObject.UCPTdiConfig9.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValue, 1, ",")) - 159)
                End If

                intFunctionGroup = cboUCPTdiConfigByte9FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Function, objLnsNodeObject.UCPTdiConfig9.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Switch, objLnsNodeObject.UCPTdiConfig9.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValue, 3, ",")))
                ' Key 9's Index field is cut to its low hex digit, so "34" and "F4" both pass 4.
                UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Index, objLnsNodeObject.UCPTdiConfig9.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig9.FormattedValue), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte9Index.Visible = False
                    cboUCPTdiConfigByte9Function.Visible = True
                    cboUCPTdiConfigByte9Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte9Function.Visible = False
                    cboUCPTdiConfigByte9Index.Visible = True
                    cboUCPTdiConfigByte9Switch.Visible = True
                Else
                    ' Here PrintValues reports key 9 with all three selectors hidden, and only the
                    ' group combo's read can keep the entry out.
                    cboUCPTdiConfigByte9Function.Visible = False
                    cboUCPTdiConfigByte9Index.Visible = False
                    cboUCPTdiConfigByte9Switch.Visible = False
                End If

                ' Key 10 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValue, 1, ","))) Then
                    ' A worked example for key 10: a zero group byte with fields 2 to 4 of "00",
                    ' "03" and "06" passes group 0. Function then gets 6, Switch gets 3 and Index
                    ' gets 0, and the visibility shows Function and Switch.
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10FunctionGroup, objLnsNodeObject.UCPTdiConfig10.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValue, 1, ",")))
                Else
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10FunctionGroup, objLnsNodeObject.UCPTdiConfig10.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValue, 1, ",")) - 159)
                End If

                intFunctionGroup = cboUCPTdiConfigByte10FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    ' Field 4 is parsed only in group 0. For other groups, key 10's Function combo
                    ' is not passed a new value in this call.
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Function, objLnsNodeObject.UCPTdiConfig10.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Switch, objLnsNodeObject.UCPTdiConfig10.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValue, 3, ",")))

                UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Index, objLnsNodeObject.UCPTdiConfig10.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig10.FormattedValue), 2, ","))) And &HF)

                ' In PrintValues, key 10 in group 0 is reported as group, function, switch and
                ' index. The hidden Index combo's Text is still included as the fourth part.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte10Index.Visible = False
                    cboUCPTdiConfigByte10Function.Visible = True
                    cboUCPTdiConfigByte10Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte10Function.Visible = False
                    cboUCPTdiConfigByte10Index.Visible = True
                    cboUCPTdiConfigByte10Switch.Visible = True
                Else
                    cboUCPTdiConfigByte10Function.Visible = False
                    cboUCPTdiConfigByte10Index.Visible = False
                    cboUCPTdiConfigByte10Switch.Visible = False
                End If


                ' Key 11 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValue, 1, ","))) Then
                    ' Key 11 takes field 1 from its own UCPTdiConfig11. No key block reads another
                    ' key's configuration, and the only local that blocks share is
                    ' intFunctionGroup.
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11FunctionGroup, objLnsNodeObject.UCPTdiConfig11.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValue, 1, ",")))
                Else
                    ' "A1" is 161 and gives 2; "A4" is 164 and gives 5. Both fall in the Index and
                    ' Switch case.
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11FunctionGroup, objLnsNodeObject.UCPTdiConfig11.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValue, 1, ",")) - 159)
                End If

                intFunctionGroup = cboUCPTdiConfigByte11FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Function, objLnsNodeObject.UCPTdiConfig11.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Switch, objLnsNodeObject.UCPTdiConfig11.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValue, 3, ",")))
                ' Index masking example for key 11: "E9" is 233, and 233 And 15 is 9.
                UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Index, objLnsNodeObject.UCPTdiConfig11.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig11.FormattedValue), 2, ","))) And &HF)

                ' For key 11, PrintValues ignores the Index read in group 0 and the Function read
                ' in groups 1 to 8. That follows from which combos are hidden here.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte11Index.Visible = False
                    cboUCPTdiConfigByte11Function.Visible = True
                    cboUCPTdiConfigByte11Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte11Function.Visible = False
                    cboUCPTdiConfigByte11Index.Visible = True
                    cboUCPTdiConfigByte11Switch.Visible = True
                Else
                    cboUCPTdiConfigByte11Function.Visible = False
                    cboUCPTdiConfigByte11Index.Visible = False
                    cboUCPTdiConfigByte11Switch.Visible = False
                End If


                ' Key 12 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValue, 1, ","))) Then
                    ' The zero test and the subtraction apply to key 12 in the same way. "9F" and
                    ' a zero byte both end up as index 0.
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12FunctionGroup, objLnsNodeObject.UCPTdiConfig12.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValue, 1, ",")))
                Else
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12FunctionGroup, objLnsNodeObject.UCPTdiConfig12.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValue, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte12FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Function, objLnsNodeObject.UCPTdiConfig12.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValue, 4, ",")))
                End If
                ' Switch for key 12 takes the full byte of field 3. For example, "10" passes 16,
                ' not 0, because only Index is masked.
                UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Switch, objLnsNodeObject.UCPTdiConfig12.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValue, 3, ",")))
                UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Index, objLnsNodeObject.UCPTdiConfig12.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig12.FormattedValue), 2, ","))) And &HF)

                ' For key 12 the Function combo is visible only in group 0, which is also the only
                ' group where it was just passed a value.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte12Index.Visible = False
                    cboUCPTdiConfigByte12Function.Visible = True
                    cboUCPTdiConfigByte12Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte12Function.Visible = False
                    cboUCPTdiConfigByte12Index.Visible = True
                    cboUCPTdiConfigByte12Switch.Visible = True
                Else
                    cboUCPTdiConfigByte12Function.Visible = False
                    cboUCPTdiConfigByte12Index.Visible = False
                    cboUCPTdiConfigByte12Switch.Visible = False
                End If

                ' Key 13 uses the same mapping and visibility as key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValue, 1, ","))) Then
                    ' Key 13 is the last key of the stored branch. After its visibility is set,
                    ' the method skips the pending branch and goes straight to clearing the local
                    ' reference.
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13FunctionGroup, objLnsNodeObject.UCPTdiConfig13.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValue, 1, ",")))
                Else
                    ' "A8" is 168 and gives 9, which is one past the highest index that shows
                    ' selectors for key 13.
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13FunctionGroup, objLnsNodeObject.UCPTdiConfig13.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValue, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte13FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Function, objLnsNodeObject.UCPTdiConfig13.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValue, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Switch, objLnsNodeObject.UCPTdiConfig13.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValue, 3, ",")))
                ' Index example for key 13: "C2" is 194, and 194 And 15 is 2.
                UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Index, objLnsNodeObject.UCPTdiConfig13.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig13.FormattedValue), 2, ","))) And &HF)

                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte13Index.Visible = False
                    cboUCPTdiConfigByte13Function.Visible = True
                    cboUCPTdiConfigByte13Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte13Function.Visible = False
                    cboUCPTdiConfigByte13Index.Visible = True
                    cboUCPTdiConfigByte13Switch.Visible = True
                Else
                    ' With all three hidden for key 13, PrintValues passes Function, Index and
                    ' Switch regardless of what ReadControl returns for them.
                    cboUCPTdiConfigByte13Function.Visible = False
                    cboUCPTdiConfigByte13Index.Visible = False
                    cboUCPTdiConfigByte13Switch.Visible = False
                End If

            Else
                ' This branch repeats every step above but parses FormattedValuePending instead of
                ' FormattedValue. Availability is still taken from Available, exactly as in the
                ' stored branch. Key 0 keeps the zero check and the offset of 159.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValuePending, 1, ","))) Then
                    ' ReadValues calls this method with False, so ReadValues never reaches this
                    ' branch; only a caller passing True does. After this branch, the combos are
                    ' updated from FormattedValuePending, and PrintValues reports whatever the
                    ' combos show.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLnsNodeObject.UCPTdiConfig0.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 0: "A6" is 166 and gives 7, within 1 to 8.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLnsNodeObject.UCPTdiConfig0.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValuePending, 1, ",")) - 159)
                End If
                ' Read after the pending group byte was loaded into the combo.
                intFunctionGroup = cboUCPTdiConfigByte0FunctionGroup.SelectedIndex
                ' The Function load here follows the group read from the pending value, not from
                ' the stored value.
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, objLnsNodeObject.UCPTdiConfig0.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Switch, objLnsNodeObject.UCPTdiConfig0.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig0.FormattedValuePending, 3, ",")))
                ' Pending Index masking for key 0: "4B" is 75, and 75 And 15 is 11.
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Index, objLnsNodeObject.UCPTdiConfig0.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig0.FormattedValuePending), 2, ","))) And &HF)


                ' Key 0 visibility is the same as in the stored branch: Switch only for group 0,
                ' Index and Switch for groups 1 to 8.
                If intFunctionGroup = 0 Then
                    ' As in the stored branch, every key 0 case sets all three Visible properties,
                    ' so the pending group alone decides what is shown.
                    cboUCPTdiConfigByte0Index.Visible = False
                    cboUCPTdiConfigByte0Function.Visible = False
                    cboUCPTdiConfigByte0Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte0Function.Visible = False
                    cboUCPTdiConfigByte0Index.Visible = True
                    cboUCPTdiConfigByte0Switch.Visible = True
                Else
                    cboUCPTdiConfigByte0Function.Visible = False
                    cboUCPTdiConfigByte0Index.Visible = False
                    cboUCPTdiConfigByte0Switch.Visible = False
                End If

                ' Pending key 1 uses the &HC0 to 12 rule. Other bytes are used as the index
                ' unchanged.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValuePending, 1, ",")) = &HC0 Then
                    ' This literal has to match the "12" used in the stored branch and the
                    ' intFunctionGroup = 12 case below. Otherwise a pending &HC0 byte would reach
                    ' a different case than a stored one.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLnsNodeObject.UCPTdiConfig1.Available, _
                                       "12")
                Else
                    ' A pending byte other than 192 is passed unchanged, so "06" passes 6 and
                    ' lands in the groups 2 to 6 case.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLnsNodeObject.UCPTdiConfig1.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValuePending, 1, ",")))
                End If

                intFunctionGroup = cboUCPTdiConfigByte1FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, objLnsNodeObject.UCPTdiConfig1.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Switch, objLnsNodeObject.UCPTdiConfig1.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig1.FormattedValuePending, 3, ",")))
                ' The pending Index field is masked in the same way, so "9D" is 157 and gives 13.
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Index, objLnsNodeObject.UCPTdiConfig1.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig1.FormattedValuePending), 2, ","))) And &HF)

                ' The same five visibility cases as the stored branch for keys 1 to 5.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte1Index.Visible = False                  'No function or index if switch 
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    ' A pending group 1 hides all three, leaving key 1's entry in PrintValues
                    ' dependent only on the group combo's read.
                    cboUCPTdiConfigByte1Index.Visible = False                  'No function or index if Unused 
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' Pending key 1 in groups 2 to 6 shows Function and Index. PrintValues then
                    ' needs both reads for key 1 to succeed.
                    cboUCPTdiConfigByte1Function.Visible = True
                    cboUCPTdiConfigByte1Index.Visible = True
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Index.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Index.Visible = False
                    cboUCPTdiConfigByte1Switch.Visible = False
                Else
                    ' As in the stored branch, a SelectedIndex of -1 also lands in this case for
                    ' key 1.
                    cboUCPTdiConfigByte1Function.Visible = False
                    cboUCPTdiConfigByte1Index.Visible = True
                    cboUCPTdiConfigByte1Switch.Visible = True
                End If

                ' Pending key 2 uses the &HC0 rule and the five-case visibility of key 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValuePending, 1, ",")) = &HC0 Then
                    ' Pending key 2 compares the pending byte with 192 in the same way. Only a hex
                    ' value of exactly 192 becomes "12".
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLnsNodeObject.UCPTdiConfig2.Available, _
                                       "12")
                Else
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLnsNodeObject.UCPTdiConfig2.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValuePending, 1, ",")))
                End If
                intFunctionGroup = cboUCPTdiConfigByte2FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, objLnsNodeObject.UCPTdiConfig2.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValuePending, 4, ",")))
                End If
                ' Pending Switch for key 2 is passed whole. "0B" passes 11.
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Switch, objLnsNodeObject.UCPTdiConfig2.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig2.FormattedValuePending, 3, ",")))
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Index, objLnsNodeObject.UCPTdiConfig2.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig2.FormattedValuePending), 2, ","))) And &HF)
                ' Each pending case for key 2 sets all three Visible properties, as the stored
                ' cases do.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' In the pending branch too, key 2's Switch is hidden in groups 2 to 6 while
                    ' its pending value is still loaded above.
                    cboUCPTdiConfigByte2Function.Visible = True
                    cboUCPTdiConfigByte2Index.Visible = True
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = False
                    cboUCPTdiConfigByte2Switch.Visible = False
                Else
                    cboUCPTdiConfigByte2Function.Visible = False
                    cboUCPTdiConfigByte2Index.Visible = True
                    cboUCPTdiConfigByte2Switch.Visible = True
                End If

                ' Pending key 3 uses the &HC0 rule and the five-case visibility of key 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValuePending, 1, ",")) = &HC0 Then
                    ' Pending key 3 reads field 1 of FormattedValuePending, once for the test and
                    ' again in the plain branch.
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLnsNodeObject.UCPTdiConfig3.Available, _
                                       "12")
                Else
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLnsNodeObject.UCPTdiConfig3.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValuePending, 1, ",")))
                End If

                intFunctionGroup = cboUCPTdiConfigByte3FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, objLnsNodeObject.UCPTdiConfig3.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Switch, objLnsNodeObject.UCPTdiConfig3.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig3.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 3: "62" is 98, and 98 And 15 is 2.
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Index, objLnsNodeObject.UCPTdiConfig3.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig3.FormattedValuePending), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    cboUCPTdiConfigByte3Function.Visible = True
                    cboUCPTdiConfigByte3Index.Visible = True
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    ' A pending &HC0 byte for key 3 reaches this case and hides every selector.
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = False
                    cboUCPTdiConfigByte3Switch.Visible = False
                Else
                    cboUCPTdiConfigByte3Function.Visible = False
                    cboUCPTdiConfigByte3Index.Visible = True
                    cboUCPTdiConfigByte3Switch.Visible = True
                End If

                ' Pending key 4 uses the &HC0 rule and the five-case visibility of key 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValuePending, 1, ",")) = &HC0 Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLnsNodeObject.UCPTdiConfig4.Available, _
                                       "12")
                Else
                    ' Pending example for key 4: "02" passes 2, which shows Function and Index.
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLnsNodeObject.UCPTdiConfig4.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValuePending, 1, ",")))
                End If
                intFunctionGroup = cboUCPTdiConfigByte4FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Function, objLnsNodeObject.UCPTdiConfig4.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Switch, objLnsNodeObject.UCPTdiConfig4.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig4.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 4: "FF" is 255, and 255 And 15 is 15.
                UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Index, objLnsNodeObject.UCPTdiConfig4.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig4.FormattedValuePending), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    ' For pending key 4 in groups 2 to 6, PrintValues' first read is Function, and
                    ' its failure stops the reads after it.
                    cboUCPTdiConfigByte4Function.Visible = True
                    cboUCPTdiConfigByte4Index.Visible = True
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = False
                    cboUCPTdiConfigByte4Switch.Visible = False
                Else
                    cboUCPTdiConfigByte4Function.Visible = False
                    cboUCPTdiConfigByte4Index.Visible = True
                    cboUCPTdiConfigByte4Switch.Visible = True
                End If

                ' Pending key 5 uses the &HC0 rule and the five-case visibility of key 1.
                If Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValuePending, 1, ",")) = &HC0 Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLnsNodeObject.UCPTdiConfig5.Available, _
                                       "12")
                Else
                    ' Pending key 5 passes any byte other than 192 unchanged. "08" passes 8, which
                    ' falls through to the Index and Switch case.
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLnsNodeObject.UCPTdiConfig5.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValuePending, 1, ",")))
                End If
                intFunctionGroup = cboUCPTdiConfigByte5FunctionGroup.SelectedIndex

                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Function, objLnsNodeObject.UCPTdiConfig5.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Switch, objLnsNodeObject.UCPTdiConfig5.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig5.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 5: "81" is 129, and 129 And 15 is 1.
                UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Index, objLnsNodeObject.UCPTdiConfig5.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig5.FormattedValuePending), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = True
                ElseIf intFunctionGroup = 1 Then
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf (intFunctionGroup >= 2 And intFunctionGroup <= 6) Then
                    cboUCPTdiConfigByte5Function.Visible = True
                    cboUCPTdiConfigByte5Index.Visible = True
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf intFunctionGroup = 7 Then
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                ElseIf intFunctionGroup = 12 Then
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = False
                    cboUCPTdiConfigByte5Switch.Visible = False
                Else
                    ' This is the last case of the five-case scheme in the pending branch. The
                    ' keys after it use the three cases of key 0.
                    cboUCPTdiConfigByte5Function.Visible = False
                    cboUCPTdiConfigByte5Index.Visible = True
                    cboUCPTdiConfigByte5Switch.Visible = True
                End If

                ' Pending keys 6 to 13 use the key 0 mapping. A zero byte stays 0, and others drop
                ' by 159.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValuePending, 1, ","))) Then
                    ' Pending key 6 applies the zero test to the pending byte. A pending "00"
                    ' stays 0, and "A3" gives 4.
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6FunctionGroup, objLnsNodeObject.UCPTdiConfig6.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValuePending, 1, ",")))
                Else
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6FunctionGroup, objLnsNodeObject.UCPTdiConfig6.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValuePending, 1, ",")) - 159)
                End If
                ' For pending key 6, the Function load and visibility both follow this
                ' SelectedIndex, taken after the pending group was passed in.
                intFunctionGroup = cboUCPTdiConfigByte6FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Function, objLnsNodeObject.UCPTdiConfig6.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Switch, objLnsNodeObject.UCPTdiConfig6.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig6.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 6: "27" is 39, and 39 And 15 is 7.
                UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Index, objLnsNodeObject.UCPTdiConfig6.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig6.FormattedValuePending), 2, ","))) And &HF)

                ' As in the stored branch, group 0 on keys 6 to 13 shows Function with Switch.
                If intFunctionGroup = 0 Then
                    ' For pending key 6, group 0 shows Function and Switch. PrintValues then needs
                    ' both of those reads.
                    cboUCPTdiConfigByte6Index.Visible = False
                    cboUCPTdiConfigByte6Function.Visible = True
                    cboUCPTdiConfigByte6Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte6Function.Visible = False
                    cboUCPTdiConfigByte6Index.Visible = True
                    cboUCPTdiConfigByte6Switch.Visible = True
                Else
                    ' A pending index outside 0 to 8 hides all three selectors for key 6.
                    cboUCPTdiConfigByte6Function.Visible = False
                    cboUCPTdiConfigByte6Index.Visible = False
                    cboUCPTdiConfigByte6Switch.Visible = False
                End If
                ' Pending key 7 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7FunctionGroup, objLnsNodeObject.UCPTdiConfig7.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 7: "A9" is 169 and gives 10, which hides all three
                    ' selectors.
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7FunctionGroup, objLnsNodeObject.UCPTdiConfig7.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte7FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Function, objLnsNodeObject.UCPTdiConfig7.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Switch, objLnsNodeObject.UCPTdiConfig7.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig7.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 7: "D6" is 214, and 214 And 15 is 6.
                UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Index, objLnsNodeObject.UCPTdiConfig7.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig7.FormattedValuePending), 2, ","))) And &HF)

                ' Key 7's pending visibility uses the same three cases as its stored visibility,
                ' so both branches show the same selectors for the same index.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte7Index.Visible = False
                    cboUCPTdiConfigByte7Function.Visible = True
                    cboUCPTdiConfigByte7Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte7Function.Visible = False
                    cboUCPTdiConfigByte7Index.Visible = True
                    cboUCPTdiConfigByte7Switch.Visible = True
                Else
                    cboUCPTdiConfigByte7Function.Visible = False
                    cboUCPTdiConfigByte7Index.Visible = False
                    cboUCPTdiConfigByte7Switch.Visible = False
                End If

                ' Pending key 8 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8FunctionGroup, objLnsNodeObject.UCPTdiConfig8.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 8: "A1" is 161 and gives 2.
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8FunctionGroup, objLnsNodeObject.UCPTdiConfig8.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte8FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Function, objLnsNodeObject.UCPTdiConfig8.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Switch, objLnsNodeObject.UCPTdiConfig8.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig8.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 8: "38" is 56, and 56 And 15 is 8.
                UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Index, objLnsNodeObject.UCPTdiConfig8.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig8.FormattedValuePending), 2, ","))) And &HF)
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte8Index.Visible = False
                    cboUCPTdiConfigByte8Function.Visible = True
                    cboUCPTdiConfigByte8Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte8Function.Visible = False
                    cboUCPTdiConfigByte8Index.Visible = True
                    cboUCPTdiConfigByte8Switch.Visible = True
                Else
                    ' For pending key 8, the hide-all case leaves only the group combo's read able
                    ' to block its entry in PrintValues.
                    cboUCPTdiConfigByte8Function.Visible = False
                    cboUCPTdiConfigByte8Index.Visible = False
                    cboUCPTdiConfigByte8Switch.Visible = False
                End If

                ' Pending key 9 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9FunctionGroup, objLnsNodeObject.UCPTdiConfig9.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 9: "A5" is 165 and gives 6.
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9FunctionGroup, objLnsNodeObject.UCPTdiConfig9.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte9FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Function, objLnsNodeObject.UCPTdiConfig9.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Switch, objLnsNodeObject.UCPTdiConfig9.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig9.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 9: "1C" is 28, and 28 And 15 is 12.
                UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Index, objLnsNodeObject.UCPTdiConfig9.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig9.FormattedValuePending), 2, ","))) And &HF)
                ' For pending key 9 in group 0, the Function combo shown holds the pending field 4
                ' value passed just above.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte9Index.Visible = False
                    cboUCPTdiConfigByte9Function.Visible = True
                    cboUCPTdiConfigByte9Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte9Function.Visible = False
                    cboUCPTdiConfigByte9Index.Visible = True
                    cboUCPTdiConfigByte9Switch.Visible = True
                Else
                    cboUCPTdiConfigByte9Function.Visible = False
                    cboUCPTdiConfigByte9Index.Visible = False
                    cboUCPTdiConfigByte9Switch.Visible = False
                End If

                ' Pending key 10 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10FunctionGroup, objLnsNodeObject.UCPTdiConfig10.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 10: "9E" is 158. It is nonzero, so it gives -1 and,
                    ' if the combo takes it, lands in the hide-all case.
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10FunctionGroup, objLnsNodeObject.UCPTdiConfig10.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte10FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Function, objLnsNodeObject.UCPTdiConfig10.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Switch, objLnsNodeObject.UCPTdiConfig10.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig10.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 10: "B5" is 181, and 181 And 15 is 5.
                UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Index, objLnsNodeObject.UCPTdiConfig10.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig10.FormattedValuePending), 2, ","))) And &HF)

                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte10Index.Visible = False
                    cboUCPTdiConfigByte10Function.Visible = True
                    cboUCPTdiConfigByte10Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte10Function.Visible = False
                    cboUCPTdiConfigByte10Index.Visible = True
                    cboUCPTdiConfigByte10Switch.Visible = True
                Else
                    ' Pending key 10 hides all three selectors here, as it would for the same
                    ' stored index.
                    cboUCPTdiConfigByte10Function.Visible = False
                    cboUCPTdiConfigByte10Index.Visible = False
                    cboUCPTdiConfigByte10Switch.Visible = False
                End If

                ' Pending key 11 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11FunctionGroup, objLnsNodeObject.UCPTdiConfig11.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 11: "A8" is 168 and gives 9, one past the last index
                    ' that shows selectors.
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11FunctionGroup, objLnsNodeObject.UCPTdiConfig11.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte11FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Function, objLnsNodeObject.UCPTdiConfig11.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Switch, objLnsNodeObject.UCPTdiConfig11.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig11.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 11: "4A" is 74, and 74 And 15 is 10.
                UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Index, objLnsNodeObject.UCPTdiConfig11.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig11.FormattedValuePending), 2, ","))) And &HF)

                ' For pending key 11 in group 0, Index is hidden, but its Text is still the fourth
                ' part of the report entry in PrintValues.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte11Index.Visible = False
                    cboUCPTdiConfigByte11Function.Visible = True
                    cboUCPTdiConfigByte11Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte11Function.Visible = False
                    cboUCPTdiConfigByte11Index.Visible = True
                    cboUCPTdiConfigByte11Switch.Visible = True
                Else
                    cboUCPTdiConfigByte11Function.Visible = False
                    cboUCPTdiConfigByte11Index.Visible = False
                    cboUCPTdiConfigByte11Switch.Visible = False
                End If

                ' Pending key 12 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12FunctionGroup, objLnsNodeObject.UCPTdiConfig12.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 12: "A2" is 162 and gives 3.
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12FunctionGroup, objLnsNodeObject.UCPTdiConfig12.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte12FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Function, objLnsNodeObject.UCPTdiConfig12.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Switch, objLnsNodeObject.UCPTdiConfig12.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig12.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 12: "93" is 147, and 147 And 15 is 3.
                UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Index, objLnsNodeObject.UCPTdiConfig12.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig12.FormattedValuePending), 2, ","))) And &HF)

                ' Key 12's pending visibility repeats the stored one, so a change to either has to
                ' be made in both.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte12Index.Visible = False
                    cboUCPTdiConfigByte12Function.Visible = True
                    cboUCPTdiConfigByte12Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte12Function.Visible = False
                    cboUCPTdiConfigByte12Index.Visible = True
                    cboUCPTdiConfigByte12Switch.Visible = True
                Else
                    cboUCPTdiConfigByte12Function.Visible = False
                    cboUCPTdiConfigByte12Index.Visible = False
                    cboUCPTdiConfigByte12Switch.Visible = False
                End If

                ' Pending key 13 uses the same mapping and visibility as pending key 6.
                If 00 = CInt(Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValuePending, 1, ","))) Then
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13FunctionGroup, objLnsNodeObject.UCPTdiConfig13.Available, _
                                        Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValuePending, 1, ",")))
                Else
                    ' Pending example for key 13: "A7" is 167 and gives 8, the highest index that
                    ' shows Index and Switch.
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13FunctionGroup, objLnsNodeObject.UCPTdiConfig13.Available, _
                                       Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValuePending, 1, ",")) - 159)
                End If
                intFunctionGroup = cboUCPTdiConfigByte13FunctionGroup.SelectedIndex
                If intFunctionGroup = 0 Then
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Function, objLnsNodeObject.UCPTdiConfig13.Available, _
                                  Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValuePending, 4, ",")))
                End If
                UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Switch, objLnsNodeObject.UCPTdiConfig13.Available, _
                              Val("&H" & gobjStrings.GetString(objLnsNodeObject.UCPTdiConfig13.FormattedValuePending, 3, ",")))
                ' Pending Index example for key 13: "E0" is 224, and 224 And 15 is 0.
                UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Index, objLnsNodeObject.UCPTdiConfig13.Available, _
                       CInt(Val("&H" & gobjStrings.GetString((objLnsNodeObject.UCPTdiConfig13.FormattedValuePending), 2, ","))) And &HF)

                ' This is the final visibility choice in the method. After it, the pending branch
                ' ends and the shared code clears the local node reference.
                If intFunctionGroup = 0 Then
                    cboUCPTdiConfigByte13Index.Visible = False
                    cboUCPTdiConfigByte13Function.Visible = True
                    cboUCPTdiConfigByte13Switch.Visible = True
                ElseIf (intFunctionGroup >= 1 And intFunctionGroup <= 8) Then
                    cboUCPTdiConfigByte13Function.Visible = False
                    cboUCPTdiConfigByte13Index.Visible = True
                    cboUCPTdiConfigByte13Switch.Visible = True
                Else
                    cboUCPTdiConfigByte13Function.Visible = False
                    cboUCPTdiConfigByte13Index.Visible = False
                    cboUCPTdiConfigByte13Switch.Visible = False
                End If

            End If

            ' This clears only the local reference. mobjobjDevice still holds the device for later
            ' use.
            objLnsNodeObject = Nothing
        End If
    End Sub
End Class
