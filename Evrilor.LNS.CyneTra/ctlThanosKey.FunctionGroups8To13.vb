' Keeps the function, switch and index selectors for configuration bytes 8 to 13 in step with the
' function group chosen for each byte, and reports every selector change to listeners. Each
' FunctionGroup handler reads the chosen group, reloads the language item lists of that byte's
' selectors, and, when the shared device object mobjobjDevice is set, pushes parts of the byte's
' UCPTdiConfig FormattedValue into them through UpdateControl. It then shows or hides selectors by
' group. The six handlers differ only in the byte number, so a change to one normally belongs in
' all six. Every selector change, including the resets made here, also reaches
' cbo_SelectedIndexChanged, which raises ValueChanged.
Option Strict Off
Option Explicit On

Partial Friend Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds the designer controls first, then keeps the owning main form in mfrmMain. The form is
    ''' passed ByRef, but only its reference is stored.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        InitializeComponent()
        mfrmMain = mainForm
    End Sub

    ''' <summary>
    ''' Group handler for byte 8. It runs on the same event as cbo_SelectedIndexChanged, so a group
    ''' change also raises ValueChanged.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte8FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte8FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        ' Option Strict Off lets SelectedItem, typed Object, go into a ComboBoxItem and Value
        ' narrow to Integer without explicit casts.
        objComboBoxItem = cboUCPTdiConfigByte8FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        ' The switch and index lists are reloaded from the '.0.' set on every group change, before
        ' any device value is pushed into them.
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte8Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte8Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte8Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                ' For group 0 the function value is GetString's part 4 (separator ',') with "&H"
                ' prefixed, so a part "1A" is passed as the hexadecimal literal "&H1A".
                UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Function, mobjobjDevice.NodeObject.UCPTdiConfig8.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig8.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            ' Only groups 2 to 6 reload the function list, from the '.1.' set. Groups 1, 7 and 8
            ' leave its list and value as they were, but the function selector is hidden for them
            ' below.
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte8Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' Part 2 read as hex gives the function from its high nibble minus one. For
                    ' example, "35" is &H35 = 53, 53 >> 4 = 3, and 3 - 1 = 2, passed as "2". A
                    ' high nibble of 0, as in "05", yields "-1".
                    UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Function, mobjobjDevice.NodeObject.UCPTdiConfig8.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig8.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        ' Switch and index are pushed for every group, even when the visibility step below hides
        ' them.
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Switch, mobjobjDevice.NodeObject.UCPTdiConfig8.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig8.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' The index is the low nibble of the same part 2. "35" And 15 gives 5, so the index is
            ' always in the range 0 to 15.
            UpdateControl(lblUCPTdiConfigByte8, cboUCPTdiConfigByte8Index, mobjobjDevice.NodeObject.UCPTdiConfig8.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig8.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        ' Visibility by group. Group 0 shows function and switch. Groups 1 to 8 show index and
        ' switch. Any other value hides all three.
        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte8Index.Visible = False
            ' Setting the hidden index back to 0 fires its SelectedIndexChanged when it was not
            ' already 0, which raises ValueChanged a second time.
            cboUCPTdiConfigByte8Index.SelectedIndex = 0

            cboUCPTdiConfigByte8Function.Visible = True
            cboUCPTdiConfigByte8Switch.Visible = True
        Else
            ' The range 1 to 8 is wider than the 2 to 6 range that reloads the function list. Both
            ' conditions use non-short-circuit And, so both comparisons are always evaluated.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte8Function.Visible = False
                cboUCPTdiConfigByte8Index.Visible = True
                cboUCPTdiConfigByte8Switch.Visible = True
            Else
                cboUCPTdiConfigByte8Function.Visible = False
                cboUCPTdiConfigByte8Index.Visible = False
                ' A group outside 0 to 8 also resets the index to its first entry, which keeps the
                ' hidden selector from holding an old value.
                cboUCPTdiConfigByte8Index.SelectedIndex = 0
                cboUCPTdiConfigByte8Switch.Visible = False
            End If
        End If
        ' If the function list is empty, setting SelectedIndex to 0 throws. The empty catch then
        ' leaves the selector with no selection and lets the handler finish.
        Try
            If cboUCPTdiConfigByte8Function.SelectedIndex < 0 Then cboUCPTdiConfigByte8Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the byte 8 handler, applied to byte 9's selectors and UCPTdiConfig9.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte9FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte9FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        objComboBoxItem = cboUCPTdiConfigByte9FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte9Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte9Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        ' Group 0 makes byte 9's function selector show the '.0.' list with the raw part 4 value.
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte9Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Function, mobjobjDevice.NodeObject.UCPTdiConfig9.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig9.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte9Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' Byte 9 splits part 2 the same way. For "A3", &HA3 = 163, 163 >> 4 = 10, so
                    ' the function is "9".
                    UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Function, mobjobjDevice.NodeObject.UCPTdiConfig9.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig9.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Switch, mobjobjDevice.NodeObject.UCPTdiConfig9.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig9.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' For that same "A3", 163 And 15 = 3 becomes the index, so one part 2 string carries
            ' both function and index.
            UpdateControl(lblUCPTdiConfigByte9, cboUCPTdiConfigByte9Index, mobjobjDevice.NodeObject.UCPTdiConfig9.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig9.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte9Index.Visible = False
            cboUCPTdiConfigByte9Index.SelectedIndex = 0

            cboUCPTdiConfigByte9Function.Visible = True
            cboUCPTdiConfigByte9Switch.Visible = True
        Else
            ' Byte 9's group 1 to 8 branch shows index and switch and hides the function selector.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte9Function.Visible = False
                cboUCPTdiConfigByte9Index.Visible = True
                cboUCPTdiConfigByte9Switch.Visible = True
            Else
                cboUCPTdiConfigByte9Function.Visible = False
                cboUCPTdiConfigByte9Index.Visible = False
                cboUCPTdiConfigByte9Index.SelectedIndex = 0
                cboUCPTdiConfigByte9Switch.Visible = False
            End If
        End If
        ' The catch is a guard against an empty function list, not against a bad device value,
        ' since UpdateControl has already run by this point.
        Try
            If cboUCPTdiConfigByte9Function.SelectedIndex < 0 Then cboUCPTdiConfigByte9Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the byte 8 handler, applied to byte 10's selectors and UCPTdiConfig10.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte10FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte10FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        objComboBoxItem = cboUCPTdiConfigByte10FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte10Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte10Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte10Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                ' Group 0 skips the nibble split. The function takes part 4 of UCPTdiConfig10
                ' unchanged, apart from the "&H" prefix.
                UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Function, mobjobjDevice.NodeObject.UCPTdiConfig10.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig10.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte10Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' For part "10", 16 >> 4 = 1 and 1 - 1 = 0, so the first function entry is
                    ' chosen.
                    UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Function, mobjobjDevice.NodeObject.UCPTdiConfig10.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig10.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Switch, mobjobjDevice.NodeObject.UCPTdiConfig10.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig10.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' For part "10" the low nibble is 0, so index 0 is pushed.
            UpdateControl(lblUCPTdiConfigByte10, cboUCPTdiConfigByte10Index, mobjobjDevice.NodeObject.UCPTdiConfig10.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig10.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte10Index.Visible = False
            cboUCPTdiConfigByte10Index.SelectedIndex = 0

            cboUCPTdiConfigByte10Function.Visible = True
            cboUCPTdiConfigByte10Switch.Visible = True
        Else
            ' Byte 10 keeps the same group to visibility map as the other bytes.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte10Function.Visible = False
                cboUCPTdiConfigByte10Index.Visible = True
                cboUCPTdiConfigByte10Switch.Visible = True
            Else
                cboUCPTdiConfigByte10Function.Visible = False
                cboUCPTdiConfigByte10Index.Visible = False
                cboUCPTdiConfigByte10Index.SelectedIndex = 0
                cboUCPTdiConfigByte10Switch.Visible = False
            End If
        End If
        Try
            If cboUCPTdiConfigByte10Function.SelectedIndex < 0 Then cboUCPTdiConfigByte10Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the byte 8 handler, applied to byte 11's selectors and UCPTdiConfig11.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte11FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte11FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        objComboBoxItem = cboUCPTdiConfigByte11FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte11Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte11Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte11Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                ' Byte 11's function for group 0 comes from part 4 of UCPTdiConfig11, passed as a
                ' hex literal string.
                UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Function, mobjobjDevice.NodeObject.UCPTdiConfig11.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig11.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte11Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' For part "F0", 240 >> 4 = 15, so the function is "14".
                    UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Function, mobjobjDevice.NodeObject.UCPTdiConfig11.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig11.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        If Not mobjobjDevice Is Nothing Then
            ' The switch always takes part 3 as a hex literal string, whatever the group.
            UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Switch, mobjobjDevice.NodeObject.UCPTdiConfig11.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig11.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' For part "F0" the low nibble is 0, so the index is "0".
            UpdateControl(lblUCPTdiConfigByte11, cboUCPTdiConfigByte11Index, mobjobjDevice.NodeObject.UCPTdiConfig11.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig11.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte11Index.Visible = False
            cboUCPTdiConfigByte11Index.SelectedIndex = 0

            cboUCPTdiConfigByte11Function.Visible = True
            cboUCPTdiConfigByte11Switch.Visible = True
        Else
            ' Groups 1 to 8 on byte 11 show index and switch.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte11Function.Visible = False
                cboUCPTdiConfigByte11Index.Visible = True
                cboUCPTdiConfigByte11Switch.Visible = True
            Else
                cboUCPTdiConfigByte11Function.Visible = False
                cboUCPTdiConfigByte11Index.Visible = False
                cboUCPTdiConfigByte11Index.SelectedIndex = 0
                cboUCPTdiConfigByte11Switch.Visible = False
            End If
        End If
        Try
            If cboUCPTdiConfigByte11Function.SelectedIndex < 0 Then cboUCPTdiConfigByte11Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the byte 8 handler, applied to byte 12's selectors and UCPTdiConfig12.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte12FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte12FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        objComboBoxItem = cboUCPTdiConfigByte12FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte12Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte12Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte12Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                ' The function value is passed as "&H" plus part 4 of UCPTdiConfig12, as for the
                ' other bytes in group 0.
                UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Function, mobjobjDevice.NodeObject.UCPTdiConfig12.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig12.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte12Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' For part "2C", 44 >> 4 = 2, so the function is "1".
                    UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Function, mobjobjDevice.NodeObject.UCPTdiConfig12.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig12.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Switch, mobjobjDevice.NodeObject.UCPTdiConfig12.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig12.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' For part "2C", 44 And 15 = 12, so the index is 12.
            UpdateControl(lblUCPTdiConfigByte12, cboUCPTdiConfigByte12Index, mobjobjDevice.NodeObject.UCPTdiConfig12.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig12.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte12Index.Visible = False
            cboUCPTdiConfigByte12Index.SelectedIndex = 0

            cboUCPTdiConfigByte12Function.Visible = True
            cboUCPTdiConfigByte12Switch.Visible = True
        Else
            ' Byte 12's group 1 to 8 branch.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte12Function.Visible = False
                cboUCPTdiConfigByte12Index.Visible = True
                cboUCPTdiConfigByte12Switch.Visible = True
            Else
                cboUCPTdiConfigByte12Function.Visible = False
                cboUCPTdiConfigByte12Index.Visible = False
                cboUCPTdiConfigByte12Index.SelectedIndex = 0
                cboUCPTdiConfigByte12Switch.Visible = False
            End If
        End If
        Try
            If cboUCPTdiConfigByte12Function.SelectedIndex < 0 Then cboUCPTdiConfigByte12Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the byte 8 handler, applied to byte 13's selectors and UCPTdiConfig13.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte13FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte13FunctionGroup.SelectedIndexChanged
        Dim lintFunctionGroup As Integer = 0
        Dim objComboBoxItem As Evrilor.General.ComboBoxItem = Nothing

        objComboBoxItem = cboUCPTdiConfigByte13FunctionGroup.SelectedItem
        lintFunctionGroup = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte13Switch, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte13Index, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
        If lintFunctionGroup = 0 Then
            'Kanäle sperren
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte13Function, "DorveLio.frmMain.ctlThanosKey.0.", Nothing)
            If Not mobjobjDevice Is Nothing Then
                ' Group 0 on byte 13 passes part 4 of UCPTdiConfig13 with the "&H" prefix.
                UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Function, mobjobjDevice.NodeObject.UCPTdiConfig13.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig13.FormattedValue, 4, ","), 0D, 0D, 0D, Nothing)
            End If
        Else
            If (lintFunctionGroup >= 2) And (lintFunctionGroup <= 6) Then
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte13Function, "DorveLio.frmMain.ctlThanosKey.1.", Nothing)
                If Not mobjobjDevice Is Nothing Then
                    ' For part "4F", 79 >> 4 = 4, so the function is "3".
                    UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Function, mobjobjDevice.NodeObject.UCPTdiConfig13.Available, CStr(((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig13.FormattedValue, 2, ","))) >> 4) - 1), 0D, 0D, 0D, Nothing)
                End If
            End If
        End If
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Switch, mobjobjDevice.NodeObject.UCPTdiConfig13.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig13.FormattedValue, 3, ","), 0D, 0D, 0D, Nothing)
            ' For part "4F", 79 And 15 = 15, the highest index the low nibble can give.
            UpdateControl(lblUCPTdiConfigByte13, cboUCPTdiConfigByte13Index, mobjobjDevice.NodeObject.UCPTdiConfig13.Available, CStr((CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig13.FormattedValue, 2, ","))) And 15), 0D, 0D, 0D, Nothing)
        End If

        If lintFunctionGroup = 0 Then
            cboUCPTdiConfigByte13Index.Visible = False
            cboUCPTdiConfigByte13Index.SelectedIndex = 0

            cboUCPTdiConfigByte13Function.Visible = True
            cboUCPTdiConfigByte13Switch.Visible = True
        Else
            ' Byte 13's group 1 to 8 branch.
            If (lintFunctionGroup >= 1) And (lintFunctionGroup <= 8) Then
                cboUCPTdiConfigByte13Function.Visible = False
                cboUCPTdiConfigByte13Index.Visible = True
                cboUCPTdiConfigByte13Switch.Visible = True
            Else
                cboUCPTdiConfigByte13Function.Visible = False
                cboUCPTdiConfigByte13Index.Visible = False
                cboUCPTdiConfigByte13Index.SelectedIndex = 0
                cboUCPTdiConfigByte13Switch.Visible = False
            End If
        End If
        ' Byte 13 uses the same empty-list guard as the other bytes.
        Try
            If cboUCPTdiConfigByte13Function.SelectedIndex < 0 Then cboUCPTdiConfigByte13Function.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One shared handler for the Index, Switch, FunctionGroup and Function selectors of bytes 0 to
    ''' 13, 56 events in all. Any selection change, whether made by the user or by code, becomes one
    ''' ValueChanged notification.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0Index.SelectedIndexChanged, cboUCPTdiConfigByte0Switch.SelectedIndexChanged, cboUCPTdiConfigByte1Index.SelectedIndexChanged, cboUCPTdiConfigByte1Switch.SelectedIndexChanged, cboUCPTdiConfigByte2Index.SelectedIndexChanged, cboUCPTdiConfigByte2Switch.SelectedIndexChanged, cboUCPTdiConfigByte3Index.SelectedIndexChanged, cboUCPTdiConfigByte3Switch.SelectedIndexChanged, cboUCPTdiConfigByte4Index.SelectedIndexChanged, cboUCPTdiConfigByte4Switch.SelectedIndexChanged, cboUCPTdiConfigByte5Index.SelectedIndexChanged, cboUCPTdiConfigByte5Switch.SelectedIndexChanged, cboUCPTdiConfigByte6Index.SelectedIndexChanged, cboUCPTdiConfigByte6Switch.SelectedIndexChanged, cboUCPTdiConfigByte7Index.SelectedIndexChanged, cboUCPTdiConfigByte7Switch.SelectedIndexChanged, cboUCPTdiConfigByte8Index.SelectedIndexChanged, cboUCPTdiConfigByte8Switch.SelectedIndexChanged, cboUCPTdiConfigByte9Index.SelectedIndexChanged, cboUCPTdiConfigByte9Switch.SelectedIndexChanged, cboUCPTdiConfigByte10Index.SelectedIndexChanged, cboUCPTdiConfigByte10Switch.SelectedIndexChanged, cboUCPTdiConfigByte11Index.SelectedIndexChanged, cboUCPTdiConfigByte11Switch.SelectedIndexChanged, cboUCPTdiConfigByte12Index.SelectedIndexChanged, cboUCPTdiConfigByte12Switch.SelectedIndexChanged, cboUCPTdiConfigByte13Index.SelectedIndexChanged, cboUCPTdiConfigByte13Switch.SelectedIndexChanged, cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte4FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte5FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte6FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte7FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte8FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte9FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte10FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte11FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte12FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte13FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte0Function.SelectedIndexChanged, cboUCPTdiConfigByte1Function.SelectedIndexChanged, cboUCPTdiConfigByte2Function.SelectedIndexChanged, cboUCPTdiConfigByte3Function.SelectedIndexChanged, cboUCPTdiConfigByte4Function.SelectedIndexChanged, cboUCPTdiConfigByte5Function.SelectedIndexChanged, cboUCPTdiConfigByte6Function.SelectedIndexChanged, cboUCPTdiConfigByte7Function.SelectedIndexChanged, cboUCPTdiConfigByte8Function.SelectedIndexChanged, cboUCPTdiConfigByte9Function.SelectedIndexChanged, cboUCPTdiConfigByte10Function.SelectedIndexChanged, cboUCPTdiConfigByte11Function.SelectedIndexChanged, cboUCPTdiConfigByte12Function.SelectedIndexChanged, cboUCPTdiConfigByte13Function.SelectedIndexChanged
        ' A new EventArgs is passed each time. Listeners learn only that something changed, not
        ' which selector or what value.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Each click opens another modeless frmButtonInfo window. No reference to it is kept.
    ''' </summary>
    Private Sub btShowButtonInfo_Click(sender As Object, e As EventArgs) Handles btShowButtonInfo.Click
        Dim frmInfo As New frmButtonInfo
        frmInfo.Show()
    End Sub

    ''' <summary>
    ''' The scene members are contiguous, with SCENE_n equal to n + 15. For example, SCENE_0 is 15
    ''' and SCENE_15 is 30, 16 values in all.
    ''' </summary>
    Public Enum T_FUNCTION_INDEX As Integer
        SCENE_0 = 15
        SCENE_1 = 16
        SCENE_2 = 17
        SCENE_3 = 18
        SCENE_4 = 19
        SCENE_5 = 20
        SCENE_6 = 21
        SCENE_7 = 22
        SCENE_8 = 23
        SCENE_9 = 24
        SCENE_10 = 25
        SCENE_11 = 26
        SCENE_12 = 27
        SCENE_13 = 28
        SCENE_14 = 29
        SCENE_15 = 30
    End Enum

    ''' <summary>
    ''' The (sender, EventArgs) signature matches the arguments passed by RaiseEvent ValueChanged in
    ''' cbo_SelectedIndexChanged.
    ''' </summary>
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
