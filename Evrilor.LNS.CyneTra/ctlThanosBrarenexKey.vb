' Hosts an editor for six device configuration properties, UCPTdiConfig0 to UCPTdiConfig5. Each
' property holds a comma-separated list of four hex fields, and each one has its own combo box,
' which edits only the first field. ReadValues refreshes the properties from the device and then
' calls UpdateControls, which parses field 1 of each property into its combo. WriteValues and
' TransferValues rebuild each property's pending string from the combo value plus fields 2 to 4 of
' the current FormattedValue, so the properties should hold read values before either one runs.
' PrintValues and CreateParameterCopyEntries export label and combo texts, and TransferValues also
' depends on the main form passed to the constructor.
Imports System.Math
Imports Echelon.LNS.Plugin.Framework

Partial Class ctlThanosBrarenexKey
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each SCENE_n member has the value n + 15, so SCENE_0 is 15, SCENE_7 is 22 and SCENE_15 is
    ''' 30.
    ''' </summary>
    Public Enum T_FUNCTION_INDEX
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
    ''' UpdateControls overwrites this field with every non-null device it receives. It is separate
    ''' from mobjDevice, which sits behind the Device property and is only changed through that
    ''' setter.
    ''' </summary>
    Private mobjobjDevice As Device = Nothing

    ''' <summary>
    ''' Raised by cbo_SelectedIndexChanged whenever any of the six function-group combo boxes
    ''' changes its selection. The sender is this user control, not the combo box that changed.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)


#Region "Control-Structure Integration"
    ''' <summary>
    ''' Returns the control's own Controls collection rather than a copy, so a caller that adds or
    ''' removes items changes this control's children directly.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Controls
        End Get
    End Property

    ''' <summary>
    ''' True as soon as the control has at least one child control.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Controls.Count > 0
        End Get
    End Property
