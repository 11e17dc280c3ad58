' Links a device's key, dimming and sunblind configuration properties to a panel of numeric
' up-down and combo box controls, in both directions. ReadValues refreshes the properties from the
' device, and UpdateControls fills the controls from either the stored or the pending text of each
' property. WriteValues and TransferValues turn the control contents back into formatted pending
' strings; the first writes them to the device, and the second only marks controls whose property
' needs an update and reports whether any does. PrintValues and CreateParameterCopyEntries build
' report lines and copy entries from what the controls currently show. Some properties pack
' several controls into one text value, using ';' or ' ' as separators, and every method must keep
' the same field order.
Imports Echelon.LNS.Interop

Imports Evrilor.General
Imports Evrilor.LnsPlugInCommon
Imports Evrilor.PlugInframework
Imports Evrilor.Utilities

Partial Friend Class ctlEvrilorKeySettings

    ''' <summary>
    ''' Raised by the two handlers at the end of the class whenever a numeric or combo control
    ''' changes; sender is always this panel, not the inner control that changed, and the arguments
    ''' carry no data.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Main form reference, Nothing until the constructor or the MainForm setter assigns it.
    ''' TransferValues reads its LoadFileFlag for every property it handles, so it must be set
    ''' before that call.
    ''' </summary>
    Dim mfrmMain As CyneTra.frmMain = Nothing

    ''' <summary>
    ''' Hands out the panel's own child collection rather than a copy of it, so callers work on the
    ''' same controls the designer created.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    ''' <summary>
    ''' Counts only the direct children of the panel; with no children it gives False.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    ''' <summary>
    ''' Reads and replaces the same field the constructor fills; TransferValues uses whatever form
    ''' is stored at the moment it runs.
    ''' </summary>
    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Pushes configuration property text into the controls. With PendingValue False each control
    ''' shows the property's FormattedValue, and with True it shows FormattedValuePending. The two
    ''' branches make the same calls in the same order and differ only in that source, so a change
    ''' to one branch has to be repeated in the other. A Nothing device leaves every control
    ''' untouched.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, _
                              Optional PendingValue As Boolean = False)
        If Not (objDevice Is Nothing) Then
            ' Each call hands UpdateControl a label, the input control, the property's Available
            ' flag, the text to show and three numbers; for any given control those numbers are
            ' identical in both branches.
            With objDevice.NodeObject
                ' False is the default, and it is what ReadValues and WriteValues use when they
                ' redraw after talking to the device.
                If PendingValue = False Then
                    ' Langer Tastendruck
                    UpdateControl(lblUCPTlongPressTimeDim, nudUCPTlongPressTimeDim, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValue, 1, ";"), 0, 6553.5D, 1, Nothing)
                    ' The single property UCPTlongPressTime2 feeds three controls. GetString takes
                    ' field 1, 2 or 3 of its ';'-separated text, the layout WriteValues builds, so
                    ' text starting "1.0;2.0;2.5;" puts 1.0, 2.0 and 2.5 into the dim, blinds and
                    ' scene controls. All three share that one property's availability.
                    UpdateControl(lblUCPTlongPressTimeBlinds, nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValue, 2, ";"), 0, 6553.5D, 2, Nothing)
                    UpdateControl(lblUCPTlongPressTimeScene, nudUCPTlongPressTimeScene, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValue, 3, ";"), 0, 6553.5D, 2, Nothing)
                    ' Dimmen
                    UpdateControl(lblSCPTminSendTime, nudSCPTminSendTime, .SCPTminSendTime.Available, .SCPTminSendTime.FormattedValue, 0, 6553.5D, 0.3D, Nothing)
                    ' Step value, minimum send time, reverse delay and drive time hold one value
                    ' each, so their text goes to the control without splitting.
                    UpdateControl(lblSCPTstepValue, nudSCPTstepValue, .SCPTstepValue.Available, .SCPTstepValue.FormattedValue, 0, 127.5D, 5, Nothing)
                    ' Rollladen Telegramm AUF
                    UpdateControl(lblUCPTsunblindUP, cboUCPTsunblindUP, .UCPTsunblindUP.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindUP.FormattedValue, 1, " ")), 0, 0, 3, Nothing)
                    ' Each sunblind property is a space-separated triple. Field 1 went through
                    ' Function_to_Integer into the combo box on the line above, and fields 2 and 3
                    ' fill the setting and rotation controls. The same label is passed for all
                    ' three controls of one property, and rotation is the only input here whose
                    ' range runs into negative numbers, -327.66 to 327.67.
                    UpdateControl(lblUCPTsunblindUP, nudUCPTsunblindUPsetting, .UCPTsunblindUP.Available, gobjStrings.GetString(.UCPTsunblindUP.FormattedValue, 2, " "), 0, 127.5D, 100, Nothing)
                    UpdateControl(lblUCPTsunblindUP, nudUCPTsunblindUProtation, .UCPTsunblindUP.Available, gobjStrings.GetString(.UCPTsunblindUP.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm AB
                    UpdateControl(lblUCPTsunblindDOWN, cboUCPTsunblindDOWN, .UCPTsunblindDOWN.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValue, 1, " ")), 0, 0, 2, Nothing)
                    ' Same triple layout for the DOWN telegram; only the property, the controls
                    ' and the trailing numbers passed to UpdateControl differ from the UP block.
                    UpdateControl(lblUCPTsunblindDOWN, nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.Available, gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValue, 2, " "), 0, 127.5D, 100, Nothing)
                    UpdateControl(lblUCPTsunblindDOWN, nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.Available, gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm STOPP
                    UpdateControl(lblUCPTsunblindSTOP, cboUCPTsunblindSTOP, .UCPTsunblindSTOP.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValue, 1, " ")), 0, 0, 4, Nothing)
                    ' STOP repeats the pattern; its setting control gets 0 as trailing number,
                    ' where UP and DOWN pass 100.
                    UpdateControl(lblUCPTsunblindSTOP, nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.Available, gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValue, 2, " "), 0, 127.5D, 0, Nothing)
                    UpdateControl(lblUCPTsunblindSTOP, nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.Available, gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm Ruhezustand
                    UpdateControl(lblUCPTsunblindIDLE, cboUCPTsunblindIDLE, .UCPTsunblindIDLE.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValue, 1, " ")), 0, 0, -1, Nothing)
                    ' IDLE follows the same split; its combo box is the one that gets -1 as
                    ' trailing number.
                    UpdateControl(lblUCPTsunblindIDLE, nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.Available, gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValue, 2, " "), 0, 127.5D, 0, Nothing)
                    UpdateControl(lblUCPTsunblindIDLE, nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.Available, gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Reverse delay is the only control here with whole-number bounds, 0 to 65535,
                    ' which fits WriteValues passing its text through without reformatting.
                    UpdateControl(lblUCPTreverseDelay, nudUCPTreverseDelay, .UCPTreverseDelay.Available, .UCPTreverseDelay.FormattedValue, 0, 65535, 500, Nothing)
                    UpdateControl(lblSCPTdriveTime, nudSCPTdriveTime, .SCPTdriveTime.Available, .SCPTdriveTime.FormattedValue, 0, 6553.5D, 100, Nothing)
                Else
                    ' Langer Tastendruck
                    UpdateControl(lblUCPTlongPressTimeDim, nudUCPTlongPressTimeDim, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValuePending, 1, ";"), 0, 6553.5D, 1, Nothing)
                    ' From here the same controls are filled from FormattedValuePending, the text
                    ' staged by WriteValues or TransferValues, so the panel can show values not
                    ' yet written. Field positions and separators must match the branch above.
                    UpdateControl(lblUCPTlongPressTimeBlinds, nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValuePending, 2, ";"), 0, 6553.5D, 2, Nothing)
                    UpdateControl(lblUCPTlongPressTimeScene, nudUCPTlongPressTimeScene, .UCPTlongPressTime2.Available, gobjStrings.GetString(.UCPTlongPressTime2.FormattedValuePending, 3, ";"), 0, 6553.5D, 2, Nothing)
                    ' Dimmen
                    UpdateControl(lblSCPTminSendTime, nudSCPTminSendTime, .SCPTminSendTime.Available, .SCPTminSendTime.FormattedValuePending, 0, 6553.5D, 0.3D, Nothing)
                    UpdateControl(lblSCPTstepValue, nudSCPTstepValue, .SCPTstepValue.Available, .SCPTstepValue.FormattedValuePending, 0, 127.5D, 5, Nothing)
                    ' Rollladen Telegramm AUF
                    UpdateControl(lblUCPTsunblindUP, cboUCPTsunblindUP, .UCPTsunblindUP.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindUP.FormattedValuePending, 1, " ")), 0, 0, 3, Nothing)
                    UpdateControl(lblUCPTsunblindUP, nudUCPTsunblindUPsetting, .UCPTsunblindUP.Available, gobjStrings.GetString(.UCPTsunblindUP.FormattedValuePending, 2, " "), 0, 127.5D, 100, Nothing)
                    UpdateControl(lblUCPTsunblindUP, nudUCPTsunblindUProtation, .UCPTsunblindUP.Available, gobjStrings.GetString(.UCPTsunblindUP.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm AB
                    UpdateControl(lblUCPTsunblindDOWN, cboUCPTsunblindDOWN, .UCPTsunblindDOWN.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValuePending, 1, " ")), 0, 0, 2, Nothing)
                    UpdateControl(lblUCPTsunblindDOWN, nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.Available, gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValuePending, 2, " "), 0, 127.5D, 100, Nothing)
                    UpdateControl(lblUCPTsunblindDOWN, nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.Available, gobjStrings.GetString(.UCPTsunblindDOWN.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm STOPP
                    UpdateControl(lblUCPTsunblindSTOP, cboUCPTsunblindSTOP, .UCPTsunblindSTOP.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValuePending, 1, " ")), 0, 0, 4, Nothing)
                    UpdateControl(lblUCPTsunblindSTOP, nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.Available, gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValuePending, 2, " "), 0, 127.5D, 0, Nothing)
                    UpdateControl(lblUCPTsunblindSTOP, nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.Available, gobjStrings.GetString(.UCPTsunblindSTOP.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    ' Rollladen Telegramm Ruhezustand
                    UpdateControl(lblUCPTsunblindIDLE, cboUCPTsunblindIDLE, .UCPTsunblindIDLE.Available, Function_to_Integer(gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValuePending, 1, " ")), 0, 0, -1, Nothing)
                    UpdateControl(lblUCPTsunblindIDLE, nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.Available, gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValuePending, 2, " "), 0, 127.5D, 0, Nothing)
                    UpdateControl(lblUCPTsunblindIDLE, nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.Available, gobjStrings.GetString(.UCPTsunblindIDLE.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)
                    UpdateControl(lblUCPTreverseDelay, nudUCPTreverseDelay, .UCPTreverseDelay.Available, .UCPTreverseDelay.FormattedValuePending, 0, 65535, 500, Nothing)
                    UpdateControl(lblSCPTdriveTime, nudSCPTdriveTime, .SCPTdriveTime.Available, .SCPTdriveTime.FormattedValuePending, 0, 6553.5D, 100, Nothing)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Calls ReadValue on each of the nine configuration properties this panel handles and then
    ''' redraws the controls from their stored FormattedValue texts. Unlike UpdateControls there is
    ''' no Nothing check here, so objDevice must be set or the With line throws.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        With objDevice.NodeObject
            .UCPTlongPressTime2.ReadValue()
            .SCPTminSendTime.ReadValue()
            .SCPTstepValue.ReadValue()
            .UCPTsunblindDOWN.ReadValue()
            .UCPTsunblindUP.ReadValue()
            .UCPTsunblindSTOP.ReadValue()
            .UCPTsunblindIDLE.ReadValue()
            .UCPTreverseDelay.ReadValue()
            .SCPTdriveTime.ReadValue()
            ' Runs once after all reads, so the controls are filled in a single pass with the
            ' values just fetched.
            UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' Copies control contents into each available property's FormattedValuePending and calls
    ''' WriteValue right after, passing WhenChangedOnly and WhenCheckedOnly through unchanged. Each
    ''' property is handled on its own: one whose controls do not all read is skipped while the rest
    ''' still go through. Ends by redrawing the controls. objDevice must not be Nothing.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, WhenChangedOnly As Boolean, WhenCheckedOnly As Boolean)
        ' Scratch strings filled through ByRef by ReadControl; every block below overwrites them,
        ' so nothing carries over from one property to the next.
        Dim strText As String = Nothing
        Dim strSetting As String = Nothing
        Dim strRotation As String = Nothing
        Dim strTextDimm As String = Nothing

        With objDevice.NodeObject

            ' Each ReadControl call gets the property's Available flag and fills the ByRef string
            ' from its control. The property is staged and written only when all three calls
            ' return True, and AndAlso skips the remaining reads after the first False. Here
            ' strSetting and strRotation simply hold the blinds and scene times.
            If (ReadControl(nudUCPTlongPressTimeDim, .UCPTlongPressTime2.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTlongPressTimeScene, .UCPTlongPressTime2.Available, strRotation) = True) Then

                ' Rebuilds the four-field ';' text: the three times with one decimal each from
                ' "###0.0", then the last field of the current FormattedValue, taken by
                ' GetStringFromBack, so this panel never changes that field. With a period-decimal
                ' culture, inputs 1, 2 and 2.5 give "1.0;2.0;2.5;" followed by that field. CType
                ' and Format both follow the current culture.
                With .UCPTlongPressTime2
                    ' Langer Tastendruck
                    .FormattedValuePending = Format(CType(strText, Single), "###0.0") & ";" & _
                                             Format(CType(strSetting, Single), "###0.0") & ";" & _
                                             Format(CType(strRotation, Single), "###0.0") & ";" & _
                                             gobjStrings.GetStringFromBack(.FormattedValue, 1, ";")
                End With
                ' Called right after staging so that WriteValue works with the new pending text.
                .UCPTlongPressTime2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(nudSCPTminSendTime, .SCPTminSendTime.Available, strText) = True Then
                ' One decimal place: 0.3 stays "0.3" and 2 becomes "2.0".
                .SCPTminSendTime.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                .SCPTminSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(nudSCPTstepValue, .SCPTstepValue.Available, strText) = True Then
                ' Same one-decimal format as the send time.
                .SCPTstepValue.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                .SCPTstepValue.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' A sunblind telegram needs the combo box and both numeric controls. strText holds the
            ' combo value as ReadControl returns it and is converted to Integer before
            ' Integer_to_Function; CType throws if that text is not numeric.
            If (ReadControl(cboUCPTsunblindUP, .UCPTsunblindUP.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindUPsetting, .UCPTsunblindUP.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindUProtation, .UCPTsunblindUP.Available, strRotation) = True) Then
                ' Telegramm AUF
                With .UCPTsunblindUP
                    ' Builds "function setting rotation" with single spaces, the layout
                    ' UpdateControls splits on " ". The setting gets one decimal from "##0.0" and
                    ' the rotation two from "##0.00", so setting 100 and rotation -12.5 give
                    ' "100.0 -12.50" after the Integer_to_Function text.
                    .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                End With
                .UCPTsunblindUP.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' DOWN, STOP and IDLE repeat the UP block exactly, each with its own three controls
            ' and property.
            If (ReadControl(cboUCPTsunblindDOWN, .UCPTsunblindDOWN.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.Available, strRotation) = True) Then
                ' Telegramm AB
                With .UCPTsunblindDOWN
                    .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                End With
                .UCPTsunblindDOWN.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If (ReadControl(cboUCPTsunblindSTOP, .UCPTsunblindSTOP.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.Available, strRotation) = True) Then
                ' Telegramm STOPP
                With .UCPTsunblindSTOP
                    .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                End With
                .UCPTsunblindSTOP.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If (ReadControl(cboUCPTsunblindIDLE, .UCPTsunblindIDLE.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.Available, strRotation) = True) Then
                ' Telegramm Ruhezustand
                With .UCPTsunblindIDLE
                    .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                End With
                .UCPTsunblindIDLE.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' Reverse delay is stored as the raw control text, with no decimal places added.
            If ReadControl(nudUCPTreverseDelay, .UCPTreverseDelay.Available, strText) = True Then
                ' Umschaltzeit
                .UCPTreverseDelay.FormattedValuePending = strText
                .UCPTreverseDelay.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(nudSCPTdriveTime, .SCPTdriveTime.Available, strText) = True Then
                ' Nachlaufzeit
                .SCPTdriveTime.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                .SCPTdriveTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
        End With

        ' Redraws from FormattedValue, not from the staged text, so the panel ends up showing what
        ' the properties report after the writes.
        UpdateControls(objDevice)
    End Sub

    ''' <summary>
    ''' Adds one report entry per available setting to objDeviceInformation.Parameters, tagged with
    ''' the device name, the panel headline, a section label and the item label. Values come from
    ''' the controls as displayed, not from the device, so the controls should be filled first.
    ''' ReadControl serves only as the gate here; the strings it fills are not used.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As General.DeviceInformation)
        Dim strText As String = Nothing
        Dim strSetting As String = Nothing
        Dim strRotation As String = Nothing
        Dim strTextDimm As String = Nothing

        With objDevice.NodeObject

            ' The three long-press times become three separate entries, all under the long-press
            ' section label.
            If (ReadControl(nudUCPTlongPressTimeDim, .UCPTlongPressTime2.Available, strText) = True) AndAlso _
                (ReadControl(nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.Available, strSetting) = True) AndAlso _
                (ReadControl(nudUCPTlongPressTimeScene, .UCPTlongPressTime2.Available, strRotation) = True) Then
                ' Langer Tastendruck
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblLongKeyPressSettings.Text, lblUCPTlongPressTimeDim.Text, CType(nudUCPTlongPressTimeDim.Value, String)))
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblLongKeyPressSettings.Text, lblUCPTlongPressTimeBlinds.Text, CType(nudUCPTlongPressTimeBlinds.Value, String)))
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblLongKeyPressSettings.Text, lblUCPTlongPressTimeScene.Text, CType(nudUCPTlongPressTimeScene.Value, String)))
            End If
            ' Minimum send time and step value both go under the dimming section label.
            If ReadControl(nudSCPTminSendTime, .SCPTminSendTime.Available, strText) = True Then
                ' Dimmen
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblDimSettings.Text, lblSCPTminSendTime.Text, CType(nudSCPTminSendTime.Value, String)))
            End If
            If ReadControl(nudSCPTstepValue, .SCPTstepValue.Available, strText) = True Then
                ' Dimmen
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblDimSettings.Text, lblSCPTstepValue.Text, CType(nudSCPTstepValue.Value, String)))
            End If
            ' A sunblind entry joins the combo's visible text with the setting and rotation
            ' values, separated by spaces, so the report shows the item text rather than the
            ' number WriteValues converts.
            If (ReadControl(cboUCPTsunblindUP, .UCPTsunblindUP.Available, strText) = True) AndAlso _
                (ReadControl(nudUCPTsunblindUPsetting, .UCPTsunblindUP.Available, strSetting) = True) AndAlso _
                (ReadControl(nudUCPTsunblindUProtation, .UCPTsunblindUP.Available, strRotation) = True) Then
                ' Telegramm AUF
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblUCPTsunblindUP.Text, cboUCPTsunblindUP.Text & " " & CType(nudUCPTsunblindUPsetting.Value, String) & " " & CType(nudUCPTsunblindUProtation.Value, String)))
            End If
            If (ReadControl(cboUCPTsunblindDOWN, .UCPTsunblindDOWN.Available, strText) = True) AndAlso _
                (ReadControl(nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.Available, strSetting) = True) AndAlso _
                (ReadControl(nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.Available, strRotation) = True) Then
                ' Telegramm AB
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblUCPTsunblindDOWN.Text, cboUCPTsunblindDOWN.Text & " " & CType(nudUCPTsunblindDOWNsetting.Value, String) & " " & CType(nudUCPTsunblindDOWNrotation.Value, String)))
            End If
            If (ReadControl(cboUCPTsunblindSTOP, .UCPTsunblindSTOP.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.Available, strRotation) = True) Then
                ' Telegramm STOPP
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblUCPTsunblindSTOP.Text, cboUCPTsunblindSTOP.Text & " " & CType(nudUCPTsunblindSTOPsetting.Value, String) & " " & CType(nudUCPTsunblindSTOProtation.Value, String)))
            End If
            If (ReadControl(cboUCPTsunblindIDLE, .UCPTsunblindIDLE.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.Available, strRotation) = True) Then
                ' Telegramm Ruhezustand
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblUCPTsunblindIDLE.Text, cboUCPTsunblindIDLE.Text & " " & CType(nudUCPTsunblindIDLEsetting.Value, String) & " " & CType(nudUCPTsunblindIDLErotation.Value, String)))
            End If

            ' Reverse delay and drive time are filed under the blinds section, after the four
            ' telegram entries.
            If ReadControl(nudUCPTreverseDelay, .UCPTreverseDelay.Available, strText) = True Then
                ' Umschaltzeit
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblUCPTreverseDelay.Text, CType(nudUCPTreverseDelay.Value, String)))
            End If
            If ReadControl(nudSCPTdriveTime, .SCPTdriveTime.Available, strText) = True Then
                ' Nachlaufzeit
                objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblBlindsSettings.Text, lblSCPTdriveTime.Text, CType(nudSCPTdriveTime.Value, String)))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Adds a container named rootName (used as both name and display text) to parentContainer and
    ''' fills it with one Parameter per available property. Each Parameter holds the property
    ''' object, its ConfigProperty name and a display text built from the current control contents.
    ''' Only Available is checked here, not ReadControl, so the controls should already show the
    ''' device's values.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, rootName As String, ByRef parentContainer As Container)
        Dim refContainer As Container = Nothing

        ' Sammelcontainer für alle Einstellungen dieser Parametrierseite innerhalb des Containers des Kanals anlegen
        refContainer = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        ' The container is attached to the parent first and then filled; the parameters are added
        ' to refContainer directly.
        parentContainer.Containers.Add(refContainer)

        With objDevice.NodeObject
            ' Display text pattern is label, values, then the ConfigProperty name in square
            ' brackets. The three long-press times are separated by " | " under the long-press
            ' section label.
            If .UCPTlongPressTime2.Available Then
                ' Langer Tastendruck
                refContainer.Parameters.Add(New Parameter(.UCPTlongPressTime2.ConfigProperty.Name, lblLongKeyPressSettings.Text & " " & CType(nudUCPTlongPressTimeDim.Value, String) & " | " & CType(nudUCPTlongPressTimeBlinds.Value, String) & " | " & CType(nudUCPTlongPressTimeScene.Value, String) & " [" & .UCPTlongPressTime2.ConfigProperty.Name & "]", False, .UCPTlongPressTime2))
            End If
            If .SCPTminSendTime.Available Then
                ' Sendeintervall
                refContainer.Parameters.Add(New Parameter(.SCPTminSendTime.ConfigProperty.Name, lblSCPTminSendTime.Text & " " & CType(nudSCPTminSendTime.Value, String) & " [" & .SCPTminSendTime.ConfigProperty.Name & "]", False, .SCPTminSendTime))
            End If
            If .SCPTstepValue.Available Then
                ' Schrittweite
                refContainer.Parameters.Add(New Parameter(.SCPTstepValue.ConfigProperty.Name, lblSCPTstepValue.Text & " " & CType(nudSCPTstepValue.Value, String) & " [" & .SCPTstepValue.ConfigProperty.Name & "]", False, .SCPTstepValue))
            End If
            ' Sunblind entries use the combo's visible text, as PrintValues does, followed by the
            ' setting and rotation values.
            If .UCPTsunblindUP.Available Then
                ' Telegramm AUF
                refContainer.Parameters.Add(New Parameter(.UCPTsunblindUP.ConfigProperty.Name, lblUCPTsunblindUP.Text & " " & cboUCPTsunblindUP.Text & " " & CType(nudUCPTsunblindUPsetting.Value, String) & " " & CType(nudUCPTsunblindUProtation.Value, String) & " [" & .UCPTsunblindUP.ConfigProperty.Name & "]", False, .UCPTsunblindUP))
            End If
            If .UCPTsunblindDOWN.Available Then
                ' Telegramm AB
                refContainer.Parameters.Add(New Parameter(.UCPTsunblindDOWN.ConfigProperty.Name, lblUCPTsunblindDOWN.Text & " " & cboUCPTsunblindDOWN.Text & " " & CType(nudUCPTsunblindDOWNsetting.Value, String) & " " & CType(nudUCPTsunblindDOWNrotation.Value, String) & " [" & .UCPTsunblindDOWN.ConfigProperty.Name & "]", False, .UCPTsunblindDOWN))
            End If
            If .UCPTsunblindSTOP.Available Then
                ' Telegramm STOPP
                refContainer.Parameters.Add(New Parameter(.UCPTsunblindSTOP.ConfigProperty.Name, lblUCPTsunblindSTOP.Text & " " & cboUCPTsunblindSTOP.Text & " " & CType(nudUCPTsunblindSTOPsetting.Value, String) & " " & CType(nudUCPTsunblindSTOProtation.Value, String) & " [" & .UCPTsunblindSTOP.ConfigProperty.Name & "]", False, .UCPTsunblindSTOP))
            End If
            If .UCPTsunblindIDLE.Available Then
                ' Telegramm Ruhezustand
                refContainer.Parameters.Add(New Parameter(.UCPTsunblindIDLE.ConfigProperty.Name, lblUCPTsunblindIDLE.Text & " " & cboUCPTsunblindIDLE.Text & " " & CType(nudUCPTsunblindIDLEsetting.Value, String) & " " & CType(nudUCPTsunblindIDLErotation.Value, String) & " [" & .UCPTsunblindIDLE.ConfigProperty.Name & "]", False, .UCPTsunblindIDLE))
            End If
            ' Reverse delay and drive time use their own item labels rather than a section label.
            If .UCPTreverseDelay.Available Then
                ' Umschaltzeit
                refContainer.Parameters.Add(New Parameter(.UCPTreverseDelay.ConfigProperty.Name, lblUCPTreverseDelay.Text & " " & CType(nudUCPTreverseDelay.Value, String) & " [" & .UCPTreverseDelay.ConfigProperty.Name & "]", False, .UCPTreverseDelay))
            End If
            If .SCPTdriveTime.Available Then
                ' Nachlaufzeit
                refContainer.Parameters.Add(New Parameter(.SCPTdriveTime.ConfigProperty.Name, lblSCPTdriveTime.Text & " " & CType(nudSCPTdriveTime.Value, String) & " [" & .SCPTdriveTime.ConfigProperty.Name & "]", False, .SCPTdriveTime))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stages control contents as pending values without writing anything to the device. It then
    ''' passes each control with its property's UpdateRequired flag to MarkControl and returns
    ''' whether any checked property has that flag set. While the main form's LoadFileFlag is True
    ''' the pending text is left as it stands and only the check and marking run. mfrmMain must not
    ''' be Nothing.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim strText As String = Nothing
        Dim strSetting As String = Nothing
        Dim strRotation As String = Nothing
        Dim strTextDimm As String = Nothing
        ' Starts False and is only ever set to True, so one property needing an update makes the
        ' result True; with no available property it stays False.
        Dim bVal As Boolean = False

        With objDevice.NodeObject

            If (ReadControl(nudUCPTlongPressTimeDim, .UCPTlongPressTime2.Available, strText) = True) AndAlso _
                (ReadControl(nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.Available, strSetting) = True) AndAlso _
                (ReadControl(nudUCPTlongPressTimeScene, .UCPTlongPressTime2.Available, strRotation) = True) Then
                ' With LoadFileFlag True this branch does nothing; staging is skipped, so existing
                ' pending text is checked and marked instead of being replaced from the controls.
                If mfrmMain.LoadFileFlag Then
                Else
                    ' Same four-field text as in WriteValues, including the last field copied from
                    ' the current FormattedValue.
                    With .UCPTlongPressTime2
                        ' Langer Tastendruck
                        .FormattedValuePending = Format(CType(strText, Single), "###0.0") & ";" & _
                                                    Format(CType(strSetting, Single), "###0.0") & ";" & _
                                                    Format(CType(strRotation, Single), "###0.0") & ";" & _
                                                    gobjStrings.GetStringFromBack(.FormattedValue, 1, ";")
                    End With
                End If
                ' Read after the staging step, so it is checked against the pending text just set,
                ' or the existing pending text when loading from a file.
                If .UCPTlongPressTime2.UpdateRequired = True Then
                    bVal = True
                End If
                ' All three long-press controls get the same mark because they share one property.
                MarkControl(nudUCPTlongPressTimeDim, .UCPTlongPressTime2.UpdateRequired)
                MarkControl(nudUCPTlongPressTimeBlinds, .UCPTlongPressTime2.UpdateRequired)
                MarkControl(nudUCPTlongPressTimeScene, .UCPTlongPressTime2.UpdateRequired)
            End If
            If ReadControl(nudSCPTminSendTime, .SCPTminSendTime.Available, strText) = True Then
                If mfrmMain.LoadFileFlag Then
                Else
                    ' Same "###0.0" format as WriteValues, so both paths stage identical text for
                    ' the same input.
                    .SCPTminSendTime.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                End If
                If .SCPTminSendTime.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(nudSCPTminSendTime, .SCPTminSendTime.UpdateRequired)
            End If

            If ReadControl(nudSCPTstepValue, .SCPTstepValue.Available, strText) = True Then
                If mfrmMain.LoadFileFlag Then
                Else
                    .SCPTstepValue.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                End If
                If .SCPTstepValue.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(nudSCPTstepValue, .SCPTstepValue.UpdateRequired)
            End If
            ' Sunblind blocks stage the same space-separated text as WriteValues and mark all
            ' three of their controls together.
            If (ReadControl(cboUCPTsunblindUP, .UCPTsunblindUP.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindUPsetting, .UCPTsunblindUP.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindUProtation, .UCPTsunblindUP.Available, strRotation) = True) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    With .UCPTsunblindUP
                        .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                    End With
                End If
                If .UCPTsunblindUP.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(cboUCPTsunblindUP, .UCPTsunblindUP.UpdateRequired)
                MarkControl(nudUCPTsunblindUPsetting, .UCPTsunblindUP.UpdateRequired)
                MarkControl(nudUCPTsunblindUProtation, .UCPTsunblindUP.UpdateRequired)
            End If
            ' DOWN, STOP and IDLE below repeat this block with their own controls.
            If (ReadControl(cboUCPTsunblindDOWN, .UCPTsunblindDOWN.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.Available, strRotation) = True) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    With .UCPTsunblindDOWN
                        .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                    End With
                End If
                If .UCPTsunblindDOWN.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(cboUCPTsunblindDOWN, .UCPTsunblindDOWN.UpdateRequired)
                MarkControl(nudUCPTsunblindDOWNsetting, .UCPTsunblindDOWN.UpdateRequired)
                MarkControl(nudUCPTsunblindDOWNrotation, .UCPTsunblindDOWN.UpdateRequired)
            End If
            If (ReadControl(cboUCPTsunblindSTOP, .UCPTsunblindSTOP.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.Available, strRotation) = True) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    With .UCPTsunblindSTOP
                        .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                    End With
                End If
                If .UCPTsunblindSTOP.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(cboUCPTsunblindSTOP, .UCPTsunblindSTOP.UpdateRequired)
                MarkControl(nudUCPTsunblindSTOPsetting, .UCPTsunblindSTOP.UpdateRequired)
                MarkControl(nudUCPTsunblindSTOProtation, .UCPTsunblindSTOP.UpdateRequired)
            End If
            If (ReadControl(cboUCPTsunblindIDLE, .UCPTsunblindIDLE.Available, strText) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.Available, strSetting) = True) AndAlso _
               (ReadControl(nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.Available, strRotation) = True) Then
                If mfrmMain.LoadFileFlag Then
                Else
                    With .UCPTsunblindIDLE
                        .FormattedValuePending = Integer_to_Function(CType(strText, Integer)) & " " & Format(CType(strSetting, Single), "##0.0") & " " & Format(CType(strRotation, Single), "##0.00")
                    End With
                End If
                If .UCPTsunblindIDLE.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(cboUCPTsunblindIDLE, .UCPTsunblindIDLE.UpdateRequired)
                MarkControl(nudUCPTsunblindIDLEsetting, .UCPTsunblindIDLE.UpdateRequired)
                MarkControl(nudUCPTsunblindIDLErotation, .UCPTsunblindIDLE.UpdateRequired)
            End If
            If ReadControl(nudUCPTreverseDelay, .UCPTreverseDelay.Available, strText) = True Then
                If mfrmMain.LoadFileFlag Then
                Else
                    ' Raw control text, as in WriteValues.
                    .UCPTreverseDelay.FormattedValuePending = strText
                End If
                If .UCPTreverseDelay.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(nudUCPTreverseDelay, .UCPTreverseDelay.UpdateRequired)
            End If

            If ReadControl(nudSCPTdriveTime, .SCPTdriveTime.Available, strText) = True Then
                If mfrmMain.LoadFileFlag Then
                Else
                    ' One decimal place, matching WriteValues.
                    .SCPTdriveTime.FormattedValuePending = Format(CType(strText, Single), "###0.0")
                End If
                If .SCPTdriveTime.UpdateRequired = True Then
                    bVal = True
                End If
                MarkControl(nudSCPTdriveTime, .SCPTdriveTime.UpdateRequired)
            End If
        End With

        ' True when at least one checked property reported UpdateRequired.
        Return bVal
    End Function

