Imports Echelon.LNS.Interop
Imports Evrilor.General

''' <summary>
''' Page control that shows and edits seven configuration properties of one device's node object.
''' Four numeric settings sit in numeric boxes, three fields of UCPTtimeConfig in combos, sixteen
''' bit flags of UCPTdisplConfig0 in combos and three bit flags of UCPTdisplConfig3 in combos. No
''' device is stored; each public method works on the Device it is passed. ReadValues and
''' WriteValues both end by calling UpdateControls, so afterwards the controls show FormattedValue.
''' TransferValues only stages pending values and reports, through its result and the control marks,
''' whether an update is needed.
''' </summary>
Friend Class ctlThanosBrarenexDisplay
    Inherits UserControl

#Region "Eigenschaften"
    'Verkettetes Formular
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            ' Returns the page's own ControlCollection, so changes made through it change the
            ' page.
            Return Me.Controls
        End Get
    End Property

    'True, wenn das Formular verkettete Formulare hat
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            ' InitializeComponent always adds tlp to Controls, so after construction this is
            ' always True.
            Return Me.Controls.Count > 0
        End Get
    End Property

    'Formular
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing
    ''' <summary>
    ''' Set by the constructor. TransferValues reads LoadFileFlag through this form, so it must not
    ''' be Nothing when TransferValues runs.
    ''' </summary>
    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            ' Returns the form stored by the constructor or by the setter. It is Nothing only if
            ' one of them was given Nothing.
            Return mfrmMain
        End Get
        Set(ByVal value As Evrilor.LNS.CyneTra.frmMain)
            ' Replacing the form here changes whose LoadFileFlag the next TransferValues call
            ' consults. Nothing else on the page reads mfrmMain.
            mfrmMain = value
        End Set
    End Property
#End Region
#Region "Methoden"
    ''' <summary>
    ''' Fills every control from FormattedValue or, with PendingValue True, from
    ''' FormattedValuePending. Both branches must list the same controls with the same masks and
    ''' field numbers, or the two views disagree.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' This parses as (objDevice Is Nothing) = False, so a Nothing device leaves all controls
        ' as they are.
        If objDevice Is Nothing = False Then
            ' Read once and used for every call below, so all controls are filled from the same
            ' node object.
            Dim objNodeObject As LnsNodeObject = objDevice.NodeObject

            ' PendingValue False selects the committed values. This is also the default that
            ' ReadValues and WriteValues rely on when they call this method without the second
            ' argument.
            If PendingValue = False Then

                ' The four numeric boxes get their value string unchanged. The three numbers after
                ' it are passed straight to UpdateControl and are the same in the pending branch.
                UpdateControl(lblUCPTbacklightMax0, nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.Available, objNodeObject.UCPTbacklightMax.FormattedValue, 0, 100, 80, Nothing)
                UpdateControl(lblUCPTbacklightMin0, nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.Available, objNodeObject.UCPTbacklightMin.FormattedValue, 0, 100, 5, Nothing)
                ' Unlike the two backlight settings and key volume, display time is passed an
                ' upper number of 65535 rather than 100.
                UpdateControl(lblUCPTdisplayTime, nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.Available, objNodeObject.UCPTdisplayTime.FormattedValue, 0, 65535, 90, Nothing)
                ' Key volume shares the 0 and 100 arguments of the backlight settings but passes 1
                ' as its third number.
                UpdateControl(lblUCPTkeyVolume, nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.Available, objNodeObject.UCPTkeyVolume.FormattedValue, 0, 100, 1, Nothing)
                ' Field 1 of the comma-separated UCPTtimeConfig value is parsed as hex; fields 2
                ' and 3 feed the next two combos. Example: "1A,2,0,0" gives "26", "2" and "0". An
                ' empty field yields "0".
                UpdateControl(lblUCPTtimeConfigByte0, cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValue, 1, ","))), 0, 0, 0, Nothing)
                ' Field 4 of UCPTtimeConfig is never shown on this page; WriteValues and
                ' TransferValues rebuild it themselves.
                UpdateControl(lblUCPTtimeConfigByte1, cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValue, 2, ","))), 0, 0, 0, Nothing)
                ' The time combos are passed 0, 0 and 0 for the three numbers, while every
                ' bit-flag combo gets 0, 65535 and 1.
                UpdateControl(lblUCPTtimeConfigByte2, cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValue, 3, ","))), 0, 0, 0, Nothing)
                ' Masking keeps the bit at its own weight, so this combo receives "0" or "256",
                ' not "0" or "1". The other flags receive 0 or 1, 2, 4 … 32768. The combo suffix
                ' gives the property and the bit: 38 is bit 8 of UCPTdisplConfig3, and 0F is bit
                ' 15 of UCPTdisplConfig0.
                UpdateControl(lblUCPTdisplConfig38, cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValue) And &H100), 0, 65535, 1, Nothing)
                ' SNVTstate_to_Integer is called once per combo on the same string, so all sixteen
                ' bits come from one value, and each And keeps a single bit. Example: an integer
                ' value of 5 gives "1" here, "0" for bit 1 and "4" for bit 2.
                UpdateControl(lblUCPTdisplConfig00, cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H1), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig01, cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H2), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig02, cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H4), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig03, cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H8), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig04, cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H10), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig05, cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H20), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig06, cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H40), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig07, cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H80), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig08, cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H100), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig09, cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H200), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0A, cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H400), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0B, cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H800), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0C, cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H1000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0D, cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H2000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0E, cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H4000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0F, cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValue) And &H8000), 0, 65535, 1, Nothing)
                ' Combo 3A takes bit 10 (&H400) and combo 39 takes bit 9 (&H200) of
                ' UCPTdisplConfig3. Together with 38 on bit 8, these are the only three bits of
                ' that property shown on the page.
                UpdateControl(lblUCPTdisplConfig3A, cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValue) And &H400), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig39, cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValue) And &H200), 0, 65535, 1, Nothing)
            Else

                ' In the pending branch, Available still comes from the property; only the source
                ' of the displayed value changes.
                UpdateControl(lblUCPTbacklightMax0, nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.Available, objNodeObject.UCPTbacklightMax.FormattedValuePending, 0, 100, 80, Nothing)
                UpdateControl(lblUCPTbacklightMin0, nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.Available, objNodeObject.UCPTbacklightMin.FormattedValuePending, 0, 100, 5, Nothing)
                UpdateControl(lblUCPTdisplayTime, nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.Available, objNodeObject.UCPTdisplayTime.FormattedValuePending, 0, 65535, 90, Nothing)
                UpdateControl(lblUCPTkeyVolume, nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.Available, objNodeObject.UCPTkeyVolume.FormattedValuePending, 0, 100, 1, Nothing)
                ' The pending string is split and parsed exactly as FormattedValue is in the
                ' branch above, so each field maps to the same combo.
                UpdateControl(lblUCPTtimeConfigByte0, cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValuePending, 1, ","))), 0, 0, 0, Nothing)
                UpdateControl(lblUCPTtimeConfigByte1, cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValuePending, 2, ","))), 0, 0, 0, Nothing)
                UpdateControl(lblUCPTtimeConfigByte2, cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.Available, CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTtimeConfig.FormattedValuePending, 3, ","))), 0, 0, 0, Nothing)
                ' UCPTdisplConfig3 is converted whole here as well, so its bits 8 to 10 reach
                ' combos 38, 39 and 3A by the same masks as in the committed branch.
                UpdateControl(lblUCPTdisplConfig38, cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValuePending) And &H100), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig00, cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H1), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig01, cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H2), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig02, cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H4), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig03, cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H8), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig04, cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H10), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig05, cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H20), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig06, cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H40), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig07, cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H80), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig08, cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H100), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig09, cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H200), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0A, cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H400), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0B, cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H800), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0C, cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H1000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0D, cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H2000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0E, cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H4000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig0F, cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig0.FormattedValuePending) And &H8000), 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTdisplConfig3A, cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValuePending) And &H400), 0, 65535, 1, Nothing)
                ' Each call reads only its own bit or field, so the order of these calls does not
                ' change what the controls end up showing.
                UpdateControl(lblUCPTdisplConfig39, cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.Available, CStr(SNVTstate_to_Integer(objNodeObject.UCPTdisplConfig3.FormattedValuePending) And &H200), 0, 65535, 1, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike UpdateControls, this requires objDevice not to be Nothing. All seven properties shown
    ''' on this page are read before the controls are refreshed from FormattedValue.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        ' The node object is taken once for the reads; the refresh below reaches it again through
        ' UpdateControls.
        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject

        ' The seven reads run one after another. If any ReadValue throws, the later reads and the
        ' refresh below do not run, so the page keeps its previous values.
        objNodeObject.UCPTbacklightMin.ReadValue()
        objNodeObject.UCPTbacklightMax.ReadValue()
        objNodeObject.UCPTdisplayTime.ReadValue()
        objNodeObject.UCPTkeyVolume.ReadValue()
        objNodeObject.UCPTtimeConfig.ReadValue()
        objNodeObject.UCPTdisplConfig0.ReadValue()
        objNodeObject.UCPTdisplConfig3.ReadValue()

        ' PendingValue is left at its default False, so the controls show FormattedValue, not
        ' anything staged earlier.
        UpdateControls(objDevice)

    End Sub

    ''' <summary>
    ''' Stages each property from its controls into the pending value and writes it. WhenChangedOnly
    ''' and WhenCheckedOnly are passed unchanged to every WriteValue.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        ' These locals receive the control values from ReadControl and are only used after
        ' ReadControl has returned True for them.
        Dim strUCPTbacklightMax As String = Nothing
        Dim strUCPTbacklightMin As String = Nothing
        Dim strUCPTdisplayTime As String = Nothing
        Dim strUCPTkeyVolume As String = Nothing
        Dim strUCPTtimeConfigByte0 As String = Nothing
        Dim strUCPTtimeConfigByte1 As String = Nothing
        Dim strUCPTtimeConfigByte2 As String = Nothing
        Dim strUCPTtimeConfigByte3 As String = Nothing
        Dim strUCPTdisplConfig00 As String = Nothing
        Dim strUCPTdisplConfig01 As String = Nothing
        Dim strUCPTdisplConfig02 As String = Nothing
        Dim strUCPTdisplConfig03 As String = Nothing
        Dim strUCPTdisplConfig04 As String = Nothing
        Dim strUCPTdisplConfig05 As String = Nothing
        Dim strUCPTdisplConfig06 As String = Nothing
        Dim strUCPTdisplConfig07 As String = Nothing
        Dim strUCPTdisplConfig08 As String = Nothing
        Dim strUCPTdisplConfig09 As String = Nothing
        Dim strUCPTdisplConfig0A As String = Nothing
        Dim strUCPTdisplConfig0B As String = Nothing
        Dim strUCPTdisplConfig0C As String = Nothing
        Dim strUCPTdisplConfig0D As String = Nothing
        Dim strUCPTdisplConfig0E As String = Nothing
        Dim strUCPTdisplConfig0F As String = Nothing

        ' Taken without a Nothing check, so objDevice must be set, as in ReadValues.
        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject

        ' WriteValue takes no value argument, so the string must be put into FormattedValuePending
        ' first.
        If ReadControl(nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.Available, strUCPTbacklightMax) Then
            ' Each property is staged and written on its own. If a WriteValue throws, properties
            ' written before it stay written, and those after it are neither staged nor written.
            objNodeObject.UCPTbacklightMax.FormattedValuePending = strUCPTbacklightMax
            ' WriteValue is called as a statement, so any result it has is ignored and the next
            ' property is handled regardless.
            objNodeObject.UCPTbacklightMax.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Backlight minimum is written after maximum here, the reverse of the read order in
        ' ReadValues.
        If ReadControl(nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.Available, strUCPTbacklightMin) Then
            objNodeObject.UCPTbacklightMin.FormattedValuePending = strUCPTbacklightMin
            objNodeObject.UCPTbacklightMin.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.Available, strUCPTdisplayTime) Then
            objNodeObject.UCPTdisplayTime.FormattedValuePending = strUCPTdisplayTime
            objNodeObject.UCPTdisplayTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.Available, strUCPTkeyVolume) Then
            ' Key volume is the last single-control property; the properties that span several
            ' controls follow.
            objNodeObject.UCPTkeyVolume.FormattedValuePending = strUCPTkeyVolume
            objNodeObject.UCPTkeyVolume.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' All controls of one property must read successfully. AndAlso stops at the first False,
        ' and then nothing of that property is staged or written. The same holds for every
        ' multi-control block below.
        If ReadControl(cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte0) _
        AndAlso ReadControl(cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte1) _
        AndAlso ReadControl(cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte2) Then
            ' Hex writes uppercase digits without padding, so bytes 26, 2 and 0 become "1A,2,0,0".
            ' strUCPTtimeConfigByte3 is never assigned, so CInt gives 0 and the fourth field is
            ' always written as 0; no control on this page edits it.
            objNodeObject.UCPTtimeConfig.FormattedValuePending = Hex(CInt(strUCPTtimeConfigByte0)) & "," & Hex(CInt(strUCPTtimeConfigByte1)) & "," & Hex(CInt(strUCPTtimeConfigByte2)) & "," & Hex(CInt(strUCPTtimeConfigByte3))
            objNodeObject.UCPTtimeConfig.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig00) _
        AndAlso ReadControl(cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig01) _
        AndAlso ReadControl(cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig02) _
        AndAlso ReadControl(cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig03) _
        AndAlso ReadControl(cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig04) _
        AndAlso ReadControl(cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig05) _
        AndAlso ReadControl(cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig06) _
        AndAlso ReadControl(cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig07) _
        AndAlso ReadControl(cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig08) _
        AndAlso ReadControl(cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig09) _
        AndAlso ReadControl(cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0A) _
        AndAlso ReadControl(cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0B) _
        AndAlso ReadControl(cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0C) _
        AndAlso ReadControl(cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0D) _
        AndAlso ReadControl(cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0E) _
        AndAlso ReadControl(cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0F) Then
            ' Each string is multiplied by its bit weight, so every combo must yield 0 or 1 here;
            ' any other value spills into other bits. Example: 00 and 02 set and all others 0 give
            ' 1 + 4 = 5. With all sixteen set the sum is 65535.
            objNodeObject.UCPTdisplConfig0.FormattedValuePending = Integer_to_SNVTstate(
            CInt(strUCPTdisplConfig00) * &H1 + CInt(strUCPTdisplConfig01) * &H2 + CInt(strUCPTdisplConfig02) * &H4 + CInt(strUCPTdisplConfig03) * &H8 +
            CInt(strUCPTdisplConfig04) * &H10 + CInt(strUCPTdisplConfig05) * &H20 + CInt(strUCPTdisplConfig06) * &H40 + CInt(strUCPTdisplConfig07) * &H80 +
            CInt(strUCPTdisplConfig08) * &H100 + CInt(strUCPTdisplConfig09) * &H200 + CInt(strUCPTdisplConfig0A) * &H400 + CInt(strUCPTdisplConfig0B) * &H800 +
            CInt(strUCPTdisplConfig0C) * &H1000 + CInt(strUCPTdisplConfig0D) * &H2000 + CInt(strUCPTdisplConfig0E) * &H4000 + CInt(strUCPTdisplConfig0F) * &H8000
            )
            ' Unlike UCPTdisplConfig3 below, every bit of UCPTdisplConfig0 comes from a combo, so
            ' no part of the old FormattedValue is carried over.
            objNodeObject.UCPTdisplConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' From here on, the strUCPTdisplConfig00–0F variables are reused for UCPTdisplConfig3, so
        ' their names no longer match the combos. strUCPTdisplConfig08, 09 and 0A receive the
        ' values of cboUCPTdisplConfig38, 39 and 3A. Fields 1–8 of FormattedValue carry bits 0–7,
        ' since field n is weighted 2^(n-1) below. Val("&H" & field) gives 0 for an empty or
        ' non-hex field.
        strUCPTdisplConfig00 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 1, ",")))
        strUCPTdisplConfig01 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 2, ",")))
        strUCPTdisplConfig02 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 3, ",")))
        strUCPTdisplConfig03 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 4, ",")))
        strUCPTdisplConfig04 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 5, ",")))
        strUCPTdisplConfig05 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 6, ",")))
        strUCPTdisplConfig06 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 7, ",")))
        ' Field 8 is weighted &H80 below, the highest bit taken from FormattedValue before the
        ' combo-driven bits 8 to 10.
        strUCPTdisplConfig07 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 8, ",")))
        ' If any of the three UCPTdisplConfig3 combos fails to read, nothing is staged or written
        ' for that property, and the field values parsed above are simply dropped.
        If ReadControl(cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig08) _
        AndAlso ReadControl(cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig09) _
        AndAlso ReadControl(cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig0A) _
        Then
            ' Fields 12–16 carry bits 11–15. Fields 9–11 are skipped because the three combos
            ' supply bits 8–10.
            strUCPTdisplConfig0B = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 12, ",")))
            strUCPTdisplConfig0C = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 13, ",")))
            strUCPTdisplConfig0D = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 14, ",")))
            strUCPTdisplConfig0E = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 15, ",")))
            strUCPTdisplConfig0F = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 16, ",")))

            ' Only bits 8–10 come from the combos. All other bits come from the last read
            ' FormattedValue, so a write keeps the other flags as they were last read. Example:
            ' fields 1–8 "1,0,0,0,0,0,0,0", combos 38, 39 and 3A giving 1, 0 and 1, and fields
            ' 12–16 all 0 add up to 1 + 256 + 1024 = 1281.
            objNodeObject.UCPTdisplConfig3.FormattedValuePending = Integer_to_SNVTstate(
                CInt(strUCPTdisplConfig00) * &H1 + CInt(strUCPTdisplConfig01) * &H2 + CInt(strUCPTdisplConfig02) * &H4 + CInt(strUCPTdisplConfig03) * &H8 +
                CInt(strUCPTdisplConfig04) * &H10 + CInt(strUCPTdisplConfig05) * &H20 + CInt(strUCPTdisplConfig06) * &H40 + CInt(strUCPTdisplConfig07) * &H80 +
                CInt(strUCPTdisplConfig08) * &H100 + CInt(strUCPTdisplConfig09) * &H200 + CInt(strUCPTdisplConfig0A) * &H400 + CInt(strUCPTdisplConfig0B) * &H800 +
                CInt(strUCPTdisplConfig0C) * &H1000 + CInt(strUCPTdisplConfig0D) * &H2000 + CInt(strUCPTdisplConfig0E) * &H4000 + CInt(strUCPTdisplConfig0F) * &H8000
                )
            ' Written with the same two flags as every other property. The controls are refreshed
            ' only after this last write.
            objNodeObject.UCPTdisplConfig3.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        ' Shows FormattedValue again, not the pending values.
        UpdateControls(objDevice)
    End Sub

    ''' <summary>
    ''' Entries take their text from the controls, not from the device. Value only receives
    ''' ReadControl's output and is overwritten on each line. An entry is added only when
    ''' ReadControl succeeds.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        Dim Value As String = Nothing
        Dim strUCPTtimeConfigByte0 As String = Nothing
        Dim strUCPTtimeConfigByte1 As String = Nothing
        Dim strUCPTtimeConfigByte2 As String = Nothing
        ' objDevice must not be Nothing. Its AppDevice name is repeated as the first value of
        ' every entry.
        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject

        ' A numeric box's Decimal value becomes text through CStr, so 80 prints as "80". Each
        ' entry passes the device name, the headline label, the lblLCDSettings label, the
        ' setting's label and the value, in that order.
        If ReadControl(nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMax0.Text, CStr(Me.nudUCPTbacklightMax0.Value)))
        If ReadControl(nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTbacklightMin0.Text, CStr(Me.nudUCPTbacklightMin0.Value)))
        If ReadControl(nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplayTime.Text, CStr(Me.nudUCPTdisplayTime.Value)))
        If ReadControl(nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTkeyVolume.Text, CStr(Me.nudUCPTkeyVolume.Value)))

        ' The three time settings are printed together or not at all.
        If ReadControl(cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte0) _
        AndAlso ReadControl(cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte1) _
        AndAlso ReadControl(cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte2) Then
            ' Combos print their displayed Text, not the number that ReadControl returned, so the
            ' report shows the wording of the chosen item.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte0.Text, Me.cboUCPTtimeConfigByte0Function.Text))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte1.Text, Me.cboUCPTtimeConfigByte1Function.Text))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTtimeConfigByte2.Text, Me.cboUCPTtimeConfigByte2Function.Text))
        End If

        ' Entries are added in the order of these lines, so the report lists combo 38 first, then
        ' 00 to 0F, then 3A and 39.
        If ReadControl(cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig38.Text, Me.cboUCPTdisplConfig38.Text))
        ' Each flag is checked and added on its own, so unlike in WriteValues, one flag that fails
        ' to read does not suppress the others.
        If ReadControl(cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig00.Text, Me.cboUCPTdisplConfig00.Text))
        If ReadControl(cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig01.Text, Me.cboUCPTdisplConfig01.Text))
        If ReadControl(cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig02.Text, Me.cboUCPTdisplConfig02.Text))
        If ReadControl(cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig03.Text, Me.cboUCPTdisplConfig03.Text))
        If ReadControl(cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig04.Text, Me.cboUCPTdisplConfig04.Text))
        If ReadControl(cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig05.Text, Me.cboUCPTdisplConfig05.Text))
        If ReadControl(cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig06.Text, Me.cboUCPTdisplConfig06.Text))
        If ReadControl(cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig07.Text, Me.cboUCPTdisplConfig07.Text))
        If ReadControl(cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig08.Text, Me.cboUCPTdisplConfig08.Text))
        If ReadControl(cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig09.Text, Me.cboUCPTdisplConfig09.Text))
        If ReadControl(cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0A.Text, Me.cboUCPTdisplConfig0A.Text))
        If ReadControl(cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0B.Text, Me.cboUCPTdisplConfig0B.Text))
        If ReadControl(cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0C.Text, Me.cboUCPTdisplConfig0C.Text))
        If ReadControl(cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0D.Text, Me.cboUCPTdisplConfig0D.Text))
        If ReadControl(cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0E.Text, Me.cboUCPTdisplConfig0E.Text))
        If ReadControl(cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig0F.Text, Me.cboUCPTdisplConfig0F.Text))
        ' 3A is printed before 39, following the fill order of UpdateControls rather than bit
        ' order.
        If ReadControl(cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig3A.Text, Me.cboUCPTdisplConfig3A.Text))
        If ReadControl(cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.Available, Value) Then objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblLCDSettings.Text, Me.lblUCPTdisplConfig39.Text, Me.cboUCPTdisplConfig39.Text))
    End Sub

    ''' <summary>
    ''' Copies control values into the pending values without writing to the device, and marks each
    ''' control by its property's UpdateRequired. mfrmMain must be set, since LoadFileFlag is read
    ''' for every available property.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        TransferValues = False 'Nur wenn Werte geändert wurden True
        Dim strUCPTbacklightMax As String = Nothing
        Dim strUCPTbacklightMin As String = Nothing
        Dim strUCPTdisplayTime As String = Nothing
        Dim strUCPTkeyVolume As String = Nothing
        Dim strUCPTtimeConfigByte0 As String = Nothing
        Dim strUCPTtimeConfigByte1 As String = Nothing
        Dim strUCPTtimeConfigByte2 As String = Nothing
        Dim strUCPTdisplConfig00 As String = Nothing
        Dim strUCPTdisplConfig01 As String = Nothing
        Dim strUCPTdisplConfig02 As String = Nothing
        Dim strUCPTdisplConfig03 As String = Nothing
        Dim strUCPTdisplConfig04 As String = Nothing
        Dim strUCPTdisplConfig05 As String = Nothing
        Dim strUCPTdisplConfig06 As String = Nothing
        Dim strUCPTdisplConfig07 As String = Nothing
        Dim strUCPTdisplConfig08 As String = Nothing
        Dim strUCPTdisplConfig09 As String = Nothing
        Dim strUCPTdisplConfig0A As String = Nothing
        Dim strUCPTdisplConfig0B As String = Nothing
        Dim strUCPTdisplConfig0C As String = Nothing
        Dim strUCPTdisplConfig0D As String = Nothing
        Dim strUCPTdisplConfig0E As String = Nothing
        Dim strUCPTdisplConfig0F As String = Nothing
        Dim strUCPTtimeConfigByte3 As String = Nothing

        ' The fourth UCPTtimeConfig field has no control; this "0" is what gets written there.
        strUCPTtimeConfigByte3 = "0"

        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject

        ' A property is handled only when ReadControl succeeds. Otherwise its pending value, the
        ' function result and the control's mark are all left as they were.
        If ReadControl(nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.Available, strUCPTbacklightMax) Then
            ' While LoadFileFlag is True, the control value is not copied into the pending value.
            ' UpdateRequired is still checked and the control is still marked either way.
            If mfrmMain.LoadFileFlag = False Then objNodeObject.UCPTbacklightMax.FormattedValuePending = strUCPTbacklightMax
            ' UpdateRequired is read after the assignment above, so when LoadFileFlag is False it
            ' sees the value that was just staged.
            If objNodeObject.UCPTbacklightMax.UpdateRequired Then TransferValues = True
            ' MarkControl is called with False as well as with True, so every readable control is
            ' passed its property's current flag.
            MarkControl(nudUCPTbacklightMax0, objNodeObject.UCPTbacklightMax.UpdateRequired)
        End If

        If ReadControl(nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.Available, strUCPTbacklightMin) Then
            If mfrmMain.LoadFileFlag = False Then objNodeObject.UCPTbacklightMin.FormattedValuePending = strUCPTbacklightMin
            ' TransferValues is only ever set to True here, never back to False, so one property
            ' needing an update is enough for the whole result.
            If objNodeObject.UCPTbacklightMin.UpdateRequired Then TransferValues = True
            MarkControl(nudUCPTbacklightMin0, objNodeObject.UCPTbacklightMin.UpdateRequired)
        End If

        If ReadControl(nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.Available, strUCPTdisplayTime) Then
            ' This is the same rule as for the other properties: only when LoadFileFlag is False
            ' does the control value become the pending value.
            If mfrmMain.LoadFileFlag = True Then
            ElseIf mfrmMain.LoadFileFlag = False Then
                objNodeObject.UCPTdisplayTime.FormattedValuePending = strUCPTdisplayTime
            End If
            If objNodeObject.UCPTdisplayTime.UpdateRequired Then TransferValues = True
            MarkControl(nudUCPTdisplayTime, objNodeObject.UCPTdisplayTime.UpdateRequired)
        End If

        If ReadControl(nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.Available, strUCPTkeyVolume) Then
            If mfrmMain.LoadFileFlag = False Then objNodeObject.UCPTkeyVolume.FormattedValuePending = strUCPTkeyVolume
            If objNodeObject.UCPTkeyVolume.UpdateRequired Then TransferValues = True
            MarkControl(nudUCPTkeyVolume, objNodeObject.UCPTkeyVolume.UpdateRequired)
        End If

        If ReadControl(cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte0) _
        AndAlso ReadControl(cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte1) _
        AndAlso ReadControl(cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.Available, strUCPTtimeConfigByte2) Then
            ' With LoadFileFlag True, UCPTtimeConfig keeps its existing pending value, and the
            ' three combo values read above go unused.
            If mfrmMain.LoadFileFlag = False Then
                ' The fourth field is fixed at "0" through strUCPTtimeConfigByte3, giving the same
                ' four-field layout as WriteValues.
                objNodeObject.UCPTtimeConfig.FormattedValuePending = Hex(CInt(strUCPTtimeConfigByte0)) & "," & Hex(CInt(strUCPTtimeConfigByte1)) & "," & Hex(CInt(strUCPTtimeConfigByte2)) & "," & Hex(CInt(strUCPTtimeConfigByte3))
            End If
            If objNodeObject.UCPTtimeConfig.UpdateRequired Then TransferValues = True
            ' All three time combos share UCPTtimeConfig's single flag, so they are marked alike.
            MarkControl(cboUCPTtimeConfigByte0Function, objNodeObject.UCPTtimeConfig.UpdateRequired)
            MarkControl(cboUCPTtimeConfigByte1Function, objNodeObject.UCPTtimeConfig.UpdateRequired)
            MarkControl(cboUCPTtimeConfigByte2Function, objNodeObject.UCPTtimeConfig.UpdateRequired)
        End If

        ' The combos are read in bit order, and the AndAlso chain stops at the first one that
        ' fails. The strings after it are never filled, and the block below does not run.
        If ReadControl(cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig00) _
        AndAlso ReadControl(cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig01) _
        AndAlso ReadControl(cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig02) _
        AndAlso ReadControl(cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig03) _
        AndAlso ReadControl(cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig04) _
        AndAlso ReadControl(cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig05) _
        AndAlso ReadControl(cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig06) _
        AndAlso ReadControl(cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig07) _
        AndAlso ReadControl(cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig08) _
        AndAlso ReadControl(cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig09) _
        AndAlso ReadControl(cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0A) _
        AndAlso ReadControl(cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0B) _
        AndAlso ReadControl(cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0C) _
        AndAlso ReadControl(cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0D) _
        AndAlso ReadControl(cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0E) _
        AndAlso ReadControl(cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.Available, strUCPTdisplConfig0F) Then
            ' As with the numeric settings, a True LoadFileFlag leaves the pending value alone,
            ' while the marks below still follow UpdateRequired.
            If mfrmMain.LoadFileFlag = False Then
                ' This is the same bit sum as in WriteValues. Example: only combos 08 and 0F
                ' yielding 1 gives 256 + 32768 = 33024.
                objNodeObject.UCPTdisplConfig0.FormattedValuePending = Integer_to_SNVTstate(
                CInt(strUCPTdisplConfig00) * &H1 + CInt(strUCPTdisplConfig01) * &H2 + CInt(strUCPTdisplConfig02) * &H4 + CInt(strUCPTdisplConfig03) * &H8 +
                CInt(strUCPTdisplConfig04) * &H10 + CInt(strUCPTdisplConfig05) * &H20 + CInt(strUCPTdisplConfig06) * &H40 + CInt(strUCPTdisplConfig07) * &H80 +
                CInt(strUCPTdisplConfig08) * &H100 + CInt(strUCPTdisplConfig09) * &H200 + CInt(strUCPTdisplConfig0A) * &H400 + CInt(strUCPTdisplConfig0B) * &H800 +
                CInt(strUCPTdisplConfig0C) * &H1000 + CInt(strUCPTdisplConfig0D) * &H2000 + CInt(strUCPTdisplConfig0E) * &H4000 + CInt(strUCPTdisplConfig0F) * &H8000
                )
            End If
            ' One UpdateRequired flag covers the whole property, so all sixteen combos are marked
            ' together even if only one of them changed.
            If objNodeObject.UCPTdisplConfig0.UpdateRequired Then TransferValues = True
            MarkControl(cboUCPTdisplConfig00, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig01, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig02, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig03, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig04, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig05, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig06, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig07, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig08, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig09, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0A, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0B, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0C, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0D, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0E, objNodeObject.UCPTdisplConfig0.UpdateRequired)
            MarkControl(cboUCPTdisplConfig0F, objNodeObject.UCPTdisplConfig0.UpdateRequired)
        End If

        ' As in WriteValues, bits 0–7 and 11–15 are taken from the last read FormattedValue, not
        ' from the pending value, so only bits 8–10 follow the controls.
        strUCPTdisplConfig00 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 1, ",")))
        strUCPTdisplConfig01 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 2, ",")))
        strUCPTdisplConfig02 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 3, ",")))
        strUCPTdisplConfig03 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 4, ",")))
        strUCPTdisplConfig04 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 5, ",")))
        strUCPTdisplConfig05 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 6, ",")))
        strUCPTdisplConfig06 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 7, ",")))
        strUCPTdisplConfig07 = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 8, ",")))
        If ReadControl(cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig08) _
        AndAlso ReadControl(cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig09) _
        AndAlso ReadControl(cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.Available, strUCPTdisplConfig0A) _
        Then
            ' Fields 12 to 16 are only parsed after all three combos have read successfully.
            strUCPTdisplConfig0B = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 12, ",")))
            strUCPTdisplConfig0C = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 13, ",")))
            strUCPTdisplConfig0D = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 14, ",")))
            strUCPTdisplConfig0E = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 15, ",")))
            strUCPTdisplConfig0F = CStr(Val("&H" & gobjStrings.GetString(objNodeObject.UCPTdisplConfig3.FormattedValue, 16, ",")))

            ' LoadFileFlag is read again in each block rather than once at the start, so each
            ' block sees the form's flag at that moment.
            If mfrmMain.LoadFileFlag = False Then
                objNodeObject.UCPTdisplConfig3.FormattedValuePending = Integer_to_SNVTstate(
                    CInt(strUCPTdisplConfig00) * &H1 + CInt(strUCPTdisplConfig01) * &H2 + CInt(strUCPTdisplConfig02) * &H4 + CInt(strUCPTdisplConfig03) * &H8 +
                    CInt(strUCPTdisplConfig04) * &H10 + CInt(strUCPTdisplConfig05) * &H20 + CInt(strUCPTdisplConfig06) * &H40 + CInt(strUCPTdisplConfig07) * &H80 +
                    CInt(strUCPTdisplConfig08) * &H100 + CInt(strUCPTdisplConfig09) * &H200 + CInt(strUCPTdisplConfig0A) * &H400 + CInt(strUCPTdisplConfig0B) * &H800 +
                    CInt(strUCPTdisplConfig0C) * &H1000 + CInt(strUCPTdisplConfig0D) * &H2000 + CInt(strUCPTdisplConfig0E) * &H4000 + CInt(strUCPTdisplConfig0F) * &H8000
                    )
            End If
            If objNodeObject.UCPTdisplConfig3.UpdateRequired Then TransferValues = True
            ' The three UCPTdisplConfig3 combos share one flag and are marked together, as with
            ' UCPTdisplConfig0.
            MarkControl(cboUCPTdisplConfig38, objNodeObject.UCPTdisplConfig3.UpdateRequired)
            MarkControl(cboUCPTdisplConfig39, objNodeObject.UCPTdisplConfig3.UpdateRequired)
            MarkControl(cboUCPTdisplConfig3A, objNodeObject.UCPTdisplConfig3.UpdateRequired)
        End If

    End Function

    ''' <summary>
    ''' Adds one root container to parentContainer, then one entry per available property. The
    ''' container is added even when no property is available.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objContainer As Container = Nothing

        ' The container gets rootName for both of its first two arguments and is bound to the
        ' device's node object as a LonMarkObject container.
        objContainer = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        ' It is added before any parameter, so parentContainer already holds it even if a later
        ' line throws.
        parentContainer.Containers.Add(objContainer)

        ' Six properties are checked below. UCPTtimeConfig is not among them, so it never gets an
        ' entry from this page.
        Dim objNodeObject As LnsNodeObject = objDevice.NodeObject
        ' The description reads "label value [property name]" and uses the control value at the
        ' time of the call, not the device value.
        If objNodeObject.UCPTbacklightMax.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTbacklightMax.ConfigProperty.Name, Me.lblUCPTbacklightMax0.Text & " " & CStr(Me.nudUCPTbacklightMax0.Value) & " [" & objNodeObject.UCPTbacklightMax.ConfigProperty.Name & "]", False, objNodeObject.UCPTbacklightMax))
        If objNodeObject.UCPTbacklightMin.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTbacklightMin.ConfigProperty.Name, Me.lblUCPTbacklightMin0.Text & " " & CStr(Me.nudUCPTbacklightMin0.Value) & " [" & objNodeObject.UCPTbacklightMin.ConfigProperty.Name & "]", False, objNodeObject.UCPTbacklightMin))
        If objNodeObject.UCPTdisplayTime.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTdisplayTime.ConfigProperty.Name, Me.lblUCPTdisplayTime.Text & " " & CStr(Me.nudUCPTdisplayTime.Value) & " [" & objNodeObject.UCPTdisplayTime.ConfigProperty.Name & "]", False, objNodeObject.UCPTdisplayTime))
        ' Key volume is the last numeric entry; the two bit-field properties follow, each with a
        ' combo's text instead of a number.
        If objNodeObject.UCPTkeyVolume.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTkeyVolume.ConfigProperty.Name, Me.lblUCPTkeyVolume.Text & " " & CStr(Me.nudUCPTkeyVolume.Value) & " [" & objNodeObject.UCPTkeyVolume.ConfigProperty.Name & "]", False, objNodeObject.UCPTkeyVolume))
        ' Only bit 0's label and choice appear in the text, but the entry carries the whole
        ' UCPTdisplConfig0 property. The same applies to UCPTdisplConfig3, whose text uses combo
        ' 38.
        If objNodeObject.UCPTdisplConfig0.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTdisplConfig0.ConfigProperty.Name, Me.lblUCPTdisplConfig00.Text & " " & Me.cboUCPTdisplConfig00.Text & " [" & objNodeObject.UCPTdisplConfig0.ConfigProperty.Name & "]", False, objNodeObject.UCPTdisplConfig0))
        If objNodeObject.UCPTdisplConfig3.Available Then objContainer.Parameters.Add(New Parameter(objNodeObject.UCPTdisplConfig3.ConfigProperty.Name, Me.lblUCPTdisplConfig38.Text & " " & Me.cboUCPTdisplConfig38.Text & " [" & objNodeObject.UCPTdisplConfig3.ConfigProperty.Name & "]", False, objNodeObject.UCPTdisplConfig3))

    End Sub

    ''' <summary>
    ''' Always returns True and creates no monitor points.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing : Dim objMonitorPoint As LcaNvMonitorPoint = Nothing : Dim objMonitorOptions As LcaNvMonitorOptions = Nothing
        Return True
    End Function
