' A Windows Forms user control that shows one device's LonMark object. It shows four input and six
' output network variables as text, a clean time in a numeric box, and six config properties,
' UCPTdiConfig0 to UCPTdiConfig5, each as a combo box. UpdateControls fills the controls from
' either the device values or the staged values. ReadValues and WriteValues move config values
' between the device and the controls, and TransferValues only stages them and reports whether an
' update is needed. PrintValues and CreateParameterCopyEntries export what the controls show.
' CreateMonitorSet stores the server, network, system and LonMark object in fields that
' monitoring, SetMgmtMode and the send buttons rely on, so it must run before any of them.
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.General.DeviceInformation
Imports Evrilor.General.Value

Friend Class ctlThanosBrarenexTempSettings

    ''' <summary>
    ''' Declared WithEvents so that assigning it in CreateMonitorSet hooks the two mlns_ handlers
    ''' below; until then no monitor or connection events reach this control.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    Private mobjLonMarkObject As LnsMain = Nothing
    ''' <summary>
    ''' Temporary monitor set built by CreateMonitorSet; chkMonitoring_CheckedChanged enables and
    ''' disables it, so toggling the checkbox before a successful CreateMonitorSet ends in that
    ''' handler's message box.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint, one per monitored variable;
    ''' mlns_OnNvMonitorPointUpdateEvent compares an incoming point's tag against these to pick the
    ''' text box to update.
    ''' </summary>
    Private mstrTagnviOutTemp As String
    Private mstrTagnviSymbols As String
    Private mstrTagnviOccupancy As String
    Private mstrTagnviCleaner As String
    Private mstrTagnvoKeys As String
    Private mstrTagnvoCleaner As String
    Private mstrTagnvoOccupEffect As String
    Private mstrTagnvoSubMenue As String
    Private mstrTagnvoRoomTemp As String
    Private mstrTagnvoRoomHum As String
    ''' <summary>
    ''' Data points for the four inputs, filled in CreateMonitorSet and written by the send buttons;
    ''' they stay Nothing if CreateMonitorSet was not run or failed before reaching them.
    ''' </summary>
    Private mdtpnviOutTemp As LcaDataPoint = Nothing
    Private mdtpnviSymbols As LcaDataPoint = Nothing
    Private mdtpnviOccupancy As LcaDataPoint = Nothing
    Private mdtpnviCleaner As LcaDataPoint = Nothing
    ''' <summary>
    ''' Raised when the clean-time box or any diConfig combo changes so the owner can react to an
    ''' edit; it carries no detail of which control changed.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Set only through the Device property; mlns_OnNodeConnChangeEvent reads its AppDevice handle
    ''' to filter events, so it must be set before such events arrive.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' TransferValues reads LoadFileFlag from this form, so it must be set, either by the
    ''' constructor or through MainForm.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing

#Region " ILnsDialog "

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Pushes availability and values into each label and control pair. PendingValue picks whether
    ''' the config controls show the device's FormattedValue or the staged FormattedValuePending. A
    ''' Nothing device leaves every control untouched.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Evrilor.LNS.Device, Optional ByVal PendingValue As Boolean = False)

        If objDevice Is Nothing = False Then
            Dim objLonMarkObject As Evrilor.LNS.LnsMain
            Dim Ex As Exception

            objLonMarkObject = objDevice.Main

            'display values
            Try
                ' The object name is inserted into a localized headline template; any failure here
                ' is swallowed, leaving the old headline, and the rest of the update still runs.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosBrarenexTempSettings.lblHeadline.Text").Text, objLonMarkObject.LonMarkObject.LonMarkObject.Name)

            Catch Ex

            End Try

            ' Network variables get an empty value and zero bounds here, so their text only fills
            ' from monitoring events; the four inputs pass their send button, the six outputs pass
            ' Nothing.
            modControls.UpdateControl(lblnviOutTemp, txtnviOutTemp, objLonMarkObject.nviOutTemp.Available, "", 0D, 0D, 0D, btnnviOutTemp)
            modControls.UpdateControl(lblnviSymbols, txtnviSymbols, objLonMarkObject.nviSymbols.Available, "", 0D, 0D, 0D, btnnviSymbols)
            modControls.UpdateControl(lblnviOccupancy, txtnviOccupancy, objLonMarkObject.nviOccupancy.Available, "", 0D, 0D, 0D, btnnviOccupancy)
            modControls.UpdateControl(lblnviCleaner, txtnviCleaner, objLonMarkObject.nviCleaner.Available, "", 0D, 0D, 0D, btnnviCleaner)

            modControls.UpdateControl(lblnvoKeys, txtnvoKeys, objLonMarkObject.nvoKeys.Available, "", 0D, 0D, 0D, Nothing)
            modControls.UpdateControl(lblnvoCleaner, txtnvoCleaner, objLonMarkObject.nvoCleaner.Available, "", 0D, 0D, 0D, Nothing)
            modControls.UpdateControl(lblnvoOccupEffect, txtnvoOccupEffect, objLonMarkObject.nvoOccupEffect.Available, "", 0D, 0D, 0D, Nothing)
            modControls.UpdateControl(lblnvoSubMenue, txtnvoSubMenue, objLonMarkObject.nvoSubMenue.Available, "", 0D, 0D, 0D, Nothing)
            modControls.UpdateControl(lblnvoRoomTemp, txtnvoRoomTemp, objLonMarkObject.nvoRoomTemp.Available, "", 0D, 0D, 0D, Nothing)
            modControls.UpdateControl(lblnvoRoomHum, txtnvoRoomHum, objLonMarkObject.nvoRoomHum.Available, "", 0D, 0D, 0D, Nothing)

            If PendingValue = False Then
                ' Clean time is the only control given a nonzero limit, 6553.5; the other calls
                ' pass zeros in those places.
                modControls.UpdateControl(lblUCPTcleanTime, nudUCPTcleanTime, _
                                 objLonMarkObject.UCPTcleanTime.Available, objLonMarkObject.UCPTcleanTime.FormattedValue(), 0D, 6553.5D, 0D, Nothing)
                ' Only the first comma-separated field of the diConfig value drives the combo;
                ' prefixing it with &H makes Val read it as hex, e.g. "1f,0,0,0" gives field "1f"
                ' and Val("&H1f") = 31.
                modControls.UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 1, ",")), 0D, 0D, 0D, Nothing)
            Else
                ' Same mapping as above but from the staged values, so the controls show what
                ' WriteValues or TransferValues left pending rather than the device's value.
                modControls.UpdateControl(lblUCPTcleanTime, nudUCPTcleanTime, _
                                objLonMarkObject.UCPTcleanTime.Available, objLonMarkObject.UCPTcleanTime.FormattedValuePending(), 0D, 6553.5D, 0D, Nothing)

                modControls.UpdateControl(lblUCPTdiConfigByte0, cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte1, cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte2, cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte3, cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte4, cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)
                modControls.UpdateControl(lblUCPTdiConfigByte5, cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.Available, Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValuePending(), 1, ",")), 0D, 0D, 0D, Nothing)

            End If

            objLonMarkObject = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Reads each config property from the device, then redraws with PendingValue left at its
    ''' default False, so the freshly read FormattedValue is shown. Unlike UpdateControls, objDevice
    ''' is not checked for Nothing here. SCPTminSendTime is read as well, though nothing in this
    ''' control displays it.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Evrilor.LNS.Device)

        With objDevice.Main

            'Read All Values

            .UCPTcleanTime.ReadValue()

            .SCPTminSendTime.ReadValue()

            'Type UCPTdiConfig
            .UCPTdiConfig0.ReadValue()
            .UCPTdiConfig1.ReadValue()
            .UCPTdiConfig2.ReadValue()
            .UCPTdiConfig3.ReadValue()
            .UCPTdiConfig4.ReadValue()
            .UCPTdiConfig5.ReadValue()

            ' Called only after all reads, so every control reflects the same refresh.
            UpdateControls(objDevice)

        End With

    End Sub

    ''' <summary>
    ''' For each control that ReadControl accepts, stages its value as the pending value and calls
    ''' WriteValue, passing WhenChangedOnly and WhenCheckedOnly through unchanged. The order is
    ''' fixed: clean time first, then diConfig0 to diConfig5, and UpdateControls runs last.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Evrilor.LNS.Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        'save the value to the device data structure

        Dim strValue As String = Nothing
        Dim strValueAdd As String = Nothing
        Dim strValueAdd1 As String = Nothing
        Dim strValueAdd2 As String = Nothing

        Dim objLonMarkObject As Evrilor.LNS.LnsMain
        objLonMarkObject = objDevice.Main

        ' ReadControl returns the control's value through strValue; the clean time is then rounded
        ' to one decimal using the current culture's separator, e.g. 12.34 becomes "12.3" and 5
        ' becomes "5.0".
        If ReadControl(nudUCPTcleanTime, objLonMarkObject.UCPTcleanTime.Available, strValue) = True Then
            objLonMarkObject.UCPTcleanTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            objLonMarkObject.UCPTcleanTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        ' Or, not OrElse, so ReadControl runs even for a hidden combo, and a hidden combo still
        ' enters the block and rewrites its property from whatever strValue then holds.
        If ReadControl(cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.Available, strValue) = True Or cboUCPTdiConfigByte0FunctionGroup.Visible = False Then
            ' Fields two to four are copied from the device's current value, not the pending one,
            ' so only the first field ever comes from the combo.
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 4, ","))
            ' Rebuilds the four-field lowercase hex list. E.g. combo value 3 with current fields
            ' a, 0, ff: Val gives 10, 0 and 255, stored as strings, then CInt and Hex give A, 0
            ' and FF, and the result is "3,a,0,ff".
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig0.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        ' Same steps for diConfig1 through diConfig5 below, each with its own combo and property.
        If ReadControl(cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.Available, strValue) = True Or cboUCPTdiConfigByte1FunctionGroup.Visible = False Then
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 4, ","))
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig1.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.Available, strValue) = True Or cboUCPTdiConfigByte2FunctionGroup.Visible = False Then
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 4, ","))
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig2.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.Available, strValue) = True Or cboUCPTdiConfigByte3FunctionGroup.Visible = False Then
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 4, ","))
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig3.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig3.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.Available, strValue) = True Or cboUCPTdiConfigByte4FunctionGroup.Visible = False Then
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 4, ","))
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig4.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig4.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.Available, strValue) = True Or cboUCPTdiConfigByte5FunctionGroup.Visible = False Then
            strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 2, ","))
            strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 3, ","))
            strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 4, ","))
            strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
            objLonMarkObject.UCPTdiConfig5.FormattedValuePending() = strValue
            objLonMarkObject.UCPTdiConfig5.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Redraws with PendingValue False, so after the writes the controls show FormattedValue.
        UpdateControls(objDevice)

        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Adds one Value entry per accepted control to objDeviceInformation.Parameters, recording
    ''' device name, headline, section label, item label and displayed text. Combos contribute their
    ''' Text, the visible choice, not the hex value, and the clean time contributes the numeric
    ''' box's Value. Nothing is written to the device.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Evrilor.LNS.Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)

        Dim strValue As String = Nothing
        Dim strValueAdd As String = Nothing
        Dim strValueAdd1 As String = Nothing
        Dim strValueAdd2 As String = Nothing

        Dim objLonMarkObject As Evrilor.LNS.LnsMain
        objLonMarkObject = objDevice.Main

        If ReadControl(nudUCPTcleanTime, objLonMarkObject.UCPTcleanTime.Available, strValue) = True Then
            ' The clean time is filed under the lblGeneralSettings section; the diConfig entries
            ' below go under lblKeySettings.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTcleanTime.Text, CStr(nudUCPTcleanTime.Value)))
        End If

        ' strValueAdd only receives ReadControl's output here; the printed text comes from the
        ' combo itself.
        If ReadControl(cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.Available, strValueAdd) = True Or cboUCPTdiConfigByte0FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte0.Text, cboUCPTdiConfigByte0FunctionGroup.Text))
        End If

        If ReadControl(cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.Available, strValueAdd) = True Or cboUCPTdiConfigByte1FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte1.Text, cboUCPTdiConfigByte1FunctionGroup.Text))
        End If

        If ReadControl(cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.Available, strValueAdd) = True Or cboUCPTdiConfigByte2FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte2.Text, cboUCPTdiConfigByte2FunctionGroup.Text))
        End If

        If ReadControl(cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.Available, strValueAdd) = True Or cboUCPTdiConfigByte3FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte3.Text, cboUCPTdiConfigByte3FunctionGroup.Text))
        End If

        If ReadControl(cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.Available, strValueAdd) = True Or cboUCPTdiConfigByte4FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte4.Text, cboUCPTdiConfigByte4FunctionGroup.Text))
        End If

        If ReadControl(cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.Available, strValueAdd) = True Or cboUCPTdiConfigByte5FunctionGroup.Visible = False Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte5.Text, cboUCPTdiConfigByte5FunctionGroup.Text))
        End If

        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Stages control values as pending without writing to the device, and returns True when at
    ''' least one property reports UpdateRequired afterwards. Each accepted control is passed to
    ''' MarkControl with its property's UpdateRequired flag. When the main form's LoadFileFlag is
    ''' set, pending values are kept as they are, but the flags are still checked and passed on.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Evrilor.LNS.Device) As Boolean
        'save the value to the data structure
        'return value indicates that we found a change

        Dim strValue As String = Nothing
        Dim strValueAdd As String = Nothing
        Dim strValueAdd1 As String = Nothing
        Dim strValueAdd2 As String = Nothing

        ' Starts False and is only ever set to True, so one property needing an update makes the
        ' whole result True.
        TransferValues = False

        Dim objLonMarkObject As Evrilor.LNS.LnsMain
        objLonMarkObject = objDevice.Main

        If ReadControl(nudUCPTcleanTime, objLonMarkObject.UCPTcleanTime.Available, strValue) = True Then
            ' With LoadFileFlag set, the existing pending value is kept instead of being
            ' overwritten from the control.
            If mfrmMain.LoadFileFlag = False Then
                objLonMarkObject.UCPTcleanTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            End If
            ' UpdateRequired is read after staging, so it reflects the value just put into
            ' FormattedValuePending.
            If objLonMarkObject.UCPTcleanTime.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTcleanTime, objLonMarkObject.UCPTcleanTime.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.Available, strValue) = True Or cboUCPTdiConfigByte0FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                ' Same hex rebuild as in WriteValues: field one from the combo, fields two to four
                ' from the device's current value.
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig0.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig0.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig0.UpdateRequired = True Then TransferValues = True
            ' MarkControl gets the flag whether or not LoadFileFlag skipped staging, so values
            ' left pending from a load are marked too.
            MarkControl(cboUCPTdiConfigByte0FunctionGroup, objLonMarkObject.UCPTdiConfig0.UpdateRequired)
        End If

        ' Repeated for diConfig1 through diConfig5, each with its own combo.
        If ReadControl(cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.Available, strValue) = True Or cboUCPTdiConfigByte1FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig1.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig1.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig1.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfigByte1FunctionGroup, objLonMarkObject.UCPTdiConfig1.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.Available, strValue) = True Or cboUCPTdiConfigByte2FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig2.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig2.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig2.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfigByte2FunctionGroup, objLonMarkObject.UCPTdiConfig2.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.Available, strValue) = True Or cboUCPTdiConfigByte3FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig3.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig3.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig3.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfigByte3FunctionGroup, objLonMarkObject.UCPTdiConfig3.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.Available, strValue) = True Or cboUCPTdiConfigByte4FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig4.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig4.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig4.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfigByte4FunctionGroup, objLonMarkObject.UCPTdiConfig4.UpdateRequired)
        End If

        If ReadControl(cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.Available, strValue) = True Or cboUCPTdiConfigByte5FunctionGroup.Visible = False Then
            If mfrmMain.LoadFileFlag = False Then
                strValueAdd = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 2, ","))
                strValueAdd1 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 3, ","))
                strValueAdd2 = Val("&H" & gobjStrings.GetString(objLonMarkObject.UCPTdiConfig5.FormattedValue(), 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueAdd)) & "," & Hex(CInt(strValueAdd1)) & "," & Hex(CInt(strValueAdd2)))
                objLonMarkObject.UCPTdiConfig5.FormattedValuePending() = strValue
            End If
            If objLonMarkObject.UCPTdiConfig5.UpdateRequired = True Then TransferValues = True
            MarkControl(cboUCPTdiConfigByte5FunctionGroup, objLonMarkObject.UCPTdiConfig5.UpdateRequired)
        End If

        objLonMarkObject = Nothing

    End Function

    ''' <summary>
    ''' Adds a new Container named rootName under parentContainer, then one Parameter per available
    ''' config property, each holding the property object itself. The container is added even when
    ''' no property is available, leaving it empty. Only Available decides here, not ReadControl or
    ''' visibility as in PrintValues.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Evrilor.LNS.Device, ByVal rootName As String, ByRef parentContainer As Container)

        Dim container As Container = Nothing
        container = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(container)

        Dim objLonMarkObject As Evrilor.LNS.LnsMain
        objLonMarkObject = objDevice.Main

        If objLonMarkObject.UCPTcleanTime.Available = True Then
            ' The display string joins label, the numeric box's current value and the property
            ' name in brackets, e.g. label text, then 12.5, then [name], so it reflects what the
            ' control holds rather than the device.
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTcleanTime.ConfigProperty.Name, lblUCPTcleanTime.Text & " " & nudUCPTcleanTime.Value & " [" & objLonMarkObject.UCPTcleanTime.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTcleanTime))
        End If

        ' diConfig entries show the combo's displayed text, not the stored hex list, and put two
        ' spaces before the bracket where the clean time has one.
        If objLonMarkObject.UCPTdiConfig0.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig0.ConfigProperty.Name, lblUCPTdiConfigByte0.Text & " " & cboUCPTdiConfigByte0FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig0.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig0))
        End If

        If objLonMarkObject.UCPTdiConfig1.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig1.ConfigProperty.Name, lblUCPTdiConfigByte1.Text & " " & cboUCPTdiConfigByte1FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig1.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig1))
        End If

        If objLonMarkObject.UCPTdiConfig2.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig2.ConfigProperty.Name, lblUCPTdiConfigByte2.Text & " " & cboUCPTdiConfigByte2FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig2.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig2))
        End If

        If objLonMarkObject.UCPTdiConfig3.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig3.ConfigProperty.Name, lblUCPTdiConfigByte3.Text & " " & cboUCPTdiConfigByte3FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig3.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig3))
        End If

        If objLonMarkObject.UCPTdiConfig4.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig4.ConfigProperty.Name, lblUCPTdiConfigByte4.Text & " " & cboUCPTdiConfigByte4FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig4.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig4))
        End If

        If objLonMarkObject.UCPTdiConfig5.Available = True Then
            container.Parameters.Add(New Parameter(objLonMarkObject.UCPTdiConfig5.ConfigProperty.Name, lblUCPTdiConfigByte5.Text & " " & cboUCPTdiConfigByte5FunctionGroup.Text & "  [" & objLonMarkObject.UCPTdiConfig5.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTdiConfig5))
        End If

        objLonMarkObject = Nothing

    End Sub

#End Region

#Region " Monitoring "

    ''' <summary>
    ''' Builds a temporary monitor set inside one LNS transaction and returns False on any failure.
    ''' Steps after StartTransaction cancel the transaction when they fail, while a failed commit
    ''' returns False without a cancel. Enable is not called here; chkMonitoring_CheckedChanged does
    ''' that.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsMain) As Boolean
        'generates a monitor set for the control representations tagged by nvs

        Dim objNvMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing

        ' Stored before the transaction starts, so these fields stay set even when a later step
        ' fails; assigning mlns connects the WithEvents handlers, and SetMgmtMode and the update
        ' handler read mobjLonMarkObject.
        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        Try
            ' Nothing has been opened yet, so a failure here just returns False.
            system.StartTransaction()
        Catch Ex As Exception
            Return False
        End Try

        Try
            ' From here on every failure cancels the open transaction before returning False.
            mmst = network.CreateTemporaryMonitorSet()
        Catch Ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            mnvmo = mmst.NvOptions
        Catch Ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' The options are edited on the fetched object and then assigned back to NvOptions;
            ' both flags are given as Short, and the poll interval comes from modDefinitions.
            mnvmo.GenerateInitialFetch = CType(1, Short)
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = CType(1, Short)
            mmst.NvOptions = mnvmo
        Catch Ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try

            ' Each AddNvMonitorPoint call returns the tag later matched in the update handler; the
            ' four inputs also pass their data point field, which the send buttons use.
            objNvMonitorPoints = mmst.NvMonitorPoints

            'add label variables to monitoring set
            mstrTagnviOutTemp = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviOutTemp, mdtpnviOutTemp)
            mstrTagnviSymbols = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviSymbols, mdtpnviSymbols)
            mstrTagnviOccupancy = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviOccupancy, mdtpnviOccupancy)
            mstrTagnviCleaner = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviCleaner, mdtpnviCleaner)

            ' Outputs are only displayed, so no data point is kept for them.
            mstrTagnvoKeys = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoKeys)
            mstrTagnvoCleaner = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoCleaner)
            mstrTagnvoOccupEffect = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoOccupEffect)
            mstrTagnvoSubMenue = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoSubMenue)

            mstrTagnvoRoomTemp = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoRoomTemp)
            mstrTagnvoRoomHum = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoRoomHum)

        Catch Ex As Exception
            system.CancelTransaction()
            Return False
        End Try


        Try

            ' Only a commit that raises no exception yields True.
            system.CommitTransaction()

        Catch Ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Shows management mode and device state, and enables monitoring and the input send buttons
    ''' only when the mode is lnsMgmtModePropagateConfigUpdates and the device reads as
    ''' lnsStateCnfgOnline. It reads mobjLonMarkObject on each call, so CreateMonitorSet must have
    ''' run first.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As Evrilor.LNS.Interop.LnsConstMgmtModes)

        ' Starts at lnsStateInvalid so that a failed state read is not taken as lnsStateCnfgOnline
        ' and the device shows as offline.
        Dim objState As Evrilor.LNS.Interop.LnsConstDeviceStates = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim boOnline As Boolean = False

        Select Case mgmtMode

            Case Evrilor.LNS.Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosBrarenexTempSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    objState = CType(device.AppDevice.State, Evrilor.LNS.Interop.LnsConstDeviceStates)
                Catch Ex As Exception

                End Try

                ' Any state other than lnsStateCnfgOnline, not only a failed read, shows the
                ' device offline.
                If objState = Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexTempSettings.lblDeviceStateText.Online", True, True)
                    boOnline = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexTempSettings.lblDeviceStateText.Offline", True, True)
                End If

            ' Every mode other than lnsMgmtModePropagateConfigUpdates is shown as off-net with the
            ' device offline.
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosBrarenexTempSettings.lblMgmtModeText.Offnet", True, True)

                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexTempSettings.lblDeviceStateText.Offline", True, True)

        End Select

        ' Buttons of unavailable inputs are not touched below, so they keep their previous Enabled
        ' state.
        chkMonitoring.Enabled = boOnline

        ' Availability comes from mobjLonMarkObject, the object given to CreateMonitorSet, not
        ' from the device argument.
        If mobjLonMarkObject.nviOutTemp.Available Then btnnviOutTemp.Enabled = boOnline
        If mobjLonMarkObject.nviSymbols.Available Then btnnviSymbols.Enabled = boOnline
        If mobjLonMarkObject.nviOccupancy.Available Then btnnviOccupancy.Enabled = boOnline
        If mobjLonMarkObject.nviCleaner.Available Then btnnviCleaner.Enabled = boOnline

        If boOnline = False Then
            ' Unchecking fires chkMonitoring_CheckedChanged, which disables the monitor set and
            ' clears the value boxes; if the box was already unchecked, no event fires.
            chkMonitoring.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' Checked enables the set and then each of its points, indexed from 1 to Count; unchecked
    ''' disables only the set and blanks all ten value text boxes. Any exception, including the one
    ''' when mmst is still Nothing, is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim objNvMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing

        Dim i As Integer = 0

        Try
            If chkMonitoring.Checked = True Then
                mmst.Enable(True)

                objNvMonitorPoints = mmst.NvMonitorPoints
                For i = 1 To objNvMonitorPoints.Count
                    objNvMonitorPoint = objNvMonitorPoints.Item(i)
                    objNvMonitorPoint.Enable(True)
                Next
            Else
                mmst.Enable(False)

                txtnviOutTemp.Text = Nothing
                txtnviSymbols.Text = Nothing
                txtnviOccupancy.Text = Nothing
                txtnviCleaner.Text = Nothing
                txtnvoKeys.Text = Nothing
                txtnvoCleaner.Text = Nothing
                txtnvoOccupEffect.Text = Nothing
                txtnvoSubMenue.Text = Nothing
                txtnvoRoomTemp.Text = Nothing
                txtnvoRoomHum.Text = Nothing
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Ignores events for other networks, systems or devices; each field is checked for Nothing
    ''' before its Handle is read, except mobjDevice, which must have been set through Device.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, _
                                    ByVal SystemHandle As Integer, _
                                    ByVal EventTag As Short, _
                                    ByVal TargetDeviceHandle As Integer, _
                                    ByVal Version As Short, _
                                    ByVal ConnectionChangeType As Short, _
                                    ByVal TargetNvMtIndex As Short, _
                                    ByVal HubDeviceHandle As Integer, _
                                    ByVal HubNvMtIndex As Short) _
    Handles mlns.OnNodeConnChangeEvent

        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub

        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub

        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

        If (mobjLonMarkObject Is Nothing) = False Then
            With mobjLonMarkObject
            End With
        End If


    End Sub

    ''' <summary>
    ''' Routes each monitor-point update to the text box of the variable whose tag it carries,
    ''' showing the data point's FormattedValue. A point that cannot be cast to LcaNvMonitorPoint,
    ''' or whose Tag cannot be read as a string, is ignored, as is any tag matching none of the
    ''' stored ones.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing
        Dim tag As String = Nothing

        Try
            objNvMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            tag = CStr(objNvMonitorPoint.Tag)
        Catch Ex As Exception
            Exit Sub
        End Try

        ' Select Case runs the first matching case only, so if two stored tags were equal, the
        ' later variable would never be updated.
        Select Case tag

            Case mstrTagnviOutTemp
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnviOutTemp, txtnviOutTemp, mobjLonMarkObject.nviOutTemp.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviSymbols
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnviSymbols, txtnviSymbols, mobjLonMarkObject.nviSymbols.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviOccupancy
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnviOccupancy, txtnviOccupancy, mobjLonMarkObject.nviOccupancy.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviCleaner
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnviCleaner, txtnviCleaner, mobjLonMarkObject.nviCleaner.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)

            Case mstrTagnvoKeys
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoKeys, txtnvoKeys, mobjLonMarkObject.nvoKeys.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoCleaner
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoCleaner, txtnvoCleaner, mobjLonMarkObject.nvoCleaner.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoOccupEffect
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoOccupEffect, txtnvoOccupEffect, mobjLonMarkObject.nvoOccupEffect.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoSubMenue
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoSubMenue, txtnvoSubMenue, mobjLonMarkObject.nvoSubMenue.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)

            Case mstrTagnvoRoomTemp
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoRoomTemp, txtnvoRoomTemp, mobjLonMarkObject.nvoRoomTemp.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoRoomHum
                objDataPoint = CType(DataPoint, LcaDataPoint)
                modControls.UpdateControl(lblnvoRoomHum, txtnvoRoomHum, mobjLonMarkObject.nvoRoomHum.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
        End Select

    End Sub

#End Region

#Region "Event-Handling"

    ''' <summary>
    ''' Only the clean-time box is wired here; the combos raise the same event through
    ''' cbo_SelectedIndexChanged.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTcleanTime.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

