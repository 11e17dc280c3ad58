' Moves a sensor's configuration values between an LnsSensor object and the controls of this user
' control, in both directions. UpdateControls fills the controls from either the current or the
' pending formatted values, and hides or disables network variable controls based on availability,
' binding and type modifiability. ReadValues refreshes every configuration property from the
' device through ReadValue, lowercases the ID strings and then repaints the controls. WriteValues
' goes the other way: it reads each control through ReadControl, formats the text into the pending
' value, calls WriteValue with the caller's two flags and finally repaints from current values.
' UpdateControls also records the last sensor it showed in mobjLonMarkObject.
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework
Imports Evrilor.General
Imports Evrilor.LNS.CyneTra
Imports System.IO.Ports
Imports System.Text

Partial Friend Class ctlEvrilorSensorSettings

    Inherits System.Windows.Forms.UserControl


#Region " Windows Form Designer generated code "

#End Region
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property
    ''' <summary>
    ''' True whenever at least one child control exists, including the designer-created ones.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property
    ''' <summary>
    ''' Only stores and returns mobjDevice; no code in this file reads it.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property
    Friend Property MainForm() As frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Returns at once on Nothing, leaving the controls and mobjLonMarkObject unchanged.
    ''' PendingValue selects the source: False shows FormattedValue, True shows
    ''' FormattedValuePending. Each UpdateControl call passes label, control, availability, text and
    ''' three decimals; the combo and masked box calls pass all three decimals as zero.
    ''' </summary>
    Public Sub UpdateControls(ByRef objLonMarkObject As LnsSensor, Optional ByVal PendingValue As Boolean = False)
        If objLonMarkObject Is Nothing Then Exit Sub

        mobjLonMarkObject = objLonMarkObject

        With objLonMarkObject

            ' Any failure while building the headline is swallowed, so an unexpected LonMarkObject
            ' type or a missing string still lets every field below be filled.
            Try
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, _
                                                           CType(.LonMarkObject.LonMarkObject, ILcaLonMarkObject).Name)
            Catch ex As Exception
            End Try

            If PendingValue = False Then
                ' The device type feeds two combos under one label: the selection combo gets the
                ' value mapped through DeviceType_to_DeviceTypeSelection, the other combo gets the
                ' raw formatted value.
                UpdateControl(lblUCPTdeviceType, cboUCPTdeviceTypeSelection, .UCPTdeviceType.Available, DeviceType_to_DeviceTypeSelection(.UCPTdeviceType.FormattedValue), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdeviceType, cboUCPTdeviceType, .UCPTdeviceType.Available, .UCPTdeviceType.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

                ' The ID is shown as a hex string in the masked box; WriteValues reverses this
                ' with HexString_to_EnoceanID before writing.
                UpdateControl(lblUCPTenoceanID, mtbUCPTenoceanID, .UCPTenoceanID.Available, EnoceanID_to_HexString(.UCPTenoceanID.FormattedValue, Nothing), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

                ' The decimal arguments differ per field, for example 0 and 6553.5 for max send
                ' time and -327.66 and 327.67 for the range and offset fields. The pending branch
                ' below repeats the same numbers, so a change here must be mirrored there.
                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValue, Decimal.Zero, 6553.5D, Decimal.Zero, Nothing)
                UpdateControl(lblSCTPmaxOut, nudSCTPmaxOut, .SCPTmaxOut.Available, .SCPTmaxOut.FormattedValue, Decimal.Zero, 127.5D, 100D, Nothing)
                UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValue, -327.66D, 327.67D, Decimal.Zero, Nothing)
                UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValue, -327.66D, 327.67D, 40D, Nothing)
                UpdateControl(lblSCPTtempOffset, nudSCPTtempOffset, .SCPTtempOffset.Available, .SCPTtempOffset.FormattedValue, -327.66D, 327.67D, Decimal.Zero, Nothing)

                ' UCPTdiConfig is four hex fields joined by commas, matching what WriteValues
                ' builds, and indices 1 to 4 pick each field. Val with "&H" parses the field as
                ' hex and CStr gives decimal text, e.g. field "1A" becomes "26"; an empty field
                ' gives "0". The group combo gets the same number mapped through
                ' KeyFunction_to_KeyFunctionGroup.
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 1, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 1, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 2, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 2, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 3, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 3, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 4, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 4, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

            Else
                ' Same calls as above but reading FormattedValuePending, so values set but not yet
                ' written can be displayed.
                UpdateControl(lblUCPTdeviceType, cboUCPTdeviceTypeSelection, .UCPTdeviceType.Available, DeviceType_to_DeviceTypeSelection(.UCPTdeviceType.FormattedValuePending), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdeviceType, cboUCPTdeviceType, .UCPTdeviceType.Available, .UCPTdeviceType.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

                UpdateControl(lblUCPTenoceanID, mtbUCPTenoceanID, .UCPTenoceanID.Available, EnoceanID_to_HexString(.UCPTenoceanID.FormattedValuePending, Nothing), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, .SCPTmaxSendTime.FormattedValuePending, Decimal.Zero, 6553.5D, Decimal.Zero, Nothing)
                UpdateControl(lblSCTPmaxOut, nudSCTPmaxOut, .SCPTmaxOut.Available, .SCPTmaxOut.FormattedValuePending, Decimal.Zero, 127.5D, 100D, Nothing)
                UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValuePending, -327.66D, 327.67D, Decimal.Zero, Nothing)
                UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValuePending, -327.66D, 327.67D, 40D, Nothing)
                UpdateControl(lblSCPTtempOffset, nudSCPTtempOffset, .SCPTtempOffset.Available, .SCPTtempOffset.FormattedValuePending, -327.66D, 327.67D, Decimal.Zero, Nothing)

                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 1, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 1, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 2, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 2, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 3, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 3, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 4, ",")))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
                UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, CStr(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 4, ","))), Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)

            End If
            ' When available, the combo shows the network variable's SNVT id as decimal text.
            If .nvoMultiOut_1.Available Then
                UpdateControl(lblnvoMultiOut_1, cboSNVTnvoMultiOut_1, .nvoMultiOut_1.Available, CStr(CInt(CType(.nvoMultiOut_1.NetworkVariable, ILcaNetworkVariable).SnvtId)), Decimal.Zero, 255D, 95D, Nothing)
                If .nvoMultiOut_1.Available Then
                    ' Or evaluates both sides; either a fixed SNVT type or an existing binding
                    ' locks the type selector. This file only ever disables or hides these
                    ' controls and never sets Enabled or Visible back to True.
                    If CType(.nvoMultiOut_1.NetworkVariable, ILcaNetworkVariable).SnvtTypeIsModifiable = False Or .nvoMultiOut_1.Bound = True Then
                        lblnvoMultiOut_1.Enabled = False
                        cboSNVTnvoMultiOut_1.Enabled = False
                    End If
                End If
            Else
                lblnvoMultiOut_1.Visible = False
                lblSNVTnvoMultiOut_1.Visible = False
                cboSNVTnvoMultiOut_1.Visible = False
                txtnvoMultiOut_1.Visible = False
            End If
            ' Same handling as the first multi output, with its own controls.
            If .nvoMultiOut_2.Available Then
                UpdateControl(lblnvoMultiOut_2, cboSNVTnvoMultiOut_2, .nvoMultiOut_2.Available, CStr(CInt(CType(.nvoMultiOut_2.NetworkVariable, ILcaNetworkVariable).SnvtId)), Decimal.Zero, 255D, 95D, Nothing)
                If .nvoMultiOut_2.Available Then
                    If CType(.nvoMultiOut_2.NetworkVariable, ILcaNetworkVariable).SnvtTypeIsModifiable = False Or .nvoMultiOut_2.Bound = True Then
                        lblnvoMultiOut_2.Enabled = False
                        cboSNVTnvoMultiOut_2.Enabled = False
                    End If
                End If
            Else
                lblnvoMultiOut_2.Visible = False
                lblSNVTnvoMultiOut_2.Visible = False
                cboSNVTnvoMultiOut_2.Visible = False
                txtnvoMultiOut_2.Visible = False
            End If
            ' Feedback inputs are only hidden here when unavailable; no value is loaded into their
            ' text boxes in this file.
            If .nviMultiOut_1_Fb.Available = False Then
                lblnviMultiOut_1_Fb.Visible = False
                txtnviMultiOut_1_Fb.Visible = False
                btnnviMultiOut_1_Fb.Visible = False
            End If
            If .nviMultiOut_2_Fb.Available = False Then
                lblnviMultiOut_2_Fb.Visible = False
                txtnviMultiOut_2_Fb.Visible = False
                btnnviMultiOut_2_Fb.Visible = False
            End If
            ' Battery and mount error outputs follow the same hide-when-unavailable rule.
            If .nvoBattReplace.Available = False Then
                lblnvoBattReplace.Visible = False
                txtnvoBattReplace.Visible = False
            End If
            If .nvoMountError.Available = False Then
                lblnvoMountError.Visible = False
                txtnvoMountError.Visible = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Unlike UpdateControls there is no Nothing check, so a Nothing sensor fails at the first
    ''' ReadValue.
    ''' </summary>
    Public Sub ReadValues(ByRef objLonMarkObject As LnsSensor)

        With objLonMarkObject

            'Make sure the configuration page values are current
            .UCPTdeviceType.ReadValue()
            .UCPTenoceanID.ReadValue()

            .SCPTmaxSendTime.ReadValue()
            .SCPTmaxOut.ReadValue()

            .UCPTdiConfig.ReadValue()

            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()
            .SCPTtempOffset.ReadValue()

            ' WriteValues also lowercases the pending ID, so both the read and the written forms
            ' use the same case.
            .UCPTenoceanID.FormattedValue = LCase(.UCPTenoceanID.FormattedValue)
            .UCPTenoceanID.FormattedValuePending = LCase(.UCPTenoceanID.FormattedValuePending)

            ' False makes the controls show the freshly read current values rather than pending
            ' ones.
            UpdateControls(objLonMarkObject, False)
        End With

    End Sub

    ''' <summary>
    ''' Each property is written only when ReadControl returns True for its control; WhenChangedOnly
    ''' and WhenCheckedOnly are passed unchanged to every WriteValue call.
    ''' </summary>
    Public Sub WriteValues(ByRef objLonMarkObject As LnsSensor, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        ' Filled by ReadControl through its third argument and reused for each property in turn.
        Dim strValue As String 'Temporary value read from control
        Dim strValue2 As String
        Dim strValue3 As String
        Dim strValue4 As String

        With objLonMarkObject

            If ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strValue) = True Then
                .UCPTdeviceType.FormattedValuePending = strValue
                .UCPTdeviceType.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strValue) = True Then
                .UCPTenoceanID.FormattedValuePending = LCase(HexString_to_EnoceanID(strValue))
                .UCPTenoceanID.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strValue) = True Then
                ' The text is converted to Single and reformatted with one decimal, e.g. "12.34"
                ' becomes "12.3"; max out uses the same one-decimal pattern.
                .SCPTmaxSendTime.FormattedValuePending = Format(CType(strValue, Single), "###0.0")
                .SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCTPmaxOut, .SCPTmaxOut.Available, strValue) = True Then
                .SCPTmaxOut.FormattedValuePending = Format(CType(strValue, Single), "##0.0")
                .SCPTmaxOut.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                ' The range and offset fields use two decimals, e.g. "-5.5" becomes "-5.50".
                .SCPTminRnge.FormattedValuePending = Format(CType(strValue, Single), "##0.00")
                .SCPTminRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                .SCPTmaxRnge.FormattedValuePending = Format(CType(strValue, Single), "##0.00")
                .SCPTmaxRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTtempOffset, .SCPTtempOffset.Available, strValue) = True Then
                .SCPTtempOffset.FormattedValuePending = Format(CType(strValue, Single), "##0.00")
                .SCPTtempOffset.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' All four byte combos must read successfully; if any one fails, nothing is written to
            ' UCPTdiConfig. Each decimal value is turned back into hex, e.g. 26, 0, 255 and 3 give
            ' "1A,0,FF,3", the same layout UpdateControls splits apart.
            If ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strValue) = True Then
                If ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strValue2) = True Then
                    If ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strValue3) = True Then
                        If ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strValue4) = True Then
                            .UCPTdiConfig.FormattedValuePending = Hex(CType(strValue, Integer)) & "," & _
                                Hex(CType(strValue2, Integer)) & "," & _
                                Hex(CType(strValue3, Integer)) & "," & _
                                Hex(CType(strValue4, Integer))
                            .UCPTdiConfig.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                        End If
                    End If
                End If
            End If


            ' Repaints from current values, not pending ones, after all writes have been
            ' attempted.
            UpdateControls(objLonMarkObject, False)

        End With

    End Sub

End Class
