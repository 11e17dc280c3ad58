' Binds a transmitter LonMark object's configuration properties and two input network variables to
' a settings panel, and moves values between the panel and the device. UpdateControls fills the
' panel from either the current or the pending formatted values, and ReadValues reads from the
' device before calling it. WriteValues, TransferValues, PrintValues and
' CreateParameterCopyEntries go the other way, reading each control through ReadControl.
' UpdateControls must run before the event handlers and SetMgmtMode, because they work on the
' object it stores in mobjLonMarkObject. CreateMonitorSet builds a temporary LNS monitor set whose
' update events, routed by tag, fill the live value boxes while chkMonitoring is checked. The
' device type decides which setting groups are enabled and which SNVT types the two inputs show,
' and the learn button drives the device's learn mode through a shared data point.
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.Logger
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra

Partial Class ctlEvrilorTransmitterSettings

    ''' <summary>
    ''' Declared WithEvents so the mlns_ handlers below start receiving object server events once
    ''' CreateMonitorSet assigns it; until then it is Nothing and no events arrive.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Network and system saved by CreateMonitorSet; mlns_OnNodeConnChangeEvent compares their
    ''' handles with the event's handles to ignore events from other networks or systems.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Object last passed to UpdateControls with a non-Nothing value; the event handlers,
    ''' SetMgmtMode and the learn button all work on it, so UpdateControls must have run before they
    ''' act.
    ''' </summary>
    Private mobjLonMarkObject As LnsTransmitter = Nothing
    ''' <summary>
    ''' Temporary monitor set from CreateMonitorSet; chkMonitoring enables and disables it, and the
    ''' SNVT combo handlers skip writing a type while it is Nothing.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    ''' <summary>
    ''' Options object read from the monitor set, edited and assigned back in CreateMonitorSet.
    ''' </summary>
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for each monitored input;
    ''' mlns_OnNvMonitorPointUpdateEvent matches an update's tag against these to pick the text box
    ''' to fill.
    ''' </summary>
    Private mstrTagnviMultiIn_1 As String
    Private mstrTagnviMultiIn_2 As String
    Private mstrTagnviHVACTemp As String
    Private mstrTagnviSetpoint As String
    ''' <summary>
    ''' Data points for the two writable inputs, passed to AddNvMonitorPoint and
    ''' RefreshNvMonitorPoint; btnnviMultiIn_1 and btnnviMultiIn_2 assign the text box contents to
    ''' them.
    ''' </summary>
    Private mdtpnviMultiIn_1 As LcaDataPoint = Nothing
    Private mdtpnviMultiIn_2 As LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised on every edit of a range, key, device type or ID control, so the hosting form is told
    ''' of each change.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public ReadOnly Property InternalControls As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    ''' <summary>
    ''' Device owning this transmitter; ControlLearnProcess logs to it, mlns_OnNodeConnChangeEvent
    ''' compares its AppDevice handle, and the learn dialog is created with it.
    ''' </summary>
    Private mobjDevice As Device
    Public Property Device As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the constructor; TransferValues reads its LoadFileFlag and the message boxes use its
    ''' caption, so it must be set before those run.
    ''' </summary>
    Private mfrmMain As frmMain = Nothing
    Friend Property MainForm As frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Remembers the object and fills every control from it. PendingValue selects
    ''' FormattedValuePending instead of FormattedValue for the configuration properties, while the
    ''' SNVT combos always show the network variables' SnvtId. A Nothing object leaves both the
    ''' controls and mobjLonMarkObject unchanged.
    ''' </summary>
    Public Sub UpdateControls(ByRef objLonMarkObject As LnsTransmitter, Optional ByVal PendingValue As Boolean = False)

        'Check to see if the Lonmark Object is available
        If (objLonMarkObject IsNot Nothing) Then
            mobjLonMarkObject = objLonMarkObject

            'Update the Title and shorten the name
            Try
                ' The headline resource gets the object name inserted through PlaceHolder; any
                ' failure, such as a missing resource, keeps the old headline.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings.Item("DorveLio.frmMain.ctlEvrilorTransmitterSettings.lblHeadline.Text").Text, objLonMarkObject.LonMarkObject.LonMarkObject.Name)
            Catch ex As Exception
                'No error handling required
            End Try

            'Update: Controls
            With objLonMarkObject
                ' Each group combo is filled before its detail combo, because the group's
                ' SelectedIndexChanged handler reloads the detail list; the detail value has to be
                ' applied afterward to find its entry.
                If (PendingValue = False) Then
                    UpdateControl(lblUCPTdeviceType, cboUCPTdeviceTypeSelection, .UCPTdeviceType.Available, DeviceType_to_DeviceTypeSelection(.UCPTdeviceType.FormattedValue), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdeviceType, cboUCPTdeviceType, .UCPTdeviceType.Available, .UCPTdeviceType.FormattedValue, 0, 0, 0, Nothing)
                    ' The stored ID is converted to its hex display form for the masked text box;
                    ' WriteValues and TransferValues apply the inverse, HexString_to_EnoceanID.
                    UpdateControl(lblUCPTenoceanID, mtbUCPTenoceanID, .UCPTenoceanID.Available, EnoceanID_to_HexString(.UCPTenoceanID.FormattedValue, Nothing), 0, 0, 0, Nothing)
                    UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValue, -327.66D, 327.67D, 0, Nothing)
                    UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValue, -327.66D, 327.67D, 40, Nothing)
                    'UCPTdiConfig
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 1, ","))), 0, 0, 0, Nothing)
                    ' UCPTdiConfig is a comma-separated list of four hex fields, and field n (1 to
                    ' 4) feeds key n-1. Val with the &H prefix turns a field into its number:
                    ' "1A,0,FF,3" gives 26 for field 1 and 255 for field 3. The group combo on the
                    ' line above gets that number mapped through KeyFunction_to_KeyFunctionGroup.
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 2, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 2, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 3, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 3, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 4, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValue, 4, ",")), 0, 0, 0, Nothing)
                Else
                    ' Same mapping as above but from the pending values, so the panel shows what
                    ' is queued rather than what the device last reported.
                    UpdateControl(lblUCPTdeviceType, cboUCPTdeviceTypeSelection, .UCPTdeviceType.Available, DeviceType_to_DeviceTypeSelection(.UCPTdeviceType.FormattedValuePending), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdeviceType, cboUCPTdeviceType, .UCPTdeviceType.Available, .UCPTdeviceType.FormattedValuePending, 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTenoceanID, mtbUCPTenoceanID, .UCPTenoceanID.Available, EnoceanID_to_HexString(.UCPTenoceanID.FormattedValuePending, Nothing), 0, 0, 0, Nothing)
                    UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValuePending, -327.66D, 327.67D, 0, Nothing)
                    UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValuePending, -327.66D, 327.67D, 40, Nothing)
                    'UCPTdiConfig
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 1, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 1, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 2, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 2, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 3, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 3, ",")), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, .UCPTdiConfig.Available, KeyFunction_to_KeyFunctionGroup(Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 4, ","))), 0, 0, 0, Nothing)
                    UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfig.FormattedValuePending, 4, ",")), 0, 0, 0, Nothing)
                End If

                'Update: SNVT_types
                UpdateControl(lblnviMultiIn_1, cboSNVTnviMultiIn_1, .nviMultiIn_1.Available, .nviMultiIn_1.NetworkVariable.SnvtId, 0, 255, 95, Nothing)
                ' An input whose type cannot be modified, or that is already bound, has its label
                ' and combo disabled after UpdateControl has run for it.
                If (.nviMultiIn_1.Available = True) AndAlso (.nviMultiIn_1.NetworkVariable.SnvtTypeIsModifiable = False Or .nviMultiIn_1.Bound = True) Then
                    lblnviMultiIn_1.Enabled = False
                    cboSNVTnviMultiIn_1.Enabled = False
                End If

                ' The same display and disable rule for the second input.
                UpdateControl(lblnviMultiIn_2, cboSNVTnviMultiIn_2, .nviMultiIn_2.Available, .nviMultiIn_2.NetworkVariable.SnvtId, 0, 255, 95, Nothing)
                If (.nviMultiIn_2.Available = True) AndAlso (.nviMultiIn_2.NetworkVariable.SnvtTypeIsModifiable = False Or .nviMultiIn_2.Bound = True) Then
                    lblnviMultiIn_2.Enabled = False
                    cboSNVTnviMultiIn_2.Enabled = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the five configuration properties from the device, then refreshes the panel from the
    ''' current values.
    ''' </summary>
    Public Sub ReadValues(ByRef objLonMarkObject As LnsTransmitter)
        With objLonMarkObject
            'Read and update the relevant signals
            .UCPTdeviceType.ReadValue()
            .UCPTenoceanID.ReadValue()
            .UCPTdiConfig.ReadValue()
            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()

            'Transfer UCPTenoceanID to lower case
            .UCPTenoceanID.FormattedValue = LCase(.UCPTenoceanID.FormattedValue)
            ' Both copies are lowercased so they have the same case as the values WriteValues and
            ' TransferValues put into FormattedValuePending, which also pass through LCase.
            .UCPTenoceanID.FormattedValuePending = LCase(.UCPTenoceanID.FormattedValuePending)

            ' False selects FormattedValue, the value just read.
            UpdateControls(objLonMarkObject, False)
        End With
    End Sub

    ''' <summary>
    ''' Copies each readable control into the matching pending value and asks the property to write
    ''' it; WhenChangedOnly and WhenCheckedOnly go unchanged to every WriteValue. A property whose
    ''' ReadControl returns False is skipped.
    ''' </summary>
    Public Sub WriteValues(ByRef objLonMarkObject As LnsTransmitter, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        'Declaration
        Dim strValue As String = Nothing
        Dim strKeyFunction1 As String = Nothing
        Dim strKeyFunction2 As String = Nothing
        Dim strKeyFunction3 As String = Nothing

        With objLonMarkObject

            'Write the relevant parameter to the device
            If ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strValue) = True Then
                ' The device type combo's value is stored exactly as read, without conversion.
                .UCPTdeviceType.FormattedValuePending = strValue
                .UCPTdeviceType.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strValue) = True Then
                ' The display hex is converted back to the stored form and lowercased, matching
                ' what ReadValues leaves in FormattedValue.
                .UCPTenoceanID.FormattedValuePending = LCase(HexString_to_EnoceanID(strValue))
                .UCPTenoceanID.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                ' Numbers are stored with two decimals: 12.5 from the control becomes "12.50", and
                ' -3 becomes "-3.00".
                .SCPTminRnge.FormattedValuePending = Format(CSng(strValue), "##0.00")
                .SCPTminRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                .SCPTmaxRnge.FormattedValuePending = Format(CSng(strValue), "##0.00")
                .SCPTmaxRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            'Special: UCPTdiConfig
            If (ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strValue) = True) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strKeyFunction1) = True) _
                    AndAlso (ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strKeyFunction2) = True) _
                        AndAlso (ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strKeyFunction3) = True) Then
                ' All four key combos must read successfully; AndAlso stops at the first failure,
                ' and then nothing is written. Each function value is written as uppercase hex
                ' without padding, so 26, 0, 255 and 3 become "1A,0,FF,3".
                .UCPTdiConfig.FormattedValuePending = Hex(CInt(strValue)) & "," & Hex(CInt(strKeyFunction1)) & "," & Hex(CInt(strKeyFunction2)) & "," & Hex(CInt(strKeyFunction3))
                .UCPTdiConfig.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' Refreshes the panel from FormattedValue after the writes.
            UpdateControls(objLonMarkObject)
        End With
    End Sub

    ''' <summary>
    ''' Appends one display entry for each readable setting to objDeviceInformation, using the
    ''' headline, section label and field label as captions and the control text as the value. The
    ''' SNVT entries are added only when the input's type is modifiable.
    ''' </summary>
    Public Sub PrintValues(ByRef objLonMarkObject As LnsTransmitter, ByRef objDeviceInformation As DeviceInformation)
        'Declaration
        Dim strValue As String = Nothing
        Dim strKeyFunction1 As String = Nothing
        Dim strKeyFunction2 As String = Nothing
        Dim strKeyFunction3 As String = Nothing

        With objLonMarkObject

            If ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strValue) = True Then
                ' The device type is printed as "type / group" from the two combos.
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdeviceType.Text, cboUCPTdeviceType.Text & " / " & cboUCPTdeviceTypeSelection.Text))
            End If
            If ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTenoceanID.Text, mtbUCPTenoceanID.Text))
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTminRnge.Text, CStr(nudSCPTminRnge.Value)))
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxRnge.Text, CStr(nudSCPTmaxRnge.Value)))
            End If

            If (.nviMultiIn_1.Available) AndAlso (.nviMultiIn_1.NetworkVariable.SnvtTypeIsModifiable = True) Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblNVtypesSettings.Text, lblnviMultiIn_1.Text, cboSNVTnviMultiIn_1.Text))
            End If
            If (.nviMultiIn_2.Available) AndAlso (.nviMultiIn_2.NetworkVariable.SnvtTypeIsModifiable = True) Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblNVtypesSettings.Text, lblnviMultiIn_2.Text, cboSNVTnviMultiIn_2.Text))
            End If

            'Special: UCPTdiConfig
            If (ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strValue) = True) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strKeyFunction1) = True) _
                    AndAlso (ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strKeyFunction2) = True) _
                        AndAlso (ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strKeyFunction3) = True) Then
                ' The encoded key configuration is stored in FormattedValuePending here, built the
                ' same way as in WriteValues; each key then gets its own entry as "group |
                ' function".
                .UCPTdiConfig.FormattedValuePending = Hex(CInt(strValue)) & "," & Hex(CInt(strKeyFunction1)) & "," & Hex(CInt(strKeyFunction2)) & "," & Hex(CInt(strKeyFunction3))
                'Write, UCPTdiConfig
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte0.Text, cboUCPTdiConfigByte0FunctionGroup.Text & " | " & cboUCPTdiConfigByte0Function.Text))
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte1.Text, cboUCPTdiConfigByte1FunctionGroup.Text & " | " & cboUCPTdiConfigByte1Function.Text))
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte2.Text, cboUCPTdiConfigByte2FunctionGroup.Text & " | " & cboUCPTdiConfigByte2Function.Text))
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte3.Text, cboUCPTdiConfigByte3FunctionGroup.Text & " | " & cboUCPTdiConfigByte3Function.Text))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the chosen SNVT id of each available input. CType converts the string read from the
    ''' combo into a Short, and a string that is not a number raises InvalidCastException out of
    ''' this method.
    ''' </summary>
    Public Sub WriteSnvtIds(ByRef objLonMarkObject As LnsTransmitter, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        'Declaration
        Dim strValue As String = Nothing

        With objLonMarkObject
            If (ReadControl(cboSNVTnviMultiIn_1, .nviMultiIn_1.Available, strValue) = True) Then
                .nviMultiIn_1.SnvtIdPending = CType(strValue, Short)
                .nviMultiIn_1.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            End If
            If (ReadControl(cboSNVTnviMultiIn_2, .nviMultiIn_2.Available, strValue) = True) Then
                .nviMultiIn_2.SnvtIdPending = CType(strValue, Short)
                .nviMultiIn_2.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the control values into the pending values without writing to the device, marks each
    ''' control whose property reports UpdateRequired, and returns True if any property does. While
    ''' mfrmMain.LoadFileFlag is True the pending values are not overwritten, so only the check and
    ''' the marking run.
    ''' </summary>
    Public Function TransferValues(ByRef objLonMarkObject As LnsTransmitter) As Boolean
        'Declaration
        Dim blnRequiresUpdate As Boolean = False
        Dim strValue As String = Nothing
        Dim strKeyFunction1 As String = Nothing
        Dim strKeyFunction2 As String = Nothing
        Dim strKeyFunction3 As String = Nothing

        'Initialization
        blnRequiresUpdate = False

        With objLonMarkObject

            'Refresh the pending values
            If (ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strValue) = True) Then
                If (mfrmMain.LoadFileFlag = False) Then .UCPTdeviceType.FormattedValuePending = strValue
                If (.UCPTdeviceType.UpdateRequired = True) Then blnRequiresUpdate = True
                ' MarkControl receives UpdateRequired whether it is True or False, so each call
                ' passes the current state of the property.
                MarkControl(cboUCPTdeviceType, .UCPTdeviceType.UpdateRequired)
                ' Both device type combos share one property, so both are marked from it.
                MarkControl(cboUCPTdeviceTypeSelection, .UCPTdeviceType.UpdateRequired)
            End If
            If (ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strValue) = True) Then
                ' Same conversion and lowercasing as WriteValues, so the pending value has the
                ' same form as one written there.
                If (mfrmMain.LoadFileFlag = False) Then .UCPTenoceanID.FormattedValuePending = LCase(HexString_to_EnoceanID(strValue))
                If (.UCPTenoceanID.UpdateRequired = True) Then blnRequiresUpdate = True
                MarkControl(mtbUCPTenoceanID, .UCPTenoceanID.UpdateRequired)
            End If
            If (ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True) Then
                If (mfrmMain.LoadFileFlag = False) Then .SCPTminRnge.FormattedValuePending = Format(CSng(strValue), "##0.00")
                If (.SCPTminRnge.UpdateRequired = True) Then blnRequiresUpdate = True
                MarkControl(nudSCPTminRnge, .SCPTminRnge.UpdateRequired)
            End If
            If (ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True) Then
                If (mfrmMain.LoadFileFlag = False) Then .SCPTmaxRnge.FormattedValuePending = Format(CSng(strValue), "##0.00")
                If (.SCPTmaxRnge.UpdateRequired = True) Then blnRequiresUpdate = True
                MarkControl(nudSCPTmaxRnge, .SCPTmaxRnge.UpdateRequired)
            End If
            'Special: UCPTdiConfig
            If (ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strValue) = True) _
                AndAlso (ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strKeyFunction1) = True) _
                    AndAlso (ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strKeyFunction2) = True) _
                        AndAlso (ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strKeyFunction3) = True) Then
                ' Same four-key encoding as WriteValues; the four function combos are marked
                ' together because they share UCPTdiConfig.
                If (mfrmMain.LoadFileFlag = False) Then .UCPTdiConfig.FormattedValuePending = Hex(CInt(strValue)) & "," & Hex(CInt(strKeyFunction1)) & "," & Hex(CInt(strKeyFunction2)) & "," & Hex(CInt(strKeyFunction3))
                If (.UCPTdiConfig.UpdateRequired = True) Then blnRequiresUpdate = True
                MarkControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.UpdateRequired)
                MarkControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.UpdateRequired)
                MarkControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.UpdateRequired)
                MarkControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.UpdateRequired)
            End If

        End With
        Return blnRequiresUpdate
    End Function

    ''' <summary>
    ''' Adds a child container named rootName under parentContainer, then one Parameter for each
    ''' available property or input. Each is labelled with the field caption, the current control
    ''' text and the property or variable name in brackets. The SNVT inputs are added whenever they
    ''' are available, unlike PrintValues, which also requires a modifiable type.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As LnsTransmitter, ByVal rootName As String, ByRef parentContainer As Container)
        Dim containerTransmitter As Container = Nothing

        containerTransmitter = New Container(rootName, rootName, False, objLonMarkObject.LonMarkObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(containerTransmitter)

        With objLonMarkObject
            If (.UCPTdeviceType.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.UCPTdeviceType.ConfigProperty.Name, lblUCPTdeviceType.Text & " " & cboUCPTdeviceTypeSelection.Text & " | " & cboUCPTdeviceType.Text & " [" & .UCPTdeviceType.ConfigProperty.Name & "]", False, .UCPTdeviceType))
            End If
            If (.UCPTenoceanID.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.UCPTenoceanID.ConfigProperty.Name, lblUCPTenoceanID.Text & " " & mtbUCPTenoceanID.Text & " [" & .UCPTenoceanID.ConfigProperty.Name & "]", False, .UCPTenoceanID))
            End If
            If (.SCPTminRnge.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.SCPTminRnge.ConfigProperty.Name, lblSCPTminRnge.Text & " " & nudSCPTminRnge.Value & " [" & .SCPTminRnge.ConfigProperty.Name & "]", False, .SCPTminRnge))
            End If
            If (.SCPTmaxRnge.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.SCPTmaxRnge.ConfigProperty.Name, lblSCPTmaxRnge.Text & " " & nudSCPTmaxRnge.Value & " [" & .SCPTmaxRnge.ConfigProperty.Name & "]", False, .SCPTmaxRnge))
            End If
            'UCPTdiConfig
            If (.UCPTdiConfig.Available) Then
                ' The whole key configuration becomes a single parameter, labelled only by the key
                ' section caption.
                containerTransmitter.Parameters.Add(New Parameter(.UCPTdiConfig.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig.ConfigProperty.Name & "]", False, .UCPTdiConfig))
            End If

            'SNVT_types
            If (.nviMultiIn_1.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.nviMultiIn_1.NetworkVariable.Name, lblSNVTnviMultiIn_1.Text & " " & cboSNVTnviMultiIn_1.Text & " [" & .nviMultiIn_1.NetworkVariable.Name & "]", False, .nviMultiIn_1))
            End If

            If (.nviMultiIn_2.Available) Then
                containerTransmitter.Parameters.Add(New Parameter(.nviMultiIn_2.NetworkVariable.Name, lblSNVTnviMultiIn_2.Text & " " & cboSNVTnviMultiIn_2.Text & " [" & .nviMultiIn_2.NetworkVariable.Name & "]", False, .nviMultiIn_2))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stores the server, network and system for the event handlers. Inside one LNS transaction it
    ''' then creates a temporary monitor set with fetch, poll and report-by-exception options and
    ''' adds four monitor points. A step that fails after StartTransaction cancels the transaction
    ''' and returns False; a failing commit returns False without cancelling.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef objectServer As LcaObjectServer, ByRef network As LcaNetwork, ByRef lnsSystem As LcaSystem, ByRef objLonMarkObject As LnsTransmitter) As Boolean
        Dim mnvpt As LcaNvMonitorPoint = Nothing
        Dim mnvps As LcaNvMonitorPoints = Nothing

        'Initialization
        mnvpt = Nothing

        'Save the references to LnsSupport
        mlns = objectServer
        ' These references stay set even when a later step fails and the method returns False.
        mnwk = network
        msys = lnsSystem

        'Start the transaction
        Try
            lnsSystem.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        'Create a temporary monitor set
        Try
            ' The monitor set is kept in mmst, which is how the other members reach it.
            mmst = network.CreateTemporaryMonitorSet
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        'Generate the options for the monitor set 
        Try
            'Update: February 28, 2012
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        'Set the options
        Try
            'Update: Febraury 28, 2012
            mnvmo.GenerateInitialFetch = 1
            ' The poll interval comes from modDefinitions; initial fetch and report-by-exception
            ' are switched on with 1.
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        'Add monitor points
        Try
            mnvps = mmst.NvMonitorPoints

            'Add network variables to the monitor set
            mstrTagnviMultiIn_1 = AddNvMonitorPoint(mnvps, objLonMarkObject.nviMultiIn_1, mdtpnviMultiIn_1)
            ' Each tag is kept so update events can be routed. Only the two writable inputs pass a
            ' data point field; the temperature and setpoint points pass Nothing, since nothing
            ' here writes to them.
            mstrTagnviMultiIn_2 = AddNvMonitorPoint(mnvps, objLonMarkObject.nviMultiIn_2, mdtpnviMultiIn_2)
            mstrTagnviHVACTemp = AddNvMonitorPoint(mnvps, objLonMarkObject.nviHVACTemp, Nothing)
            mstrTagnviSetpoint = AddNvMonitorPoint(mnvps, objLonMarkObject.nviSetpoint, Nothing)

        Catch ex As Exception
            lnsSystem.CancelTransaction()
            Return False
        End Try

        'Commit the pending changes
        Try
            lnsSystem.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Shows the management mode and device state, and enables the live controls only when the
    ''' device is on-net and its state reads as lnsStateCnfgOnline. Relies on mobjLonMarkObject
    ''' being set by UpdateControls. When the controls end up disabled, a checked monitoring box is
    ''' unchecked, which runs chkMonitoring_CheckedChanged and stops the monitor set.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef targetDevice As Device, ByVal mgmtMode As LnsConstMgmtModes)
        'Declaration
        Dim enuDeviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim blnControlEnabled As Boolean = False

        'Initialization
        blnControlEnabled = False

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorTransmitterSettings.lblMgmtModeText.Onnet", True, True)

                'Online or Offline?
                Try
                    ' AppDevice.State is read only in on-net mode.
                    enuDeviceState = targetDevice.AppDevice.State
                Catch ex As Exception
                    'Do nothing
                End Try
                ' A state that could not be read stays lnsStateInvalid and is shown as offline. Controls are
                ' enabled only for an on-net device in CsCnfgOnline.
                If (enuDeviceState = LnsConstDeviceStates.lnsStateCnfgOnline) Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorTransmitterSettings.lblDeviceStateText.Online", True, True)
                    blnControlEnabled = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorTransmitterSettings.lblDeviceStateText.Offline", True, True)
                End If
            ' Any other mode is treated as off-net, and the device is shown offline without
            ' reading its state.
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorTransmitterSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorTransmitterSettings.lblDeviceStateText.Offline", True, True)
        End Select

        'Enable/disable specific controls related to the management mode
        If (chkMonitoring.Enabled <> blnControlEnabled) Then chkMonitoring.Enabled = blnControlEnabled
        With mobjLonMarkObject
            ' Buttons for inputs that are not available keep their current enabled state.
            If (.nviHVACTemp.Available) Then btnnviHVACTemp.Enabled = blnControlEnabled
            If (.nviSetpoint.Available) Then btnnviSetpoint.Enabled = blnControlEnabled
            If (.nviMultiIn_1.Available) Then btnnviMultiIn_1.Enabled = blnControlEnabled
            If (.nviMultiIn_2.Available) Then btnnviMultiIn_2.Enabled = blnControlEnabled
        End With
        If (blnControlEnabled = False) Then chkMonitoring.Checked = False
    End Sub

    ''' <summary>
    ''' Same disable rule as in UpdateControls, reused when the SNVT combo is refreshed from an
    ''' event or after a failed type change.
    ''' </summary>
    Private Sub CheckStateOfNviMultiIn_1(ByRef objLonMarkObject As LnsTransmitter)
        With objLonMarkObject
            If (.nviMultiIn_1.Available) AndAlso (.nviMultiIn_1.NetworkVariable.SnvtTypeIsModifiable = False Or .nviMultiIn_1.Bound = True) Then
                lblnviMultiIn_1.Enabled = False
                cboSNVTnviMultiIn_1.Enabled = False
            End If
        End With
    End Sub

    Private Sub CheckStateOfNviMultiIn_2(ByRef objLonMarkObject As LnsTransmitter)
        With objLonMarkObject
            If (.nviMultiIn_2.Available) AndAlso (.nviMultiIn_2.NetworkVariable.SnvtTypeIsModifiable = False Or .nviMultiIn_2.Bound = True) Then
                lblnviMultiIn_2.Enabled = False
                cboSNVTnviMultiIn_2.Enabled = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reloads the device type list for the chosen group, reselects the stored device type, and
    ''' falls back to the first entry when none is selected. It then calls the type handler
    ''' directly, so the dependent controls are updated even when the type index itself did not
    ''' change. Expects a ComboBoxItem to be selected.
    ''' </summary>
    Private Sub cboUCPTdeviceTypeSelection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdeviceTypeSelection.SelectedIndexChanged
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        intSelection = 0
        objComboBoxItem = CType(cboUCPTdeviceTypeSelection.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value
        ' The language key prefix includes the group's Value, so each group loads its own list of
        ' types.
        gclsLanguage.LoadLanguageToControls(cboUCPTdeviceType, "DorveLio.frmMain.ctlEvrilorTransmitterSettings." & intSelection & ".", Nothing)

        'Update the Device Type
        If (Not (mobjLonMarkObject Is Nothing)) Then
            ' Uses FormattedValue even when UpdateControls was showing pending values.
            UpdateControl(lblUCPTdeviceType, cboUCPTdeviceType, mobjLonMarkObject.UCPTdeviceType.Available, mobjLonMarkObject.UCPTdeviceType.FormattedValue, 0, 0, 0, Nothing)
        End If
        Try
            ' On an empty list, setting index 0 throws, and the Try ignores that.
            If (cboUCPTdeviceType.SelectedIndex < 0) Then cboUCPTdeviceType.SelectedIndex = 0
        Catch ex As Exception
        End Try

        cboUCPTdeviceType_SelectedIndexChanged(cboUCPTdeviceType, e)
    End Sub

    ''' <summary>
    ''' Reloads the function list for key 0 from the chosen group, then reselects the function from
    ''' field 1 of UCPTdiConfig, defaulting to the first entry.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte0FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        intSelection = 0
        objComboBoxItem = CType(cboUCPTdiConfigByte0FunctionGroup.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte0Function, "DorveLio.frmMain.ctlEvrilorTransmitterSettings." & intSelection & ".", Nothing)

        'Update the "KeyFunction"
        If (Not (mobjLonMarkObject Is Nothing)) Then
            UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0Function, mobjLonMarkObject.UCPTdiConfig.Available, gobjStrings.GetString(mobjLonMarkObject.UCPTdiConfig.FormattedValue, 1, ","), 0, 0, 0, Nothing)
        End If
        Try
            If (cboUCPTdiConfigByte0Function.SelectedIndex < 0) Then cboUCPTdiConfigByte0Function.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the key 0 handler, for key 1 and field 2.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte1FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        intSelection = 0
        objComboBoxItem = CType(cboUCPTdiConfigByte1FunctionGroup.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte1Function, "DorveLio.frmMain.ctlEvrilorTransmitterSettings." & intSelection & ".", Nothing)

        'Update the "KeyFunction"
        If (Not (mobjLonMarkObject Is Nothing)) Then
            UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1Function, mobjLonMarkObject.UCPTdiConfig.Available, gobjStrings.GetString(mobjLonMarkObject.UCPTdiConfig.FormattedValue, 2, ","), 0, 0, 0, Nothing)
        End If
        Try
            If (cboUCPTdiConfigByte1Function.SelectedIndex < 0) Then cboUCPTdiConfigByte1Function.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the key 0 handler, for key 2 and field 3.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte2FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        intSelection = 0
        objComboBoxItem = CType(cboUCPTdiConfigByte2FunctionGroup.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte2Function, "DorveLio.frmMain.ctlEvrilorTransmitterSettings." & intSelection & ".", Nothing)

        'Update the "KeyFunction"
        If (Not (mobjLonMarkObject Is Nothing)) Then
            UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2Function, mobjLonMarkObject.UCPTdiConfig.Available, gobjStrings.GetString(mobjLonMarkObject.UCPTdiConfig.FormattedValue, 3, ","), 0, 0, 0, Nothing)
        End If
        Try
            If (cboUCPTdiConfigByte2Function.SelectedIndex < 0) Then cboUCPTdiConfigByte2Function.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the key 0 handler, for key 3 and field 4.
    ''' </summary>
    Private Sub cboUCPTdiConfigByte3FunctionGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        intSelection = 0
        objComboBoxItem = CType(cboUCPTdiConfigByte3FunctionGroup.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value
        gclsLanguage.LoadLanguageToControls(cboUCPTdiConfigByte3Function, "DorveLio.frmMain.ctlEvrilorTransmitterSettings." & intSelection & ".", Nothing)

        'Update the "KeyFunction"
        If (Not (mobjLonMarkObject Is Nothing)) Then
            UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3Function, mobjLonMarkObject.UCPTdiConfig.Available, gobjStrings.GetString(mobjLonMarkObject.UCPTdiConfig.FormattedValue, 4, ","), 0, 0, 0, Nothing)
        End If
        Try
            If (cboUCPTdiConfigByte3Function.SelectedIndex < 0) Then cboUCPTdiConfigByte3Function.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds an SNVT_state string for this object's ConsecutiveNumber with the bit set or cleared.
    ''' It enables the shared learn monitor set and writes the string to the shared transmitter
    ''' sensor data point. Returns True unless a step inside the Try throws; then errorMessage holds
    ''' the exception text, and the failure is logged when a device is set.
    ''' </summary>
    Private Function ControlLearnProcess(ByVal start As Boolean, ByRef errorMessage As String) As Boolean
        'Declaration
        Dim ControlLearnProcessValue As String = Nothing
        Dim BitValue As Integer = Nothing

        'Initialization
        ControlLearnProcess = True
        BitValue = 0
        ' A start value of True gives bit value 1, and False gives 0.
        If (start = True) Then BitValue = 1
        ControlLearnProcessValue = SetBit_in_SNVT_state(mobjLonMarkObject.LonMarkObject.ConsecutiveNumber, BitValue, 0)

        'Enable the learning mode
        Try
            gmstLearn.Enable(True)
            ' The log shows the old and new value of the data point, each wrapped between ">" and
            ' "<".
            If (Not (mobjDevice Is Nothing)) Then mobjDevice.Log("Learn Process Control: >" & gdtpnviTransSensor.FormattedValue & "<" & vbCrLf & ">" & ControlLearnProcessValue & "<", False, False)
            gdtpnviTransSensor.FormattedValue = ControlLearnProcessValue
        Catch ex As Exception
            If (Not (mobjDevice Is Nothing)) Then mobjDevice.Log("Learn Process Control [ERROR]: " & ex.Message, False, True)
            errorMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Enables the range controls only for type value 7 and the key controls only for type 5, each
    ''' only when its property is available, and disables them for every other type. It then presets
    ''' the SNVT types of both inputs from the type value; types not listed leave the combo text
    ''' unchanged.
    ''' </summary>
    Private Sub cboUCPTdeviceType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboUCPTdeviceType.SelectedIndexChanged
        'Declaration
        Dim intSelection As Integer = 0
        Dim objComboBoxItem As ComboBoxItem = Nothing

        'Initialization
        objComboBoxItem = CType(cboUCPTdeviceType.SelectedItem, ComboBoxItem)
        ' Expects a ComboBoxItem to be selected; its Value is the device type number tested below.
        intSelection = objComboBoxItem.Value

        'Prepare the change of the UserControl
        If (intSelection = 7) Then
            If (Not (mobjLonMarkObject Is Nothing)) Then
                If (mobjLonMarkObject.SCPTminRnge.Available) Then
                    lblSCPTminRnge.Enabled = True
                    nudSCPTminRnge.Enabled = True
                End If
                If (mobjLonMarkObject.SCPTmaxRnge.Available) Then
                    lblSCPTmaxRnge.Enabled = True
                    nudSCPTmaxRnge.Enabled = True
                End If
            End If
        Else
            ' Disabled regardless of availability or of whether mobjLonMarkObject is set.
            lblSCPTminRnge.Enabled = False
            nudSCPTminRnge.Enabled = False
            lblSCPTmaxRnge.Enabled = False
            nudSCPTmaxRnge.Enabled = False
        End If

        'Prepare the change of the UserControl
        If (intSelection = 5) Then
            If (Not (mobjLonMarkObject Is Nothing)) Then
                If (mobjLonMarkObject.UCPTdiConfig.Available) Then
                    lblUCPTdiConfigByte0.Enabled = True
                    cboUCPTdiConfigByte0Function.Enabled = True
                    cboUCPTdiConfigByte0FunctionGroup.Enabled = True
                    lblUCPTdiConfigByte1.Enabled = True
                    cboUCPTdiConfigByte1Function.Enabled = True
                    cboUCPTdiConfigByte1FunctionGroup.Enabled = True
                    lblUCPTdiConfigByte2.Enabled = True
                    cboUCPTdiConfigByte2Function.Enabled = True
                    cboUCPTdiConfigByte2FunctionGroup.Enabled = True
                    lblUCPTdiConfigByte3.Enabled = True
                    cboUCPTdiConfigByte3Function.Enabled = True
                    cboUCPTdiConfigByte3FunctionGroup.Enabled = True
                End If
            End If
        Else
            lblUCPTdiConfigByte0.Enabled = False
            cboUCPTdiConfigByte0Function.Enabled = False
            cboUCPTdiConfigByte0FunctionGroup.Enabled = False
            lblUCPTdiConfigByte1.Enabled = False
            cboUCPTdiConfigByte1Function.Enabled = False
            cboUCPTdiConfigByte1FunctionGroup.Enabled = False
            lblUCPTdiConfigByte2.Enabled = False
            cboUCPTdiConfigByte2Function.Enabled = False
            cboUCPTdiConfigByte2FunctionGroup.Enabled = False
            lblUCPTdiConfigByte3.Enabled = False
            cboUCPTdiConfigByte3Function.Enabled = False
            cboUCPTdiConfigByte3FunctionGroup.Enabled = False
        End If

        '2012-06-28: SNVT & Description & Cfg-Property::SNVT_types; the transmitter has two input-NVs named nciMultiIn_1 and nciMultiIn_2
        '            For reasons of comparability with other devices, the NVs are renamed to nviMultiIn_1 and nviMultiIn_2, although they
        '            are considered as input-NV from the LONWorks-view, but as Output for the PC.
        Select Case intSelection
            ' Case ranges are inclusive: 16100 falls in 16017 To 16157 and selects SNVT_switch,
            ' 16200 selects SNVT_lev_percent, and 16320 matches neither, so input 1 keeps its
            ' text. Setting Text to an entry's text selects that entry, which runs
            ' cboSNVTnviMultiIn_1_SelectedIndexChanged.
            Case 7, 16017 To 16157, 48017, 6, 502, 503
                cboSNVTnviMultiIn_1.Text = "SNVT_switch"
            Case 4017, 16167 To 16317, 32017
                '"SNVT_lev_percent" = "81" ==> SNVT_lev_percent: 0% .. 100%
                cboSNVTnviMultiIn_1.Text = "SNVT_lev_percent"
            Case 6017, 8017
                cboSNVTnviMultiIn_1.Text = "SNVT_lux"
            Case 9047
                cboSNVTnviMultiIn_1.Text = "SNVT_ppm"
        End Select
        Select Case intSelection
            ' The ranges overlap with the first Select: 16200 gives SNVT_lev_percent for input 1
            ' and SNVT_occupancy for input 2, and 8017 gives SNVT_lux and SNVT_occupancy.
            Case 7, 16017 To 16327, 501, 505, 7017, 8017
                cboSNVTnviMultiIn_2.Text = "SNVT_occupancy"
            Case 9047
                cboSNVTnviMultiIn_2.Text = "SNVT_ppm"
        End Select
    End Sub

    ''' <summary>
    ''' Lets only digits, A to F, Home, End, Left and Right through; KeyCode ignores Shift, so both
    ''' cases of A to F pass. Every other key has SuppressKeyPress set.
    ''' </summary>
    Private Sub mtbUCPTenoceanID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtbUCPTenoceanID.KeyDown
        If ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) Or (e.KeyCode >= Keys.A And e.KeyCode <= Keys.F) Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right) Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the box enables the monitor set and each of its points, indexed 1 to Count.
    ''' Unchecking disables the set and clears the four live value boxes. Errors, including a
    ''' monitor set that was never created, are shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        'Declaration
        Dim i As Integer = 0
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmpts As LcaNvMonitorPoints = Nothing

        'Initialization
        nvmpts = Nothing
        nvmp = Nothing
        i = 0
        Try
            If (chkMonitoring.Checked = True) Then
                'Enable the monitoring of network variables
                mmst.Enable(True)

                nvmpts = mmst.NvMonitorPoints
                For i = 1 To nvmpts.Count
                    nvmp = nvmpts(i)
                    nvmp.Enable(True)
                Next
            Else
                ' Only the set is disabled; its points keep the enabled state they were given when
                ' the box was checked.
                mmst.Enable(False)
                txtnviMultiIn_1.Text = Nothing
                txtnviMultiIn_2.Text = Nothing
                txtnviHVACTemp.Text = Nothing
                txtnviSetpoint.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts only to connection changes for this device on the saved network and system, and
    ''' returns early until CreateMonitorSet has saved them. It then refreshes both SNVT combos from
    ''' the inputs' SnvtId and reapplies the disable rule, which depends on whether an input is
    ''' bound.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        If (mnwk Is Nothing) = True Then Return
        If (mnwk.Handle <> NetworkHandle) = True Then Return
        If (msys Is Nothing) = True Then Return
        If (msys.Handle <> SystemHandle) = True Then Return
        If (mobjDevice.AppDevice Is Nothing) = True Then Return
        If (mobjDevice.AppDevice.Handle <> TargetDeviceHandle) = True Then Return

        If (mobjLonMarkObject IsNot Nothing) Then
            With mobjLonMarkObject
                UpdateControl(lblnviMultiIn_1, cboSNVTnviMultiIn_1, .nviMultiIn_1.Available, .nviMultiIn_1.SnvtId, 0, 255, 95, Nothing)
                CheckStateOfNviMultiIn_1(mobjLonMarkObject)
                UpdateControl(lblnviMultiIn_2, cboSNVTnviMultiIn_2, .nviMultiIn_2.Available, .nviMultiIn_2.SnvtId, 0, 255, 95, Nothing)
                CheckStateOfNviMultiIn_2(mobjLonMarkObject)
            End With
        End If
    End Sub

    ''' <summary>
    ''' The object server raises this for every monitor point it reports, so the point's Tag is
    ''' matched against the tags saved in CreateMonitorSet. Unmatched tags, and a sender that is not
    ''' an LcaNvMonitorPoint, are ignored. The matched data point's FormattedValue goes into the
    ''' matching text box.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        'Declaration
        Dim dtp As LcaDataPoint = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim strTag As String = Nothing

        'Initialization
        dtp = Nothing
        nvmp = Nothing
        strTag = Nothing

        'Gets the tag (because of the UserControl is used by different network variables)
        Try
            nvmp = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = nvmp.Tag
        Catch ex As Exception
            Return
        End Try

        Select Case strTag
        'Transmitter-Object
            Case mstrTagnviMultiIn_1
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviMultiIn_1, txtnviMultiIn_1, mobjLonMarkObject.nviMultiIn_1.Available, dtp.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviMultiIn_2
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviMultiIn_2, txtnviMultiIn_2, mobjLonMarkObject.nviMultiIn_2.Available, dtp.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviHVACTemp
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviHVACTemp, txtnviHVACTemp, mobjLonMarkObject.nviHVACTemp.Available, dtp.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviSetpoint
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetpoint, txtnviSetpoint, mobjLonMarkObject.nviSetpoint.Available, dtp.FormattedValue, 0, 0, 0, Nothing)
        End Select
    End Sub

    Private Sub btnnviMultiIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviMultiIn_1.Click
        Try
            ' The text is written as entered. Conversion errors and a missing data point before
            ' CreateMonitorSet are shown in a message box.
            mdtpnviMultiIn_1.FormattedValue = txtnviMultiIn_1.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnnviMultiIn_1_Click, for the second input.
    ''' </summary>
    Private Sub btnnviMultiIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviMultiIn_2.Click
        Try
            mdtpnviMultiIn_2.FormattedValue = txtnviMultiIn_2.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a new SNVT type to input 1, but only when a monitor set exists and the type is
    ''' modifiable, so no type is written before CreateMonitorSet has run. The item's Value becomes
    ''' SnvtId and the combo text becomes DsFormatType before DsSaveOptions. On error the combo is
    ''' reset to the variable's current type; on success the monitor point is refreshed for the new
    ''' type.
    ''' </summary>
    Private Sub cboSNVTnviMultiIn_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSNVTnviMultiIn_1.SelectedIndexChanged
        'Declaration
        Dim objComboBoxItem As ComboBoxItem = Nothing
        Dim intSelection As Integer = 0
        Dim blnError As Boolean = False

        'Initialization
        intSelection = 0
        blnError = False
        objComboBoxItem = CType(cboSNVTnviMultiIn_1.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value

        'Check to see if the monitor set and Lonmark Object are available
        If (Not mmst Is Nothing) AndAlso (Not mobjLonMarkObject Is Nothing) AndAlso (Not mobjLonMarkObject.nviMultiIn_1.NetworkVariable Is Nothing) Then
            With mobjLonMarkObject.nviMultiIn_1.NetworkVariable
                If (.SnvtTypeIsModifiable = True) Then
                    'Update the SNVT_type
                    Try
                        .SnvtId = CType(intSelection, Short)
                        .DsFormatType = cboSNVTnviMultiIn_1.Text
                        .DsSaveOptions()
                    Catch ex As System.Runtime.InteropServices.COMException
                        ' Subtracting &H80040000 leaves the low part of the HRESULT: an ErrorCode
                        ' of &H800404E9 gives 1257.
                        Select Case ex.ErrorCode - &H80040000
                            Case 1257 'Changing the SNVT_type of any Network/Configuration property is only allowed prior to binding them.
                                MessageBox.Show(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message01", True, False), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                blnError = True
                            Case Else
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message02", True, False), ex.Message), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                blnError = True
                        End Select
                    Catch ex As Exception
                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message02", True, False), ex.Message), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        blnError = True
                    End Try

                    'Check to see if an error occured
                    If (blnError = True) Then
                        If (mobjLonMarkObject IsNot Nothing) Then
                            ' Shows the type the variable still has, and reapplies the disable
                            ' rule.
                            UpdateControl(lblnviMultiIn_1, cboSNVTnviMultiIn_1, mobjLonMarkObject.nviMultiIn_1.Available, mobjLonMarkObject.nviMultiIn_1.NetworkVariable.SnvtId, 0, 255, 95, Nothing)
                            CheckStateOfNviMultiIn_1(mobjLonMarkObject)
                        End If
                    Else
                        'Refresh the monitor point after changing the SNVT type
                        RefreshNvMonitorPoint(mmst.NvMonitorPoints, mobjLonMarkObject.nviMultiIn_1, mdtpnviMultiIn_1)
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same as the input 1 handler, for input 2.
    ''' </summary>
    Private Sub cboSNVTnviMultiIn_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSNVTnviMultiIn_2.SelectedIndexChanged
        'Declaration
        Dim objComboBoxItem As ComboBoxItem = Nothing
        Dim intSelection As Integer = 0
        Dim blnError As Boolean = False

        'Initialization
        intSelection = 0
        blnError = False
        objComboBoxItem = CType(cboSNVTnviMultiIn_2.SelectedItem, ComboBoxItem)
        intSelection = objComboBoxItem.Value

        'Check to see if the monitor set and Lonmark Object are available
        If (Not mmst Is Nothing) AndAlso (Not mobjLonMarkObject Is Nothing) AndAlso (Not mobjLonMarkObject.nviMultiIn_2.NetworkVariable Is Nothing) Then
            With mobjLonMarkObject.nviMultiIn_2.NetworkVariable
                If (.SnvtTypeIsModifiable = True) Then
                    'Update the SNVT_type
                    Try
                        .SnvtId = CType(intSelection, Short)
                        .DsFormatType = cboSNVTnviMultiIn_2.Text
                        .DsSaveOptions()
                    Catch ex As System.Runtime.InteropServices.COMException
                        Select Case ex.ErrorCode - &H80040000
                            Case 1257 'Changing the SNVT_type of any Network/Configuration property is only allowed prior to binding them.
                                MessageBox.Show(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message01", True, False), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                blnError = True
                            Case Else
                                MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message02", True, False), ex.Message), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                blnError = True
                        End Select
                    Catch ex As Exception
                        MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorTransmitterSettings.NVtypesSettings.Message02", True, False), ex.Message), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        blnError = True
                    End Try

                    'Check to see if an error occured
                    If (blnError = True) Then
                        If (mobjLonMarkObject IsNot Nothing) Then
                            UpdateControl(lblnviMultiIn_2, cboSNVTnviMultiIn_2, mobjLonMarkObject.nviMultiIn_2.Available, mobjLonMarkObject.nviMultiIn_2.NetworkVariable.SnvtId, 0, 255, 95, Nothing)
                            CheckStateOfNviMultiIn_2(mobjLonMarkObject)
                        End If
                    Else
                        'Refresh the monitor point after changing the SNVT type
                        RefreshNvMonitorPoint(mmst.NvMonitorPoints, mobjLonMarkObject.nviMultiIn_2, mdtpnviMultiIn_2)
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Edits to either range raise ValueChanged.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSCPTminRnge.ValueChanged, nudSCPTmaxRnge.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Also fires for the group combos, and runs alongside cboUCPTdeviceType_SelectedIndexChanged,
    ''' which handles the same event.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdeviceType.SelectedIndexChanged, cboUCPTdeviceTypeSelection.SelectedIndexChanged, cboUCPTdiConfigByte0Function.SelectedIndexChanged, cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte1Function.SelectedIndexChanged, cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte2Function.SelectedIndexChanged, cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged, cboUCPTdiConfigByte3Function.SelectedIndexChanged, cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    Private Sub mtbUCPTenoceanID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtbUCPTenoceanID.TextChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' When focus leaves, spaces in the masked text become zeros, so "1a 2" becomes "1a02". The
    ''' result is then passed to RightFill with "0" and 11 before being written back.
    ''' </summary>
    Private Sub mtbUCPTenoceanID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtbUCPTenoceanID.Leave
        'Declaration
        Dim strValue As String = Nothing

        strValue = mtbUCPTenoceanID.Text
        strValue = strValue.Replace(" ", "0")
        strValue = gobjStrings.RightFill(strValue, "0", 11)
        mtbUCPTenoceanID.Text = strValue
    End Sub

    ''' <summary>
    ''' Widens both device type combos by however much the panel exceeds 501 pixels: at 601 they
    ''' become 380 wide, and at 501 or less they stay at 280.
    ''' </summary>
    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        'Declaration
        Dim intSizeDiff As Integer = 0

        intSizeDiff = pnlGeneralSettingsControls.Width - 501
        If (intSizeDiff > 0) Then
            cboUCPTdeviceType.Width = 280 + intSizeDiff
            cboUCPTdeviceTypeSelection.Width = 280 + intSizeDiff
        Else
            cboUCPTdeviceType.Width = 280
            cboUCPTdeviceTypeSelection.Width = 280
        End If
    End Sub

    ''' <summary>
    ''' The parent form is required; TransferValues, the message boxes and the learn button use it
    ''' through mfrmMain.
    ''' </summary>
    Public Sub New(ByRef parentForm As frmMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = parentForm
    End Sub

    ''' <summary>
    ''' Starts the learn mode and, for device type 32017, shows the learn dialog; an accepted ID is
    ''' written straight to the device. If the setup has pending updates, the user is asked first:
    ''' No aborts, and Yes writes the parameters before learning. The learn mode is released at the
    ''' end, whether or not the dialog ran.
    ''' </summary>
    Private Sub btnUCPTenoceanID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUCPTenoceanID.Click
        'declaration
        Dim enuLearnButtonResult As DialogResult = DialogResult.None
        Dim strError As String = Nothing
        Dim enuResult = DialogResult.Cancel
        Dim strValue As String = Nothing

        'Check to see if the setup is up to date
        If (mfrmMain.CheckForRequiredUpdates() = True) Then
            enuLearnButtonResult = MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message01", True, False), mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End If

        'Exit the procedure, if required
        If (enuLearnButtonResult = DialogResult.No) Then
            MessageBox.Show(GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message02", True, False), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        'Prepare the device
        If (enuLearnButtonResult = DialogResult.Yes) Then
            mfrmMain.RaiseCommandParameterWrite(False)
        End If

        'Prepare the device
        If (ControlLearnProcess(True, strError) = False) Then
            MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message03", True, False), strError), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        'Display and show the dialog
        If (CInt(mobjLonMarkObject.UCPTdeviceType.FormattedValue) = 32017) Then
            ' CInt needs a numeric FormattedValue; for any other type value no dialog is shown,
            ' and the learn mode is started and then released right away.
            Dim lfrmLearnSensor As New frmLearnSensor(mobjDevice)
            gclsLanguage.LoadLanguageToForm(lfrmLearnSensor, "DorveLio", Nothing)
            lfrmLearnSensor.ObjectServer = mlns
            lfrmLearnSensor.ShowDialog()
            enuResult = lfrmLearnSensor.Result
            ' Only an OK result copies the learned ID into the text box.
            If (enuResult = DialogResult.OK) Then mtbUCPTenoceanID.Text = lfrmLearnSensor.EnoceanID

            'Set the property "suppressLearnEvents" in order to ignore any new learn event during the cleanup
            lfrmLearnSensor.SuppressLearnEvents = True
            lfrmLearnSensor = Nothing

            If (enuResult = DialogResult.OK) Then
                'Load the new values
                If (Not (mobjLonMarkObject Is Nothing)) Then
                    With mobjLonMarkObject
                        If (ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strValue) = True) Then
                            .UCPTenoceanID.FormattedValuePending = LCase(HexString_to_EnoceanID(strValue))
                            ' Written with WhenChangedOnly and WhenCheckedOnly both False.
                            .UCPTenoceanID.WriteValue(False, False)
                        End If
                    End With

                    ' Refreshes the panel, then the update marks, so both reflect the new ID.
                    UpdateControls(mobjLonMarkObject)
                    TransferValues(mobjLonMarkObject)
                End If
            End If
        End If

        'Release the learning mode from the controller
        If (ControlLearnProcess(False, strError) = False) Then
            MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.ctlEvrilorSensorSettings.GeneralSettings.Message04", True, False), strError), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
    End Sub
End Class