#Region "Eingaben"

    ''' <summary>
    ''' Handles all fifteen numeric controls and forwards any change as the panel's ValueChanged,
    ''' without saying which control changed. In Windows Forms, NumericUpDown.ValueChanged also
    ''' fires when Value is set in code, so filling the controls can raise this event too.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTlongPressTimeDim.ValueChanged, _
                                                                                      nudUCPTlongPressTimeBlinds.ValueChanged, _
                                                                                      nudUCPTlongPressTimeScene.ValueChanged, _
                                                                                      nudSCPTminSendTime.ValueChanged, _
                                                                                      nudSCPTstepValue.ValueChanged, _
                                                                                      nudUCPTsunblindUPsetting.ValueChanged, _
                                                                                      nudUCPTsunblindUProtation.ValueChanged, _
                                                                                      nudUCPTsunblindDOWNsetting.ValueChanged, _
                                                                                      nudUCPTsunblindDOWNrotation.ValueChanged, _
                                                                                      nudUCPTsunblindSTOPsetting.ValueChanged, _
                                                                                      nudUCPTsunblindSTOProtation.ValueChanged, _
                                                                                      nudUCPTsunblindIDLEsetting.ValueChanged, _
                                                                                      nudUCPTsunblindIDLErotation.ValueChanged, _
                                                                                      nudUCPTreverseDelay.ValueChanged, _
                                                                                      nudSCPTdriveTime.ValueChanged

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub
    ''' <summary>
    ''' Shared by the four sunblind combo boxes; SelectedIndexChanged also fires when the index is
    ''' changed in code.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTsunblindUP.SelectedIndexChanged, _
                                                                                                      cboUCPTsunblindDOWN.SelectedIndexChanged, _
                                                                                                      cboUCPTsunblindSTOP.SelectedIndexChanged, _
                                                                                                      cboUCPTsunblindIDLE.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist, and only then is the main
    ''' form stored. Visual Basic names ignore case, so inside this constructor mainForm means the
    ''' parameter, which hides the MainForm property.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm
    End Sub
End Class
