' Builds copy entries and a temporary monitor set for a device, and keeps the editors for the
' first three UCPTdiConfig bytes in step with the chosen function group.
' CreateParameterCopyEntries puts each available UCPTdiConfig0..13 property into a Parameter
' inside a new child Container. CreateMonitorSet makes its LNS calls inside one system transaction
' and stores the new set in the class-level field gmstLearn. Each SelectedIndexChanged handler
' reads the group value from the selected ComboBoxItem and reloads language text. It then loads
' values decoded from the comma-separated hex FormattedValue through UpdateControl, and last
' decides which sub-combos are visible, so visibility resets override loaded values.
Imports System.ComponentModel
Imports Evrilor.General

Partial Friend Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl


    ' Create entries for the given device in a new child container.
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)

        ' The root name is used for both name arguments, and the container is tied to the device's
        ' node object as a LonMark object container.
        Dim objContainerTemp As Container = Nothing
        objContainerTemp = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)

        ' The child is added to the parent before it is filled, so it is added even when no config
        ' property is available and it stays empty.
        parentContainer.Containers.Add(objContainerTemp)

        ' UCPTdiConfig0 through UCPTdiConfig13 are checked in index order, and unavailable ones
        ' are skipped with no placeholder; with only 0, 3 and 7 available the container holds
        ' three parameters in that order.
        With objDevice.NodeObject

            '-----------------------------------------------------
            'Add NV configuration entries to the child container
            '-----------------------------------------------------

            If .UCPTdiConfig0.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig0.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig0.ConfigProperty.Name & "]", False, .UCPTdiConfig0))
            ' Each display name joins the label text with the bracketed property name, so a label
            ' "Key settings" and a property named "cp1" give "Key settings [cp1]"; the bare
            ' property name is passed as the first argument.
            If .UCPTdiConfig1.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig1.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig1.ConfigProperty.Name & "]", False, .UCPTdiConfig1))
            If .UCPTdiConfig2.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig2.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig2.ConfigProperty.Name & "]", False, .UCPTdiConfig2))
            If .UCPTdiConfig3.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig3.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig3.ConfigProperty.Name & "]", False, .UCPTdiConfig3))
            If .UCPTdiConfig4.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig4.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig4.ConfigProperty.Name & "]", False, .UCPTdiConfig4))
            If .UCPTdiConfig5.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig5.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig5.ConfigProperty.Name & "]", False, .UCPTdiConfig5))
            If .UCPTdiConfig6.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig6.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig6.ConfigProperty.Name & "]", False, .UCPTdiConfig6))
            If .UCPTdiConfig7.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig7.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig7.ConfigProperty.Name & "]", False, .UCPTdiConfig7))
            If .UCPTdiConfig8.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig8.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig8.ConfigProperty.Name & "]", False, .UCPTdiConfig8))
            If .UCPTdiConfig9.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig9.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig9.ConfigProperty.Name & "]", False, .UCPTdiConfig9))
            If .UCPTdiConfig10.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig10.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig10.ConfigProperty.Name & "]", False, .UCPTdiConfig10))
            If .UCPTdiConfig11.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig11.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig11.ConfigProperty.Name & "]", False, .UCPTdiConfig11))
            If .UCPTdiConfig12.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig12.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig12.ConfigProperty.Name & "]", False, .UCPTdiConfig12))
            ' Nothing loops over the properties, so a further config property needs its own line
            ' here.
            If .UCPTdiConfig13.Available Then objContainerTemp.Parameters.Add(New Parameter(.UCPTdiConfig13.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig13.ConfigProperty.Name & "]", False, .UCPTdiConfig13))

        End With

    End Sub


    ' Creates monitor set for given device
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean

        ' Returns True only when every step from starting the transaction to committing it
        ' succeeds; each step has its own Try, so the first failure returns False at once.
        Dim tmpMonitorOptions As Echelon.LNS.Interop.LcaNvMonitorOptions = Nothing
        Dim tmpMonitorPoint As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim tmpMonitorPoints As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing

        tmpMonitorPoint = Nothing : tmpMonitorOptions = Nothing

        ' Create monitor set for configuration
        Try
            ' Start transaction
            system.StartTransaction()
        Catch objException As Exception
            ' Handle exception
            Return False
        End Try

        ' From here on every failing step calls CancelTransaction before returning False, so the
        ' transaction started above is not left open.
        Try
            ' Create temporary monitor set
            gmstLearn = network.CreateTemporaryMonitorSet()
        Catch objException As Exception
            ' Handle exception
            system.CancelTransaction()
            Return False
        End Try

        ' gmstLearn is a class-level field, so it keeps the set created above even when this or a
        ' later step fails and False is returned.
        Try
            ' Get NV options
            tmpMonitorOptions = gmstLearn.NvOptions
        Catch objException As Exception
            ' Handle exception
            system.CancelTransaction()
            Return False
        End Try

        ' Initial fetch and report by exception are set to 1, and the poll interval comes from
        ' modDefinitions; the changed options are then assigned back to gmstLearn.
        Try
            ' Set NV options
            tmpMonitorOptions.GenerateInitialFetch = 1
            tmpMonitorOptions.PollInterval = modDefinitions.PollInterval
            tmpMonitorOptions.ReportByException = 1
            gmstLearn.NvOptions = tmpMonitorOptions
        Catch objException As Exception
            ' Handle exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' Get monitor points
            tmpMonitorPoints = gmstLearn.NvMonitorPoints
        Catch objException As Exception
            ' Handle exception
            system.CancelTransaction()
            Return False
        End Try

        ' A commit failure returns False without calling CancelTransaction, unlike the steps
        ' between start and commit.
        Try
            ' Commit transaction
            system.CommitTransaction()
        Catch objException As Exception
            ' Handle exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Runs whenever the byte 0 function group changes; the group value picks which of the switch,
    ''' index and function combos are refreshed and shown.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte0FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged
        Dim intValue As Integer = 0
        Dim Item As ComboBoxItem = Nothing

        ' SelectedItem is converted to ComboBoxItem implicitly, and its Value is the group number
        ' that drives the Select Case and the visibility block.
        Item = cboUCPTdiConfigByte0FunctionGroup.SelectedItem
        intValue = Item.Value

        ' All three dependent combos get their language text from the ".0." key prefix before any
        ' value is loaded into them.
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte0Switch, "DorveLio.frmMain.ctlThanosKey.0.")
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte0Index, "DorveLio.frmMain.ctlThanosKey.0.")
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte0Function, "DorveLio.frmMain.ctlThanosKey.0.")

        Select Case intValue

            ' Only group 0 loads the function combo, from the fourth comma-separated field of the
            ' formatted value prefixed with "&H".
            Case Is = 0 ' Group Disabled

                ' With no device loaded, the combos keep whatever the language reload left them
                ' with.
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, mobjobjDevice.NodeObject.UCPTdiConfig0.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig0.FormattedValue, 4, ","))
                End If

        End Select

        If Not mobjobjDevice Is Nothing Then
            ' The switch combo gets the third field as an "&H" string, and the index combo gets
            ' the second field decoded as hex.
            UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Switch, mobjobjDevice.NodeObject.UCPTdiConfig0.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig0.FormattedValue, 3, ","))
            ' Only the low nibble is kept; a second field of "3A" gives &H3A = 58, and 58 And &HF
            ' = 10.
            UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Index, mobjobjDevice.NodeObject.UCPTdiConfig0.Available, CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig0.FormattedValue, 2, ",")) And &HF)
        End If

        ' Visibility
        If 0 = intValue Then
            'Disabled
            cboUCPTdiConfigByte0Index.Visible = False
            ' This reset runs after UpdateControl, so for a disabled group it overrides the index
            ' just loaded from the device.
            cboUCPTdiConfigByte0Index.SelectedIndex = 0
            cboUCPTdiConfigByte0Function.Visible = False
            cboUCPTdiConfigByte0Switch.Visible = True
        ElseIf 1 <= intValue And 8 >= intValue Then
            'Switch Inputs (Dimmer) 1...8
            cboUCPTdiConfigByte0Function.Visible = False
            ' Groups 1 to 8 show index and switch and keep the index loaded above.
            cboUCPTdiConfigByte0Index.Visible = True
            cboUCPTdiConfigByte0Switch.Visible = True
        Else
            'Am or Analog Input
            cboUCPTdiConfigByte0Function.Visible = False
            cboUCPTdiConfigByte0Index.Visible = False
            cboUCPTdiConfigByte0Switch.Visible = False
            ' Any group outside 0 to 8 hides all three combos and resets the index to its first
            ' entry.
            cboUCPTdiConfigByte0Index.SelectedIndex = 0
        End If

        ' Selects the first function entry if none is selected; an exception, such as from a combo
        ' with no items, is ignored so the handler still completes.
        Try
            If cboUCPTdiConfigByte0Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte0Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Same pattern as byte 0, but here the function combo's language prefix and value depend on
    ''' the group.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte1FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged
        Dim intValue As Integer = 0
        Dim Item As ComboBoxItem = Nothing

        Item = cboUCPTdiConfigByte1FunctionGroup.SelectedItem
        intValue = Item.Value

        ' Only switch and index are reloaded unconditionally; the function combo is reloaded only
        ' for groups 0, 1 to 6 and 12 below.
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Switch, "DorveLio.frmMain.ctlThanosKey.0.")
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Index, "DorveLio.frmMain.ctlThanosKey.0.")

        Select Case intValue

            Case Is = 0 'Group Disabled

                ' For group 0 the function combo uses the ".0." text and the fourth field, as in
                ' byte 0.
                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Function, "DorveLio.frmMain.ctlThanosKey.0.")
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, mobjobjDevice.NodeObject.UCPTdiConfig1.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig1.FormattedValue, 4, ","))
                End If

            ' Groups 1 to 6 use the ".1." text, and the function index is the high nibble of the
            ' second field minus 1.
            Case 1 To 6 'AI 1...6

                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Function, "DorveLio.frmMain.ctlThanosKey.1.")
                If Not mobjobjDevice Is Nothing Then
                    ' A second field of "3A" gives 58 >> 4 = 3, so index 2 is passed; a high
                    ' nibble of 0 gives -1.
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, mobjobjDevice.NodeObject.UCPTdiConfig1.Available, (CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig1.FormattedValue, 2, ",")) >> 4) - 1)
                End If

            ' Group 12 decodes the function the same way, although the visibility block below
            ' hides the combo.
            Case Is = 12 'AM

                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Function, "DorveLio.frmMain.ctlThanosKey.1.")
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, mobjobjDevice.NodeObject.UCPTdiConfig1.Available, (CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig1.FormattedValue, 2, ",")) >> 4) - 1)
                End If

        End Select

        ' The second field feeds both this index (low nibble) and the function above (high
        ' nibble).
        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Switch, mobjobjDevice.NodeObject.UCPTdiConfig1.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig1.FormattedValue, 3, ","))
            UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Index, mobjobjDevice.NodeObject.UCPTdiConfig1.Available, CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig1.FormattedValue, 2, ",")) And &HF)
        End If

        'Visibility
        If 0 = intValue Then
            'Disabled
            cboUCPTdiConfigByte1Index.Visible = False
            ' For a disabled group the index is reset after loading, so the device value shown
            ' above is discarded.
            cboUCPTdiConfigByte1Index.SelectedIndex = 0
            cboUCPTdiConfigByte1Function.Visible = False
            cboUCPTdiConfigByte1Switch.Visible = True
        ElseIf 1 = intValue Then
            'Switch Inputs
            cboUCPTdiConfigByte1Index.Visible = False
            ' Group 1 hides all three combos and resets index and function, overriding the
            ' function value loaded in the 1 to 6 case.
            cboUCPTdiConfigByte1Index.SelectedIndex = 0
            cboUCPTdiConfigByte1Function.Visible = False
            ' This reset means group 1 never keeps a decoded function value.
            cboUCPTdiConfigByte1Function.SelectedIndex = 0
            cboUCPTdiConfigByte1Switch.Visible = False
        ElseIf 2 <= intValue And 6 >= intValue Then
            ' AI 1...5 und Setpoint
            cboUCPTdiConfigByte1Function.Visible = True
            ' Groups 2 to 6 show function and index together, the only branch that leaves the
            ' function visible.
            cboUCPTdiConfigByte1Index.Visible = True
            cboUCPTdiConfigByte1Switch.Visible = False
        ElseIf 7 = intValue Then
            ' Daytime
            cboUCPTdiConfigByte1Function.Visible = False
            ' Group 7 hides all three; the Select Case above has no branch for 7, so the function
            ' combo keeps its previous text and value.
            cboUCPTdiConfigByte1Index.Visible = False
            cboUCPTdiConfigByte1Index.SelectedIndex = 0
            cboUCPTdiConfigByte1Switch.Visible = False
        ElseIf 12 = intValue Then
            ' AM
            cboUCPTdiConfigByte1Function.Visible = False
            ' Group 12 hides all three combos and resets the index, even though a function value
            ' was loaded for it above.
            cboUCPTdiConfigByte1Index.Visible = False
            cboUCPTdiConfigByte1Index.SelectedIndex = 0
            cboUCPTdiConfigByte1Switch.Visible = False
        Else
            'Adaption
            cboUCPTdiConfigByte1Function.Visible = False
            ' Every other group (8 to 11, 13 and up) shows index and switch; the function combo is
            ' neither reloaded nor updated for these.
            cboUCPTdiConfigByte1Index.Visible = True
            cboUCPTdiConfigByte1Switch.Visible = True
        End If

        ' Selects the first function entry if none is selected; exceptions are ignored so the
        ' handler always completes.
        Try
            If cboUCPTdiConfigByte1Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte1Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the byte 1 handler, reading UCPTdiConfig2 and driving the byte 2 combos.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte2FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged
        Dim intValue As Integer = 0
        Dim Item As ComboBoxItem = Nothing
        Item = cboUCPTdiConfigByte2FunctionGroup.SelectedItem
        intValue = Item.Value

        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Switch, "DorveLio.frmMain.ctlThanosKey.0.")
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Index, "DorveLio.frmMain.ctlThanosKey.0.")

        Select Case intValue

            Case Is = 0 'Group Disabled

                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Function, "DorveLio.frmMain.ctlThanosKey.0.")
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, mobjobjDevice.NodeObject.UCPTdiConfig2.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig2.FormattedValue, 4, ","))
                End If

            ' Groups 1 to 6 decode the function as the high nibble of the second field minus 1, as
            ' for byte 1.
            Case 1 To 6 'AI 1...5 or Setpoint

                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Function, "DorveLio.frmMain.ctlThanosKey.1.")
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, mobjobjDevice.NodeObject.UCPTdiConfig2.Available, (CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig2.FormattedValue, 2, ",")) >> 4) - 1)
                End If

            ' Group 12 loads the function combo the same way, but the combo is hidden below.
            Case Is = 12

                gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Function, "DorveLio.frmMain.ctlThanosKey.1.")
                If Not mobjobjDevice Is Nothing Then
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, mobjobjDevice.NodeObject.UCPTdiConfig2.Available, (CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig2.FormattedValue, 2, ",")) >> 4) - 1)
                End If

        End Select

        If Not mobjobjDevice Is Nothing Then
            UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Switch, mobjobjDevice.NodeObject.UCPTdiConfig2.Available, "&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig2.FormattedValue, 3, ","))
            UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Index, mobjobjDevice.NodeObject.UCPTdiConfig2.Available, CInt("&H" & gobjStrings.GetString(mobjobjDevice.NodeObject.UCPTdiConfig2.FormattedValue, 2, ",")) And &HF)
        End If

        'Visibility
        If 0 = intValue Then
            'Disabled
            cboUCPTdiConfigByte2Index.Visible = False
            cboUCPTdiConfigByte2Index.SelectedIndex = 0
            cboUCPTdiConfigByte2Function.Visible = False
            cboUCPTdiConfigByte2Switch.Visible = True
        ElseIf 1 = intValue Then
            'Switch Inputs (Button)
            cboUCPTdiConfigByte2Index.Visible = False
            cboUCPTdiConfigByte2Index.SelectedIndex = 0
            cboUCPTdiConfigByte2Function.Visible = False
            ' Group 1 resets the function to its first entry after the decoded value was loaded.
            cboUCPTdiConfigByte2Function.SelectedIndex = 0
            cboUCPTdiConfigByte2Switch.Visible = False
        ElseIf 2 <= intValue And 6 >= intValue Then
            ' AI 1...5 und Setpoint
            cboUCPTdiConfigByte2Function.Visible = True
            cboUCPTdiConfigByte2Index.Visible = True
            cboUCPTdiConfigByte2Switch.Visible = False
        ElseIf 7 = intValue Then
            ' Daytime
            cboUCPTdiConfigByte2Function.Visible = False
            cboUCPTdiConfigByte2Index.Visible = False
            cboUCPTdiConfigByte2Index.SelectedIndex = 0
            cboUCPTdiConfigByte2Switch.Visible = False
        ElseIf 12 = intValue Then
            ' AM
            cboUCPTdiConfigByte2Function.Visible = False
            cboUCPTdiConfigByte2Index.Visible = False
            cboUCPTdiConfigByte2Index.SelectedIndex = 0
            cboUCPTdiConfigByte2Switch.Visible = False
        Else
            'Adaption
            cboUCPTdiConfigByte2Function.Visible = False
            ' Groups 8 to 11 and 13 and up show index and switch and leave the function combo as
            ' it was.
            cboUCPTdiConfigByte2Index.Visible = True
            cboUCPTdiConfigByte2Switch.Visible = True
        End If

        ' Selects the first function entry when none is selected, ignoring any exception.
        Try
            If cboUCPTdiConfigByte2Function.SelectedIndex < 0 Then
                cboUCPTdiConfigByte2Function.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
