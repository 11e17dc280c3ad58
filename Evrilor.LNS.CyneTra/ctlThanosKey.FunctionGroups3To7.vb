' Handles the function-group selection for configuration bytes 3 through 7 of the partial
' ctlThanosKey user control, with one SelectedIndexChanged handler per byte. Each handler reads
' the chosen group's integer Value and reloads the Switch, Index and Function combo lists through
' gclsLanguage, using a key prefix ending in .0. or .1. When mobjobjDevice is set, it then pushes
' pieces of the matching NodeObject.UCPTdiConfigN.FormattedValue into those combos via
' UpdateControl. The piece GetString returns for position 2 is split into nibbles, while the
' pieces for positions 3 and 4 are passed on as "&H" strings. Only after the values are loaded
' does each handler show or hide combos by group, and finally it puts Function on its first item
' if nothing is selected there.
Imports Echelon.LNS.Interop
Imports Evrilor.General

Partial Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl



    ''' <summary>
    ''' Rebuilds the byte 3 Switch, Index and Function combos whenever the function group changes.
    ''' The order matters: list contents are reloaded first, then device values are applied, then
    ''' visibility is set, so a hidden combo still holds the device's value.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte3FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged
        Dim objItem As ComboBoxItem = Nothing
        Dim intValue As Integer = 0

        ' SelectedItem is assigned to a ComboBoxItem without a cast, so a selection that is
        ' Nothing fails on the next line, and an item of another type fails the conversion; the
        ' handler requires a ComboBoxItem to be selected.
        objItem = cboUCPTdiConfigByte3FunctionGroup.SelectedItem
        intValue = objItem.Value

        ' Switch and Index always get the .0. list, whatever the group, so their items are reset
        ' before any device value is applied to them.
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        ' Picks the Function list and value by group: group 0 uses the .0. list and a raw hex
        ' value, groups 1 to 6 and 12 use the .1. list and a number taken from the high nibble.
        ' Any other group leaves the Function combo's items and value as they were.
        Select Case intValue
            Case 0
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' For group 0 the Function combo gets "&H" followed by the piece GetString
                    ' returns for position 4 of FormattedValue, passed as a string and not
                    ' converted here.
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, mobjobjDevice.NodeObject.UCPTdiConfig3.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig3.FormattedValue, 4, ","))
                End If
            Case 1 To 6
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' CInt parses the "&H" string as hexadecimal, and the value is shifted right
                    ' by 4 to keep the high nibble, then reduced by one. Example: a piece "35"
                    ' gives &H35 = 53, 53 >> 4 = 3, minus 1 gives "2". A high nibble of 0 gives
                    ' "-1".
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, mobjobjDevice.NodeObject.UCPTdiConfig3.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig3.FormattedValue, 2, ",")) >> 4) - 1))
                End If
            ' Group 12 is outside the 1 To 6 range, so it needs its own case to get the same .1.
            ' list and high-nibble value.
            Case 12
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, mobjobjDevice.NodeObject.UCPTdiConfig3.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig3.FormattedValue, 2, ",")) >> 4) - 1))
                End If
        End Select

        ' Switch and Index are filled for every group once a device is present. This happens even
        ' when the later Select hides them, so switching back to a group that shows them displays
        ' the device value.
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Switch, mobjobjDevice.NodeObject.UCPTdiConfig3.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig3.FormattedValue, 3, ","))
            ' And &HF keeps the low nibble of the same position 2 byte that fed the Function
            ' value. Example: "35" gives 53 And 15 = 5, so Index receives "5".
            UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Index, mobjobjDevice.NodeObject.UCPTdiConfig3.Available, CStr(CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig3.FormattedValue, 2, ",")) And &HF))
        End If

        'Enable/Disable Combobox according to selected FunctionGroup
        Select Case intValue
            ' Visibility table for bytes 3 to 5: group 0 shows only Switch. The SelectedIndex = 0
            ' assignments sit outside the Try, so they need the Index or Function combo to hold at
            ' least one item.
            Case 0
                cboUCPTdiConfigByte3Index.Visible = False
                cboUCPTdiConfigByte3Index.SelectedIndex = 0
                cboUCPTdiConfigByte3Function.Visible = False
                cboUCPTdiConfigByte3Switch.Visible = True
            ' Group 1 hides all three combos and resets both Index and Function to their first
            ' item, so the values the device load just placed in them are replaced by the first
            ' entries.
            Case 1
                cboUCPTdiConfigByte3Index.Visible = False
                cboUCPTdiConfigByte3Index.SelectedIndex = 0
                cboUCPTdiConfigByte3Function.Visible = False
                cboUCPTdiConfigByte3Function.SelectedIndex = 0
                cboUCPTdiConfigByte3Switch.Visible = False
            ' Groups 2 to 6 show Function and Index together and hide Switch; their selections are
            ' left as loaded from the device.
            Case 2 To 6
                cboUCPTdiConfigByte3Function.Visible = True
                cboUCPTdiConfigByte3Index.Visible = True
                cboUCPTdiConfigByte3Switch.Visible = False
            ' Group 7 hides everything and resets only Index. Function is not reset here and was
            ' not reloaded above, so it keeps its earlier list and selection.
            Case 7
                cboUCPTdiConfigByte3Function.Visible = False
                cboUCPTdiConfigByte3Index.Visible = False
                cboUCPTdiConfigByte3Index.SelectedIndex = 0
                cboUCPTdiConfigByte3Switch.Visible = False
            Case 12
                cboUCPTdiConfigByte3Function.Visible = False
                cboUCPTdiConfigByte3Index.SelectedIndex = 0
                cboUCPTdiConfigByte3Index.Visible = False
                cboUCPTdiConfigByte3Switch.Visible = False
            ' Remaining groups (8 to 11, above 12, or negative) show Index and Switch but hide
            ' Function.
            Case Else
                cboUCPTdiConfigByte3Function.Visible = False
                cboUCPTdiConfigByte3Index.Visible = True
                cboUCPTdiConfigByte3Switch.Visible = True
        End Select

        ' Assigning SelectedIndex = 0 to an empty ComboBox raises ArgumentOutOfRangeException; the
        ' empty Catch lets the handler finish when the Function list has no items.
        Try
            If cboUCPTdiConfigByte3Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte3Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the byte 3 handler for the byte 4 combos, label and UCPTdiConfig4, with the same
    ''' group cases, nibble split and visibility table. Example: a position 2 piece "35" yields
    ''' Function "2" and Index "5" for groups 1 to 6 or 12.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte4FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte4FunctionGroup.SelectedIndexChanged
        Dim objItem As ComboBoxItem = Nothing
        Dim intValue As Integer = 0

        ' Needs a selected ComboBoxItem; with no selection, reading Value fails.
        objItem = cboUCPTdiConfigByte4FunctionGroup.SelectedItem
        intValue = objItem.Value

        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte4Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte4Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        Select Case intValue
            Case 0
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte4Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Function, mobjobjDevice.NodeObject.UCPTdiConfig4.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig4.FormattedValue, 4, ","))
                End If
            ' Groups 1 to 6 share the .1. list and high-nibble-minus-one value; group 12 below
            ' repeats the same work.
            Case 1 To 6
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte4Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Function, mobjobjDevice.NodeObject.UCPTdiConfig4.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig4.FormattedValue, 2, ",")) >> 4) - 1))
                End If
            Case 12
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte4Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Function, mobjobjDevice.NodeObject.UCPTdiConfig4.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig4.FormattedValue, 2, ",")) >> 4) - 1))
                End If
        End Select

        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Switch, mobjobjDevice.NodeObject.UCPTdiConfig4.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig4.FormattedValue, 3, ","))
            ' The low nibble goes to Index for every group, including those that then hide Index.
            UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4Index, mobjobjDevice.NodeObject.UCPTdiConfig4.Available, CStr(CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig4.FormattedValue, 2, ",")) And &HF))
        End If

        'Enable/Disable Combobox according to selected FunctionGroup
        Select Case intValue
            ' Visibility for byte 4 matches byte 3 case for case; the reset of Index to item 0
            ' requires a non-empty Index list.
            Case 0
                cboUCPTdiConfigByte4Index.Visible = False
                cboUCPTdiConfigByte4Index.SelectedIndex = 0
                cboUCPTdiConfigByte4Function.Visible = False
                cboUCPTdiConfigByte4Switch.Visible = True
            Case 1
                cboUCPTdiConfigByte4Index.Visible = False
                cboUCPTdiConfigByte4Index.SelectedIndex = 0
                cboUCPTdiConfigByte4Function.Visible = False
                cboUCPTdiConfigByte4Function.SelectedIndex = 0
                cboUCPTdiConfigByte4Switch.Visible = False
            Case 2 To 6
                cboUCPTdiConfigByte4Function.Visible = True
                cboUCPTdiConfigByte4Index.Visible = True
                cboUCPTdiConfigByte4Switch.Visible = False
            Case 7
                cboUCPTdiConfigByte4Function.Visible = False
                cboUCPTdiConfigByte4Index.Visible = False
                cboUCPTdiConfigByte4Index.SelectedIndex = 0
                cboUCPTdiConfigByte4Switch.Visible = False
            Case 12
                cboUCPTdiConfigByte4Function.Visible = False
                cboUCPTdiConfigByte4Index.Visible = False
                cboUCPTdiConfigByte4Index.SelectedIndex = 0
                cboUCPTdiConfigByte4Switch.Visible = False
            ' Groups 8 to 11, above 12, or negative show Index and Switch with Function hidden.
            Case Else
                cboUCPTdiConfigByte4Function.Visible = False
                cboUCPTdiConfigByte4Index.Visible = True
                cboUCPTdiConfigByte4Switch.Visible = True
        End Select

        ' Guards only the Function reset; an empty Function list is tolerated silently.
        Try
            If cboUCPTdiConfigByte4Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte4Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the byte 3 handler for the byte 5 combos, label and UCPTdiConfig5. Changes to one of
    ''' bytes 3 to 5 usually need to be repeated in the other two to keep them in step.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte5FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte5FunctionGroup.SelectedIndexChanged
        Dim objItem As ComboBoxItem = Nothing
        Dim intValue As Integer = 0

        ' A ComboBoxItem must be selected, or reading Value fails.
        objItem = cboUCPTdiConfigByte5FunctionGroup.SelectedItem
        intValue = objItem.Value

        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte5Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte5Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        Select Case intValue
            Case 0
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte5Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Function, mobjobjDevice.NodeObject.UCPTdiConfig5.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig5.FormattedValue, 4, ","))
                End If
            ' Function value is (position 2 byte >> 4) - 1, for example "A0" gives 160 >> 4 = 10,
            ' minus 1 = "9".
            Case 1 To 6
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte5Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Function, mobjobjDevice.NodeObject.UCPTdiConfig5.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig5.FormattedValue, 2, ",")) >> 4) - 1))
                End If
            Case 12
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte5Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Function, mobjobjDevice.NodeObject.UCPTdiConfig5.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig5.FormattedValue, 2, ",")) >> 4) - 1))
                End If
        End Select

        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Switch, mobjobjDevice.NodeObject.UCPTdiConfig5.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig5.FormattedValue, 3, ","))
            ' Index value is the low nibble, for example "A0" gives 160 And 15 = 0.
            UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5Index, mobjobjDevice.NodeObject.UCPTdiConfig5.Available, CStr(CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig5.FormattedValue, 2, ",")) And &HF))
        End If

        'Enable/Disable Combobox according to selected FunctionGroup
        Select Case intValue
            Case 0
                cboUCPTdiConfigByte5Index.Visible = False
                cboUCPTdiConfigByte5Index.SelectedIndex = 0
                cboUCPTdiConfigByte5Function.Visible = False
                cboUCPTdiConfigByte5Switch.Visible = True
            ' Group 1 resets both Index and Function to item 0 after the device values were
            ' applied.
            Case 1
                cboUCPTdiConfigByte5Index.Visible = False
                cboUCPTdiConfigByte5Index.SelectedIndex = 0
                cboUCPTdiConfigByte5Function.Visible = False
                cboUCPTdiConfigByte5Function.SelectedIndex = 0
                cboUCPTdiConfigByte5Switch.Visible = False
            Case 2 To 6
                cboUCPTdiConfigByte5Function.Visible = True
                cboUCPTdiConfigByte5Index.Visible = True
                cboUCPTdiConfigByte5Switch.Visible = False
            Case 7
                cboUCPTdiConfigByte5Function.Visible = False
                cboUCPTdiConfigByte5Index.Visible = False
                cboUCPTdiConfigByte5Index.SelectedIndex = 0
                cboUCPTdiConfigByte5Switch.Visible = False
            Case 12
                cboUCPTdiConfigByte5Function.Visible = False
                cboUCPTdiConfigByte5Index.Visible = False
                cboUCPTdiConfigByte5Index.SelectedIndex = 0
                cboUCPTdiConfigByte5Switch.Visible = False
            Case Else
                cboUCPTdiConfigByte5Function.Visible = False
                cboUCPTdiConfigByte5Index.Visible = True
                cboUCPTdiConfigByte5Switch.Visible = True
        End Select

        ' Swallows the exception raised when Function has no items to select.
        Try
            If cboUCPTdiConfigByte5Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte5Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Byte 6 differs from bytes 3 to 5: group 12 gets no Function load, and the visibility table
    ''' shows Function for group 0 and Index for groups 1 to 8.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte6FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte6FunctionGroup.SelectedIndexChanged
        Dim objItem As ComboBoxItem = Nothing
        Dim intValue As Integer = 0

        ' A ComboBoxItem must be selected, or reading Value fails.
        objItem = cboUCPTdiConfigByte6FunctionGroup.SelectedItem
        intValue = objItem.Value

        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte6Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte6Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        Select Case intValue
            Case 0
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte6Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Function, mobjobjDevice.NodeObject.UCPTdiConfig6.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig6.FormattedValue, 4, ","))
                End If
            ' Only groups 1 to 6 reload Function with the .1. list and high-nibble value; groups 7
            ' and above keep whatever Function held before.
            Case 1 To 6
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte6Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Function, mobjobjDevice.NodeObject.UCPTdiConfig6.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig6.FormattedValue, 2, ",")) >> 4) - 1))
                End If
        End Select

        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Switch, mobjobjDevice.NodeObject.UCPTdiConfig6.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig6.FormattedValue, 3, ","))
            ' Example: a position 2 piece "2C" gives 44 And 15 = 12, so Index receives "12".
            UpdateControl(lblUCPTdiConfigByte6, cboUCPTdiConfigByte6Index, mobjobjDevice.NodeObject.UCPTdiConfig6.Available, CStr(CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig6.FormattedValue, 2, ",")) And &HF))
        End If

        'Enable/Disable Combobox according to selected FunctionGroup
        Select Case intValue
            ' Group 0 shows Function and Switch and hides Index after resetting it to item 0,
            ' which requires a non-empty Index list.
            Case 0
                cboUCPTdiConfigByte6Index.Visible = False
                cboUCPTdiConfigByte6Index.SelectedIndex = 0
                cboUCPTdiConfigByte6Function.Visible = True
                cboUCPTdiConfigByte6Switch.Visible = True
            ' Groups 1 to 8 hide Function and show Index and Switch, even though Function was
            ' loaded for groups 1 to 6.
            Case 1 To 8
                cboUCPTdiConfigByte6Function.Visible = False
                cboUCPTdiConfigByte6Index.Visible = True
                cboUCPTdiConfigByte6Switch.Visible = True
            ' Any other group, including 12 and negatives, hides all three combos and resets Index
            ' to its first item.
            Case Else
                cboUCPTdiConfigByte6Function.Visible = False
                cboUCPTdiConfigByte6Index.Visible = False
                cboUCPTdiConfigByte6Index.SelectedIndex = 0
                cboUCPTdiConfigByte6Switch.Visible = False
        End Select

        ' Same guarded reset of Function as in the other handlers.
        Try
            If cboUCPTdiConfigByte6Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte6Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Byte 7 follows byte 6's visibility table, but its Function load covers groups 2 to 6 only.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte7FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte7FunctionGroup.SelectedIndexChanged
        Dim objItem As ComboBoxItem = Nothing
        Dim intValue As Integer = 0

        ' A ComboBoxItem must be selected, or reading Value fails.
        objItem = cboUCPTdiConfigByte7FunctionGroup.SelectedItem
        intValue = objItem.Value

        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte7Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte7Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        Select Case intValue
            Case 0
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte7Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Function, mobjobjDevice.NodeObject.UCPTdiConfig7.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig7.FormattedValue, 4, ","))
                End If
            ' Group 1 is not in this range, so for group 1 the Function combo keeps its previous
            ' list and value. Example for groups 2 to 6: "35" gives (53 >> 4) - 1 = "2".
            Case 2 To 6
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte7Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Function, mobjobjDevice.NodeObject.UCPTdiConfig7.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig7.FormattedValue, 2, ",")) >> 4) - 1))
                End If
        End Select

        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Switch, mobjobjDevice.NodeObject.UCPTdiConfig7.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig7.FormattedValue, 3, ","))
            ' Index gets the low nibble of the same byte, for example "35" gives "5".
            UpdateControl(lblUCPTdiConfigByte7, cboUCPTdiConfigByte7Index, mobjobjDevice.NodeObject.UCPTdiConfig7.Available, CStr(CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig7.FormattedValue, 2, ",")) And &HF))
        End If

        'Enable/Disable Combobox according to selected FunctionGroup
        Select Case intValue
            Case 0
                cboUCPTdiConfigByte7Index.Visible = False
                cboUCPTdiConfigByte7Index.SelectedIndex = 0
                cboUCPTdiConfigByte7Function.Visible = True
                cboUCPTdiConfigByte7Switch.Visible = True
            ' Groups 1 to 8 show Index and Switch; Function stays hidden, including for group 1,
            ' whose Function contents were not refreshed.
            Case 1 To 8
                cboUCPTdiConfigByte7Function.Visible = False
                cboUCPTdiConfigByte7Index.Visible = True
                cboUCPTdiConfigByte7Switch.Visible = True
            ' Groups outside 0 to 8 hide all three combos and reset Index, which requires Index to
            ' hold at least one item.
            Case Else
                cboUCPTdiConfigByte7Function.Visible = False
                cboUCPTdiConfigByte7Index.Visible = False
                cboUCPTdiConfigByte7Index.SelectedIndex = 0
                cboUCPTdiConfigByte7Switch.Visible = False
        End Select

        ' Any exception from selecting the first Function item is swallowed, leaving the selection
        ' at -1 when the list is empty.
        Try
            If cboUCPTdiConfigByte7Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte7Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
