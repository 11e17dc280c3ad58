' Copies fourteen groups of four combo boxes on this control into pending values of UCPTdiConfig0
' through UCPTdiConfig13 on the device's node object, and reports whether any of those properties
' then needs an update. Each group is read through ReadControl from its Function, FunctionGroup,
' Index and Switch combos. The values are packed into a comma-separated string of four lowercase
' hex fields and stored in FormattedValuePending, unless mfrmMain.LoadFileFlag is set. Groups 0
' and 6 to 13 share one encoding and groups 1 to 5 share another, and the FunctionGroup combo's
' SelectedIndex picks the variant. After each group, MarkControl gets the property's
' UpdateRequired flag for all four combos, and any true flag makes the function return True.
Partial Friend Class ctlThanosKey
    Inherits UserControl

#Region "Data transfer routines - Control to Device"

    ''' <summary>
    ''' Transfer parameters from formular to Device class
    ''' </summary>
    ''' <param name="objDevice">Device to receive the parameters</param>
    Public Function TransferValues(ByRef objDevice As LNS.Device) As Boolean
        ' The result starts False and is only ever set to True below, once for each group whose
        ' UpdateRequired is true. A single flagged group is enough for the caller to see True, and
        ' no later group can turn it back to False.
        TransferValues = False
        ' This scratch value is shared by all fourteen groups. Each group overwrites it with its
        ' own FunctionGroup SelectedIndex before testing it, so no value carries over from one
        ' group to the next.
        Dim intItemIndex As Integer = 0

        ' Every .UCPTdiConfigN reference below resolves against objDevice.NodeObject, which the
        ' With statement evaluates once. objDevice itself is only read here and is never
        ' reassigned.
        With objDevice.NodeObject
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte0Function As String = "0"
            Dim strUCPTdiConfigByte0FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte0Index As String = "0"
            Dim strUCPTdiConfigByte0Switch As String = "0"

            ' Load NVs Marked as LNS variables
            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig0.Available, strUCPTdiConfigByte0Function) _
                    Or Not cboUCPTdiConfigByte0Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available,
                    strUCPTdiConfigByte0FunctionGroup) Or Not cboUCPTdiConfigByte0FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte0Index, .UCPTdiConfig0.Available, strUCPTdiConfigByte0Index) _
                    Or Not cboUCPTdiConfigByte0Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte0Switch, .UCPTdiConfig0.Available, strUCPTdiConfigByte0Switch) _
                    Or Not cboUCPTdiConfigByte0Switch.Visible) _
            Then
                ' The encoding is chosen by the combo's SelectedIndex, not by the value read into
                ' strUCPTdiConfigByte0FunctionGroup. When mfrmMain.LoadFileFlag is true the empty
                ' branch below writes nothing to FormattedValuePending, but the UpdateRequired
                ' check and the marking still run.
                intItemIndex = Me.cboUCPTdiConfigByte0FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' Groups 0 and 6 to 13 have two cases. Index 0 writes the FunctionGroup value
                    ' as it is, and any other index, including -1 for no selection, adds 159 to it
                    ' first.
                    If 0 = intItemIndex Then

                        ' The field order is FunctionGroup, Index, Switch, Function, even though
                        ' the combos are read as Function, FunctionGroup, Index, Switch. Hex gives
                        ' uppercase digits with no leading zeros, and StrConv lowercases them. For
                        ' example, FunctionGroup 0, Index 10, Switch 1 and Function 15 give
                        ' "0,a,1,f".
                        .UCPTdiConfig0.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte0FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Function)), VbStrConv.Lowercase)
                    Else
                        ' Only the first field differs from the index-0 branch. FunctionGroup "1"
                        ' becomes 1 + 159 = 160, hex "a0", and "3" becomes 162, hex "a2". The
                        ' other three fields are still the plain hex of their read values.
                        .UCPTdiConfig0.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte0FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte0Function)), VbStrConv.Lowercase)
                    End If
                End If

                ' UpdateRequired is read after the pending value is assigned, or after the
                ' assignment is skipped for LoadFileFlag. A True here sets the function result,
                ' but a False never clears it.
                If (.UCPTdiConfig0.UpdateRequired = True) Then TransferValues = True

                ' All four combos get the same flag because they all feed this one property.
                ' Hidden combos are marked as well, since the If above let them through.
                MarkControl(Me.cboUCPTdiConfigByte0Function, .UCPTdiConfig0.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte0Index, .UCPTdiConfig0.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte0Switch, .UCPTdiConfig0.UpdateRequired)

            End If
            ' End Load NVs Marked as LNS variables

            ' Load UCPTs in Device
            'Parameter
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte1Function As String = "0"
            ' These defaults work as in group 0. If a string stays "0", its field comes out as
            ' "0", or as "10" in the packed second field of the branches that add 1 to Function.
            Dim strUCPTdiConfigByte1FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte1Index As String = "0"
            Dim strUCPTdiConfigByte1Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig1.Available, strUCPTdiConfigByte1Function) _
                    Or Not cboUCPTdiConfigByte1Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available,
                    strUCPTdiConfigByte1FunctionGroup) Or Not cboUCPTdiConfigByte1FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1Index, .UCPTdiConfig1.Available, strUCPTdiConfigByte1Index) _
                    Or Not cboUCPTdiConfigByte1Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1Switch, .UCPTdiConfig1.Available, strUCPTdiConfigByte1Switch) _
                    Or Not cboUCPTdiConfigByte1Switch.Visible) _
            Then
                ' Groups 1 to 5 choose among four encodings by this SelectedIndex: 1, 2 through 6,
                ' 12, and everything else. The last case covers 0, 7 to 11, 13 and above, and -1
                ' for no selection. As in every group, a set LoadFileFlag skips the assignment
                ' entirely.
                intItemIndex = Me.cboUCPTdiConfigByte1FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' The index-1 branch and the index 2 to 6 branch build the identical string
                    ' and differ only in which SelectedIndex values reach them. A change to the
                    ' packing in one leaves the other as it was.
                    If 1 = intItemIndex Then

                        ' The second field puts Function + 1 in the high hex digit and Index in
                        ' the low one. For example, Function 2 and Index 3 give (3 << 4) + 3 = 51,
                        ' hex "33". Index is added, not masked, so an Index of 16 or more carries
                        ' upward: Function 0 and Index 16 give 32, hex "20". Function is also
                        ' repeated, unshifted, as the last field.
                        .UCPTdiConfig1.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte1FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte1Function) + 1) << 4) + CInt(strUCPTdiConfigByte1Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Function)), VbStrConv.Lowercase)
                    ElseIf 2 <= intItemIndex And 6 >= intItemIndex Then
                        ' This uses the same four fields as the index-1 branch. FunctionGroup "4",
                        ' Index 0, Switch 2 and Function 0 give "4,10,2,0", because (0 + 1) << 4 =
                        ' 16 is hex "10".
                        .UCPTdiConfig1.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte1FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte1Function) + 1) << 4) + CInt(strUCPTdiConfigByte1Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Function)), VbStrConv.Lowercase)
                    ElseIf intItemIndex = 12 Then
                        ' Only for index 12 is the FunctionGroup value also shifted left by four
                        ' before conversion. "1" becomes 16, hex "10", and "10" becomes 160, hex
                        ' "a0". The other three fields match the index-1 branch.
                        .UCPTdiConfig1.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte1FunctionGroup) << 4), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte1Function) + 1) << 4) + CInt(strUCPTdiConfigByte1Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte1Function)), VbStrConv.Lowercase)
                    Else
                        ' Without the + 1, Function goes straight into the high digit. Function 2
                        ' and Index 3 give 35, hex "23". Function 0 and Index 5 give just "5",
                        ' because Hex adds no leading zero, so this field may be one digit or
                        ' more.
                        .UCPTdiConfig1.FormattedValuePending = _
                        StrConv(Hex(CInt(strUCPTdiConfigByte1FunctionGroup)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex((CInt(strUCPTdiConfigByte1Function) << 4) + CInt(strUCPTdiConfigByte1Index)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte1Switch)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte1Function)), VbStrConv.Lowercase)
                    End If
                End If

                ' Each group's flag is checked right after its own assignment and before the next
                ' group is read. The function result therefore collects flags from groups 0
                ' through 13 in order.
                If (.UCPTdiConfig1.UpdateRequired = True) Then TransferValues = True
                ' If the LoadFileFlag path was taken, these marks reflect the UpdateRequired state
                ' the property already had, since nothing new was assigned to it.
                MarkControl(Me.cboUCPTdiConfigByte1Function, .UCPTdiConfig1.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte1Index, .UCPTdiConfig1.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte1Switch, .UCPTdiConfig1.UpdateRequired)

            End If
            'Parameter
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte2Function As String = "0"
            ' These defaults are scoped to the With block like every other group's. Group 2
            ' therefore reads into its own four strings and never sees values left over from group
            ' 1.
            Dim strUCPTdiConfigByte2FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte2Index As String = "0"
            Dim strUCPTdiConfigByte2Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig2.Available, strUCPTdiConfigByte2Function) _
                    Or Not cboUCPTdiConfigByte2Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available,
                    strUCPTdiConfigByte2FunctionGroup) Or Not cboUCPTdiConfigByte2FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte2Index, .UCPTdiConfig2.Available, strUCPTdiConfigByte2Index) _
                    Or Not cboUCPTdiConfigByte2Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte2Switch, .UCPTdiConfig2.Available, strUCPTdiConfigByte2Switch) _
                    Or Not cboUCPTdiConfigByte2Switch.Visible) _
            Then
                ' A SelectedIndex of -1, meaning nothing is chosen, fails every test below and
                ' lands in the final Else, which uses the shift without + 1.
                intItemIndex = Me.cboUCPTdiConfigByte2FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' CInt parses each string read from the combos. A string that is not numeric
                    ' makes CInt throw before FormattedValuePending is assigned, and then none of
                    ' the later groups are processed.
                    If 1 = intItemIndex Then

                        ' Function 0 and Index 0 still give a nonzero second field here, (0 + 1)
                        ' << 4 = 16, hex "10". A negative read value gives eight hex digits,
                        ' because Hex of a negative Integer is its two's-complement form: -1
                        ' becomes "ffffffff".
                        .UCPTdiConfig2.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte2FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte2Function) + 1) << 4) + CInt(strUCPTdiConfigByte2Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Function)), VbStrConv.Lowercase)
                    ElseIf 2 <= intItemIndex And 6 >= intItemIndex Then
                        ' The range test uses And, so both comparisons are evaluated.
                        ' SelectedIndex values 2, 3, 4, 5 and 6 all select this branch.
                        .UCPTdiConfig2.FormattedValuePending = _
                        StrConv(Hex(CInt(strUCPTdiConfigByte2FunctionGroup)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(((CInt(strUCPTdiConfigByte2Function) + 1) << 4) + CInt(strUCPTdiConfigByte2Index)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte2Switch)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte2Function)), VbStrConv.Lowercase)
                    ElseIf intItemIndex = 12 Then
                        ' FunctionGroup 15 becomes 15 << 4 = 240, hex "f0". On an Integer, the
                        ' shift drops any bits pushed past the top instead of raising an overflow
                        ' error.
                        .UCPTdiConfig2.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte2FunctionGroup) << 4), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte2Function) + 1) << 4) + CInt(strUCPTdiConfigByte2Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Function)), VbStrConv.Lowercase)
                    Else
                        ' Function 15 and Index 15 give (15 << 4) + 15 = 255, hex "ff". Function 1
                        ' and Index 0 give 16, hex "10", the same field that Function 0 and Index
                        ' 0 produce in the + 1 branches.
                        .UCPTdiConfig2.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte2FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex((CInt(strUCPTdiConfigByte2Function) << 4) + CInt(strUCPTdiConfigByte2Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte2Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' This check sits outside the LoadFileFlag test, so it runs whichever branch was
                ' taken above.
                If (.UCPTdiConfig2.UpdateRequired = True) Then TransferValues = True

                ' This mark comes after the flag check, and the order has no effect on either
                ' step, since both only read UpdateRequired.
                MarkControl(Me.cboUCPTdiConfigByte2Function, .UCPTdiConfig2.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte2Index, .UCPTdiConfig2.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte2Switch, .UCPTdiConfig2.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte3Function As String = "0"
            Dim strUCPTdiConfigByte3FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte3Index As String = "0"
            ' The defaults for group 3 follow the same pattern. Any group whose four reads succeed
            ' always assigns exactly one FormattedValuePending, unless LoadFileFlag is set.
            Dim strUCPTdiConfigByte3Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig3.Available, strUCPTdiConfigByte3Function) _
                    Or Not cboUCPTdiConfigByte3Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available,
                    strUCPTdiConfigByte3FunctionGroup) Or Not cboUCPTdiConfigByte3FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte3Index, .UCPTdiConfig3.Available, strUCPTdiConfigByte3Index) _
                    Or Not cboUCPTdiConfigByte3Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte3Switch, .UCPTdiConfig3.Available, strUCPTdiConfigByte3Switch) _
                    Or Not cboUCPTdiConfigByte3Switch.Visible) _
            Then
                ' The index tests below are the same as in groups 1, 2, 4 and 5. Group 3 is
                ' encoded exactly like them.
                intItemIndex = Me.cboUCPTdiConfigByte3FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' With SelectedIndex 1, FunctionGroup "2", Index 7, Switch 0 and Function 3,
                    ' the result is "2,47,0,3", because (3 + 1) << 4 = 64 plus 7 is 71, hex "47".
                    If 1 = intItemIndex Then
                        .UCPTdiConfig3.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte3FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte3Function) + 1) << 4) + CInt(strUCPTdiConfigByte3Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Function)), VbStrConv.Lowercase)
                    ElseIf 2 <= intItemIndex And 6 >= intItemIndex Then
                        ' The same inputs under SelectedIndex 2 to 6 also give "2,47,0,3". Only
                        ' index 12 and the fallback branch change the result for this data.
                        .UCPTdiConfig3.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte3FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte3Function) + 1) << 4) + CInt(strUCPTdiConfigByte3Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Function)), VbStrConv.Lowercase)
                    ElseIf intItemIndex = 12 Then
                        ' Under SelectedIndex 12, the example inputs give "20,47,0,3".
                        ' FunctionGroup "2" is shifted to 32, hex "20", and the rest is unchanged.
                        .UCPTdiConfig3.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte3FunctionGroup) << 4), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte3Function) + 1) << 4) + CInt(strUCPTdiConfigByte3Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Function)), VbStrConv.Lowercase)
                    Else
                        ' Under any other SelectedIndex, the example gives "2,37,0,3", because (3
                        ' << 4) + 7 = 55, hex "37".
                        .UCPTdiConfig3.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte3FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex((CInt(strUCPTdiConfigByte3Function) << 4) + CInt(strUCPTdiConfigByte3Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte3Function)), VbStrConv.Lowercase)
                    End If
                End If

                ' After group 3, the result is True if any of UCPTdiConfig0 to UCPTdiConfig3
                ' reported UpdateRequired.
                If (.UCPTdiConfig3.UpdateRequired = True) Then TransferValues = True
                ' MarkControl is always given the property's own flag, never the accumulated
                ' function result.
                MarkControl(Me.cboUCPTdiConfigByte3Function, .UCPTdiConfig3.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte3Index, .UCPTdiConfig3.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte3Switch, .UCPTdiConfig3.UpdateRequired)

            End If

            'UCPTstandardSetup
            Dim strUCPTdiConfigByte4Function As String = "0"
            Dim strUCPTdiConfigByte4FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte4Index As String = "0"
            ' The Switch string is never shifted or combined in any branch. It is only
            ' hex-converted and lowercased as the third field.
            Dim strUCPTdiConfigByte4Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte4Function, .UCPTdiConfig4.Available, strUCPTdiConfigByte4Function) _
                    Or Not cboUCPTdiConfigByte4Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available,
                    strUCPTdiConfigByte4FunctionGroup) Or Not cboUCPTdiConfigByte4FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte4Index, .UCPTdiConfig4.Available, strUCPTdiConfigByte4Index) _
                    Or Not cboUCPTdiConfigByte4Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte4Switch, .UCPTdiConfig4.Available, strUCPTdiConfigByte4Switch) _
                    Or Not cboUCPTdiConfigByte4Switch.Visible) _
            Then
                ' Group 4 reads its own FunctionGroup combo's index. The choice of branch is
                ' independent for each group, even if the combos share the same list of items.
                intItemIndex = Me.cboUCPTdiConfigByte4FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' Index 0 in this group falls to the final Else. This differs from groups 0
                    ' and 6 to 13, where index 0 is the one case that skips the + 159.
                    If 1 = intItemIndex Then

                        ' Switch 12 and Function 1 give a third field of "c" and a fourth of "1".
                        ' With Index 0, the second field is (1 + 1) << 4 = 32, hex "20".
                        .UCPTdiConfig4.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte4FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte4Function) + 1) << 4) + CInt(strUCPTdiConfigByte4Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Function)), VbStrConv.Lowercase)
                    ElseIf 2 <= intItemIndex And 6 >= intItemIndex Then
                        ' This is the range branch. Its string is character for character the same
                        ' as the index-1 branch above.
                        .UCPTdiConfig4.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte4FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte4Function) + 1) << 4) + CInt(strUCPTdiConfigByte4Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Function)), VbStrConv.Lowercase)
                    ElseIf intItemIndex = 12 Then
                        ' FunctionGroup "0" gives "0" even after the shift, so in that case the
                        ' index-12 string matches the index-1 string.
                        .UCPTdiConfig4.FormattedValuePending = _
                        StrConv(Hex(CInt(strUCPTdiConfigByte4FunctionGroup) << 4), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(((CInt(strUCPTdiConfigByte4Function) + 1) << 4) + CInt(strUCPTdiConfigByte4Index)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte4Switch)), VbStrConv.Lowercase) & "," _
                        & StrConv(Hex(CInt(strUCPTdiConfigByte4Function)), VbStrConv.Lowercase)
                    Else
                        ' This is the fallback branch. It runs for SelectedIndex 0, 7 to 11, 13 or
                        ' more, and -1, and it is the only branch here without + 1 on Function.
                        .UCPTdiConfig4.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte4FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex((CInt(strUCPTdiConfigByte4Function) << 4) + CInt(strUCPTdiConfigByte4Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte4Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' The flag is checked only for groups whose four reads passed. A group skipped by
                ' its If contributes nothing to the result.
                If (.UCPTdiConfig4.UpdateRequired = True) Then TransferValues = True
                ' If ReadControl fails for any visible combo in group 4, none of these four combos
                ' is marked here.
                MarkControl(Me.cboUCPTdiConfigByte4Function, .UCPTdiConfig4.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte4Index, .UCPTdiConfig4.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte4Switch, .UCPTdiConfig4.UpdateRequired)

            End If

            'UCPTstandardSetup
            Dim strUCPTdiConfigByte5Function As String = "0"
            Dim strUCPTdiConfigByte5FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte5Index As String = "0"
            ' Group 5 is the last one using the four-branch encoding. The groups after it return
            ' to the two-branch, + 159 form.
            Dim strUCPTdiConfigByte5Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte5Function, .UCPTdiConfig5.Available, strUCPTdiConfigByte5Function) _
                    Or Not cboUCPTdiConfigByte5Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available,
                    strUCPTdiConfigByte5FunctionGroup) Or Not cboUCPTdiConfigByte5FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte5Index, .UCPTdiConfig5.Available, strUCPTdiConfigByte5Index) _
                    Or Not cboUCPTdiConfigByte5Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte5Switch, .UCPTdiConfig5.Available, strUCPTdiConfigByte5Switch) _
                    Or Not cboUCPTdiConfigByte5Switch.Visible) _
            Then
                ' SelectedIndex is read directly from the combo. ReadControl's string for
                ' FunctionGroup only feeds the first hex field.
                intItemIndex = Me.cboUCPTdiConfigByte5FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' The checks run in this order: 1, then 2 to 6, then 12, then the fallback.
                    ' Each index reaches exactly one assignment.
                    If 1 = intItemIndex Then

                        ' Function 5 and Index 9 give (6 << 4) + 9 = 105, hex "69". A fourth field
                        ' of "5" follows.
                        .UCPTdiConfig5.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte5FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte5Function) + 1) << 4) + CInt(strUCPTdiConfigByte5Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Function)), VbStrConv.Lowercase)
                    ElseIf 2 <= intItemIndex And 6 >= intItemIndex Then
                        ' The range branch gives the same "69" second field for Function 5 and
                        ' Index 9.
                        .UCPTdiConfig5.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte5FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte5Function) + 1) << 4) + CInt(strUCPTdiConfigByte5Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Function)), VbStrConv.Lowercase)
                    ElseIf intItemIndex = 12 Then
                        ' FunctionGroup "6" becomes 96, hex "60", and the second field stays "69"
                        ' for the same Function and Index.
                        .UCPTdiConfig5.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte5FunctionGroup) << 4), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(((CInt(strUCPTdiConfigByte5Function) + 1) << 4) + CInt(strUCPTdiConfigByte5Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Function)), VbStrConv.Lowercase)
                    Else
                        ' The fallback gives (5 << 4) + 9 = 89, hex "59", for the same Function
                        ' and Index. That is one lower in the high digit than the other three
                        ' branches.
                        .UCPTdiConfig5.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte5FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex((CInt(strUCPTdiConfigByte5Function) << 4) + CInt(strUCPTdiConfigByte5Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte5Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' This is the last group using the four-branch encoding. The result now reflects
                ' UCPTdiConfig0 to UCPTdiConfig5.
                If (.UCPTdiConfig5.UpdateRequired = True) Then TransferValues = True
                ' The marking order Function, FunctionGroup, Index, Switch is the same in every
                ' group.
                MarkControl(Me.cboUCPTdiConfigByte5Function, .UCPTdiConfig5.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte5Index, .UCPTdiConfig5.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte5Switch, .UCPTdiConfig5.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte6Function As String = "0"
            Dim strUCPTdiConfigByte6FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte6Index As String = "0"
            ' Groups 6 to 13 repeat group 0's two-branch encoding. Each one uses only its own
            ' UCPTdiConfigN property and its own combos.
            Dim strUCPTdiConfigByte6Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte6Function, .UCPTdiConfig6.Available, strUCPTdiConfigByte6Function) _
                    Or Not cboUCPTdiConfigByte6Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte6FunctionGroup, .UCPTdiConfig6.Available,
                    strUCPTdiConfigByte6FunctionGroup) Or Not cboUCPTdiConfigByte6FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte6Index, .UCPTdiConfig6.Available, strUCPTdiConfigByte6Index) _
                    Or Not cboUCPTdiConfigByte6Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte6Switch, .UCPTdiConfig6.Available, strUCPTdiConfigByte6Switch) _
                    Or Not cboUCPTdiConfigByte6Switch.Visible) _
            Then
                ' SelectedIndex 0 keeps the FunctionGroup value unchanged. Any other value,
                ' including -1, goes to the + 159 branch.
                intItemIndex = Me.cboUCPTdiConfigByte6FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' Unlike groups 1 to 5, Function and Index stay in separate fields here and
                    ' are never packed together.
                    If 0 = intItemIndex Then

                        ' FunctionGroup 5, Index 2, Switch 0 and Function 4 give "5,2,0,4".
                        .UCPTdiConfig6.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte6FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Function)), VbStrConv.Lowercase)
                    Else
                        ' The same inputs with a nonzero SelectedIndex give "a4,2,0,4", since 5 +
                        ' 159 = 164 is hex "a4".
                        .UCPTdiConfig6.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte6FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte6Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' A LoadFileFlag run still reaches this check, so the function can return True
                ' without writing a single pending value.
                If (.UCPTdiConfig6.UpdateRequired = True) Then TransferValues = True
                ' Group 6 is marked from UCPTdiConfig6 only, so its marks do not depend on the
                ' earlier groups.
                MarkControl(Me.cboUCPTdiConfigByte6Function, .UCPTdiConfig6.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte6FunctionGroup, .UCPTdiConfig6.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte6Index, .UCPTdiConfig6.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte6Switch, .UCPTdiConfig6.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte7Function As String = "0"
            Dim strUCPTdiConfigByte7FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte7Index As String = "0"
            ' These four defaults match every other group.
            Dim strUCPTdiConfigByte7Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte7Function, .UCPTdiConfig7.Available, strUCPTdiConfigByte7Function) _
                    Or Not cboUCPTdiConfigByte7Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte7FunctionGroup, .UCPTdiConfig7.Available,
                    strUCPTdiConfigByte7FunctionGroup) Or Not cboUCPTdiConfigByte7FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte7Index, .UCPTdiConfig7.Available, strUCPTdiConfigByte7Index) _
                    Or Not cboUCPTdiConfigByte7Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte7Switch, .UCPTdiConfig7.Available, strUCPTdiConfigByte7Switch) _
                    Or Not cboUCPTdiConfigByte7Switch.Visible) _
            Then
                ' Group 7 follows group 6's rule: index 0 gives the plain value, and anything else
                ' gives value + 159.
                intItemIndex = Me.cboUCPTdiConfigByte7FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' This test compares with 0 on the left, unlike the 1 = intItemIndex tests
                    ' used in groups 1 to 5.
                    If 0 = intItemIndex Then
                        ' With FunctionGroup 0, the first field is "0". Every field here is the
                        ' hex of a single read value.
                        .UCPTdiConfig7.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte7FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Function)), VbStrConv.Lowercase)
                    Else
                        ' FunctionGroup "0" in this branch becomes 159, hex "9f". The + 159 is
                        ' applied even when the read value is zero.
                        .UCPTdiConfig7.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte7FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte7Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' The result stays True if any earlier group set it, whatever group 7 reports.
                If (.UCPTdiConfig7.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte7Function, .UCPTdiConfig7.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte7FunctionGroup, .UCPTdiConfig7.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte7Index, .UCPTdiConfig7.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte7Switch, .UCPTdiConfig7.UpdateRequired)

            End If

            'UCPTstandardSetup
            Dim strUCPTdiConfigByte8Function As String = "0"
            Dim strUCPTdiConfigByte8FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte8Index As String = "0"
            ' Group 8 begins with these defaults.
            Dim strUCPTdiConfigByte8Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte8Function, .UCPTdiConfig8.Available, strUCPTdiConfigByte8Function) _
                    Or Not cboUCPTdiConfigByte8Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte8FunctionGroup, .UCPTdiConfig8.Available,
                    strUCPTdiConfigByte8FunctionGroup) Or Not cboUCPTdiConfigByte8FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte8Index, .UCPTdiConfig8.Available, strUCPTdiConfigByte8Index) _
                    Or Not cboUCPTdiConfigByte8Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte8Switch, .UCPTdiConfig8.Available, strUCPTdiConfigByte8Switch) _
                    Or Not cboUCPTdiConfigByte8Switch.Visible) _
            Then
                ' Group 8 reads the SelectedIndex of its own FunctionGroup combo.
                intItemIndex = Me.cboUCPTdiConfigByte8FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    ' Index -1 is not 0, so a group with no selection takes the + 159 branch.
                    If 0 = intItemIndex Then

                        ' Index 15 gives the second field "f". Index 16 gives "10", because Hex
                        ' pads nothing and truncates nothing.
                        .UCPTdiConfig8.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte8FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Function)), VbStrConv.Lowercase)
                    Else
                        ' FunctionGroup 10 becomes 169, hex "a9".
                        .UCPTdiConfig8.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte8FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte8Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' This flag is read from UCPTdiConfig8 on the same node object the With block
                ' captured.
                If (.UCPTdiConfig8.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte8Function, .UCPTdiConfig8.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte8FunctionGroup, .UCPTdiConfig8.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte8Index, .UCPTdiConfig8.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte8Switch, .UCPTdiConfig8.UpdateRequired)

            End If

            'UCPTstandardSetup
            Dim strUCPTdiConfigByte9Function As String = "0"
            Dim strUCPTdiConfigByte9FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte9Index As String = "0"
            ' The defaults for group 9 are shown here.
            Dim strUCPTdiConfigByte9Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte9Function, .UCPTdiConfig9.Available, strUCPTdiConfigByte9Function) _
                    Or Not cboUCPTdiConfigByte9Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte9FunctionGroup, .UCPTdiConfig9.Available,
                    strUCPTdiConfigByte9FunctionGroup) Or Not cboUCPTdiConfigByte9FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte9Index, .UCPTdiConfig9.Available, strUCPTdiConfigByte9Index) _
                    Or Not cboUCPTdiConfigByte9Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte9Switch, .UCPTdiConfig9.Available, strUCPTdiConfigByte9Switch) _
                    Or Not cboUCPTdiConfigByte9Switch.Visible) _
            Then
                ' Group 9 chooses its branch from its own combo, exactly as in groups 6 to 8.
                intItemIndex = Me.cboUCPTdiConfigByte9FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    If 0 = intItemIndex Then

                        ' The four fields are joined with a bare comma and no spaces. An example
                        ' result is "3,1,1,0".
                        .UCPTdiConfig9.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte9FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Function)), VbStrConv.Lowercase)
                    Else
                        ' For the same inputs with a nonzero index, the result is "a2,1,1,0",
                        ' since 3 + 159 = 162.
                        .UCPTdiConfig9.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte9FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte9Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' The flag is checked after the group's assignment and before its MarkControl
                ' calls.
                If (.UCPTdiConfig9.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte9Function, .UCPTdiConfig9.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte9FunctionGroup, .UCPTdiConfig9.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte9Index, .UCPTdiConfig9.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte9Switch, .UCPTdiConfig9.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte10Function As String = "0"
            Dim strUCPTdiConfigByte10FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte10Index As String = "0"
            ' These are group 10's defaults.
            Dim strUCPTdiConfigByte10Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte10Function, .UCPTdiConfig10.Available, strUCPTdiConfigByte10Function) _
                    Or Not cboUCPTdiConfigByte10Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte10FunctionGroup, .UCPTdiConfig10.Available,
                    strUCPTdiConfigByte10FunctionGroup) Or Not cboUCPTdiConfigByte10FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte10Index, .UCPTdiConfig10.Available, strUCPTdiConfigByte10Index) _
                    Or Not cboUCPTdiConfigByte10Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte10Switch, .UCPTdiConfig10.Available, strUCPTdiConfigByte10Switch) _
                    Or Not cboUCPTdiConfigByte10Switch.Visible) _
            Then
                ' Group 10 reads its SelectedIndex and checks it against 0 below.
                intItemIndex = Me.cboUCPTdiConfigByte10FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    If 0 = intItemIndex Then

                        ' Switch 14 and Function 11 give "e" and "b" as the last two fields.
                        .UCPTdiConfig10.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte10FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Function)), VbStrConv.Lowercase)
                    Else
                        ' FunctionGroup 96 becomes 255, hex "ff". Larger values give three or more
                        ' hex digits.
                        .UCPTdiConfig10.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte10FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte10Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' A True here comes from UCPTdiConfig10 alone.
                If (.UCPTdiConfig10.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte10Function, .UCPTdiConfig10.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte10FunctionGroup, .UCPTdiConfig10.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte10Index, .UCPTdiConfig10.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte10Switch, .UCPTdiConfig10.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte11Function As String = "0"
            Dim strUCPTdiConfigByte11FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte11Index As String = "0"
            ' These are group 11's defaults.
            Dim strUCPTdiConfigByte11Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte11Function, .UCPTdiConfig11.Available, strUCPTdiConfigByte11Function) _
                    Or Not cboUCPTdiConfigByte11Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte11FunctionGroup, .UCPTdiConfig11.Available,
                    strUCPTdiConfigByte11FunctionGroup) Or Not cboUCPTdiConfigByte11FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte11Index, .UCPTdiConfig11.Available, strUCPTdiConfigByte11Index) _
                    Or Not cboUCPTdiConfigByte11Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte11Switch, .UCPTdiConfig11.Available, strUCPTdiConfigByte11Switch) _
                    Or Not cboUCPTdiConfigByte11Switch.Visible) _
            Then
                ' Group 11 reads its SelectedIndex here.
                intItemIndex = Me.cboUCPTdiConfigByte11FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    If 0 = intItemIndex Then

                        ' FunctionGroup 0, Index 0, Switch 0 and Function 0 give "0,0,0,0". That
                        ' is also the result when all four strings stay at their defaults.
                        .UCPTdiConfig11.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte11FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Function)), VbStrConv.Lowercase)
                    Else
                        ' With every default left in place, this branch gives "9f,0,0,0".
                        .UCPTdiConfig11.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte11FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte11Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' The result still collects flags in order, now through group 11.
                If (.UCPTdiConfig11.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte11Function, .UCPTdiConfig11.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte11FunctionGroup, .UCPTdiConfig11.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte11Index, .UCPTdiConfig11.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte11Switch, .UCPTdiConfig11.UpdateRequired)

            End If

            'UCPTstandardSetup
            Dim strUCPTdiConfigByte12Function As String = "0"
            Dim strUCPTdiConfigByte12FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte12Index As String = "0"
            ' These are group 12's defaults.
            Dim strUCPTdiConfigByte12Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte12Function, .UCPTdiConfig12.Available, strUCPTdiConfigByte12Function) _
                    Or Not cboUCPTdiConfigByte12Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte12FunctionGroup, .UCPTdiConfig12.Available,
                    strUCPTdiConfigByte12FunctionGroup) Or Not cboUCPTdiConfigByte12FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte12Index, .UCPTdiConfig12.Available, strUCPTdiConfigByte12Index) _
                    Or Not cboUCPTdiConfigByte12Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte12Switch, .UCPTdiConfig12.Available, strUCPTdiConfigByte12Switch) _
                    Or Not cboUCPTdiConfigByte12Switch.Visible) _
            Then
                ' This index belongs to group 12's own combo. The value 12 has no special meaning
                ' in the two-branch groups.
                intItemIndex = Me.cboUCPTdiConfigByte12FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    If 0 = intItemIndex Then

                        ' This is the plain encoding for index 0. FunctionGroup 1 with the other
                        ' fields at 0 gives "1,0,0,0".
                        .UCPTdiConfig12.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte12FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Function)), VbStrConv.Lowercase)
                    Else
                        ' The same inputs with a nonzero index give "a0,0,0,0".
                        .UCPTdiConfig12.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte12FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte12Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' This flag comes from UCPTdiConfig12.
                If (.UCPTdiConfig12.UpdateRequired = True) Then TransferValues = True
                MarkControl(Me.cboUCPTdiConfigByte12Function, .UCPTdiConfig12.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte12FunctionGroup, .UCPTdiConfig12.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte12Index, .UCPTdiConfig12.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte12Switch, .UCPTdiConfig12.UpdateRequired)

            End If
            'UCPTstandardSetup
            Dim strUCPTdiConfigByte13Function As String = "0"
            Dim strUCPTdiConfigByte13FunctionGroup As String = "0"
            Dim strUCPTdiConfigByte13Index As String = "0"
            ' These are the defaults for the last group, group 13.
            Dim strUCPTdiConfigByte13Switch As String = "0"

            ' Enumeration property, Set via Index
            If (ReadControl(cboUCPTdiConfigByte13Function, .UCPTdiConfig13.Available, strUCPTdiConfigByte13Function) _
                    Or Not cboUCPTdiConfigByte13Function.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte13FunctionGroup, .UCPTdiConfig13.Available,
                    strUCPTdiConfigByte13FunctionGroup) Or Not cboUCPTdiConfigByte13FunctionGroup.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte13Index, .UCPTdiConfig13.Available, strUCPTdiConfigByte13Index) _
                    Or Not cboUCPTdiConfigByte13Index.Visible) _
                AndAlso (ReadControl(cboUCPTdiConfigByte13Switch, .UCPTdiConfig13.Available, strUCPTdiConfigByte13Switch) _
                    Or Not cboUCPTdiConfigByte13Switch.Visible) _
            Then
                ' This is the final SelectedIndex read. Nothing after the group-13 block uses
                ' intItemIndex.
                intItemIndex = Me.cboUCPTdiConfigByte13FunctionGroup.SelectedIndex
                'The following line is additional LNS code line.
                If mfrmMain.LoadFileFlag Then

                Else
                    If 0 = intItemIndex Then

                        ' This is the plain encoding. Index 4, Switch 1 and Function 2 give
                        ' "…,4,1,2" after the first field.
                        .UCPTdiConfig13.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte13FunctionGroup)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Function)), VbStrConv.Lowercase)
                    Else
                        ' FunctionGroup 2 becomes 161, hex "a1".
                        .UCPTdiConfig13.FormattedValuePending = _
                            StrConv(Hex(CInt(strUCPTdiConfigByte13FunctionGroup) + 159), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Index)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Switch)), VbStrConv.Lowercase) & "," _
                            & StrConv(Hex(CInt(strUCPTdiConfigByte13Function)), VbStrConv.Lowercase)
                    End If

                End If

                ' This is the last possible point where the result becomes True. After it the
                ' function returns whatever value was collected across groups 0 to 13.
                If (.UCPTdiConfig13.UpdateRequired = True) Then TransferValues = True
                ' These are the last marks. Combos of groups whose reads failed keep whatever
                ' marking they had before this call.
                MarkControl(Me.cboUCPTdiConfigByte13Function, .UCPTdiConfig13.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte13FunctionGroup, .UCPTdiConfig13.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte13Index, .UCPTdiConfig13.UpdateRequired)
                MarkControl(Me.cboUCPTdiConfigByte13Switch, .UCPTdiConfig13.UpdateRequired)

            End If

        End With


    End Function
#End Region


End Class
