' Shows and edits the configuration values of one LNS sub-menu object, and shows its network
' variables live. The values are the fan stage count, four setpoint-range numbers, two strings and
' four key-configuration entries. ReadValues asks each property to read and then calls
' UpdateControls, which fills each label/control pair from the current or the pending formatted
' text. TransferValues and WriteValues go the other way: they stage control contents as pending
' values, and WriteValues also writes them and then refreshes. CreateMonitorSet must run before
' monitoring and before SetMgmtMode, because it stores the sub-menu object, the monitor set, one
' tag per variable and the input data points. The monitor update event and the input buttons then
' use that stored state.
Imports Echelon.LNS.Interop
Imports Evrilor.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.CyneTra
Imports Evrilor.General.Basic

''' <summary>
''' Holds the LNS objects from CreateMonitorSet, the monitor tags and data points, and the main form
''' given to the constructor; the public methods take the sub-menu object as an argument each time.
''' </summary>
Friend Class ctlThanosBrarenexRoomSettings
    Inherits System.Windows.Forms.UserControl

#Region "private Declarations"
    ''' <summary>
    ''' Declared WithEvents, so assigning it in CreateMonitorSet attaches the two mlns_ handlers
    ''' below. From then on, node connection changes and monitor point updates from this server
    ''' reach this control.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Set in CreateMonitorSet; the connection-change handler only reacts to events whose network
    ''' handle equals this one's.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    ''' <summary>
    ''' Set in CreateMonitorSet, which runs its transaction on it; the connection-change handler
    ''' also compares its handle.
    ''' </summary>
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Recorded by CreateMonitorSet. SetMgmtMode and the monitor update handler read the Available
    ''' flags of the network variables from it, so both need CreateMonitorSet to have been called
    ''' first.
    ''' </summary>
    Private mobjLonMarkObject As LnsSubMenue = Nothing
    ''' <summary>
    ''' Temporary monitor set built in CreateMonitorSet; chkMonitoring_CheckedChanged enables and
    ''' disables it, and if creation failed it stays Nothing and the checkbox handler ends in its
    ''' message box.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    ''' <summary>
    ''' Options object read from the monitor set, changed in CreateMonitorSet and assigned back to
    ''' the set.
    ''' </summary>
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for each monitored variable.
    ''' mlns_OnNvMonitorPointUpdateEvent compares the incoming point's Tag with these fields to
    ''' choose the text box to update. Six fields hold input (nvi) tags and six hold output (nvo)
    ''' tags.
    ''' </summary>
    Private mstrTagnviFanSpeed As String
    Private mstrTagnviSetptOffset As String
    Private mstrTagnviSetptBase, mstrTagnviLight1, mstrTagnviUniversal1, mstrTagnviSymbolsSub As String
    Private mstrTagnvoFanSpeed, mstrTagnvoSetptEffect, mstrTagnvoSetptOffset, mstrTagnvoLight1, mstrTagnvoBlind1, mstrTagnvoUniversal1 As String

    ''' <summary>
    ''' Data points for the six input variables. They are passed to AddNvMonitorPoint when the
    ''' inputs are added, and the button handlers write the text box contents through them. No data
    ''' points are kept for the outputs, which are only displayed.
    ''' </summary>
    Private mdtpnviFanSpeed, mdtpnviSetptOffset, mdtpnviSetptBase, mdtpnviLight1, mdtpnviUniversal1, mdtpnviSymbolsSub As LcaDataPoint
    Private mstringFunctions As StringFunctions = Nothing
    ''' <summary>
    ''' Raised by the three change handlers below for any edit in the up-downs, combos or string
    ''' boxes; sender is always this control, so subscribers cannot tell which input changed.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' The connection-change handler reads AppDevice from this field, so it must be set through the
    ''' Device property before such an event passes the network and system checks.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' Set by the constructor; UpdateControls takes the tooltip control from it and TransferValues
    ''' reads its LoadFileFlag, so both fail with a null reference if it is Nothing.
    ''' </summary>
    Private mfrmMain As frmMain = Nothing
#End Region

#Region "Properties"
    ''' <summary>
    ''' Gives callers the child control collection of this user control, the same object as
    ''' Controls.
    ''' </summary>
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Controls
        End Get
    End Property
    ''' <summary>
    ''' True as soon as the control has at least one child control, which is the case after
    ''' InitializeComponent adds the designer controls.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Controls.Count > 0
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
    ''' <summary>
    ''' Also set by the constructor, so the property is only needed to replace the main form later.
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

    ''' <summary>
    ''' Refreshes the headline, the language texts of the key labels and combos, and every value
    ''' control from objLonMarkObject. PendingValue = False uses each property's FormattedValue;
    ''' True uses FormattedValuePending, which shows values staged but not yet written. A Nothing
    ''' object returns at once and leaves every control as it was.
    ''' </summary>
    Public Sub UpdateControls(ByRef objLonMarkObject As LnsSubMenue, _
                              Optional ByVal PendingValue As Boolean = False)

        If objLonMarkObject Is Nothing Then
            Exit Sub
        End If

        Dim strTag As String
        With objLonMarkObject
            Try
                ' The headline text is the language string with the object name put into its
                ' placeholder; any failure, for example a missing string or object, is swallowed
                ' and leaves the previous headline.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosBrarenexRoomSettings.lblHeadline.Text").Text, New Object() {.LonMarkObject.LonMarkObject.Name})
            Catch ex As Exception

            End Try

            ' Builds an object-specific language key prefix from the object's consecutive number.
            ' For number 2 it becomes "DorveLio.frmMain.ctlThanosBrarenexRoomSettings.2.", so each
            ' object number can have its own texts for the key labels and combos.
            strTag = "DorveLio.frmMain.ctlThanosBrarenexRoomSettings." & .LonMarkObject.ConsecutiveNumber & "."

            ' These eight calls run on every refresh, before any value is set, and each reads
            ' mfrmMain.ToolTipControl.
            gclsLanguage.LoadLanguageToControls(lblUCPTdiConfig0, strTag & "lblUCPTdiConfig0", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(lblUCPTdiConfig1, strTag & "lblUCPTdiConfig1", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(lblUCPTdiConfig2, strTag & "lblUCPTdiConfig2", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(lblUCPTdiConfig3, strTag & "lblUCPTdiConfig3", mfrmMain.ToolTipControl)

            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfig0, strTag & "cboUCPTdiConfig0", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfig1, strTag & "cboUCPTdiConfig1", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfig2, strTag & "cboUCPTdiConfig2", mfrmMain.ToolTipControl)
            gclsLanguage.LoadLanguageToControls(cboUCPTdiConfig3, strTag & "cboUCPTdiConfig3", mfrmMain.ToolTipControl)

            If PendingValue = False Then

                ' Each UpdateControl call passes a label, its input control, the property's
                ' Available flag and the text to show, followed by three numeric arguments. Those
                ' arguments are the same for each kind of control: 0, 0, 3 for the fan combo;
                ' -327.66, 327.67, 0 for the up-downs; all zero for the strings; 0, 255, 2 for the
                ' key combos.
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValue, 0D, 0D, 3D, Nothing)

                UpdateControl(lblSCPTsetpoint, nudSCPTsetpoint, .SCPTsetpoint.Available, .SCPTsetpoint.FormattedValue, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValue, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValue, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTvalueDefinition, nudSCPTvalueDefinition, .SCPTvalueDefinition.Available, .SCPTvalueDefinition.FormattedValue, -327.66D, 327.67D, 0D, Nothing)

                UpdateControl(lblUCPTstring40, txtUCPTstring40, .UCPTstring40.Available, .UCPTstring40.FormattedValue, 0D, 0D, 0D, Nothing)
                UpdateControl(lblUCPTstring41, txtUCPTstring41, .UCPTstring41.Available, .UCPTstring41.FormattedValue, 0D, 0D, 0D, Nothing)


                ' Only the first comma-separated field of each key configuration is shown, read as
                ' hex through the "&H" prefix. For example, a first field "1a" becomes Val("&H1a")
                ' = 26. The other three fields are not displayed; WriteValues and TransferValues
                ' copy them from the current value.
                UpdateControl(lblUCPTdiConfig0, cboUCPTdiConfig0, .UCPTdiConfigKey0.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig1, cboUCPTdiConfig1, .UCPTdiConfigKey1.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig2, cboUCPTdiConfig2, .UCPTdiConfigKey2.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig3, cboUCPTdiConfig3, .UCPTdiConfigKey3.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 1, ",")), 0D, 255D, 2D, Nothing)
            Else

                ' Same calls as the branch above, but fed from FormattedValuePending, so staged
                ' edits (for example from TransferValues) appear in the controls instead of the
                ' device's current values.
                UpdateControl(lblUCPTfanSpdStages, cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, .UCPTfanSpdStages.FormattedValuePending, 0D, 0D, 3D, Nothing)

                UpdateControl(lblSCPTsetpoint, nudSCPTsetpoint, .SCPTsetpoint.Available, .SCPTsetpoint.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTminRnge, nudSCPTminRnge, .SCPTminRnge.Available, .SCPTminRnge.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTmaxRnge, nudSCPTmaxRnge, .SCPTmaxRnge.Available, .SCPTmaxRnge.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)
                UpdateControl(lblSCPTvalueDefinition, nudSCPTvalueDefinition, .SCPTvalueDefinition.Available, .SCPTvalueDefinition.FormattedValuePending, -327.66D, 327.67D, 0D, Nothing)

                UpdateControl(lblUCPTstring40, txtUCPTstring40, .UCPTstring40.Available, .UCPTstring40.FormattedValuePending, 0D, 0D, 0D, Nothing)
                UpdateControl(lblUCPTstring41, txtUCPTstring41, .UCPTstring41.Available, .UCPTstring41.FormattedValuePending, 0D, 0D, 0D, Nothing)

                UpdateControl(lblUCPTdiConfig0, cboUCPTdiConfig0, .UCPTdiConfigKey0.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValuePending, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig1, cboUCPTdiConfig1, .UCPTdiConfigKey1.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValuePending, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig2, cboUCPTdiConfig2, .UCPTdiConfigKey2.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValuePending, 1, ",")), 0D, 255D, 2D, Nothing)
                UpdateControl(lblUCPTdiConfig3, cboUCPTdiConfig3, .UCPTdiConfigKey3.Available, Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValuePending, 1, ",")), 0D, 255D, 2D, Nothing)

            End If

        End With

    End Sub
    ''' <summary>
    ''' Calls ReadValue on all eleven configuration properties and then shows the current, not
    ''' pending, values through UpdateControls. Unlike UpdateControls it has no Nothing check, so a
    ''' Nothing object fails at the first member access inside the With block.
    ''' </summary>
    Public Sub ReadValues(ByRef objLonMarkObject As LnsSubMenue)
        With objLonMarkObject

            .UCPTfanSpdStages.ReadValue()

            .SCPTsetpoint.ReadValue()
            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()
            .SCPTvalueDefinition.ReadValue()

            .UCPTstring40.ReadValue()
            .UCPTstring41.ReadValue()

            .UCPTdiConfigKey0.ReadValue()
            .UCPTdiConfigKey1.ReadValue()
            .UCPTdiConfigKey2.ReadValue()
            .UCPTdiConfigKey3.ReadValue()

            ' Passes False so the freshly read FormattedValue texts are displayed rather than
            ' older pending ones.
            UpdateControls(objLonMarkObject, False)

        End With
    End Sub
    ''' <summary>
    ''' Writes the user's input for each property whose ReadControl call returns True, which happens
    ''' only where the property's Available flag allows it. ReadControl also hands back the
    ''' control's text in strValue, which becomes the pending value; WriteValue then gets
    ''' WhenChangedOnly and WhenCheckedOnly unchanged. At the end the controls are refreshed from
    ''' the current values.
    ''' </summary>
    Public Sub WriteValues(ByRef objLonMarkObject As LnsSubMenue, _
                           ByVal WhenChangedOnly As Boolean, _
                           ByVal WhenCheckedOnly As Boolean)

        Dim strValue As String = Nothing
        Dim strValueTemp1 As String = Nothing
        Dim strValueTemp2 As String = Nothing
        Dim strValueTemp3 As String = Nothing
        Dim strValueTemp4 As String = Nothing

        With objLonMarkObject
            ' strValue is reused for every property; it only carries meaning inside the block
            ' whose ReadControl call just returned True.
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strValue) = True Then
                .UCPTfanSpdStages.FormattedValuePending = strValue
                .UCPTfanSpdStages.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTsetpoint, .SCPTsetpoint.Available, strValue) = True Then
                ' The number is normalised to two decimals before staging: 21.5 becomes "21.50"
                ' and -3 becomes "-3.00". CSng and Format both follow the current culture, so the
                ' decimal separator in the pending text is the culture's one.
                .SCPTsetpoint.FormattedValuePending = Format(CSng(strValue), "###0.00")
                .SCPTsetpoint.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                .SCPTminRnge.FormattedValuePending = Format(CSng(strValue), "###0.00")
                .SCPTminRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                .SCPTmaxRnge.FormattedValuePending = Format(CSng(strValue), "###0.00")
                .SCPTmaxRnge.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(nudSCPTvalueDefinition, .SCPTvalueDefinition.Available, strValue) = True Then
                .SCPTvalueDefinition.FormattedValuePending = Format(CSng(strValue), "###0.00")
                .SCPTvalueDefinition.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) = True Then
                .UCPTstring40.FormattedValuePending = strValue
                .UCPTstring40.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) = True Then
                .UCPTstring41.FormattedValuePending = strValue
                .UCPTstring41.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            If ReadControl(cboUCPTdiConfig0, .UCPTdiConfigKey0.Available, strValue) = True Then
                ' The three trailing fields of the current key value (fields 2 to 4) are kept;
                ' only field 1 is replaced by the combo's value. They are read from
                ' FormattedValue, not FormattedValuePending.
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 4, ","))
                ' Rebuilds the four-field hex list in lower case. For example, combo value "26"
                ' and current value "0,1,2,ff" give Val results 1, 2 and 255, which turn into
                ' "1a,1,2,ff". Hex drops leading zeros, so a stored field "0a" comes back as "a".
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                .UCPTdiConfigKey0.FormattedValuePending = strValue
                .UCPTdiConfigKey0.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfig1, .UCPTdiConfigKey1.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                .UCPTdiConfigKey1.FormattedValuePending = strValue
                .UCPTdiConfigKey1.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfig2, .UCPTdiConfigKey2.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                .UCPTdiConfigKey2.FormattedValuePending = strValue
                .UCPTdiConfigKey2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If
            If ReadControl(cboUCPTdiConfig3, .UCPTdiConfigKey3.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                .UCPTdiConfigKey3.FormattedValuePending = strValue
                .UCPTdiConfigKey3.WriteValue(WhenChangedOnly, WhenCheckedOnly)
            End If

            ' Shows the current values again after writing, so the controls reflect whatever the
            ' properties hold once WriteValue has run.
            UpdateControls(objLonMarkObject, False)
        End With
    End Sub

    ''' <summary>
    ''' Adds one Value entry per available input to objDeviceInformation.Parameters. Each entry
    ''' holds the object name, the headline, a section label, the item label and what the control
    ''' shows. Up-downs add their numeric Value, and combos and text boxes add their Text. The two
    ''' strings are grouped under the setpoint section label and the key combos under the key
    ''' section label.
    ''' </summary>
    Public Sub PrintValues(ByRef objLonMarkObject As LnsSubMenue, ByRef objDeviceInformation As DeviceInformation)
        Dim strValue As String = Nothing

        With objLonMarkObject
            ' strValue is filled by ReadControl but not used here; the printed value is read from
            ' the control itself.
            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblFanSettings.Text, lblUCPTfanSpdStages.Text, cboUCPTfanSpdStages.Text))
            End If

            If ReadControl(nudSCPTsetpoint, .SCPTsetpoint.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblSCPTsetpoint.Text, nudSCPTsetpoint.Value))
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblSCPTminRnge.Text, nudSCPTminRnge.Value))
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblSCPTmaxRnge.Text, nudSCPTmaxRnge.Value))
            End If
            If ReadControl(nudSCPTvalueDefinition, .SCPTvalueDefinition.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblSCPTvalueDefinition.Text, nudSCPTvalueDefinition.Value))
            End If

            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblUCPTstring40.Text, txtUCPTstring40.Text))
            End If
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblSetPointSettings.Text, lblUCPTstring41.Text, txtUCPTstring41.Text))
            End If

            If ReadControl(cboUCPTdiConfig0, .UCPTdiConfigKey0.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfig0.Text, cboUCPTdiConfig0.Text))
            End If
            If ReadControl(cboUCPTdiConfig1, .UCPTdiConfigKey1.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfig1.Text, cboUCPTdiConfig1.Text))
            End If
            If ReadControl(cboUCPTdiConfig2, .UCPTdiConfigKey2.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfig2.Text, cboUCPTdiConfig2.Text))
            End If
            If ReadControl(cboUCPTdiConfig3, .UCPTdiConfigKey3.Available, strValue) = True Then
                objDeviceInformation.Parameters.Add(New Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfig3.Text, cboUCPTdiConfig3.Text))
            End If

        End With
    End Sub
    ''' <summary>
    ''' Stages the control contents as pending values, without writing them, and marks each control
    ''' through MarkControl with that property's UpdateRequired flag. Returns True if at least one
    ''' available property reports UpdateRequired, otherwise False. It also returns False when
    ''' nothing is available.
    ''' </summary>
    Public Function TransferValues(ByRef objLonMarkObject As LnsSubMenue) As Boolean
        Dim strValue As String = Nothing
        Dim strValueTemp1 As String = Nothing
        Dim strValueTemp2 As String = Nothing
        Dim strValueTemp3 As String = Nothing
        Dim strValueTemp4 As String = Nothing

        'Datenübernahme von den Controls in die Variablen

        TransferValues = False

        With objLonMarkObject

            If ReadControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.Available, strValue) = True Then
                ' While the main form's LoadFileFlag is True the pending value is left as it is,
                ' but UpdateRequired is still checked and the control still marked, so the return
                ' value reflects pending values set elsewhere.
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTfanSpdStages.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTfanSpdStages.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(cboUCPTfanSpdStages, .UCPTfanSpdStages.UpdateRequired)
            End If

            If ReadControl(nudSCPTsetpoint, .SCPTsetpoint.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    ' Same two-decimal normalisation as in WriteValues, so both methods stage
                    ' identical text for the same control value; "21.5" becomes "21.50".
                    .SCPTsetpoint.FormattedValuePending = Format(CSng(strValue), "###0.00")
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .SCPTsetpoint.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(nudSCPTsetpoint, .SCPTsetpoint.UpdateRequired)
            End If
            If ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    .SCPTminRnge.FormattedValuePending = Format(CSng(strValue), "###0.00")
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .SCPTminRnge.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(nudSCPTminRnge, .SCPTminRnge.UpdateRequired)
            End If
            If ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    .SCPTmaxRnge.FormattedValuePending = Format(CSng(strValue), "###0.00")
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .SCPTmaxRnge.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(nudSCPTmaxRnge, .SCPTmaxRnge.UpdateRequired)
            End If
            If ReadControl(nudSCPTvalueDefinition, .SCPTvalueDefinition.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    .SCPTvalueDefinition.FormattedValuePending = Format(CSng(strValue), "###0.00")
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .SCPTvalueDefinition.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(nudSCPTvalueDefinition, .SCPTvalueDefinition.UpdateRequired)
            End If

            If ReadControl(txtUCPTstring40, .UCPTstring40.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTstring40.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTstring40.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(txtUCPTstring40, .UCPTstring40.UpdateRequired)
            End If
            If ReadControl(txtUCPTstring41, .UCPTstring41.Available, strValue) = True Then
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTstring41.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTstring41.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(txtUCPTstring41, .UCPTstring41.UpdateRequired)
            End If

            ' As in WriteValues, field 1 comes from the combo and fields 2 to 4 from the current
            ' FormattedValue. The text is built even when LoadFileFlag is True, though it is then
            ' not staged.
            If ReadControl(cboUCPTdiConfig0, .UCPTdiConfigKey0.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey0.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTdiConfigKey0.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTdiConfigKey0.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(cboUCPTdiConfig0, .UCPTdiConfigKey0.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfig1, .UCPTdiConfigKey1.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey1.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTdiConfigKey1.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTdiConfigKey1.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(cboUCPTdiConfig1, .UCPTdiConfigKey1.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfig2, .UCPTdiConfigKey2.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey2.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTdiConfigKey2.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTdiConfigKey2.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(cboUCPTdiConfig2, .UCPTdiConfigKey2.UpdateRequired)
            End If
            If ReadControl(cboUCPTdiConfig3, .UCPTdiConfigKey3.Available, strValue) = True Then
                strValueTemp1 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 2, ","))
                strValueTemp2 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 3, ","))
                strValueTemp3 = Val("&H" & gobjStrings.GetString(.UCPTdiConfigKey3.FormattedValue, 4, ","))
                strValue = LCase(Hex(CInt(strValue)) & "," & Hex(CInt(strValueTemp1)) & "," & Hex(CInt(strValueTemp2)) & "," & Hex(CInt(strValueTemp3)))
                If mfrmMain.LoadFileFlag = False Then
                    .UCPTdiConfigKey3.FormattedValuePending = strValue
                End If
                'Überprüfen, ob Werte übernommen werden müssen
                If .UCPTdiConfigKey3.UpdateRequired = True Then
                    TransferValues = True
                End If
                'Kennzeichen für Values
                MarkControl(cboUCPTdiConfig3, .UCPTdiConfigKey3.UpdateRequired)
            End If

        End With
    End Function

    ''' <summary>
    ''' Adds a new Container named rootName to parentContainer and puts one Parameter per available
    ''' configuration property into it. The container is added before it is filled. Each parameter
    ''' gets the property's config property name and a display text of the form "label value
    ''' [name]"; the property itself is passed as the last argument.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As LnsSubMenue, _
                                          ByVal rootName As String, _
                                          ByRef parentContainer As Container)

        Dim objContainer As Container = Nothing

        objContainer = New Container(rootName, rootName, False, objLonMarkObject, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)

        With objLonMarkObject
            If .UCPTfanSpdStages.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTfanSpdStages.ConfigProperty.Name, lblUCPTfanSpdStages.Text & " " & cboUCPTfanSpdStages.Text & " [" & .UCPTfanSpdStages.ConfigProperty.Name & "]", False, .UCPTfanSpdStages))
            End If

            If .SCPTsetpoint.Available = True Then
                ' The display text for the up-downs is the Value followed by a literal "0"
                ' character from CStr(0), then the config property name in brackets.
                objContainer.Parameters.Add(New Parameter(.SCPTsetpoint.ConfigProperty.Name, lblSCPTsetpoint.Text & " " & CStr(nudSCPTsetpoint.Value) & CStr(0) & " [" & .SCPTsetpoint.ConfigProperty.Name & "]", False, .SCPTsetpoint))
            End If
            If .SCPTminRnge.Available = True Then
                objContainer.Parameters.Add(New Parameter(.SCPTminRnge.ConfigProperty.Name, lblSCPTminRnge.Text & " " & CStr(nudSCPTminRnge.Value) & CStr(0) & " [" & .SCPTminRnge.ConfigProperty.Name & "]", False, .SCPTminRnge))
            End If
            If .SCPTmaxRnge.Available = True Then
                objContainer.Parameters.Add(New Parameter(.SCPTmaxRnge.ConfigProperty.Name, lblSCPTmaxRnge.Text & " " & CStr(nudSCPTmaxRnge.Value) & CStr(0) & " [" & .SCPTmaxRnge.ConfigProperty.Name & "]", False, .SCPTmaxRnge))
            End If
            If .SCPTvalueDefinition.Available = True Then
                objContainer.Parameters.Add(New Parameter(.SCPTvalueDefinition.ConfigProperty.Name, lblSCPTvalueDefinition.Text & " " & CStr(nudSCPTvalueDefinition.Value) & CStr(0) & " [" & .SCPTvalueDefinition.ConfigProperty.Name & "]", False, .SCPTvalueDefinition))
            End If

            If .UCPTstring40.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTstring40.ConfigProperty.Name, lblUCPTstring40.Text & " " & txtUCPTstring40.Text & " [" & .UCPTstring40.ConfigProperty.Name & "]", False, .UCPTstring40))
            End If
            If .UCPTstring41.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTstring41.ConfigProperty.Name, lblUCPTstring41.Text & " " & txtUCPTstring41.Text & " [" & .UCPTstring41.ConfigProperty.Name & "]", False, .UCPTstring41))
            End If

            If .UCPTdiConfigKey0.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTdiConfigKey0.ConfigProperty.Name, lblUCPTdiConfig0.Text & " " & cboUCPTdiConfig0.Text & " [" & .UCPTdiConfigKey0.ConfigProperty.Name & "]", False, .UCPTdiConfigKey0))
            End If
            If .UCPTdiConfigKey1.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTdiConfigKey1.ConfigProperty.Name, lblUCPTdiConfig1.Text & " " & cboUCPTdiConfig1.Text & " [" & .UCPTdiConfigKey1.ConfigProperty.Name & "]", False, .UCPTdiConfigKey1))
            End If
            If .UCPTdiConfigKey2.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTdiConfigKey2.ConfigProperty.Name, lblUCPTdiConfig2.Text & " " & cboUCPTdiConfig2.Text & " [" & .UCPTdiConfigKey2.ConfigProperty.Name & "]", False, .UCPTdiConfigKey2))
            End If
            If .UCPTdiConfigKey3.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTdiConfigKey3.ConfigProperty.Name, lblUCPTdiConfig3.Text & " " & cboUCPTdiConfig3.Text & " [" & .UCPTdiConfigKey3.ConfigProperty.Name & "]", False, .UCPTdiConfigKey3))
            End If

        End With
    End Sub
    ''' <summary>
    ''' Stores the arguments, then builds a temporary monitor set inside one transaction on system.
    ''' The steps are: start the transaction, create the set, read its NV options, set initial
    ''' fetch, poll interval and report-by-exception, write the options back, add twelve points, and
    ''' commit. Returns True only if every step succeeds. A failure between start and commit cancels
    ''' the transaction and returns False.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                     ByRef network As LcaNetwork, _
                                     ByRef system As LcaSystem, _
                                     ByRef objLonMarkObject As LnsSubMenue) As Boolean

        Dim objNvMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing

        ' Stored before anything can fail, so SetMgmtMode and the update handler have the object
        ' even when this method later returns False.
        mobjLonMarkObject = objLonMarkObject

        ' Assigning the WithEvents field attaches the event handlers at once, regardless of
        ' whether the transaction below succeeds.
        mlns = lns
        mnwk = network
        msys = system

        'Versuche die Transaction zu starten
        Try
            ' If the transaction cannot start, False is returned with nothing to cancel; mmst
            ' keeps whatever it held before.
            msys.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        'Versuche das Monitoring-Set zu erzeugen
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        'Versuche die NV Monitoring-Options anzuzeigen
        Try
            mnvmo = mmst.NvOptions()
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        'Versuche die Global Monitoring-Options zu setzen
        Try
            ' Options are set on the object read from the set and then assigned back through
            ' NvOptions; the poll interval comes from modDefinitions.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        'Versuche alle NV Monitoring Points zu erzeugen
        Try
            objNvMonitorPoints = mmst.NvMonitorPoints
            ' Each call returns the tag that identifies the point in later update events. The six
            ' inputs also pass a data point field, which the buttons use to write values.
            mstrTagnviFanSpeed = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviFanSpeed, mdtpnviFanSpeed)
            mstrTagnviSetptOffset = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviSetptOffset, mdtpnviSetptOffset)
            mstrTagnviSetptBase = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviSetptBase, mdtpnviSetptBase)
            mstrTagnviLight1 = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviLight1, mdtpnviLight1)
            mstrTagnviUniversal1 = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviUniversal1, mdtpnviUniversal1)
            mstrTagnviSymbolsSub = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nviSymbolsSub, mdtpnviSymbolsSub)

            ' Outputs pass Nothing instead of a data point because they are only displayed, never
            ' written from this control.
            mstrTagnvoFanSpeed = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoFanSpeed, Nothing)
            mstrTagnvoSetptEffect = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoSetptEffect, Nothing)
            mstrTagnvoSetptOffset = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoSetptOffset, Nothing)
            mstrTagnvoLight1 = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoLight1, Nothing)
            mstrTagnvoBlind1 = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoBlind1, Nothing)
            mstrTagnvoUniversal1 = AddNvMonitorPoint(objNvMonitorPoints, objLonMarkObject.nvoUniversal1, Nothing)

        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        'Versuche die Transaction zu beenden
        Try
            ' A failed commit returns False without calling CancelTransaction, unlike the failures
            ' inside the transaction.
            msys.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Shows the management mode and device state icons and texts, and enables the monitoring
    ''' checkbox and the input buttons. Only lnsMgmtModePropagateConfigUpdates counts as on-net. The
    ''' device counts as online only when on-net and AppDevice.State is lnsStateCnfgOnline. Every
    ''' other mode shows off-net and offline without reading the device. Needs mobjLonMarkObject
    ''' from CreateMonitorSet.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)

        Dim dstState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim blnOnline As Boolean = False

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosBrarenexRoomSettings.lblMgmtModeText.Onnet", True, True)
                Try
                    ' If the state cannot be read, the exception is swallowed and dstState stays
                    ' lnsStateInvalid, so the device is shown offline.
                    dstState = CType(device.AppDevice.State, Evrilor.LNS.Interop.LnsConstDeviceStates)
                Catch ex As Exception

                End Try

                If dstState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexRoomSettings.lblDeviceStateText.Online", True, True)
                    blnOnline = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexRoomSettings.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosBrarenexRoomSettings.lblMgmtModeText.Offnet", True, True)

                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosBrarenexRoomSettings.lblDeviceStateText.Offline", True, True)
        End Select

        chkMonitoring.Enabled = blnOnline

        ' Only buttons of available inputs are switched; buttons of unavailable inputs keep
        ' whatever Enabled state they already had.
        If mobjLonMarkObject.nviFanSpeed.Available Then btnnviFanSpeed.Enabled = blnOnline
        If mobjLonMarkObject.nviSetptOffset.Available Then btnnviSetptOffset.Enabled = blnOnline
        If mobjLonMarkObject.nviSetptBase.Available Then btnnviSetptBase.Enabled = blnOnline
        If mobjLonMarkObject.nviLight1.Available Then btnnviLight1.Enabled = blnOnline
        If mobjLonMarkObject.nviUniversal1.Available Then btnnviUniversal1.Enabled = blnOnline
        If mobjLonMarkObject.nviSymbolsSub.Available Then btnnviSymbolsSub.Enabled = blnOnline

        ' Unchecking here raises chkMonitoring_CheckedChanged when the box was checked, which
        ' disables the monitor set and clears all twelve value boxes.
        If blnOnline = False Then chkMonitoring.Checked = False

    End Sub

    ''' <summary>
    ''' Checked enables the monitor set and then each of its points, walking Item from 1 to Count.
    ''' Unchecked disables only the set, leaving the points enabled, and clears the six input and
    ''' six output text boxes. Any exception, such as mmst being Nothing after a failed
    ''' CreateMonitorSet, is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objNvMonitorPoints As LcaNvMonitorPoints = Nothing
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
                txtnviFanSpeed.Text = Nothing
                txtnviSetptOffset.Text = Nothing
                txtnviSetptBase.Text = Nothing
                txtnviLight1.Text = Nothing
                txtnviUniversal1.Text = Nothing
                txtnviSymbolsSub.Text = Nothing

                txtnvoFanSpeed.Text = Nothing
                txtnvoSetptEffect.Text = Nothing
                txtnvoSetptOffset.Text = Nothing
                txtnvoLight1.Text = Nothing
                txtnvoBlind1.Text = Nothing
                txtnvoUniversal1.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Ignores the event unless network, system and target device handles all match this control's
    ''' objects, checked in that order. The Nothing checks come first so the handle comparisons do
    ''' not fail. After the checks it only copies mobjLonMarkObject into a local variable, so a
    ''' matching event changes nothing visible.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        Dim objLonMarkObject As LnsSubMenue = Nothing

        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub
        If mobjLonMarkObject IsNot Nothing Then
            objLonMarkObject = mobjLonMarkObject
        End If
    End Sub
    ''' <summary>
    ''' Routes a monitor point update to the matching value text box by comparing the point's Tag
    ''' with the twelve tags stored in CreateMonitorSet. If the sender cannot be cast or its Tag
    ''' read, the event is ignored. A tag matching none of the stored ones falls through the Select
    ''' unchanged. The first matching Case wins, and its DataPoint's FormattedValue is shown.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim objNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing

        Dim strTag As String = Nothing

        Try
            objNvMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(objNvMonitorPoint.Tag)
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case strTag
            Case mstrTagnviFanSpeed
                objDataPoint = CType(DataPoint, LcaDataPoint)
                ' The Available flag comes from mobjLonMarkObject, so this handler relies on
                ' CreateMonitorSet having stored it; the three numeric arguments are all zero for
                ' every monitored value.
                UpdateControl(lblnviFanSpeed, txtnviFanSpeed, mobjLonMarkObject.nviFanSpeed.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviSetptOffset
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetptOffset, txtnviSetptOffset, mobjLonMarkObject.nviSetptOffset.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviSetptBase
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSetptBase, txtnviSetptBase, mobjLonMarkObject.nviSetptBase.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviLight1
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviLight1, txtnviLight1, mobjLonMarkObject.nviLight1.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviUniversal1
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviUniversal1, txtnviUniversal1, mobjLonMarkObject.nviUniversal1.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnviSymbolsSub
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnviSymbolsSub, txtnviSymbolsSub, mobjLonMarkObject.nviSymbolsSub.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)

            Case mstrTagnvoFanSpeed
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoFanSpeed, txtnvoFanSpeed, mobjLonMarkObject.nvoFanSpeed.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoSetptEffect
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetptEffect, txtnvoSetptEffect, mobjLonMarkObject.nvoSetptEffect.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoSetptOffset
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSetptOffset, txtnvoSetptOffset, mobjLonMarkObject.nvoSetptOffset.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoLight1
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoLight1, txtnvoLight1, mobjLonMarkObject.nvoLight1.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoBlind1
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoBlind1, txtnvoBlind1, mobjLonMarkObject.nvoBlind1.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
            Case mstrTagnvoUniversal1
                objDataPoint = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoUniversal1, txtnvoUniversal1, mobjLonMarkObject.nvoUniversal1.Available, objDataPoint.FormattedValue, 0D, 0D, 0D, Nothing)
        End Select
    End Sub

#Region "ControlEventHandler"
    ''' <summary>
    ''' The four up-downs, the five combos and the two string boxes all end in the same ValueChanged
    ''' event, raised with this control as sender.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxRnge.ValueChanged, nudSCPTminRnge.ValueChanged, nudSCPTsetpoint.ValueChanged, nudSCPTvalueDefinition.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTfanSpdStages.SelectedIndexChanged, cboUCPTdiConfig0.SelectedIndexChanged, cboUCPTdiConfig1.SelectedIndexChanged, cboUCPTdiConfig2.SelectedIndexChanged, cboUCPTdiConfig3.SelectedIndexChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUCPTstring40.TextChanged, txtUCPTstring41.TextChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub
    Private Sub pnlFanSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlFanSettingsControls.Resize
        ' Breitenänderung vornehmen
        ' Widths are fixed at 280 whatever the panel width. The key combos and the info button are
        ' sized here as well, even though they sit in another panel.
        cboUCPTfanSpdStages.Width = 280

        cboUCPTdiConfig0.Width = 280
        cboUCPTdiConfig1.Width = 280
        cboUCPTdiConfig2.Width = 280
        cboUCPTdiConfig3.Width = 280
        btShowButtonInfo.Width = 280
    End Sub

    Private Sub btnnviFanSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviFanSpeed.Click
        Try
            ' The text is written to the live input through its monitor data point. Invalid text,
            ' or a missing data point, is shown in a message box.
            mdtpnviFanSpeed.FormattedValue = txtnviFanSpeed.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the fan speed button: the text goes out through the data point stored by
    ''' CreateMonitorSet. SetMgmtMode enables this button only for an available input while on-net
    ''' and online.
    ''' </summary>
    Private Sub btnnviSetptOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetptOffset.Click
        Try
            mdtpnviSetptOffset.FormattedValue = txtnviSetptOffset.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviSetptBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSetptBase.Click
        Try
            mdtpnviSetptBase.FormattedValue = txtnviSetptBase.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviLight1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviLight1.Click
        Try
            mdtpnviLight1.FormattedValue = txtnviLight1.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviUniversal1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviUniversal1.Click
        Try
            mdtpnviUniversal1.FormattedValue = txtnviUniversal1.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviSymbolsSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSymbolsSub.Click
        Try
            mdtpnviSymbolsSub.FormattedValue = txtnviSymbolsSub.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' InitializeComponent must run first because it creates every designer control used by the
    ''' other methods. The main form is then stored, and mfrmMain must not be Nothing for
    ''' UpdateControls and TransferValues. StringFunctions is created here as well.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = mainForm
        mstringFunctions = New StringFunctions
    End Sub

    ''' <summary>
    ''' Creates a new info form on every click and shows it modelessly, so repeated clicks open
    ''' several windows and the user can keep working in this control.
    ''' </summary>
    Private Sub btShowButtonInfo_Click(sender As Object, e As EventArgs) Handles btShowButtonInfo.Click

        Dim frmThanosBrarenexButtonInfo As New frmThanosBrarenexButtonInfo
        frmThanosBrarenexButtonInfo.Show()
    End Sub
End Class
