' Collects the key configuration shown on this control into a device report. For each of fourteen
' keys it checks four selector combo boxes against the device's node object. When the check
' passes, it adds one Value built from label and combo texts to objDeviceInformation.Parameters.
' Keys are handled one after another from 0 to 13, each by its own copy of the same reset, check
' and add steps, and all keys share one node object taken once from the device. The entry text is
' read straight from the controls' Text properties, so it reflects what the combos show at call
' time.
Imports System.Windows.Forms

Partial Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Adds at most fourteen entries to objDeviceInformation.Parameters, one per key, in key order
    ''' 0 to 13. A key's entry is skipped when any of its visible selectors cannot be read. If all
    ''' four selectors of a key are hidden, the entry is still added. Both parameters are ByRef but
    ''' neither is reassigned here.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)

        ' Scratch strings handed to ReadControl, one per selector kind; all fourteen keys share
        ' them, which is why each key's block first resets them.
        Dim strValueFunctionGroup As String
        Dim strValueFunction As String
        Dim strValueIndex As String
        Dim strValueSwitch As String

        Dim objNodeObject As LnsNodeObject

        ' Read once and reused for all fourteen keys, so every key is checked against the same
        ' node object. If objDevice.NodeObject is Nothing, the first UCPTdiConfig0 access below
        ' throws NullReferenceException before any entry is added.
        objNodeObject = objDevice.NodeObject

        ' Every key's block starts by setting all four strings to "0", so each key's reads begin
        ' from the same values whatever happened for the key before it.
        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Each clause reads a selector and passes if the read succeeded or the selector is hidden.
        ' Or does not short-circuit, so ReadControl runs even on a hidden selector and its result
        ' is then ignored. AndAlso does short-circuit, so the first failing visible selector stops
        ' this key's remaining reads. Example: Function visible and its read fails gives False Or
        ' False = False, so FunctionGroup, Index and Switch are never read and key 0 gets no
        ' entry. Function hidden and its read fails gives False Or True = True, and checking goes
        ' on.
        If (ReadControl(cboUCPTdiConfigByte0Function, objNodeObject.UCPTdiConfig0.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte0Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte0FunctionGroup, objNodeObject.UCPTdiConfig0.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte0FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte0Index, objNodeObject.UCPTdiConfig0.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte0Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte0Switch, objNodeObject.UCPTdiConfig0.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte0Switch.Visible) Then

            ' The fourth argument is the key's own label. The fifth joins the combo texts in the
            ' order FunctionGroup, Function, Switch, Index, which differs from the read order
            ' above, and hidden combos still contribute their Text. For texts "G", "F", "S" and
            ' "I" the value is "G | F | S | I"; an empty Function text gives "G |  | S | I".
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte0.Text, cboUCPTdiConfigByte0FunctionGroup.Text & " | " & cboUCPTdiConfigByte0Function.Text & " | " & cboUCPTdiConfigByte0Switch.Text & " | " & cboUCPTdiConfigByte0Index.Text))
        End If

        ' Key 1 repeats key 0's steps with the byte-1 combos, UCPTdiConfig1 and
        ' lblUCPTdiConfigByte1; a change to one key's rule has to be made in all fourteen blocks
        ' to keep them alike.
        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Control.Visible reads False while any parent container is hidden, not only when the
        ' combo itself is hidden. If this control is not displayed at call time, every clause
        ' passes through its Not Visible side and all fourteen entries are added whatever
        ' ReadControl returns.
        If (ReadControl(cboUCPTdiConfigByte1Function, objNodeObject.UCPTdiConfig1.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte1Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte1FunctionGroup, objNodeObject.UCPTdiConfig1.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte1FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte1Index, objNodeObject.UCPTdiConfig1.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte1Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte1Switch, objNodeObject.UCPTdiConfig1.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte1Switch.Visible) Then

            ' Only the fourth and fifth arguments vary per key; the device name and the
            ' lblHeadline and lblKeySettings texts are the same for all fourteen entries. Nothing
            ' here removes earlier entries, so a second call adds a second set.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte1.Text, cboUCPTdiConfigByte1FunctionGroup.Text & " | " & cboUCPTdiConfigByte1Function.Text & " | " & cboUCPTdiConfigByte1Switch.Text & " | " & cboUCPTdiConfigByte1Index.Text))
        End If

        ' The reset runs unconditionally, so it also follows a key whose check stopped early at a
        ' failing selector.
        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Each key's If stands alone: a failed check for key 1 skips only key 1's entry, and key 2
        ' is still read and may be added. The number of entries can therefore be anything from 0
        ' to 14, and it does not tell which keys were skipped.
        If (ReadControl(cboUCPTdiConfigByte2Function, objNodeObject.UCPTdiConfig2.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte2Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte2FunctionGroup, objNodeObject.UCPTdiConfig2.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte2FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte2Index, objNodeObject.UCPTdiConfig2.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte2Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte2Switch, objNodeObject.UCPTdiConfig2.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte2Switch.Visible) Then

            ' Key 2's entry uses lblUCPTdiConfigByte2.Text as its fourth argument and the byte-2
            ' combos for its joined text.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte2.Text, cboUCPTdiConfigByte2FunctionGroup.Text & " | " & cboUCPTdiConfigByte2Function.Text & " | " & cboUCPTdiConfigByte2Switch.Text & " | " & cboUCPTdiConfigByte2Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' No exception is caught in this method. If ReadControl or the Available property throws
        ' for key 3, the exception leaves PrintValues, the entries added for keys 0 to 2 are not
        ' removed, and keys 3 to 13 are not processed.
        If (ReadControl(cboUCPTdiConfigByte3Function, objNodeObject.UCPTdiConfig3.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte3Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte3FunctionGroup, objNodeObject.UCPTdiConfig3.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte3FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte3Index, objNodeObject.UCPTdiConfig3.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte3Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte3Switch, objNodeObject.UCPTdiConfig3.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte3Switch.Visible) Then

            ' Key 3's entry, added only after all four of its clauses passed.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte3.Text, cboUCPTdiConfigByte3FunctionGroup.Text & " | " & cboUCPTdiConfigByte3Function.Text & " | " & cboUCPTdiConfigByte3Switch.Text & " | " & cboUCPTdiConfigByte3Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Every selector of a key is read with that key's own Available value, here UCPTdiConfig4,
        ' never another key's.
        If (ReadControl(cboUCPTdiConfigByte4Function, objNodeObject.UCPTdiConfig4.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte4Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte4FunctionGroup, objNodeObject.UCPTdiConfig4.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte4FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte4Index, objNodeObject.UCPTdiConfig4.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte4Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte4Switch, objNodeObject.UCPTdiConfig4.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte4Switch.Visible) Then

            ' The joined text always carries three " | " separators of its own, even when some
            ' combo texts are empty.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte4.Text, cboUCPTdiConfigByte4FunctionGroup.Text & " | " & cboUCPTdiConfigByte4Function.Text & " | " & cboUCPTdiConfigByte4Switch.Text & " | " & cboUCPTdiConfigByte4Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' The clause order Function, FunctionGroup, Index, Switch fixes which ReadControl calls
        ' still happen when an earlier visible selector fails; reordering the clauses changes
        ' which selectors are read.
        If (ReadControl(cboUCPTdiConfigByte5Function, objNodeObject.UCPTdiConfig5.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte5Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte5FunctionGroup, objNodeObject.UCPTdiConfig5.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte5FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte5Index, objNodeObject.UCPTdiConfig5.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte5Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte5Switch, objNodeObject.UCPTdiConfig5.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte5Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte5.Text, cboUCPTdiConfigByte5FunctionGroup.Text & " | " & cboUCPTdiConfigByte5Function.Text & " | " & cboUCPTdiConfigByte5Switch.Text & " | " & cboUCPTdiConfigByte5Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        If (ReadControl(cboUCPTdiConfigByte6Function, objNodeObject.UCPTdiConfig6.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte6Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte6FunctionGroup, objNodeObject.UCPTdiConfig6.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte6FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte6Index, objNodeObject.UCPTdiConfig6.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte6Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte6Switch, objNodeObject.UCPTdiConfig6.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte6Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte6.Text, cboUCPTdiConfigByte6FunctionGroup.Text & " | " & cboUCPTdiConfigByte6Function.Text & " | " & cboUCPTdiConfigByte6Switch.Text & " | " & cboUCPTdiConfigByte6Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' With all four byte-7 combos visible, all four reads must succeed for key 7's entry to be
        ' added.
        If (ReadControl(cboUCPTdiConfigByte7Function, objNodeObject.UCPTdiConfig7.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte7Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte7FunctionGroup, objNodeObject.UCPTdiConfig7.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte7FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte7Index, objNodeObject.UCPTdiConfig7.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte7Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte7Switch, objNodeObject.UCPTdiConfig7.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte7Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte7.Text, cboUCPTdiConfigByte7FunctionGroup.Text & " | " & cboUCPTdiConfigByte7Function.Text & " | " & cboUCPTdiConfigByte7Switch.Text & " | " & cboUCPTdiConfigByte7Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        If (ReadControl(cboUCPTdiConfigByte8Function, objNodeObject.UCPTdiConfig8.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte8Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte8FunctionGroup, objNodeObject.UCPTdiConfig8.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte8FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte8Index, objNodeObject.UCPTdiConfig8.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte8Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte8Switch, objNodeObject.UCPTdiConfig8.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte8Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte8.Text, cboUCPTdiConfigByte8FunctionGroup.Text & " | " & cboUCPTdiConfigByte8Function.Text & " | " & cboUCPTdiConfigByte8Switch.Text & " | " & cboUCPTdiConfigByte8Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Within each block the numeric suffix of every combo, UCPTdiConfig property and label
        ' must match; a mixed suffix would check one key and report another.
        If (ReadControl(cboUCPTdiConfigByte9Function, objNodeObject.UCPTdiConfig9.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte9Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte9FunctionGroup, objNodeObject.UCPTdiConfig9.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte9FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte9Index, objNodeObject.UCPTdiConfig9.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte9Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte9Switch, objNodeObject.UCPTdiConfig9.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte9Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte9.Text, cboUCPTdiConfigByte9FunctionGroup.Text & " | " & cboUCPTdiConfigByte9Function.Text & " | " & cboUCPTdiConfigByte9Switch.Text & " | " & cboUCPTdiConfigByte9Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' From key 10 the suffix has two digits, but the pattern is unchanged: UCPTdiConfig10 with
        ' the byte-10 combos and label.
        If (ReadControl(cboUCPTdiConfigByte10Function, objNodeObject.UCPTdiConfig10.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte10Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte10FunctionGroup, objNodeObject.UCPTdiConfig10.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte10FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte10Index, objNodeObject.UCPTdiConfig10.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte10Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte10Switch, objNodeObject.UCPTdiConfig10.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte10Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte10.Text, cboUCPTdiConfigByte10FunctionGroup.Text & " | " & cboUCPTdiConfigByte10Function.Text & " | " & cboUCPTdiConfigByte10Switch.Text & " | " & cboUCPTdiConfigByte10Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        If (ReadControl(cboUCPTdiConfigByte11Function, objNodeObject.UCPTdiConfig11.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte11Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte11FunctionGroup, objNodeObject.UCPTdiConfig11.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte11FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte11Index, objNodeObject.UCPTdiConfig11.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte11Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte11Switch, objNodeObject.UCPTdiConfig11.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte11Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte11.Text, cboUCPTdiConfigByte11FunctionGroup.Text & " | " & cboUCPTdiConfigByte11Function.Text & " | " & cboUCPTdiConfigByte11Switch.Text & " | " & cboUCPTdiConfigByte11Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        If (ReadControl(cboUCPTdiConfigByte12Function, objNodeObject.UCPTdiConfig12.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte12Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte12FunctionGroup, objNodeObject.UCPTdiConfig12.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte12FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte12Index, objNodeObject.UCPTdiConfig12.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte12Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte12Switch, objNodeObject.UCPTdiConfig12.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte12Switch.Visible) Then

            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte12.Text, cboUCPTdiConfigByte12FunctionGroup.Text & " | " & cboUCPTdiConfigByte12Function.Text & " | " & cboUCPTdiConfigByte12Switch.Text & " | " & cboUCPTdiConfigByte12Index.Text))
        End If

        strValueFunctionGroup = "0"
        strValueFunction = "0"
        strValueIndex = "0"
        strValueSwitch = "0"
        ' Key 13 is the last key checked; its block is identical in shape to key 0's.
        If (ReadControl(cboUCPTdiConfigByte13Function, objNodeObject.UCPTdiConfig13.Available, strValueFunction) _
            Or Not cboUCPTdiConfigByte13Function.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte13FunctionGroup, objNodeObject.UCPTdiConfig13.Available, strValueFunctionGroup) _
            Or Not cboUCPTdiConfigByte13FunctionGroup.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte13Index, objNodeObject.UCPTdiConfig13.Available, strValueIndex) _
            Or Not cboUCPTdiConfigByte13Index.Visible) _
            AndAlso (ReadControl(cboUCPTdiConfigByte13Switch, objNodeObject.UCPTdiConfig13.Available, strValueSwitch) _
            Or Not cboUCPTdiConfigByte13Switch.Visible) Then

            ' Key 13's entry, the final Add of the method.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte13.Text, cboUCPTdiConfigByte13FunctionGroup.Text & " | " & cboUCPTdiConfigByte13Function.Text & " | " & cboUCPTdiConfigByte13Switch.Text & " | " & cboUCPTdiConfigByte13Index.Text))
        End If

        ' Clears only the local reference; objDevice.NodeObject itself is left unchanged, and the
        ' ByRef parameters keep the objects they were passed.
        objNodeObject = Nothing

    End Sub

End Class
