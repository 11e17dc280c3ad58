Imports Echelon.NodeBuilder

Partial Friend Class ctlThanosKey
  Inherits System.Windows.Forms.UserControl

  ''' <summary>
  ''' Writes the key panel settings from the combo boxes to UCPTdiConfig0 through UCPTdiConfig13 of
  ''' the device. Each value is four comma-separated lowercase hex fields in the order function
  ''' group, index (or packed function and index), switch, function. Each property is handled on its
  ''' own: one that fails its read check is skipped and the others are still written.
  ''' WhenChangedOnly and WhenCheckedOnly are passed unchanged to every WriteValue call.
  ''' </summary>
  Public Overloads Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)


    ' Holds only the SelectedIndex of the current property's function group combo. The Function,
    ' Index and Switch combos affect the result solely through the strings left in their
    ' variables, and their own selected positions are never consulted.
    Dim intItem As Integer
    ' For UCPTdiConfig1 to UCPTdiConfig5 this value lands in two fields: shifted into the high
    ' nibble of the second field and unpacked in the fourth. Every other property writes it only
    ' as the fourth field.
    Dim strFunction As String = Nothing
    ' Becomes the first field in one of three forms. It is written as it is, or plus 159 for
    ' UCPTdiConfig0 and UCPTdiConfig6 to UCPTdiConfig13 when SelectedIndex is not 0, or shifted
    ' four bits left for UCPTdiConfig1 to UCPTdiConfig5 when SelectedIndex is 12.
    Dim strFunctionGroup As String = Nothing
    ' Written unpacked as the second field for UCPTdiConfig0 and UCPTdiConfig6 to UCPTdiConfig13,
    ' where it is not limited to a nibble. For UCPTdiConfig1 to UCPTdiConfig5 it is added into the
    ' low bits of the packed second field.
    Dim strIndex As String = Nothing
    ' In every branch of every block this becomes the third field through CInt and Hex alone, with
    ' no offset, shift or packing.
    Dim strSwitch As String = Nothing
    Dim strTemp As String = Nothing
    Dim strID As String = Nothing
    Dim strDestination As String = Nothing
    Dim strValue As String = Nothing
    Dim strUnit As String = Nothing
    Dim strScale As String = Nothing
    Dim strSetPoint As String = Nothing
    Dim strPControl As String = Nothing
    Dim strIControl As String = Nothing
    Dim strDControl As String = Nothing
    Dim strDControlMode As String = Nothing
    Dim strPWMCycleTime As String = Nothing

    ' intItem is reassigned from the function group combo before every test, so this start value
    ' is never used by a branch.
    intItem = 0

    ' Write
    With objDevice.NodeObject

      ' The reset before every property keeps the values read for the previous key from carrying
      ' over into this one.
      strFunction = "0"
      ' If strFunctionGroup still holds this "0" when the string is built, CInt gives 0. The first
      ' field then comes out as "0" for SelectedIndex 0, or as "9f", that is 0 + 159, in the
      ' offset branch.
      strFunctionGroup = "0"
      ' Hex adds no leading zeros, so an index of 0 is written as "0" and 10 as "a", not "00" or
      ' "0a". The width of each field follows its value.
      strIndex = "0"
      ' CInt on a fractional string rounds to even rather than truncating, so "2.5" becomes 2 and
      ' "3.5" becomes 4. An empty or non-numeric string throws instead of yielding 0.
      strSwitch = "0"
      ' Or, not OrElse, so ReadControl runs for each combo even when it is hidden, and a hidden
      ' combo passes whatever ReadControl returns. AndAlso between the four tests stops at the
      ' first visible combo that fails. The later values then stay at "0" and this property is not
      ' written.
      If (modControls.ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig0.Available, strFunction) Or Not cboUCPTdiConfigByte0Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte0FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte0Index, .UCPTdiConfig0.Available, strIndex) Or Not cboUCPTdiConfigByte0Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte0Switch, .UCPTdiConfig0.Available, strSwitch) Or Not cboUCPTdiConfigByte0Switch.Visible) Then
        ' The branch is chosen by the combo's SelectedIndex, while the number written comes from
        ' strFunctionGroup as returned by ReadControl.
        intItem = Me.cboUCPTdiConfigByte0FunctionGroup.SelectedIndex
        ' SelectedIndex 0 writes the group number as it is. Any other index, including -1 when
        ' nothing is selected, takes the offset branch.
        If intItem = 0 Then
          ' Hex returns uppercase digits, hence the conversion to lowercase. A negative value
          ' comes out as eight-digit two's complement, so -1 gives "ffffffff". A string CInt
          ' cannot convert throws here, after the earlier properties have already been written and
          ' before UpdateControls runs.
          .UCPTdiConfig0.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Every group but the first is shifted up by 159: group 1 becomes 160, written as "a0",
          ' and group 2 becomes 161, written as "a1".
          .UCPTdiConfig0.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' Reached only when all four combos passed the check above.
        Call .UCPTdiConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      ' From this block on, strFunction is used twice: the second field is computed from it as
      ' well as the fourth. Under SelectedIndex 1 to 6 or 12, a function left at "0" still puts 1
      ' into the high nibble.
      strFunction = "0"
      ' With strFunctionGroup at "0" the first field is "0" in all four branches of this block,
      ' since 0 shifted left by four is still 0.
      strFunctionGroup = "0"
      ' In this block strIndex is never written as a field of its own; it only enters the low bits
      ' of the packed second field.
      strIndex = "0"
      ' The third and fourth fields are the same in every branch of this block. Only the first two
      ' fields depend on SelectedIndex.
      strSwitch = "0"
      ' Same read check as for UCPTdiConfig0.
      If (modControls.ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig1.Available, strFunction) Or Not cboUCPTdiConfigByte1Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte1FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte1Index, .UCPTdiConfig1.Available, strIndex) Or Not cboUCPTdiConfigByte1Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte1Switch, .UCPTdiConfig1.Available, strSwitch) Or Not cboUCPTdiConfigByte1Switch.Visible) Then
        ' UCPTdiConfig1 uses a different layout from UCPTdiConfig0. Its second field packs the
        ' function into the high nibble and the index into the low nibble, and the fourth field
        ' still repeats the function unpacked.
        intItem = Me.cboUCPTdiConfigByte1FunctionGroup.SelectedIndex
        ' SelectedIndex 1 and SelectedIndex 2 to 6 produce the same string, both storing function
        ' + 1 in the high nibble. For example, function 2 with index 3 gives (3 << 4) + 3 = 51,
        ' written as "33".
        If intItem = 1 Then
          ' The index must stay below 16 for the packing to hold. A larger index spills into the
          ' function nibble: function 0 with index 16 gives 32, written as "20", the same as
          ' function 1 with index 0.
          .UCPTdiConfig1.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem >= 2 And intItem <= 6 Then
          ' This branch and the SelectedIndex 1 branch build identical strings, so moving an index
          ' from one range to the other changes nothing in the output. With function and index
          ' both 0 they give 16, written as "10", where the final branch gives "0".
          .UCPTdiConfig1.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem = 12 Then
          ' SelectedIndex 12 also moves the group into the high nibble of the first field. Group 5
          ' gives 80, written as "50".
          .UCPTdiConfig1.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) << 4), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' All other indexes, including 0, -1 and 7 to 11, store the function without the + 1.
          ' Function 2 with index 3 gives (2 << 4) + 3 = 35, written as "23".
          .UCPTdiConfig1.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex((CInt(strFunction) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' Reached only when all four combos passed the check above.
        Call .UCPTdiConfig1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      ' The extra parentheses around each shift in the branches below are needed because Visual
      ' Basic evaluates + before <<. Without them, (f + 1) << 4 + i would shift by 4 + i. Function
      ' 2 with index 3 would then give 3 << 7 = 384 instead of 51.
      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      ' Every ReadControl call in this condition receives UCPTdiConfig2.Available. All four combos
      ' of this key are therefore judged against the availability of this one property, not that
      ' of a neighbouring one.
      If (modControls.ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig2.Available, strFunction) Or Not cboUCPTdiConfigByte2Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte2FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte2Index, .UCPTdiConfig2.Available, strIndex) Or Not cboUCPTdiConfigByte2Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte2Switch, .UCPTdiConfig2.Available, strSwitch) Or Not cboUCPTdiConfigByte2Switch.Visible) Then
        ' UCPTdiConfig2 to UCPTdiConfig5 repeat the UCPTdiConfig1 rules exactly, so a change to
        ' one of these blocks needs the same change in the others.
        intItem = Me.cboUCPTdiConfigByte2FunctionGroup.SelectedIndex
        ' For non-negative values, the packed field stays at two hex digits only while function is
        ' at most 14 and index at most 15. Function 14 with index 15 gives (15 << 4) + 15 = 255,
        ' written as "ff". Function 15 with index 0 gives 256, written as "100".
        If intItem = 1 Then
          ' The whole string is evaluated before the assignment, so a CInt failure inside it
          ' leaves FormattedValuePending of this property unassigned rather than partly built.
          .UCPTdiConfig2.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem >= 2 And intItem <= 6 Then
          ' Function 0 with index 15 gives (1 << 4) + 15 = 31, written as "1f", exactly as in the
          ' SelectedIndex 1 branch.
          .UCPTdiConfig2.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem = 12 Then
          ' For non-negative groups, the first field stays at two digits under SelectedIndex 12
          ' only for groups 0 to 15. Group 15 gives 240, written as "f0", and group 16 gives 256,
          ' written as "100".
          .UCPTdiConfig2.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) << 4), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Without the + 1 the full two-digit range is open. Function 15 with index 15 gives 255,
          ' written as "ff", and function 0 with index 7 gives just "7".
          .UCPTdiConfig2.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex((CInt(strFunction) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' Each property gets its pending string and its WriteValue call in the same pass, before
        ' the next property's combos are read.
        Call .UCPTdiConfig2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig3.Available, strFunction) Or Not cboUCPTdiConfigByte3Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte3FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte3Index, .UCPTdiConfig3.Available, strIndex) Or Not cboUCPTdiConfigByte3Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte3Switch, .UCPTdiConfig3.Available, strSwitch) Or Not cboUCPTdiConfigByte3Switch.Visible) Then
        ' SelectedIndex is read even when the group combo is hidden, so a hidden combo still
        ' steers the branch through whichever item it has selected.
        intItem = Me.cboUCPTdiConfigByte3FunctionGroup.SelectedIndex
        ' Group 4, function 1, index 9 and switch 2 at SelectedIndex 1 give (2 << 4) + 9 = 41 in
        ' the second field, so the whole value is "4,29,2,1".
        If intItem = 1 Then
          .UCPTdiConfig3.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem >= 2 And intItem <= 6 Then
          ' The range test includes both ends, so SelectedIndex 2 and 6 take this branch while 7
          ' does not.
          .UCPTdiConfig3.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem = 12 Then
          ' Only the first field is shifted in this branch. The second field uses the same + 1
          ' packing as SelectedIndex 1 to 6, and the switch and unpacked function are written as
          ' in the other branches.
          .UCPTdiConfig3.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) << 4), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Indexes 13 and above also fall through to this branch, so SelectedIndex 12 is the only
          ' index above 6 that keeps the + 1.
          .UCPTdiConfig3.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex((CInt(strFunction) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig3.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte4Function, .UCPTdiConfig4.Available, strFunction) Or Not cboUCPTdiConfigByte4Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte4FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte4Index, .UCPTdiConfig4.Available, strIndex) Or Not cboUCPTdiConfigByte4Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte4Switch, .UCPTdiConfig4.Available, strSwitch) Or Not cboUCPTdiConfigByte4Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte4FunctionGroup.SelectedIndex
        If intItem = 1 Then
          ' A function of -1 cancels the + 1. With index 5 the second field is (0 << 4) + 5 = 5,
          ' written as "5", while the fourth field, Hex of -1, is "ffffffff".
          .UCPTdiConfig4.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem >= 2 And intItem <= 6 Then
          .UCPTdiConfig4.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem = 12 Then
          ' Group 3, function 0, index 5 and switch 0 give 3 << 4 = 48 and (1 << 4) + 5 = 21, so
          ' the value is "30,15,0,0".
          .UCPTdiConfig4.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) << 4), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Negative values shift in two's complement here. Function -1 with index 0 gives -1 << 4
          ' = -16, written as "fffffff0".
          .UCPTdiConfig4.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex((CInt(strFunction) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' The fourteen properties are handled strictly in number order, so UCPTdiConfig4 is
        ' already written before any combo of UCPTdiConfig5 is read.
        Call .UCPTdiConfig4.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte5Function, .UCPTdiConfig5.Available, strFunction) Or Not cboUCPTdiConfigByte5Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte5FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte5Index, .UCPTdiConfig5.Available, strIndex) Or Not cboUCPTdiConfigByte5Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte5Switch, .UCPTdiConfig5.Available, strSwitch) Or Not cboUCPTdiConfigByte5Switch.Visible) Then
        ' This is the last of the five blocks with the packed second field, so the same combo
        ' selections on this key and on UCPTdiConfig6 yield different strings.
        intItem = Me.cboUCPTdiConfigByte5FunctionGroup.SelectedIndex
        If intItem = 1 Then
          .UCPTdiConfig5.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem >= 2 And intItem <= 6 Then
          .UCPTdiConfig5.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        ElseIf intItem = 12 Then
          ' Group 10, function 4 and index 0 give 10 << 4 = 160 and 5 << 4 = 80, so the first two
          ' fields read "a0,50". "a0" is the same text UCPTdiConfig0 writes for group 1 in its
          ' offset branch.
          .UCPTdiConfig5.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) << 4), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(((CInt(strFunction) + 1) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Function 5 with index 0 gives 80, written as "50", here. SelectedIndex 1 to 6 or 12
          ' would give 96, written as "60".
          .UCPTdiConfig5.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex((CInt(strFunction) << 4) + CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' After this call strFunction no longer feeds the second field; the remaining blocks write
        ' it only as the fourth.
        Call .UCPTdiConfig5.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte6Function, .UCPTdiConfig6.Available, strFunction) Or Not cboUCPTdiConfigByte6Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte6FunctionGroup, .UCPTdiConfig6.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte6FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte6Index, .UCPTdiConfig6.Available, strIndex) Or Not cboUCPTdiConfigByte6Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte6Switch, .UCPTdiConfig6.Available, strSwitch) Or Not cboUCPTdiConfigByte6Switch.Visible) Then
        ' UCPTdiConfig6 to UCPTdiConfig13 return to the UCPTdiConfig0 layout. The index goes
        ' unpacked in the second field, and 159 is added to the group for any SelectedIndex other
        ' than 0.
        intItem = Me.cboUCPTdiConfigByte6FunctionGroup.SelectedIndex
        ' Only SelectedIndex 0 escapes the offset here. Unlike UCPTdiConfig1 to UCPTdiConfig5,
        ' index 12 has no branch of its own and is offset like every other index.
        If intItem = 0 Then
          ' Since the index is not packed here, it may exceed 15. Group 2, index 20, switch 0 and
          ' function 7 give "2,14,0,7".
          .UCPTdiConfig6.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' The offset is added after CInt. Group 96 gives 255, written as "ff", and group 97
          ' gives 256, written as three digits "100".
          .UCPTdiConfig6.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig6.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte7Function, .UCPTdiConfig7.Available, strFunction) Or Not cboUCPTdiConfigByte7Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte7FunctionGroup, .UCPTdiConfig7.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte7FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte7Index, .UCPTdiConfig7.Available, strIndex) Or Not cboUCPTdiConfigByte7Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte7Switch, .UCPTdiConfig7.Available, strSwitch) Or Not cboUCPTdiConfigByte7Switch.Visible) Then
        ' The branch is picked only after all four combos have passed, so the SelectedIndex of a
        ' group combo on a skipped property is never consulted.
        intItem = Me.cboUCPTdiConfigByte7FunctionGroup.SelectedIndex
        If intItem = 0 Then
          .UCPTdiConfig7.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Once the offset applies, any group of 0 or more gives at least 159, written as "9f",
          ' so the first field can no longer be "0".
          .UCPTdiConfig7.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig7.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte8Function, .UCPTdiConfig8.Available, strFunction) Or Not cboUCPTdiConfigByte8Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte8FunctionGroup, .UCPTdiConfig8.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte8FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte8Index, .UCPTdiConfig8.Available, strIndex) Or Not cboUCPTdiConfigByte8Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte8Switch, .UCPTdiConfig8.Available, strSwitch) Or Not cboUCPTdiConfigByte8Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte8FunctionGroup.SelectedIndex
        ' The test looks at SelectedIndex, not at strFunctionGroup. If ReadControl returns "1" for
        ' the item at index 0, this branch writes "1", while the same "1" at any other index
        ' writes "a0".
        If intItem = 0 Then
          .UCPTdiConfig8.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          .UCPTdiConfig8.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' This method reads neither WhenChangedOnly nor WhenCheckedOnly itself; whatever they
        ' decide is left to WriteValue.
        Call .UCPTdiConfig8.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte9Function, .UCPTdiConfig9.Available, strFunction) Or Not cboUCPTdiConfigByte9Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte9FunctionGroup, .UCPTdiConfig9.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte9FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte9Index, .UCPTdiConfig9.Available, strIndex) Or Not cboUCPTdiConfigByte9Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte9Switch, .UCPTdiConfig9.Available, strSwitch) Or Not cboUCPTdiConfigByte9Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte9FunctionGroup.SelectedIndex
        If intItem = 0 Then
          ' All four values at "0" give "0,0,0,0" in this branch.
          .UCPTdiConfig9.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' Group 1, index 2, switch 3 and function 4 give "a0,2,3,4". A group of -1 gives 158,
          ' written as "9e".
          .UCPTdiConfig9.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig9.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte10Function, .UCPTdiConfig10.Available, strFunction) Or Not cboUCPTdiConfigByte10Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte10FunctionGroup, .UCPTdiConfig10.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte10FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte10Index, .UCPTdiConfig10.Available, strIndex) Or Not cboUCPTdiConfigByte10Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte10Switch, .UCPTdiConfig10.Available, strSwitch) Or Not cboUCPTdiConfigByte10Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte10FunctionGroup.SelectedIndex
        If intItem = 0 Then
          .UCPTdiConfig10.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' The same group changes width between branches: group 5 is "5" at SelectedIndex 0 but
          ' 164, written as "a4", here.
          .UCPTdiConfig10.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig10.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte11Function, .UCPTdiConfig11.Available, strFunction) Or Not cboUCPTdiConfigByte11Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte11FunctionGroup, .UCPTdiConfig11.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte11FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte11Index, .UCPTdiConfig11.Available, strIndex) Or Not cboUCPTdiConfigByte11Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte11Switch, .UCPTdiConfig11.Available, strSwitch) Or Not cboUCPTdiConfigByte11Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte11FunctionGroup.SelectedIndex
        ' In UCPTdiConfig6 to UCPTdiConfig13 the SelectedIndex only steers the first field. The
        ' index, switch and function fields come out the same in both branches.
        If intItem = 0 Then
          .UCPTdiConfig11.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          .UCPTdiConfig11.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig11.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte12Function, .UCPTdiConfig12.Available, strFunction) Or Not cboUCPTdiConfigByte12Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte12FunctionGroup, .UCPTdiConfig12.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte12FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte12Index, .UCPTdiConfig12.Available, strIndex) Or Not cboUCPTdiConfigByte12Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte12Switch, .UCPTdiConfig12.Available, strSwitch) Or Not cboUCPTdiConfigByte12Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte12FunctionGroup.SelectedIndex
        If intItem = 0 Then
          .UCPTdiConfig12.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          ' The offset can push the first field past two digits: a group of 100 gives 259, written
          ' as "103".
          .UCPTdiConfig12.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        Call .UCPTdiConfig12.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      ' In each block the combo names and the property carry the same number. A copied block with
      ' one number left unchanged would read one key's combos and write another property.
      strFunction = "0"
      strFunctionGroup = "0"
      strIndex = "0"
      strSwitch = "0"
      If (modControls.ReadControl(cboUCPTdiConfigByte13Function, .UCPTdiConfig13.Available, strFunction) Or Not cboUCPTdiConfigByte13Function.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte13FunctionGroup, .UCPTdiConfig13.Available, strFunctionGroup) Or Not cboUCPTdiConfigByte13FunctionGroup.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte13Index, .UCPTdiConfig13.Available, strIndex) Or Not cboUCPTdiConfigByte13Index.Visible) _
        AndAlso (modControls.ReadControl(cboUCPTdiConfigByte13Switch, .UCPTdiConfig13.Available, strSwitch) Or Not cboUCPTdiConfigByte13Switch.Visible) Then
        intItem = Me.cboUCPTdiConfigByte13FunctionGroup.SelectedIndex
        If intItem = 0 Then
          .UCPTdiConfig13.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        Else
          .UCPTdiConfig13.FormattedValuePending = _
            StrConv(Hex(CInt(strFunctionGroup) + 159), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strIndex)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strSwitch)), VbStrConv.Lowercase) & "," & _
            StrConv(Hex(CInt(strFunction)), VbStrConv.Lowercase)
        End If
        ' This is the last property written. After this call none of the four strings or intItem
        ' is read again, so their final values do not matter.
        Call .UCPTdiConfig13.WriteValue(WhenChangedOnly, WhenCheckedOnly)
      End If

      ' Runs once after all fourteen properties, even when every one was skipped. It is not
      ' reached if a CInt conversion throws above.
      Call UpdateControls(objDevice, False)

    End With

  End Sub
End Class
