' Binds configuration properties of a device's node object to labels, numeric up-downs and combo
' boxes on this control: one long-press property that holds several ';'-separated times, four
' sunblind properties that each hold a space-separated function, setting and rotation, a reverse
' delay and a drive time. UpdateControls splits the stored or pending strings across the controls.
' TransferValues and WriteValues join the control contents back into FormattedValuePending
' strings; WriteValues also sends them with WriteValue, and ReadValues calls ReadValue on each
' property before refreshing the view. PrintValues and CreateParameterCopyEntries turn the current
' control contents into report Values and copy Parameters. Any numeric edit or combo selection
' change raises the one ValueChanged event. TransferValues reads LoadFileFlag from the form held
' in mfrmMain, so that field must be set through the constructor or MainForm before it runs.
Option Explicit On
Option Infer Off

Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.CyneTra

Partial Friend Class ctlThanosBrarenexKeySettings

#Region " Konstanten "

#End Region
#Region " Variablen "

#End Region
#Region " Events "

    ''' <summary>
    ''' Ein Wert wurde geändert.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region
#Region " Properties "

    ''' <summary>
    ''' Controls der User Control.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            ' Returns the control's own live Controls collection, not a snapshot, so changes a
            ' caller makes to it affect this control directly.
            Return Controls
        End Get
    End Property

    ''' <summary>
    ''' Das Control hat Kinder.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            ' True as soon as the designer has added at least one child control; an empty control
            ' gives False.
            Return Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Referenz auf das MainForm.
    ''' </summary>
    Private mfrmMain As frmMain = Nothing
    ''' <summary>
    ''' Holds the same form reference the constructor receives. TransferValues dereferences it for
    ''' LoadFileFlag, so a Nothing here makes that call throw.
    ''' </summary>
    Friend Property MainForm() As frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As frmMain)
            mfrmMain = value
        End Set
    End Property

#End Region
#Region " Constructor / Destructor "

    ''' <summary>
    ''' Konstruktor.
    ''' </summary>
    Public Sub New(ByRef mainForm As frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm

    End Sub

#End Region
#Region " Methods "

    ''' <summary>
    ''' Aktualisierung der Controls auf der View.
    ''' </summary>
    Public Overloads Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' Fills every control from the node object, either from the stored FormattedValue strings
        ' or, when PendingValue is True, from the FormattedValuePending strings. The two branches
        ' differ only in which string they read. For each field, UpdateControl gets the label, the
        ' input control, the property's Available flag, the text piece for that control, a decimal
        ' pair and two further arguments.
        Dim NO As LnsNodeObject

        ' A missing device leaves all controls unchanged rather than failing on NodeObject.
        If objDevice Is Nothing Then Exit Sub

        ' NO is a local shortcut to the node object. It is cleared at the end, so no reference
        ' outlives the call.
        NO = objDevice.NodeObject
        ' PendingValue defaults to False. That way ReadValues and WriteValues, which call this
        ' without the second argument, show the stored values.
        If Not PendingValue Then
            ' Langer Tastendruck
            UpdateControl(Me.lblUCPTlongPressTimeDim, Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValue, 1, ";"), Decimal.Zero, New Decimal(6553.5#), 1, Nothing)
            ' The long-press string is split on ';'. Index 1 goes to the Dim field, 2 to Blinds
            ' and 3 to Scene, each with the decimal pair 0 and 6553.5. WriteValues and
            ' TransferValues rebuild the string in the same order, so the index-to-control mapping
            ' must stay in step with them.
            UpdateControl(Me.lblUCPTlongPressTimeBlinds, Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValue, 2, ";"), Decimal.Zero, New Decimal(6553.5#), 2, Nothing)
            UpdateControl(Me.lblUCPTlongPressTimeScene, Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValue, 3, ";"), Decimal.Zero, New Decimal(6553.5#), 2, Nothing)

            ' Telegramm AUF
            UpdateControl(Me.lblUCPTsunblindUP, Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValue, 1, " ")), Decimal.Zero, Decimal.Zero, 3, Nothing)
            ' Each sunblind string is split on single spaces. Field 1 goes through
            ' Function_to_Integer into the combo, field 2 (decimal pair 0 to 127.5) into the
            ' setting box and field 3 (decimal pair -327.66 to 327.67) into the rotation box. All
            ' three share the one label and the one Available flag.
            UpdateControl(Me.lblUCPTsunblindUP, Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.Available, gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValue, 2, " "), Decimal.Zero, New Decimal(127.5#), 100, Nothing)
            UpdateControl(Me.lblUCPTsunblindUP, Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.Available, gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm AB
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValue, 1, " ")), Decimal.Zero, Decimal.Zero, 2, Nothing)
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.Available, gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValue, 2, " "), Decimal.Zero, New Decimal(127.5#), 100, Nothing)
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.Available, gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm STOPP
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValue, 1, " ")), Decimal.Zero, Decimal.Zero, 4, Nothing)
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.Available, gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValue, 2, " "), Decimal.Zero, New Decimal(127.5#), Decimal.Zero, Nothing)
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.Available, gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm Ruhezustand
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValue, 1, " ")), Decimal.Zero, Decimal.Zero, -1, Nothing)
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.Available, gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValue, 2, " "), Decimal.Zero, New Decimal(127.5#), Decimal.Zero, Nothing)
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.Available, gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValue, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' The reverse-delay and drive-time strings are passed whole, without splitting. The
            ' reverse delay uses the decimal pair 0 to 65535 and the drive time 0 to 6553.5.
            UpdateControl(Me.lblUCPTreverseDelay, Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.Available, NO.UCPTreverseDelay.FormattedValue, Decimal.Zero, New Decimal(65535), 500, Nothing)
            UpdateControl(Me.lblSCPTdriveTime, Me.nudSCPTdriveTime, NO.SCPTdriveTime.Available, NO.SCPTdriveTime.FormattedValue, Decimal.Zero, New Decimal(6553.5#), 100, Nothing)
        Else
            ' Langer Tastendruck
            UpdateControl(Me.lblUCPTlongPressTimeDim, Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValuePending, 1, ";"), Decimal.Zero, New Decimal(6553.5#), 1, Nothing)
            UpdateControl(Me.lblUCPTlongPressTimeBlinds, Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValuePending, 2, ";"), Decimal.Zero, New Decimal(6553.5#), 2, Nothing)
            UpdateControl(Me.lblUCPTlongPressTimeScene, Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.Available, gobjStrings.GetString(NO.UCPTlongPressTime2.FormattedValuePending, 3, ";"), Decimal.Zero, New Decimal(6553.5#), 2, Nothing)

            ' Telegramm AUF
            UpdateControl(Me.lblUCPTsunblindUP, Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValuePending, 1, " ")), Decimal.Zero, Decimal.Zero, 3, Nothing)
            UpdateControl(Me.lblUCPTsunblindUP, Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.Available, gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValuePending, 2, " "), Decimal.Zero, New Decimal(127.5#), 100, Nothing)
            UpdateControl(Me.lblUCPTsunblindUP, Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.Available, gobjStrings.GetString(NO.UCPTsunblindUP.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm AB
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValuePending, 1, " ")), Decimal.Zero, Decimal.Zero, 2, Nothing)
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.Available, gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValuePending, 2, " "), Decimal.Zero, New Decimal(127.5#), 100, Nothing)
            UpdateControl(Me.lblUCPTsunblindDOWN, Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.Available, gobjStrings.GetString(NO.UCPTsunblindDOWN.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm STOPP
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValuePending, 1, " ")), Decimal.Zero, Decimal.Zero, 4, Nothing)
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.Available, gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValuePending, 2, " "), Decimal.Zero, New Decimal(127.5#), Decimal.Zero, Nothing)
            UpdateControl(Me.lblUCPTsunblindSTOP, Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.Available, gobjStrings.GetString(NO.UCPTsunblindSTOP.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)

            ' Telegramm Ruhezustand
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.Available, Function_to_Integer(gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValuePending, 1, " ")), Decimal.Zero, Decimal.Zero, -1, Nothing)
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.Available, gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValuePending, 2, " "), Decimal.Zero, New Decimal(127.5#), Decimal.Zero, Nothing)
            UpdateControl(Me.lblUCPTsunblindIDLE, Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.Available, gobjStrings.GetString(NO.UCPTsunblindIDLE.FormattedValuePending, 3, " "), -327.66D, 327.67D, 0, Nothing)

            UpdateControl(Me.lblUCPTreverseDelay, Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.Available, NO.UCPTreverseDelay.FormattedValuePending, Decimal.Zero, New Decimal(65535), 500, Nothing)
            UpdateControl(Me.lblSCPTdriveTime, Me.nudSCPTdriveTime, NO.SCPTdriveTime.Available, NO.SCPTdriveTime.FormattedValuePending, Decimal.Zero, New Decimal(6553.5#), 100, Nothing)
        End If


        ' Only the local reference is cleared; the node object itself is untouched.
        NO = Nothing

    End Sub


    ''' <summary>
    ''' Werte eines CPDs von einem Gerät einlesen.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        ' Refreshes the node object's values with ReadValue for every property this control shows,
        ' then redraws the controls from the freshly read FormattedValue strings. Unlike
        ' UpdateControls, this method does not check objDevice for Nothing.
        Dim NO As LnsNodeObject

        NO = objDevice.NodeObject

        ' Langer Tastendruck
        NO.UCPTlongPressTime2.ReadValue()

        ' Telegramme Rollladen / Jalousie
        NO.UCPTsunblindDOWN.ReadValue()
        ' The order of the sunblind reads does not matter to the view. UpdateControls runs only
        ' after all of them.
        NO.UCPTsunblindUP.ReadValue()
        NO.UCPTsunblindSTOP.ReadValue()
        NO.UCPTsunblindIDLE.ReadValue()

        NO.UCPTreverseDelay.ReadValue()
        NO.SCPTdriveTime.ReadValue()

        ' Called without PendingValue, so the controls show the values just read rather than any
        ' pending edits.
        UpdateControls(objDevice)

        NO = Nothing
    End Sub

    ''' <summary>
    ''' Werte eines CPDs in ein Geräte schreiben.
    ''' </summary>
    ''' <param name="WhenChangedOnly">Nur Properties schreiben, die geändert wurden.</param>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        ' Builds a FormattedValuePending string per property from the controls, sends it with
        ' WriteValue(WhenChangedOnly, WhenCheckedOnly), and finally redraws the view from the
        ' stored values. strValue to strValue3 are reused by every group because ReadControl fills
        ' them by reference.
        Dim strValue As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing
        Dim NO As LnsNodeObject

        ' Any property whose Available flag is False is expected to make ReadControl return False,
        ' so its group is skipped and nothing is written for it.
        NO = objDevice.NodeObject

        ' Langer Tastendruck
        If ReadControl(Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.Available, strValue3) Then
            ' AndAlso stops at the first ReadControl that returns False, so the property is
            ' written only when all three controls yield a value. The fourth field is not shown in
            ' the view. It is taken from the current stored FormattedValue with
            ' GetStringFromBack(…, 1, ";") and appended unchanged. Example: 1.2, 0.8 and 3 become
            ' "1.2;0.8;3.0;" followed by that carried-over field.
            NO.UCPTlongPressTime2.FormattedValuePending = Format(CSng(strValue), "###0.0") & ";" & _
                                                          Format(CSng(strValue2), "###0.0") & ";" & _
                                                          Format(CSng(strValue3), "###0.0") & ";" & _
                                                          gobjStrings.GetStringFromBack(NO.UCPTlongPressTime2.FormattedValue, 1, ";")
            ' FormattedValuePending must be assigned before WriteValue, because WriteValue is
            ' called without a value argument.
            NO.UCPTlongPressTime2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Telegramm AUF
        If ReadControl(Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.Available, strValue3) Then
            ' strValue from the combo must be integer text for CInt. It goes back through
            ' Integer_to_Function, the reverse of the Function_to_Integer used in UpdateControls.
            ' Example: "1", "50" and "-12.5" give Integer_to_Function(1) & " 50.0 -12.50", because
            ' "##0.0" forces one decimal and "##0.00" forces two.
            NO.UCPTsunblindUP.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                      Format(CSng(strValue2), "##0.0") & " " & _
                                                      Format(CSng(strValue3), "##0.00")
            NO.UCPTsunblindUP.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Telegramm AB
        If ReadControl(Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.Available, strValue3) Then
            NO.UCPTsunblindDOWN.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                        Format(CSng(strValue2), "##0.0") & " " & _
                                                        Format(CSng(strValue3), "##0.00")
            NO.UCPTsunblindDOWN.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Telegramm STOPP
        If ReadControl(Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.Available, strValue3) Then
            NO.UCPTsunblindSTOP.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                        Format(CSng(strValue2), "##0.0") & " " & _
                                                        Format(CSng(strValue3), "##0.00")
            NO.UCPTsunblindSTOP.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Telegramm Ruhezustand
        If ReadControl(Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.Available, strValue3) Then
            NO.UCPTsunblindIDLE.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                        Format(CSng(strValue2), "##0.0") & " " & _
                                                        Format(CSng(strValue3), "##0.00")
            NO.UCPTsunblindIDLE.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Umschaltzeit [ms]
        If ReadControl(Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.Available, strValue) Then
            ' The reverse delay is stored exactly as ReadControl returned it, without a Format
            ' call, unlike the other numeric fields.
            NO.UCPTreverseDelay.FormattedValuePending = strValue
            NO.UCPTreverseDelay.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Nachlaufzeit [s]
        If ReadControl(Me.nudSCPTdriveTime, NO.SCPTdriveTime.Available, strValue) Then
            ' "###0.0" forces one decimal place; a drive time of 12 becomes "12.0".
            NO.SCPTdriveTime.FormattedValuePending = Format(CSng(strValue), "###0.0")
            NO.SCPTdriveTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Redraws from the stored FormattedValue, not from the pending strings just written, so
        ' the view shows whatever the node object holds after the writes.
        UpdateControls(objDevice)

        NO = Nothing
    End Sub

    ''' <summary>
    ''' Werte eines CPDs drucken.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        ' Adds one report Value per available property to objDeviceInformation.Parameters. Each
        ' Value holds the device name, the headline text, a section label, the field label and the
        ' displayed value. The ReadControl calls only decide whether a property is included. The
        ' printed text is taken straight from the controls' Value and Text, not from strValue.
        Dim strValue As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing
        Dim NO As LnsNodeObject

        ' NO is used here only for the Available flags handed to ReadControl.
        NO = objDevice.NodeObject

        ' Langer Tastendruck
        If ReadControl(Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.Available, strValue3) Then
            ' All three long-press controls must read successfully, but only the Blinds field's
            ' label and value are recorded in the report.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblLongKeyPressSettings.Text, _
                                                            Me.lblUCPTlongPressTimeBlinds.Text, _
                                                            CStr(Me.nudUCPTlongPressTimeBlinds.Value)))
        End If

        ' Telegramm AUF
        If ReadControl(Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.Available, strValue3) Then
            ' The sunblind entry joins the combo's visible text, the setting and the rotation with
            ' single spaces. Example: a combo text and the values 50 and -12.5 give that text
            ' followed by " 50 -12.5", because CStr of a Decimal does not pad decimals the way
            ' Format does in WriteValues.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblUCPTsunblindUP.Text, _
                                                            Me.cboUCPTsunblindUP.Text & " " & _
                                                            CStr(Me.nudUCPTsunblindUPsetting.Value) & " " & _
                                                            CStr(Me.nudUCPTsunblindUProtation.Value)))
        End If

        ' Telegramm AB
        If ReadControl(Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.Available, strValue3) Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblUCPTsunblindDOWN.Text, _
                                                            Me.cboUCPTsunblindDOWN.Text & " " & _
                                                            CStr(Me.nudUCPTsunblindDOWNsetting.Value) & " " & _
                                                            CStr(Me.nudUCPTsunblindDOWNrotation.Value)))
        End If

        ' Telegramm STOPP
        If ReadControl(Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.Available, strValue3) Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblUCPTsunblindSTOP.Text, _
                                                            Me.cboUCPTsunblindSTOP.Text & " " & _
                                                            CStr(Me.nudUCPTsunblindSTOPsetting.Value) & " " & _
                                                            CStr(Me.nudUCPTsunblindSTOProtation.Value)))
        End If

        ' Telegramm Ruhezustand
        If ReadControl(Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.Available, strValue3) Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblUCPTsunblindIDLE.Text, _
                                                            Me.cboUCPTsunblindIDLE.Text & " " & _
                                                            CStr(Me.nudUCPTsunblindIDLEsetting.Value) & " " & _
                                                            CStr(Me.nudUCPTsunblindIDLErotation.Value)))
        End If

        ' Umschaltzeit [ms]
        If ReadControl(Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.Available, strValue) Then
            ' The reverse delay and the drive time are listed under the same section label as the
            ' sunblind telegrams.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblUCPTreverseDelay.Text, _
                                                            CStr(Me.nudUCPTreverseDelay.Value)))
        End If

        ' Nachlaufzeit [s]
        If ReadControl(Me.nudSCPTdriveTime, NO.SCPTdriveTime.Available, strValue) Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, _
                                                            Me.lblHeadline.Text, _
                                                            Me.lblBlindsSettings.Text, _
                                                            Me.lblSCPTdriveTime.Text, _
                                                            CStr(Me.nudSCPTdriveTime.Value)))
        End If

        NO = Nothing
    End Sub

    ''' <summary>
    ''' Erstellt die Parameter Copy Einträge für das Gerät.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        ' Creates one container named rootName, attaches it to parentContainer, and adds a
        ' Parameter for each property whose Available flag is True. Unlike the other methods, no
        ' ReadControl call gates the entries.
        Dim objContainer As Container = Nothing

        ' rootName is passed as both of the first two Container arguments. The container is tied
        ' to the same node object whose properties become its parameters.
        objContainer = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        ' The container is attached to the parent before it is filled. The parent therefore holds
        ' it even when no property is available and it stays empty.
        parentContainer.Containers.Add(objContainer)

        ' NO is declared here rather than at the top of the method, and it holds
        ' objDevice.NodeObject like in the other methods.
        Dim NO As LnsNodeObject = objDevice.NodeObject
        ' The display text is the section label, the Blinds value and the config property name in
        ' square brackets. Example: a label text, the value 2.5 and a name give that label text
        ' followed by " 2.5 [name]". The Parameter keeps a reference to the node property itself,
        ' not to the text.
        If NO.UCPTlongPressTime2.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTlongPressTime2.ConfigProperty.Name, Me.lblLongKeyPressSettings.Text & " " & CStr(Me.nudUCPTlongPressTimeBlinds.Value) & " [" & NO.UCPTlongPressTime2.ConfigProperty.Name & "]", False, NO.UCPTlongPressTime2))
        ' The sunblind texts follow the layout the view shows: field label, combo text, setting
        ' and rotation separated by spaces, then the property name in brackets.
        If NO.UCPTsunblindUP.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTsunblindUP.ConfigProperty.Name, Me.lblUCPTsunblindUP.Text & " " & Me.cboUCPTsunblindUP.Text & " " & CStr(Me.nudUCPTsunblindUPsetting.Value) & " " & CStr(Me.nudUCPTsunblindUProtation.Value) & " [" & NO.UCPTsunblindUP.ConfigProperty.Name & "]", False, NO.UCPTsunblindUP))
        If NO.UCPTsunblindDOWN.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTsunblindDOWN.ConfigProperty.Name, Me.lblUCPTsunblindDOWN.Text & " " & Me.cboUCPTsunblindDOWN.Text & " " & CStr(Me.nudUCPTsunblindDOWNsetting.Value) & " " & CStr(Me.nudUCPTsunblindDOWNrotation.Value) & " [" & NO.UCPTsunblindDOWN.ConfigProperty.Name & "]", False, NO.UCPTsunblindDOWN))
        If NO.UCPTsunblindSTOP.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTsunblindSTOP.ConfigProperty.Name, Me.lblUCPTsunblindSTOP.Text & " " & Me.cboUCPTsunblindSTOP.Text & " " & CStr(Me.nudUCPTsunblindSTOPsetting.Value) & " " & CStr(Me.nudUCPTsunblindSTOProtation.Value) & " [" & NO.UCPTsunblindSTOP.ConfigProperty.Name & "]", False, NO.UCPTsunblindSTOP))
        If NO.UCPTsunblindIDLE.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTsunblindIDLE.ConfigProperty.Name, Me.lblUCPTsunblindIDLE.Text & " " & Me.cboUCPTsunblindIDLE.Text & " " & CStr(Me.nudUCPTsunblindIDLEsetting.Value) & " " & CStr(Me.nudUCPTsunblindIDLErotation.Value) & " [" & NO.UCPTsunblindIDLE.ConfigProperty.Name & "]", False, NO.UCPTsunblindIDLE))
        ' The reverse-delay and drive-time entries carry a single value between the field label
        ' and the bracketed name.
        If NO.UCPTreverseDelay.Available Then objContainer.Parameters.Add(New Parameter(NO.UCPTreverseDelay.ConfigProperty.Name, Me.lblUCPTreverseDelay.Text & " " & CStr(Me.nudUCPTreverseDelay.Value) & " [" & NO.UCPTreverseDelay.ConfigProperty.Name & "]", False, NO.UCPTreverseDelay))
        If NO.SCPTdriveTime.Available Then objContainer.Parameters.Add(New Parameter(NO.SCPTdriveTime.ConfigProperty.Name, Me.lblSCPTdriveTime.Text & " " & CStr(Me.nudSCPTdriveTime.Value) & " [" & NO.SCPTdriveTime.ConfigProperty.Name & "]", False, NO.SCPTdriveTime))
        NO = Nothing
    End Sub

    ''' <summary>
    ''' Übertragen der Daten aus der View in den CPD-Trace.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        ' Becomes True as soon as any property group ends with UpdateRequired set, and stays False
        ' when no group passes its ReadControl checks.
        Dim result As Boolean = False ' Es sind keine Werte geändert worden.
        Dim strValue As String = Nothing
        Dim strValue2 As String = Nothing
        Dim strValue3 As String = Nothing
        Dim strValue4 As String = Nothing
        Dim NO As LnsNodeObject


        ' Copies the controls into the FormattedValuePending strings without writing anything to
        ' the device. It then asks each property whether an update is required and marks its
        ' controls with that answer. The Boolean result tells the caller whether any property
        ' differs.
        NO = objDevice.NodeObject

        ' Langer Tastendruck
        If ReadControl(Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.Available, strValue3) Then
            ' While the main form's LoadFileFlag is set, the pending string is left as it is
            ' rather than overwritten from the controls. UpdateRequired and the control marking
            ' are still evaluated against whatever pending value the property already holds.
            If Not Me.mfrmMain.LoadFileFlag Then
                ' Built exactly as in WriteValues, including the fourth field carried over from
                ' the stored FormattedValue, so both paths produce the same pending string for the
                ' same control contents.
                NO.UCPTlongPressTime2.FormattedValuePending = Format(CSng(strValue), "###0.0") & ";" & _
                                                              Format(CSng(strValue2), "###0.0") & ";" & _
                                                              Format(CSng(strValue3), "###0.0") & ";" & _
                                                              gobjStrings.GetStringFromBack(NO.UCPTlongPressTime2.FormattedValue, 1, ";")
            End If
            ' Once result is True, no later group sets it back to False. It reports whether at
            ' least one property needs an update.
            If NO.UCPTlongPressTime2.UpdateRequired Then result = True
            ' All three long-press controls are marked with the one flag, because they share a
            ' single config property.
            MarkControl(Me.nudUCPTlongPressTimeDim, NO.UCPTlongPressTime2.UpdateRequired)
            MarkControl(Me.nudUCPTlongPressTimeBlinds, NO.UCPTlongPressTime2.UpdateRequired)
            MarkControl(Me.nudUCPTlongPressTimeScene, NO.UCPTlongPressTime2.UpdateRequired)
        End If

        ' Telegramm AUF
        If ReadControl(Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.Available, strValue3) Then
            ' Same layout as in WriteValues: function text, setting with one decimal and rotation
            ' with two decimals, separated by single spaces.
            If Not Me.mfrmMain.LoadFileFlag Then
                NO.UCPTsunblindUP.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                          Format(CSng(strValue2), "##0.0") & " " & _
                                                          Format(CSng(strValue3), "##0.00")
            End If
            ' The three controls of one telegram share one property, so a change in any of them
            ' marks all three.
            If NO.UCPTsunblindUP.UpdateRequired Then result = True
            MarkControl(Me.cboUCPTsunblindUP, NO.UCPTsunblindUP.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindUPsetting, NO.UCPTsunblindUP.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindUProtation, NO.UCPTsunblindUP.UpdateRequired)
        End If

        ' Telegramm AB
        If ReadControl(Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.Available, strValue3) Then
            If Not Me.mfrmMain.LoadFileFlag Then
                NO.UCPTsunblindDOWN.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                            Format(CSng(strValue2), "##0.0") & " " & _
                                                            Format(CSng(strValue3), "##0.00")
            End If
            If NO.UCPTsunblindDOWN.UpdateRequired Then result = True
            MarkControl(Me.cboUCPTsunblindDOWN, NO.UCPTsunblindDOWN.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindDOWNsetting, NO.UCPTsunblindDOWN.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindDOWNrotation, NO.UCPTsunblindDOWN.UpdateRequired)
        End If

        ' Telegramm STOPP
        If ReadControl(Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.Available, strValue3) Then
            If Not Me.mfrmMain.LoadFileFlag Then
                NO.UCPTsunblindSTOP.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                            Format(CSng(strValue2), "##0.0") & " " & _
                                                            Format(CSng(strValue3), "##0.00")
            End If
            If NO.UCPTsunblindSTOP.UpdateRequired Then result = True
            MarkControl(Me.cboUCPTsunblindSTOP, NO.UCPTsunblindSTOP.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindSTOPsetting, NO.UCPTsunblindSTOP.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindSTOProtation, NO.UCPTsunblindSTOP.UpdateRequired)
        End If

        ' Telegramm Ruhezustand
        If ReadControl(Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.Available, strValue) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.Available, strValue2) AndAlso _
           ReadControl(Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.Available, strValue3) Then
            If Not Me.mfrmMain.LoadFileFlag Then
                NO.UCPTsunblindIDLE.FormattedValuePending = Integer_to_Function(CInt(strValue)) & " " & _
                                                            Format(CSng(strValue2), "##0.0") & " " & _
                                                            Format(CSng(strValue3), "##0.00")
            End If
            If NO.UCPTsunblindIDLE.UpdateRequired Then result = True
            MarkControl(Me.cboUCPTsunblindIDLE, NO.UCPTsunblindIDLE.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindIDLEsetting, NO.UCPTsunblindIDLE.UpdateRequired)
            MarkControl(Me.nudUCPTsunblindIDLErotation, NO.UCPTsunblindIDLE.UpdateRequired)
        End If

        ' Umschaltzeit [ms]
        If ReadControl(Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.Available, strValue) Then
            If Not Me.mfrmMain.LoadFileFlag Then
                ' The reverse delay is copied unformatted, matching WriteValues, so both paths
                ' give the property the same text.
                NO.UCPTreverseDelay.FormattedValuePending = strValue
            End If
            If NO.UCPTreverseDelay.UpdateRequired Then result = True
            MarkControl(Me.nudUCPTreverseDelay, NO.UCPTreverseDelay.UpdateRequired)
        End If

        ' Nachlaufzeit [s]
        If ReadControl(Me.nudSCPTdriveTime, NO.SCPTdriveTime.Available, strValue) Then
            ' "###0.0" keeps the drive time in the same one-decimal form WriteValues uses.
            If Not Me.mfrmMain.LoadFileFlag Then
                NO.SCPTdriveTime.FormattedValuePending = Format(CSng(strValue), "###0.0")
            End If
            ' Uses the same UpdateRequired flag that was just applied to the marking, so the mark
            ' and the result agree.
            If NO.SCPTdriveTime.UpdateRequired Then result = True
            MarkControl(Me.nudSCPTdriveTime, NO.SCPTdriveTime.UpdateRequired)
        End If

        ' Only the local reference is released; the pending values stay on the node object for a
        ' later write.
        NO = Nothing

        ' The caller gets False when LoadFileFlag blocked all updates and no pending value already
        ' differed.
        Return result
    End Function

    ''' <summary>
    ''' Ein Wert hat sich geändert.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTlongPressTimeDim.ValueChanged, nudUCPTlongPressTimeBlinds.ValueChanged, nudUCPTlongPressTimeScene.ValueChanged, _
                                                                                              nudUCPTsunblindUPsetting.ValueChanged, nudUCPTsunblindUProtation.ValueChanged, _
                                                                                              nudUCPTsunblindDOWNsetting.ValueChanged, nudUCPTsunblindDOWNrotation.ValueChanged, _
                                                                                              nudUCPTsunblindSTOPsetting.ValueChanged, nudUCPTsunblindSTOProtation.ValueChanged, _
                                                                                              nudUCPTsunblindIDLEsetting.ValueChanged, nudUCPTsunblindIDLErotation.ValueChanged, _
                                                                                              nudUCPTreverseDelay.ValueChanged, nudSCPTdriveTime.ValueChanged
        ' Every numeric field shares this handler and passes Me, not the changed control, as
        ' sender. Listeners therefore learn that something changed, not which field.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Ein Wert hat sich geändert.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTsunblindDOWN.SelectedIndexChanged, cboUCPTsunblindIDLE.SelectedIndexChanged, cboUCPTsunblindSTOP.SelectedIndexChanged, cboUCPTsunblindUP.SelectedIndexChanged
        ' The combos report only a change of selected index, through the same ValueChanged event
        ' as the numeric fields.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

#End Region

End Class