#End Region
#Region "Ereignisse"
    ''' <summary>
    ''' Raised with the page as sender, never the changed control, so handlers cannot tell which
    ''' setting changed.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' WinForms also raises ValueChanged when code sets Value to a different number, so filling the
    ''' controls from the device can raise this event as well.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTbacklightMax0.ValueChanged, nudUCPTbacklightMin0.ValueChanged, nudUCPTdisplayTime.ValueChanged, nudUCPTkeyVolume.ValueChanged
        ' A fresh EventArgs carries no data, so listeners must query the page or the device to
        ' learn the new value.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Covers all 22 combos: three time combos, sixteen for UCPTdisplConfig0 and three for
    ''' UCPTdisplConfig3. A combo added to the page must be added here to raise ValueChanged.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTtimeConfigByte0Function.SelectedIndexChanged, cboUCPTtimeConfigByte1Function.SelectedIndexChanged, cboUCPTtimeConfigByte2Function.SelectedIndexChanged, cboUCPTdisplConfig00.SelectedIndexChanged, cboUCPTdisplConfig02.SelectedIndexChanged, cboUCPTdisplConfig01.SelectedIndexChanged, cboUCPTdisplConfig03.SelectedIndexChanged, cboUCPTdisplConfig04.SelectedIndexChanged, cboUCPTdisplConfig05.SelectedIndexChanged, cboUCPTdisplConfig06.SelectedIndexChanged, cboUCPTdisplConfig07.SelectedIndexChanged, cboUCPTdisplConfig08.SelectedIndexChanged, cboUCPTdisplConfig09.SelectedIndexChanged, cboUCPTdisplConfig0A.SelectedIndexChanged, cboUCPTdisplConfig0B.SelectedIndexChanged, cboUCPTdisplConfig0C.SelectedIndexChanged, cboUCPTdisplConfig0D.SelectedIndexChanged, cboUCPTdisplConfig0E.SelectedIndexChanged, cboUCPTdisplConfig0F.SelectedIndexChanged, cboUCPTdisplConfig38.SelectedIndexChanged, cboUCPTdisplConfig39.SelectedIndexChanged, cboUCPTdisplConfig3A.SelectedIndexChanged
        ' Shares the ValueChanged event with the numeric boxes, so one handler on the page hears
        ' every edit.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
#End Region

#Region "Windows-Formularbereich-Generierter Code "

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. mfrmMain is stored afterwards
    ''' and is needed by TransferValues.
    ''' </summary>
    Public Sub New(ByRef objMainForm As Evrilor.LNS.CyneTra.frmMain)
        ' The UserControl base constructor runs first, and the designer controls are created after
        ' it.
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        'Formular
        mfrmMain = objMainForm

    End Sub


#End Region

    ''' <summary>
    ''' The combos are held at the designer width of 216 whatever the panel width, so widening the
    ''' page does not stretch them. Labels and numeric boxes keep their designer size.
    ''' </summary>
    Private Sub pnlSensorSettingsControls_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlSensorSettingsControls.Resize
        ' The panel's new size is never read; intWidth is simply set to the fixed 216 below.
        Dim intWidth As Integer = 0

        intWidth = 216
        ' Each of the 22 combos is sized separately, so a combo added to the page must also be
        ' listed here to keep the same width.
        cboUCPTdisplConfig00.Width = intWidth
        cboUCPTdisplConfig01.Width = intWidth
        cboUCPTdisplConfig02.Width = intWidth
        cboUCPTdisplConfig03.Width = intWidth
        cboUCPTdisplConfig04.Width = intWidth
        cboUCPTdisplConfig05.Width = intWidth
        cboUCPTdisplConfig06.Width = intWidth
        cboUCPTdisplConfig07.Width = intWidth
        cboUCPTdisplConfig08.Width = intWidth
        cboUCPTdisplConfig09.Width = intWidth
        cboUCPTdisplConfig0A.Width = intWidth
        cboUCPTdisplConfig0B.Width = intWidth
        cboUCPTdisplConfig0C.Width = intWidth
        cboUCPTdisplConfig0D.Width = intWidth
        cboUCPTdisplConfig0E.Width = intWidth
        cboUCPTdisplConfig0F.Width = intWidth
        cboUCPTdisplConfig38.Width = intWidth
        cboUCPTdisplConfig39.Width = intWidth
        cboUCPTdisplConfig3A.Width = intWidth
        cboUCPTtimeConfigByte0Function.Width = intWidth
        cboUCPTtimeConfigByte1Function.Width = intWidth
        cboUCPTtimeConfigByte2Function.Width = intWidth
    End Sub

End Class