#End Region

#Region " Direct Send Values "

    ''' <summary>
    ''' Writes the typed text straight to the device through the data point from CreateMonitorSet.
    ''' Conversion and network errors, and a missing data point, are shown in a message box.
    ''' </summary>
    Private Sub btnnviOutTemp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviOutTemp.Click
        'immediately send value to device

        Try
            mdtpnviOutTemp.FormattedValue = txtnviOutTemp.Text
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the typed text through the data point kept for nviSymbols, in the same way as
    ''' btnnviOutTemp_Click.
    ''' </summary>
    Private Sub btnnviSymbols_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviSymbols.Click
        'immediately send value to device

        Try
            mdtpnviSymbols.FormattedValue = txtnviSymbols.Text
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the typed text through the data point kept for nviOccupancy, in the same way as
    ''' btnnviOutTemp_Click.
    ''' </summary>
    Private Sub btnnviOccupancy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviOccupancy.Click
        'immediately send value to device

        Try
            mdtpnviOccupancy.FormattedValue = txtnviOccupancy.Text
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the typed text through the data point kept for nviCleaner, in the same way as
    ''' btnnviOutTemp_Click.
    ''' </summary>
    Private Sub btnnviCleaner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviCleaner.Click
        'immediately send value to device

        Try
            mdtpnviCleaner.FormattedValue = txtnviCleaner.Text
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