#End Region

    Private mobjDevice As Device
    ''' <summary>
    ''' A plain get and set on mobjDevice. The data methods below take their device as a parameter
    ''' and do not read this property.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    Dim mfrmMain As CyneTra.frmMain = Nothing
    ''' <summary>
    ''' Uses the same field that the constructor fills. TransferValues reads LoadFileFlag through
    ''' this field, so it must not be Nothing when TransferValues runs.
    ''' </summary>
    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Update the controls based on the current state of the corresponding service object.
    ''' This is the place where service object data is transfered to the UI
    ''' </summary>
    ''' <remarks>
    ''' You should use "UpdateControl(lblWhatever, combobox1, ...)" for NV-data as well as "UpdateControl(lblWhatever, textbox1, ...)"
    ''' for data that is currently locally available, which still has to be written to the NV.
    ''' </remarks>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        ' Does nothing at all when objDevice is Nothing, so a caller can pass a device that has
        ' not been set yet without an exception.
        Dim intValue As Integer = 0

        If Not objDevice Is Nothing Then
            With objDevice.NodeObject

                ' Records the device each time the combos are refilled from a non-null device.
                mobjobjDevice = objDevice

                ' PendingValue chooses the source: False shows the values last read or committed
                ' (FormattedValue), True shows the staged values (FormattedValuePending) that
                ' WriteValues or TransferValues placed on the property.
                If Not PendingValue Then
                    ' Takes comma field 1 of the value and parses it as hex by prefixing "&H"
                    ' before Val. For example, "1a,0,ff,10" gives field "1a", and Val("&H1a") = 26
                    ' is handed to UpdateControl together with the property's Available flag. The
                    ' trailing zeros and Nothing are the same for all six calls.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                Else
                    ' Same six calls as above, but parsing field 1 of the pending string, so the
                    ' combos show the staged choice instead of the committed one.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Read the values of the configuration properties corresponding to the controls
    ''' from the service object.
    ''' </summary>
    ''' <remarks>
    ''' The values are not transfered from the service object to the controls here;
    ''' this is done inside the call to UpdateControls.
    ''' </remarks>
    Public Sub ReadValues(ByRef objDevice As Device)
        ' There is no Nothing check here, unlike in UpdateControls, so a Nothing device raises a
        ' NullReferenceException on NodeObject.
        With objDevice.NodeObject
            ' All six properties are read before any combo is touched, so UpdateControls then sees
            ' one consistent set of fresh values.
            .UCPTdiConfig0.ReadValue()
            .UCPTdiConfig1.ReadValue()
            .UCPTdiConfig2.ReadValue()
            .UCPTdiConfig3.ReadValue()
            .UCPTdiConfig4.ReadValue()
            .UCPTdiConfig5.ReadValue()

            ' Called with the default PendingValue = False, so the combos show the FormattedValue
            ' values that were just read.
            UpdateControls(objDevice)
        End With
    End Sub

    ''' <summary>
    ''' Write the values of the controls to the service object.
    ''' </summary>
    ''' <remarks>
    ''' The data is written to the dataserver, BUT not to the device here;
    ''' this is done somewhere else, depending on the configuration of the bound parameters.
    ''' </remarks>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        Dim strValue As String = Nothing
        Dim intByte As String = Nothing
        Dim intByte0 As String = Nothing
        Dim intByte1 As String = Nothing
        Dim intByte2 As String = Nothing
        Dim intByte3 As String = Nothing
        Dim intByte4 As String = Nothing
        Dim intByte5 As String = Nothing

        Dim intIndex As Integer = 0


        With objDevice.NodeObject

            ' VB's Or does not short-circuit, so ReadControl runs even when the combo is hidden,
            ' and it runs before Visible is tested. The block runs when ReadControl returns True
            ' or when the combo is not visible.
            If ReadControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, strValue) Or Not cboUCPTdiConfigByte0FunctionGroup.Visible Then
                ' Fields 2 to 4 come from FormattedValue and not from the pending string, so the
                ' bytes that are kept are those last read or committed, and the combo only
                ' replaces field 1.
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 4, ","))
                ' Rebuilds the four-field string, converting each Val result back through CInt and
                ' Hex. For example, combo value "5" with FormattedValue "3,0,ff,10" gives
                ' Hex(5)="5", Hex(0)="0", Hex(255)="FF" and Hex(16)="10", which makes "5,0,FF,10".
                ' Hex writes no leading zeros, so 10 becomes "A" and not "0A".
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                ' Hex returns upper-case digits, and LCase turns them into the lower-case form
                ' "5,0,ff,10" before it is staged as the pending value.
                strValue = LCase(strValue)
                .UCPTdiConfig0.FormattedValuePending = strValue
                ' Staging happens first and then the write, with the two caller flags passed
                ' through unchanged.
                .UCPTdiConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            ' UCPTdiConfig1 goes through the same steps, reusing strValue and the byte variables.
            ' The steps repeat below for properties 2 to 5, each with its own combo box.
            If ReadControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, strValue) Or Not cboUCPTdiConfigByte1FunctionGroup.Visible Then
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 4, ","))
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                strValue = LCase(strValue)
                .UCPTdiConfig1.FormattedValuePending = strValue
                .UCPTdiConfig1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, strValue) Or Not cboUCPTdiConfigByte2FunctionGroup.Visible Then
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 4, ","))
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                strValue = LCase(strValue)
                .UCPTdiConfig2.FormattedValuePending = strValue
                .UCPTdiConfig2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, strValue) Or Not cboUCPTdiConfigByte3FunctionGroup.Visible Then
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 4, ","))
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                strValue = LCase(strValue)
                .UCPTdiConfig3.FormattedValuePending = strValue
                .UCPTdiConfig3.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, strValue) Or Not cboUCPTdiConfigByte4FunctionGroup.Visible Then
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 4, ","))
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                strValue = LCase(strValue)
                .UCPTdiConfig4.FormattedValuePending = strValue
                .UCPTdiConfig4.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, strValue) Or Not cboUCPTdiConfigByte5FunctionGroup.Visible Then
                intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 2, ","))
                intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 3, ","))
                intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 4, ","))
                strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                strValue = LCase(strValue)
                .UCPTdiConfig5.FormattedValuePending = strValue
                .UCPTdiConfig5.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' Refreshes the combos afterwards with the default PendingValue = False, so they show
            ' FormattedValue and not the pending strings just staged.
            UpdateControls(objDevice)
        End With
    End Sub


    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        Dim strValue As String = Nothing
        Dim intByte0 As String = Nothing
        Dim intByte1 As String = Nothing
        Dim intByte2 As String = Nothing

        With objDevice.NodeObject

            ' Each of the six blocks resets the scratch strings to "0" first, so ReadControl's
            ' output variable intByte0 never keeps a value from the previous property.
            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte0
            If ReadControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, intByte0) Or Not cboUCPTdiConfigByte0FunctionGroup.Visible Then
                ' Each entry carries the device name, the headline text, the key-settings caption,
                ' the row label and the combo's displayed text, not the hex value.
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte0.Text, cboUCPTdiConfigByte0FunctionGroup.Text))
            End If

            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte1
            If ReadControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, intByte0) Or Not cboUCPTdiConfigByte1FunctionGroup.Visible Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte1.Text, cboUCPTdiConfigByte1FunctionGroup.Text))
            End If

            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte2
            If ReadControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, intByte0) Or Not cboUCPTdiConfigByte2FunctionGroup.Visible Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte2.Text, cboUCPTdiConfigByte2FunctionGroup.Text))
            End If

            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte3
            If ReadControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, intByte0) Or Not cboUCPTdiConfigByte3FunctionGroup.Visible Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte3.Text, cboUCPTdiConfigByte3FunctionGroup.Text))
            End If

            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte4
            If ReadControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, intByte0) Or Not cboUCPTdiConfigByte4FunctionGroup.Visible Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte4.Text, cboUCPTdiConfigByte4FunctionGroup.Text))
            End If

            strValue = "0" : intByte0 = "0" : intByte1 = "0" : intByte2 = "0"
            ' UCPTdiConfigByte5
            If ReadControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, intByte0) Or Not cboUCPTdiConfigByte5FunctionGroup.Visible Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte5.Text, cboUCPTdiConfigByte5FunctionGroup.Text))
            End If

        End With
    End Sub


    ''' <summary>
    ''' Transfer parameter values to NV for manually bound configuration properties.
    ''' </summary>
    ''' <param name="objDevice">
    ''' The device to which the values should be transfered
    ''' </param>
    ''' <returns>
    ''' True, if there was at least one update required, false if not
    ''' </returns>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean

        Dim strValue As String = Nothing
        Dim blnUpdateRequired As Boolean = False
        Dim intByte0 As String = Nothing
        Dim intByte1 As String = Nothing
        Dim intByte2 As String = Nothing
        Dim intByte3 As String = Nothing
        Dim strByte As String = Nothing
        Dim strByte0 As String = Nothing
        Dim strByte1 As String = Nothing
        Dim strByte2 As String = Nothing
        Dim strByte3 As String = Nothing
        Dim strByte4 As String = Nothing
        Dim strByte5 As String = Nothing
        Dim strByte6 As String = Nothing
        Dim intIndex As Integer = 0

        With objDevice.NodeObject

            ' Uses the same selection test as WriteValues. A property whose block is skipped is
            ' neither restaged nor counted toward the return value.
            If ReadControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.Available, strValue) Or Not cboUCPTdiConfigByte0FunctionGroup.Visible Then
                ' While the main form's LoadFileFlag is set, the pending string is not rebuilt
                ' from the combo, so whatever pending value the property already holds is left
                ' untouched and only checked. When the flag is clear, the string is rebuilt
                ' exactly as in WriteValues.
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig0.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig0.FormattedValuePending = strValue
                End If
                ' Only ever sets the flag and never clears it, so one property that needs an
                ' update is enough to make the function return True.
                If .UCPTdiConfig0.UpdateRequired Then blnUpdateRequired = True

                ' Passes UpdateRequired to MarkControl, so the combo's marking follows whether
                ' that property still differs.
                MarkControl(cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig0.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.Available, strValue) Or Not cboUCPTdiConfigByte1FunctionGroup.Visible Then
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig1.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig1.FormattedValuePending = strValue
                End If
                If .UCPTdiConfig1.UpdateRequired Then blnUpdateRequired = True

                MarkControl(cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig1.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.Available, strValue) Or Not cboUCPTdiConfigByte2FunctionGroup.Visible Then
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig2.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig2.FormattedValuePending = strValue
                End If
                If .UCPTdiConfig2.UpdateRequired Then blnUpdateRequired = True

                MarkControl(cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig2.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.Available, strValue) Or Not cboUCPTdiConfigByte3FunctionGroup.Visible Then
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig3.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig3.FormattedValuePending = strValue
                End If
                If .UCPTdiConfig3.UpdateRequired Then blnUpdateRequired = True

                MarkControl(cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig3.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.Available, strValue) Or Not cboUCPTdiConfigByte4FunctionGroup.Visible Then
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig4.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig4.FormattedValuePending = strValue
                End If
                If .UCPTdiConfig4.UpdateRequired Then blnUpdateRequired = True

                MarkControl(cboUCPTdiConfigByte4FunctionGroup, .UCPTdiConfig4.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.Available, strValue) Or Not cboUCPTdiConfigByte5FunctionGroup.Visible Then
                If Not mfrmMain.LoadFileFlag Then
                    intByte0 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 2, ","))
                    intByte1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 3, ","))
                    intByte2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfig5.FormattedValue, 4, ","))
                    strValue = Hex(CInt(strValue)) & "," & Hex(CInt(intByte0)) & "," & Hex(CInt(intByte1)) & "," & Hex(CInt(intByte2))
                    strValue = LCase(strValue)
                    .UCPTdiConfig5.FormattedValuePending = strValue
                End If
                If .UCPTdiConfig5.UpdateRequired Then blnUpdateRequired = True

                MarkControl(cboUCPTdiConfigByte5FunctionGroup, .UCPTdiConfig5.UpdateRequired)
            End If

        End With
        ' True if at least one processed property reported UpdateRequired. False if none did,
        ' including the case where every block was skipped.
        Return blnUpdateRequired

    End Function


    ''' <summary>
    ''' This is where the parameter copy information is built.
    ''' </summary>
    ''' <param name="objDevice">
    ''' The device
    ''' </param>
    ''' <param name="rootName">
    ''' The object to which the created entries should refer.
    ''' </param>
    ''' <param name="parentContainer">
    ''' The object corresponding to the "General" root in the parameter copy
    ''' </param>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)

        Dim container As Container = Nothing

        ' Creates a single container named rootName, bound to the device's NodeObject with
        ' ContainerType.LonMarkObject, and attaches it under parentContainer before any parameters
        ' are added.
        container = New Container(rootName, rootName, False, objDevice.NodeObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(container)

        With objDevice.NodeObject
            ' Only properties whose Available flag is set get an entry. The display text joins the
            ' row label, one space, the combo text, two spaces and the property name in brackets.
            ' For example, label "K", combo "S" and name "N" give "K S  [N]".
            If .UCPTdiConfig0.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig0.ConfigProperty.Name, lblUCPTdiConfigByte0.Text & " " & cboUCPTdiConfigByte0FunctionGroup.Text & "  [" & .UCPTdiConfig0.ConfigProperty.Name & "]", False, .UCPTdiConfig0)))
            If .UCPTdiConfig1.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig1.ConfigProperty.Name, lblUCPTdiConfigByte1.Text & " " & cboUCPTdiConfigByte1FunctionGroup.Text & "  [" & .UCPTdiConfig1.ConfigProperty.Name & "]", False, .UCPTdiConfig1)))
            If .UCPTdiConfig2.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig2.ConfigProperty.Name, lblUCPTdiConfigByte2.Text & " " & cboUCPTdiConfigByte2FunctionGroup.Text & "  [" & .UCPTdiConfig2.ConfigProperty.Name & "]", False, .UCPTdiConfig2)))
            If .UCPTdiConfig3.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig3.ConfigProperty.Name, lblUCPTdiConfigByte3.Text & " " & cboUCPTdiConfigByte3FunctionGroup.Text & "  [" & .UCPTdiConfig3.ConfigProperty.Name & "]", False, .UCPTdiConfig3)))
            If .UCPTdiConfig4.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig4.ConfigProperty.Name, lblUCPTdiConfigByte4.Text & " " & cboUCPTdiConfigByte4FunctionGroup.Text & "  [" & .UCPTdiConfig4.ConfigProperty.Name & "]", False, .UCPTdiConfig4)))
            If .UCPTdiConfig5.Available Then container.Parameters.Add((New Parameter(.UCPTdiConfig5.ConfigProperty.Name, lblUCPTdiConfigByte5.Text & " " & cboUCPTdiConfigByte5FunctionGroup.Text & "  [" & .UCPTdiConfig5.ConfigProperty.Name & "]", False, .UCPTdiConfig5)))
        End With

    End Sub


    Private Sub cboUCPTdiConfigByte0FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged

    End Sub

    Private Sub cboUCPTdiConfigByte1FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged

    End Sub

    Private Sub cboUCPTdiConfigByte2FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged

    End Sub

    Private Sub cboUCPTdiConfigByte3FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged

    End Sub

    Private Sub cboUCPTdiConfigByte4FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte4FunctionGroup.SelectedIndexChanged

    End Sub

    Private Sub cboUCPTdiConfigByte5FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte5FunctionGroup.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A single handler is wired to all six combo boxes, so any selection change raises
    ''' ValueChanged once from this control.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte4FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte5FunctionGroup.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub


    Private Sub btShowButtonInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShowButtonInfo.Click
        ' Each click creates and shows a new modeless info window, so repeated clicks open several
        ' independent copies.
        Dim frm As Form = New frmThanosBrarenexButtonInfo()
        frm.Show()
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so that the designer-created controls exist. The main
    ''' form is stored afterwards, and TransferValues relies on it.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm

    End Sub

    ''' <summary>
    ''' Every resize of the panel sets the same fixed width of 280 on all six combo boxes and the
    ''' info button, whatever the panel's new size is.
    ''' </summary>
    Private Sub pnlKeySettingsControls_Resize(sender As Object, e As EventArgs) Handles pnlKeySettingsControls.Resize
        Dim cboWidth As Integer
        cboWidth = 280
        Me.cboUCPTdiConfigByte0FunctionGroup.Width = cboWidth
        Me.cboUCPTdiConfigByte1FunctionGroup.Width = cboWidth
        Me.cboUCPTdiConfigByte2FunctionGroup.Width = cboWidth
        Me.cboUCPTdiConfigByte3FunctionGroup.Width = cboWidth
        Me.cboUCPTdiConfigByte4FunctionGroup.Width = cboWidth
        Me.cboUCPTdiConfigByte5FunctionGroup.Width = cboWidth
        Me.btShowButtonInfo.Width = cboWidth
    End Sub
End Class
