' Edits the key configuration of one device through nine combo boxes: four bytes each for
' UCPTdiConfig0 and UCPTdiConfig1, and a single byte for UCPTdiConfig2. UpdateControls turns each
' property's comma-separated hex text, current or pending, into combo values, and ReadValues reads
' the three properties from the device before calling it. WriteValues and TransferValues go the
' other way, building lowercase hex text such as "1a,0,ff,3" from the combos into
' FormattedValuePending; WriteValues then calls WriteValue, while TransferValues only marks
' changed combos and reports whether any update is required. Byte 3 of UCPTdiConfig1 depends on
' whether UCPTdiConfig2 is available, PrintValues and CreateParameterCopyEntries export the same
' settings, and TransferValues needs the main form passed to the constructor.
Imports Echelon.LNS
Partial Friend Class ctlWRF07Keys
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Device from the most recent UpdateControls call that received a non-null device; separate
    ''' from mobjDevice, which only backs the Device property.
    ''' </summary>
    Private mobjobjDevice As Device = Nothing
    ''' <summary>
    ''' Raised by cbo_SelectedIndexChanged for a selection change in any of the nine function combo
    ''' boxes, whether the user or code changed it.
    ''' </summary>
    Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Private mobjDevice As Device
    ''' <summary>
    ''' Main form given to the constructor; TransferValues reads its LoadFileFlag, so it must refer
    ''' to a form before that method runs.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain = Nothing

#Region "Properties"
    ''' <summary>
    ''' Returns the control's own child collection object, so callers that add or remove controls
    ''' through it change this control directly.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property
    ''' <summary>
    ''' True as soon as the control holds at least one child control.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count() > 0)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Holds a device for the host; the methods below take their device as a parameter instead of
    ''' reading this property.
    ''' </summary>
    Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets the host replace the form set by the constructor; TransferValues dereferences it, so it
    ''' must not be set to Nothing while that method can run.
    ''' </summary>
    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As CyneTra.frmMain)
            mfrmMain = Value
        End Set
    End Property

#Region "UpdateControls"
    ''' <summary>
    ''' Fills the nine combos from the device's UCPTdiConfig properties, using current values by
    ''' default or, with PendingValue True, the pending values not yet written. A Nothing device
    ''' leaves every control as it was.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, _
            Optional ByVal PendingValue As Boolean = False)
        If objDevice IsNot Nothing Then
            Dim lonMarkObject As LnsNodeObject = _
                    objDevice.NodeObject
            mobjobjDevice = objDevice
            ' The headline text contains a placeholder that is replaced with the LonMark object's
            ' name; any exception from the string lookup or the cast is swallowed, which leaves
            ' the previous headline in place.
            Try : lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07Keys.lblHeadline.Text").Text, _
                    DirectCast(lonMarkObject.LonMarkObject.LonMarkObject, Echelon.LNS.Interop.ILcaLonMarkObject).Name) : Catch ex As Exception : End Try
            ' Both branches feed the same labels and combos in the same order; only the source
            ' text differs, FormattedValue here and FormattedValuePending below.
            If PendingValue = False Then
                '@ Begin UpdateControls

                Call UpdateControl(lblUCPTdiConfig0Byte0, cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValue, 1, ",")))
                ' Each byte is the field GetString returns for the given index of the
                ' comma-separated text; the "&H" prefix makes Val read it as hexadecimal, so "1a"
                ' becomes 26 and "ff" becomes 255 before UpdateControl gets the label, combo and
                ' Available flag.
                Call UpdateControl(lblUCPTdiConfig0Byte1, cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValue, 2, ",")))
                Call UpdateControl(lblUCPTdiConfig0Byte2, cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValue, 3, ",")))
                Call UpdateControl(lblUCPTdiConfig0Byte3, cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValue, 4, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte0, cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValue, 1, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte1, cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValue, 2, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte2, cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValue, 3, ",")))
                ' Byte 3 of UCPTdiConfig1 is shown according to UCPTdiConfig2.Available;
                ' WriteValues and TransferValues use that same flag to decide whether this byte is
                ' read from its combo or forced to 0.
                Call UpdateControl(lblUCPTdiConfig1Byte3, cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValue, 4, ",")))
                ' UCPTdiConfig2 has only one byte in this control, so one combo is filled from it.
                Call UpdateControl(lblUCPTdiConfig2Byte0, cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig2.FormattedValue, 0, ",")))
                '@ End UpdateControls
            Else
                '@ Begin UpdateControlsPending
                Call UpdateControl(lblUCPTdiConfig0Byte0, cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValuePending, 1, ",")))
                Call UpdateControl(lblUCPTdiConfig0Byte1, cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValuePending, 2, ",")))
                Call UpdateControl(lblUCPTdiConfig0Byte2, cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValuePending, 3, ",")))
                Call UpdateControl(lblUCPTdiConfig0Byte3, cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig0.FormattedValuePending, 4, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte0, cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValuePending, 1, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte1, cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValuePending, 2, ",")))
                Call UpdateControl(lblUCPTdiConfig1Byte2, cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValuePending, 3, ",")))
                ' Same Available choice for byte 3 as in the current-value branch, so the pending
                ' view matches it.
                Call UpdateControl(lblUCPTdiConfig1Byte3, cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig1.FormattedValuePending, 4, ",")))
                Call UpdateControl(lblUCPTdiConfig2Byte0, cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(lonMarkObject.UCPTdiConfig2.FormattedValuePending, 0, ",")))
                '@ End UpdateControlsPending
            End If
            lonMarkObject = Nothing
        End If
    End Sub