#End Region

#Region "Form Control Handling"

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize

    End Sub

    Private Sub cboUCPTdiConfigByte0FunctionGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Shared handler for all six combos, so any selection change, whether by the user or by code,
    ''' raises ValueChanged.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUCPTdiConfigByte0FunctionGroup.SelectedIndexChanged, _
                                                                                                             cboUCPTdiConfigByte1FunctionGroup.SelectedIndexChanged, _
                                                                                                             cboUCPTdiConfigByte2FunctionGroup.SelectedIndexChanged, _
                                                                                                             cboUCPTdiConfigByte3FunctionGroup.SelectedIndexChanged, _
                                                                                                             cboUCPTdiConfigByte4FunctionGroup.SelectedIndexChanged, _
                                                                                                             cboUCPTdiConfigByte5FunctionGroup.SelectedIndexChanged

        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Show is modeless, so each click opens a further independent info window.
    ''' </summary>
    Private Sub btShowButtonInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btShowButtonInfo.Click
        Dim frmInfo As System.Windows.Forms.Form
        frmInfo = New frmThanosBrarenexButtonInfo
        frmInfo.Show()
    End Sub

    ''' <summary>
    ''' Resets the six combos and the info button to one fixed width of 280 whenever the panel
    ''' resizes, so they keep that width whatever the panel's size.
    ''' </summary>
    Private Sub pnlKeySettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlKeySettingsControls.Resize
        Dim cboWidth As Integer = 280


        cboUCPTdiConfigByte0FunctionGroup.Width = cboWidth
        cboUCPTdiConfigByte1FunctionGroup.Width = cboWidth
        cboUCPTdiConfigByte2FunctionGroup.Width = cboWidth
        cboUCPTdiConfigByte3FunctionGroup.Width = cboWidth
        cboUCPTdiConfigByte4FunctionGroup.Width = cboWidth
        cboUCPTdiConfigByte5FunctionGroup.Width = cboWidth

        btShowButtonInfo.Width = cboWidth

    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control is touched; the main form is stored for the
    ''' LoadFileFlag check in TransferValues.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        InitializeComponent()
        mfrmMain = mainForm
    End Sub

End Class