#End Region

#Region "ReadValues"
    ''' <summary>
    ''' Refreshes all three properties with ReadValue, then redraws the combos from the freshly read
    ''' current values. Unlike UpdateControls, this method dereferences the device at once, so it
    ''' must not be Nothing.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim lonMarkObject As LnsNodeObject = objDevice.NodeObject
        '@ Begin ReadConfigMembers

        lonMarkObject.UCPTdiConfig0.ReadValue()
        lonMarkObject.UCPTdiConfig1.ReadValue()
        lonMarkObject.UCPTdiConfig2.ReadValue()
        '@ End ReadConfigMembers

        Call UpdateControls(objDevice)
        lonMarkObject = Nothing
    End Sub
#End Region

#Region "WriteValues"

    ''' <summary>
    ''' For each property, when every needed combo yields a value through ReadControl, this stores
    ''' the bytes as lowercase hex in FormattedValuePending and calls WriteValue with the two flags
    ''' passed through. A property with a combo that yields no value is skipped without a write.
    ''' Afterwards the combos are refreshed from current values.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, _
            ByVal WhenChangedOnly As Boolean, _
            ByVal WhenCheckedOnly As Boolean)
        Dim Value0 As String = Nothing
        Dim Value1 As String = Nothing
        Dim Value2 As String = Nothing
        Dim Value3 As String = Nothing
        Dim lonMarkObject As LnsNodeObject = objDevice.NodeObject
        '@ Begin WriteConfigMembers

        If ReadControl(cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.Available, Value0) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.Available, Value1) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.Available, Value2) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.Available, Value3) Then
            ' CInt turns the combo value text into a number, and Hex with LCase turns it back into
            ' the device's text form: combo values "26", "0", "255" and "3" give the pending text
            ' "1a,0,ff,3".
            lonMarkObject.UCPTdiConfig0.FormattedValuePending = _
            LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
            lonMarkObject.UCPTdiConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' AndAlso stops at the first combo that ReadControl rejects, so later combos are not read
        ' and UCPTdiConfig1 is not written.
        If ReadControl(cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.Available, Value0) AndAlso _
                ReadControl(cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.Available, Value1) AndAlso _
                ReadControl(cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.Available, Value2) Then
            ' When UCPTdiConfig2 exists, byte 3 comes from its own combo and must also be
            ' accepted; otherwise the Else branch writes byte 3 as 0.
            If lonMarkObject.UCPTdiConfig2.Available = True Then
                If ReadControl(cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig1.Available, Value3) Then
                    lonMarkObject.UCPTdiConfig1.FormattedValuePending = _
                    LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
                    lonMarkObject.UCPTdiConfig1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                End If
            Else
                ' Example: combo values 1, 2 and 3 with no UCPTdiConfig2 give the pending text
                ' "1,2,3,0".
                Value3 = "0"
                lonMarkObject.UCPTdiConfig1.FormattedValuePending = _
                LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
                lonMarkObject.UCPTdiConfig1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
        End If

        ' UCPTdiConfig2 is written as four bytes with only the first taken from the UI. Resetting
        ' these also clears what is left over from the UCPTdiConfig1 block, so a combo value of 16
        ' writes "10,0,0,0".
        Value1 = "0"
        Value2 = "0"
        Value3 = "0"

        If ReadControl(cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.Available, Value0) Then
            lonMarkObject.UCPTdiConfig2.FormattedValuePending = _
            LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
            lonMarkObject.UCPTdiConfig2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        '@ End WriteConfigMembers

        Call UpdateControls(objDevice)
        lonMarkObject = Nothing
    End Sub
#End Region

#Region "PrintValues"
    ''' <summary>
    ''' Adds one report entry per combo that ReadControl accepts. Each entry carries the application
    ''' device name, the headline, the key-settings label, the byte's label and the combo's
    ''' displayed text, so the report shows the chosen function name rather than the hex number.
    ''' Value0 only receives ReadControl's output, and the entries are built from the combo text.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        Dim Value0 As String = Nothing
        Dim Value1 As String = Nothing
        Dim Value2 As String = Nothing
        Dim Value3 As String = Nothing
        Dim lonMarkObject As LnsNodeObject = objDevice.NodeObject
        '@ Begin PrintValues

        If ReadControl(cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig0Byte0.Text, cboUCPTdiConfig0Byte0Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig0Byte1.Text, cboUCPTdiConfig0Byte1Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig0Byte2.Text, cboUCPTdiConfig0Byte2Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig0Byte3.Text, cboUCPTdiConfig0Byte3Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig1Byte0.Text, cboUCPTdiConfig1Byte0Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig1Byte1.Text, cboUCPTdiConfig1Byte1Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig1Byte2.Text, cboUCPTdiConfig1Byte2Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig1.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig1Byte3.Text, cboUCPTdiConfig1Byte3Function.Text))
        End If
        If ReadControl(cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.Available, Value0) Then
            objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, _
            lblKeySettings.Text, lblUCPTdiConfig2Byte0.Text, cboUCPTdiConfig2Byte0Function.Text))
        End If
        '@ End PrintValues

        lonMarkObject = Nothing
    End Sub
#End Region

#Region "TransferValues"

    ''' <summary>
    ''' Collects values the same way as WriteValues but never calls WriteValue. Unless the main form
    ''' is loading a file, it fills FormattedValuePending, then marks each involved combo by its
    ''' property's UpdateRequired state, and returns True when at least one property needs an
    ''' update.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim Value0 As String = Nothing
        ' The result starts as False, and later blocks only ever set it to True, so one property
        ' that needs an update is enough for a True result.
        TransferValues = False
        Dim Value1 As String = Nothing
        Dim Value2 As String = Nothing
        Dim Value3 As String = Nothing
        Dim lonMarkObject As LnsNodeObject = objDevice.NodeObject
        '@ Begin WriteConfigMembers

        If ReadControl(cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.Available, Value0) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.Available, Value1) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.Available, Value2) AndAlso _
                ReadControl(cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.Available, Value3) Then
            ' While a file is loading, the pending value is left as it is, so UpdateRequired is
            ' judged against that value and not against the combo contents.
            If mfrmMain.LoadFileFlag = False Then
                lonMarkObject.UCPTdiConfig0.FormattedValuePending = _
                LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
            End If
            If lonMarkObject.UCPTdiConfig0.UpdateRequired = True Then TransferValues = True
            ' All four combos of a property get the same mark because UpdateRequired belongs to
            ' the whole property, not to a single byte.
            MarkControl(cboUCPTdiConfig0Byte0Function, lonMarkObject.UCPTdiConfig0.UpdateRequired)
            MarkControl(cboUCPTdiConfig0Byte1Function, lonMarkObject.UCPTdiConfig0.UpdateRequired)
            MarkControl(cboUCPTdiConfig0Byte2Function, lonMarkObject.UCPTdiConfig0.UpdateRequired)
            MarkControl(cboUCPTdiConfig0Byte3Function, lonMarkObject.UCPTdiConfig0.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.Available, Value0) AndAlso _
                ReadControl(cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.Available, Value1) AndAlso _
                ReadControl(cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.Available, Value2) Then
            ' Same dependency as in WriteValues: the combo for byte 3 counts only when
            ' UCPTdiConfig2 is available.
            If lonMarkObject.UCPTdiConfig2.Available Then
                If ReadControl(cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig1.Available, Value3) Then
                    If mfrmMain.LoadFileFlag = False Then
                        lonMarkObject.UCPTdiConfig1.FormattedValuePending = _
                        LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
                    End If
                    If lonMarkObject.UCPTdiConfig1.UpdateRequired = True Then TransferValues = True
                    MarkControl(cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                    MarkControl(cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                    MarkControl(cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                    MarkControl(cboUCPTdiConfig1Byte3Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                End If
            Else
                ' Without UCPTdiConfig2, byte 3 is taken as 0, and only the combos for bytes 0 to
                ' 2 are marked.
                Value3 = "0"
                If mfrmMain.LoadFileFlag = False Then
                    lonMarkObject.UCPTdiConfig1.FormattedValuePending = _
                    LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
                End If
                If lonMarkObject.UCPTdiConfig1.UpdateRequired = True Then TransferValues = True
                MarkControl(cboUCPTdiConfig1Byte0Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                MarkControl(cboUCPTdiConfig1Byte1Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
                MarkControl(cboUCPTdiConfig1Byte2Function, lonMarkObject.UCPTdiConfig1.UpdateRequired)
            End If
        End If

        ' As in WriteValues, UCPTdiConfig2 gets its single byte followed by three zero bytes, and
        ' the values from the UCPTdiConfig1 block do not carry over.
        Value1 = "0"
        Value2 = "0"
        Value3 = "0"
        If ReadControl(cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.Available, Value0) Then
            If mfrmMain.LoadFileFlag = False Then
                lonMarkObject.UCPTdiConfig2.FormattedValuePending = _
                LCase(Hex(CInt(Value0))) & "," & LCase(Hex(CInt(Value1))) & "," & LCase(Hex(CInt(Value2))) & "," & LCase(Hex(CInt(Value3)))
            End If
            ' A change in UCPTdiConfig2 alone is enough to make the function return True.
            If lonMarkObject.UCPTdiConfig2.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfig2Byte0Function, lonMarkObject.UCPTdiConfig2.UpdateRequired)
        End If
        '@ End WriteConfigMembers

        lonMarkObject = Nothing
        Return TransferValues
    End Function
#End Region

#Region "CreateParameterCopyEntries"
    ''' <summary>
    ''' Adds a container named rootName under parentContainer, then one Parameter for each available
    ''' UCPTdiConfig property. Each Parameter is named after its config property and labelled as the
    ''' key-settings text followed by that name in brackets. The container is added to the parent
    ''' before it is filled, and it stays there even when no property is available.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, _
         ByVal rootName As String, ByRef parentContainer As Container)
        Dim lpcContainer As Container = Nothing

        lpcContainer = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(lpcContainer)
        Dim nobNodeObject As LnsNodeObject = objDevice.NodeObject
        '@ Begin CreateParameterCopyEntries

        If nobNodeObject.UCPTdiConfig0.Available Then
            lpcContainer.Parameters.Add(New Parameter(DirectCast(nobNodeObject.UCPTdiConfig0.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, _
            lblKeySettings.Text & " [" & DirectCast(nobNodeObject.UCPTdiConfig0.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", _
            False, nobNodeObject.UCPTdiConfig0))
        End If
        If nobNodeObject.UCPTdiConfig1.Available Then
            lpcContainer.Parameters.Add(New Parameter(DirectCast(nobNodeObject.UCPTdiConfig1.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, _
            lblKeySettings.Text & " [" & DirectCast(nobNodeObject.UCPTdiConfig1.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", _
            False, nobNodeObject.UCPTdiConfig1))
        End If
        If nobNodeObject.UCPTdiConfig2.Available Then
            lpcContainer.Parameters.Add(New Parameter(DirectCast(nobNodeObject.UCPTdiConfig2.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, _
            lblKeySettings.Text & " [" & DirectCast(nobNodeObject.UCPTdiConfig2.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", _
            False, nobNodeObject.UCPTdiConfig2))
        End If
        '@ End CreateParameterCopyEntries

        nobNodeObject = Nothing
    End Sub
#End Region

#Region "CreateMonitorSet"
    ''' <summary>
    ''' Opens an LNS transaction, creates a temporary monitor set in the global gmstLearn and sets
    ''' its network variable options, returning True only after the commit succeeds. Each step after
    ''' the start cancels the transaction on error and returns False; a failing start or commit
    ''' returns False without a cancel.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, _
                ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, _
                ByRef objLonMarkObject As LnsNodeObject) _
                As Boolean
        Dim mnoMonitorOptions As Echelon.LNS.Interop.LcaNvMonitorOptions = Nothing
        Dim mpsNvMonitorPoints As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        Dim mpsNvMonitorPoint As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing

        Try : system.StartTransaction() : Catch ex As Exception : Return False : End Try
        Try : gmstLearn = network.CreateTemporaryMonitorSet() : Catch ex As Exception : system.CancelTransaction() : Return False : End Try
        Try : mnoMonitorOptions = gmstLearn.NvOptions : Catch ex As Exception : system.CancelTransaction() : Return False : End Try
        Try
            ' The options turn on an initial fetch and reporting by exception and poll at
            ' modDefinitions.PollInterval; the edited options object is then assigned back to the
            ' monitor set.
            mnoMonitorOptions.GenerateInitialFetch = 1
            mnoMonitorOptions.PollInterval = modDefinitions.PollInterval
            mnoMonitorOptions.ReportByException = 1
            gmstLearn.NvOptions = mnoMonitorOptions
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try
        ' Reading the monitor points is the last step inside the transaction, so a failure here
        ' also cancels it.
        Try : mpsNvMonitorPoints = gmstLearn.NvMonitorPoints : Catch ex As Exception : system.CancelTransaction() : Return False : End Try
        Try : system.CommitTransaction() : Catch ex As Exception : Return False : End Try
        Return True
    End Function
#End Region

    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfig1Byte0Function.SelectedIndexChanged, cboUCPTdiConfig1Byte1Function.SelectedIndexChanged, cboUCPTdiConfig1Byte2Function.SelectedIndexChanged, cboUCPTdiConfig1Byte3Function.SelectedIndexChanged, cboUCPTdiConfig2Byte0Function.SelectedIndexChanged, cboUCPTdiConfig0Byte0Function.SelectedIndexChanged, cboUCPTdiConfig0Byte1Function.SelectedIndexChanged, cboUCPTdiConfig0Byte2Function.SelectedIndexChanged, cboUCPTdiConfig0Byte3Function.SelectedIndexChanged
        ' One handler serves all nine combos, so any selection change raises ValueChanged once
        ' with this control as the sender.
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    '@ Begin Implementations
    Private Sub btShowButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShowButtonInfo.Click
        ' Each click creates a new non-modal info window, so repeated clicks open several windows.
        Dim frmButtonInfo As New frmWRF07ButtonInfo
        frmButtonInfo.Show()
    End Sub
    '@ End Implementations

    Public Sub New(ByRef mainForm As CyneTra.frmMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm
        '@ Begin InstantiateObjects

        '@ End InstantiateObjects
        '@ Begin Implementations
        '@ End Implementations

    End Sub
End Class
