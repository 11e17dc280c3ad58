' Shows and edits the heating configuration properties of one controller device in a Windows Forms
' user control, and shows three heating network variables live. Values flow from the controller's
' configuration properties into the controls through UpdateControls, and back through WriteValues,
' which writes to the device at once, or TransferValues, which only stages pending text and marks
' changed controls. ReadValues fetches the values from the device first and then redraws the
' controls. SCPTsetPnts and UCPTfanStageLev each hold six semicolon-separated fields; only fields
' 4 to 6 are edited here, and fields 1 to 3 are written back as they were read. CreateMonitorSet
' must run before monitoring, SetMgmtMode or the LNS event handlers, because it stores the LNS
' objects, the controller and the monitor point tags those handlers use.
Imports Echelon.LNS.Interop
Imports System.Windows.Forms
Imports Evrilor.General
Imports Evrilor.General.Basic

Friend Class ctlEvrilorHeatSettings

    ''' <summary>
    ''' Declared WithEvents, so the two mlns_ handlers below receive LNS events only once
    ''' CreateMonitorSet has assigned the object server here.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' The network and system stored by CreateMonitorSet; their handles filter the connection
    ''' change events.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Stored by CreateMonitorSet and read by the monitor update handler and by SetMgmtMode, which
    ''' both need it to be non-Nothing.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    Public Event ValueChanged(sender As Object, e As System.EventArgs)
    ''' <summary>
    ''' Temporary monitor set built in CreateMonitorSet; chkMonitoring enables or disables it as a
    ''' whole.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' The three tag fields hold the strings returned by AddNvMonitorPoint; the update handler
    ''' compares each incoming point's tag with them to pick the text box to refresh.
    ''' </summary>
    Private mstrTagnviHeatPriSlave As String
    Private mstrTagnvoHeatPWM As String
    Private mstrTagnvoHeatPrimary As String
    Private mdtpnviHeatPriSlave As LcaDataPoint = Nothing
    ''' <summary>
    ''' Set through the Device property; the connection change handler compares its AppDevice handle
    ''' with the event's target device.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' Given in the constructor; TransferValues reads its LoadFileFlag, so it must not be Nothing
    ''' when TransferValues runs.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain = Nothing


#Region " ILsnDialog "

    Public ReadOnly Property InternalControls As System.Windows.Forms.Control.ControlCollection
        Get
            Return MyBase.Controls
        End Get
    End Property

    ''' <summary>
    ''' InternalControls returns the base Controls collection, so this is True as soon as the
    ''' designer has placed any child control on this control.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren As Boolean
        Get
            Return Me.InternalControls.Count > 0
        End Get
    End Property

    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(value As Device)
            mobjDevice = value
        End Set
    End Property

    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Fills every label and control pair from the controller's configuration properties. With
    ''' PendingValue False the device text (FormattedValue) is shown; with True the staged text
    ''' (FormattedValuePending) is shown instead, so values set by TransferValues can be displayed
    ''' before they are written. A Nothing device returns without touching any control.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional PendingValue As Boolean = False)
        Dim objLONMarkObject As LnsController

        If objDevice Is Nothing Then Exit Sub
        objLONMarkObject = objDevice.Controller

        ' A failure while building the headline, for example a missing object name, is swallowed
        ' so the values below are still filled.
        Try
            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, _
                                                       objLONMarkObject.LonMarkObject.LonMarkObject.Name)
        Catch ex As Exception
        End Try

        If PendingValue = False Then

            ' The numbers after the value text are passed to UpdateControl as they stand and match
            ' the pending branch line for line; both branches must be kept in step when one is
            ' changed.
            UpdateControl(lblUCPTheatMax, nudUCPTheatMax, objLONMarkObject.UCPTheatMax.Available, objLONMarkObject.UCPTheatMax.FormattedValue, 0.0, 100, 100, Nothing)
            UpdateControl(lblUCPTheatXp, nudUCPTheatXp, objLONMarkObject.UCPTheatXp.Available, objLONMarkObject.UCPTheatXp.FormattedValue, 0, 10, 4, Nothing)
            UpdateControl(lblUCPTheatTn, nudUCPTheatTn, objLONMarkObject.UCPTheatTn.Available, objLONMarkObject.UCPTheatTn.FormattedValue, 0, 255, 100, Nothing)
            UpdateControl(lblUCPTheatMinDay, nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.Available, objLONMarkObject.UCPTheatMinDay.FormattedValue, 0.0, 100, 0.0, Nothing)
            ' SCPTsetPnts is one semicolon-separated text, and fields 4, 5 and 6 feed the
            ' occupied, standby and unoccupied heating controls. For example, from
            ' 23;25;27;21;19;17 those three controls get 21, 19 and 17.
            UpdateControl(lblSCPTsetPntsHeatOccup, nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 4, ";"), -327.66, 327.67, 21, Nothing)
            UpdateControl(lblSCPTsetPntsHeatStandBy, nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 5, ";"), -327.66, 327.67, 19, Nothing)
            UpdateControl(lblSCPTsetPntsHeatUnoccupied, nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 6, ";"), -327.66, 327.67, 17, Nothing)
            UpdateControl(lblUCPTspAntiFreez, nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.Available, objLONMarkObject.UCPTspAntiFreez.FormattedValue, -327.66, 327.67, 10, Nothing)
            ' UCPTfanStageLev is split the same way: its fields 4 to 6 go to the three heat stage
            ' controls.
            UpdateControl(lblUCPTfanStageLevHeatStg1, nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 4, ";"), 0, 65535, 0, Nothing)
            UpdateControl(lblUCPTfanStageLevHeatStg2, nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 5, ";"), 0, 65535, 0, Nothing)
            UpdateControl(lblUCPTfanStageLevHeatStg3, nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 6, ";"), 0, 65535, 0, Nothing)
        Else
            ' Same mapping as the branch above, but taken from FormattedValuePending, the text
            ' staged by WriteValues or TransferValues.
            UpdateControl(lblUCPTheatMax, nudUCPTheatMax, objLONMarkObject.UCPTheatMax.Available, objLONMarkObject.UCPTheatMax.FormattedValuePending, 0.0, 100, 100, Nothing)
            UpdateControl(lblUCPTheatXp, nudUCPTheatXp, objLONMarkObject.UCPTheatXp.Available, objLONMarkObject.UCPTheatXp.FormattedValuePending, 0, 10, 4, Nothing)
            UpdateControl(lblUCPTheatTn, nudUCPTheatTn, objLONMarkObject.UCPTheatTn.Available, objLONMarkObject.UCPTheatTn.FormattedValuePending, 0, 255, 100, Nothing)
            UpdateControl(lblUCPTheatMinDay, nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.Available, objLONMarkObject.UCPTheatMinDay.FormattedValuePending, 0.0, 100, 0.0, Nothing)
            UpdateControl(lblSCPTsetPntsHeatOccup, nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValuePending, 4, ";"), -327.66, 327.67, 21, Nothing)
            UpdateControl(lblSCPTsetPntsHeatStandBy, nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValuePending, 5, ";"), -327.66, 327.67, 19, Nothing)
            UpdateControl(lblSCPTsetPntsHeatUnoccupied, nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValuePending, 6, ";"), -327.66, 327.67, 17, Nothing)
            UpdateControl(lblUCPTspAntiFreez, nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.Available, objLONMarkObject.UCPTspAntiFreez.FormattedValuePending, -327.66, 327.67, 10, Nothing)
            UpdateControl(lblUCPTfanStageLevHeatStg1, nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValuePending, 4, ";"), 0, 65535, 0, Nothing)
            UpdateControl(lblUCPTfanStageLevHeatStg2, nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValuePending, 5, ";"), 0, 65535, 0, Nothing)
            UpdateControl(lblUCPTfanStageLevHeatStg3, nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValuePending, 6, ";"), 0, 65535, 0, Nothing)
        End If

        objLONMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Fetches the controller's configuration properties from the device, including the range, text
    ''' and edit-delta properties that these controls do not display, and then redraws the controls.
    ''' objDevice must not be Nothing here, because unlike UpdateControls this method does not check
    ''' it.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objLONMarkObject As LnsController

        objLONMarkObject = objDevice.Controller

        objLONMarkObject.SCPTminRnge.ReadValue()
        objLONMarkObject.SCPTmaxRnge.ReadValue()

        objLONMarkObject.UCPTstring40.ReadValue()
        objLONMarkObject.UCPTstring41.ReadValue()

        objLONMarkObject.UCPTspEditDelta.ReadValue()

        objLONMarkObject.SCPTsetPnts.ReadValue()
        objLONMarkObject.UCPTspAntiFreez.ReadValue()
        objLONMarkObject.UCPTheatMax.ReadValue()
        objLONMarkObject.UCPTheatXp.ReadValue()
        objLONMarkObject.UCPTheatTn.ReadValue()
        objLONMarkObject.UCPTheatMinDay.ReadValue()

        objLONMarkObject.UCPTfanStageLev.ReadValue()

        ' False so that the freshly read device values are shown rather than any staged ones.
        Me.UpdateControls(objDevice, False)

        objLONMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Writes the edited values to the device at once, one configuration property at a time. For
    ''' each property the control is read through ReadControl, the text is formatted into
    ''' FormattedValuePending, and WriteValue is called with the two flags passed straight through.
    ''' The multi-field properties are written only when all three of their controls read
    ''' successfully. At the end the controls are refreshed from the device values.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim strValue As String = Nothing
        Dim strField1 As String = Nothing
        Dim strField2 As String = Nothing
        Dim strField3 As String = Nothing

        Dim strSCPTsetPntsHeatOccup As String = Nothing
        Dim strSCPTsetPntsHeatStandBy As String = Nothing
        Dim strSCPTsetPntsHeatUnoccupied As String = Nothing

        Dim objLONMarkObject As LnsController

        objLONMarkObject = objDevice.Controller

        ' Fields 1 to 3 are not edited on this control. They are captured from the current device
        ' text so that the rebuilt value keeps them, and fields 4 to 6 are captured as the
        ' starting text that is then handed to ReadControl.
        If objLONMarkObject.SCPTsetPnts.Available = True Then
            strField1 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            strField2 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            strField3 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            strSCPTsetPntsHeatOccup = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            strSCPTsetPntsHeatStandBy = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            strSCPTsetPntsHeatUnoccupied = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        ' Because the checks are nested, a failed read on any one of the three controls means none
        ' of the six fields is written.
        If ReadControl(nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatOccup) = True Then
            If ReadControl(nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatStandBy) = True Then
                If ReadControl(nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatUnoccupied) = True Then
                    ' Each field goes through CSng and the pattern ###0.00, so 21 becomes 21.00
                    ' and 19.5 becomes 19.50. The six fields are then joined with semicolons in
                    ' their original order.
                    objLONMarkObject.SCPTsetPnts.FormattedValuePending = Format(CSng(strField1), "###0.00") & ";" & Format(CSng(strField2), "###0.00") & ";" & Format(CSng(strField3), "###0.00") & ";" _
                                                                         & Format(CSng(strSCPTsetPntsHeatOccup), "###0.00") & ";" & Format(CSng(strSCPTsetPntsHeatStandBy), "###0.00") & ";" & Format(CSng(strSCPTsetPntsHeatUnoccupied), "###0.00")
                    objLONMarkObject.SCPTsetPnts.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                End If
            End If
        End If

        ' strValue is shared by every single-value property. ReadControl fills it before each
        ' use, and that text is what gets formatted.
        If ReadControl(nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.Available, strValue) = True Then
            ' Two decimals here, against three for UCPTheatMax and UCPTheatMinDay below; for
            ' example, 10 is sent as 10.00.
            objLONMarkObject.UCPTspAntiFreez.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLONMarkObject.UCPTspAntiFreez.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatMax, objLONMarkObject.UCPTheatMax.Available, strValue) = True Then
            ' Three decimals, so 100 is sent as 100.000.
            objLONMarkObject.UCPTheatMax.FormattedValuePending = Format(CSng(strValue), "##0.000")
            objLONMarkObject.UCPTheatMax.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.Available, strValue) = True Then
            objLONMarkObject.UCPTheatMinDay.FormattedValuePending = Format(CSng(strValue), "##0.000")
            objLONMarkObject.UCPTheatMinDay.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatXp, objLONMarkObject.UCPTheatXp.Available, strValue) = True Then
            objLONMarkObject.UCPTheatXp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLONMarkObject.UCPTheatXp.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatTn, objLONMarkObject.UCPTheatTn.Available, strValue) = True Then
            ' UCPTheatTn is the only single value passed on exactly as ReadControl returned it,
            ' without CSng or Format.
            objLONMarkObject.UCPTheatTn.FormattedValuePending = strValue
            objLONMarkObject.UCPTheatTn.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' This reuses strField1 to strField3 and the three strSCPTsetPnts... variables for the fan
        ' stage fields 1 to 6, so the setpoint write above must stay before it.
        If objLONMarkObject.UCPTfanStageLev.Available = True Then
            strField1 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            strField2 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            strField3 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            strSCPTsetPntsHeatOccup = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            strSCPTsetPntsHeatStandBy = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            strSCPTsetPntsHeatUnoccupied = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        ' As with the setpoints, all three stage controls must read successfully, or
        ' UCPTfanStageLev is left as it was.
        If ReadControl(nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatOccup) = True Then
            If ReadControl(nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatStandBy) = True Then
                If ReadControl(nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatUnoccupied) = True Then
                    ' The fan stage fields use ##0.000, so a stage level of 2 is sent as 2.000.
                    objLONMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CSng(strField1), "##0.000") & ";" & Format(CSng(strField2), "##0.000") & ";" & Format(CSng(strField3), "##0.000") & ";" _
                                                                             & Format(CSng(strSCPTsetPntsHeatOccup), "##0.000") & ";" & Format(CSng(strSCPTsetPntsHeatStandBy), "##0.000") & ";" & Format(CSng(strSCPTsetPntsHeatUnoccupied), "##0.000")
                    objLONMarkObject.UCPTfanStageLev.WriteValue(WhenChangedOnly, WhenCheckedOnly)
                End If
            End If
        End If

        ' Refreshing from FormattedValue shows what the device reports after the writes.
        Me.UpdateControls(objDevice, False)
        objLONMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Adds one Value entry to objDeviceInformation.Parameters for each readable parameter. Each
    ''' entry is labelled with the device name, the headline, a section label and the parameter
    ''' label. The printed numbers come from the controls' Value properties, while the strings
    ''' passed to ReadControl only receive its output. Entries are added in the order below: heating
    ''' circuit values, then fan stages, then setpoints and anti-freeze.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim strValue As String = Nothing
        Dim strStgLevLow As String = Nothing
        Dim strStgLevMed As String = Nothing
        Dim strStgLevHigh As String = Nothing

        Dim objLONMarkObject As LnsController

        objLONMarkObject = objDevice.Controller
        'Radiatorkreis
        If ReadControl(nudUCPTheatXp, objLONMarkObject.UCPTheatXp.Available, strValue) = True Then
            ' The section label for the heating circuit entries is lblGeneralSettings; the
            ' setpoint entries further down use lblSetpointsSettings.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatXp.Text, nudUCPTheatXp.Value))
        End If

        If ReadControl(nudUCPTheatTn, objLONMarkObject.UCPTheatTn.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatTn.Text, nudUCPTheatTn.Value))
        End If

        If ReadControl(nudUCPTheatMax, objLONMarkObject.UCPTheatMax.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatMax.Text, nudUCPTheatMax.Value))
        End If
        If ReadControl(nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatMinDay.Text, nudUCPTheatMinDay.Value))
        End If

        'Lüftersteuerung
        If ReadControl(nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.Available, strValue) = True Then
            ' The three stage levels are printed together or not at all, the same grouping that
            ' WriteValues uses for writing them.
            If ReadControl(nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.Available, strStgLevLow) = True Then
                If ReadControl(nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.Available, strStgLevMed) = True Then
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg1.Text, nudUCPTfanStageLevHeatStg1.Value))
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg2.Text, nudUCPTfanStageLevHeatStg2.Value))
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg3.Text, nudUCPTfanStageLevHeatStg3.Value))
                End If
            End If
        End If

        If ReadControl(nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.Available, strValue) = True Then
            If ReadControl(nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.Available, strStgLevLow) = True Then
                If ReadControl(nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.Available, strStgLevMed) = True Then
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatOccup.Text, nudSCPTsetPntsHeatOccup.Value))
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatStandBy.Text, nudSCPTsetPntsHeatStandBy.Value))
                    objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatUnoccupied.Text, nudSCPTsetPntsHeatUnoccupied.Value))
                End If
            End If
        End If

        ' Anti-freeze is printed under the setpoints section label, not under the general settings
        ' one.
        If ReadControl(nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, lblHeadline.Text, lblSetpointsSettings.Text, lblUCPTspAntiFreez.Text, nudUCPTspAntiFreez.Value))
        End If

        objLONMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Stages the edited values as pending text without writing them, and reports whether anything
    ''' differs from the device. For each property that reads successfully, FormattedValuePending is
    ''' set unless the main form is loading a file. Its UpdateRequired flag is then checked, and
    ''' that flag is passed to MarkControl for every control involved. The result is True when at
    ''' least one property needs an update, and False when none does or none could be read.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim strValue As String = Nothing
        Dim strField1 As String = Nothing
        Dim strField2 As String = Nothing
        Dim strField3 As String = Nothing

        Dim strSCPTsetPntsHeatOccup As String = Nothing
        Dim strSCPTsetPntsHeatStandBy As String = Nothing
        Dim strSCPTsetPntsHeatUnoccupied As String = Nothing

        Dim objLONMarkObject As LnsController

        ' Starts at False; the checks below only ever set it to True, so one changed property is
        ' enough.
        TransferValues = False

        objLONMarkObject = objDevice.Controller

        If objLONMarkObject.SCPTsetPnts.Available = True Then
            strField1 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            strField2 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            strField3 = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            strSCPTsetPntsHeatOccup = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            strSCPTsetPntsHeatStandBy = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            strSCPTsetPntsHeatUnoccupied = gobjStrings.GetString(objLONMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        If ReadControl(nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatOccup) = True Then
            If ReadControl(nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatStandBy) = True Then
                If ReadControl(nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.Available, strSCPTsetPntsHeatUnoccupied) = True Then
                    ' While LoadFileFlag is set, the pending text already on the property is kept,
                    ' and only UpdateRequired and the marking below are evaluated against it.
                    If mfrmMain.LoadFileFlag = True Then
                    Else
                        objLONMarkObject.SCPTsetPnts.FormattedValuePending = Format(CSng(strField1), "###0.00") & ";" & Format(CSng(strField2), "###0.00") & ";" & Format(CSng(strField3), "###0.00") & ";" _
                                                                             & Format(CSng(strSCPTsetPntsHeatOccup), "###0.00") & ";" & Format(CSng(strSCPTsetPntsHeatStandBy), "###0.00") & ";" & Format(CSng(strSCPTsetPntsHeatUnoccupied), "###0.00")
                    End If
                    ' UpdateRequired is read after the pending text is set, so it reflects the
                    ' values just staged.
                    If objLONMarkObject.SCPTsetPnts.UpdateRequired = True Then TransferValues = True
                    MarkControl(nudSCPTsetPntsHeatOccup, objLONMarkObject.SCPTsetPnts.UpdateRequired)
                    MarkControl(nudSCPTsetPntsHeatStandBy, objLONMarkObject.SCPTsetPnts.UpdateRequired)
                    MarkControl(nudSCPTsetPntsHeatUnoccupied, objLONMarkObject.SCPTsetPnts.UpdateRequired)
                End If
            End If
        End If

        If ReadControl(nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' The pattern #0.00 gives the same text as the ##0.00 used in WriteValues; for
                ' example, 10 becomes 10.00 with either pattern.
                objLONMarkObject.UCPTspAntiFreez.FormattedValuePending = Format(CSng(strValue), "#0.00")
            End If
            If objLONMarkObject.UCPTspAntiFreez.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTspAntiFreez, objLONMarkObject.UCPTspAntiFreez.UpdateRequired)
        End If

        If ReadControl(nudUCPTheatMax, objLONMarkObject.UCPTheatMax.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                objLONMarkObject.UCPTheatMax.FormattedValuePending = Format(CSng(strValue), "#0.000")
            End If
            If objLONMarkObject.UCPTheatMax.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTheatMax, objLONMarkObject.UCPTheatMax.UpdateRequired)
        End If

        If ReadControl(nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                objLONMarkObject.UCPTheatMinDay.FormattedValuePending = Format(CSng(strValue), "#0.000")
            End If
            If objLONMarkObject.UCPTheatMinDay.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTheatMinDay, objLONMarkObject.UCPTheatMinDay.UpdateRequired)
        End If

        If ReadControl(nudUCPTheatXp, objLONMarkObject.UCPTheatXp.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                objLONMarkObject.UCPTheatXp.FormattedValuePending = Format(CSng(strValue), "#0.00")
            End If
            If objLONMarkObject.UCPTheatXp.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTheatXp, objLONMarkObject.UCPTheatXp.UpdateRequired)
        End If

        If ReadControl(nudUCPTheatTn, objLONMarkObject.UCPTheatTn.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' As in WriteValues, UCPTheatTn is staged without formatting.
                objLONMarkObject.UCPTheatTn.FormattedValuePending = strValue
            End If
            If objLONMarkObject.UCPTheatTn.UpdateRequired = True Then TransferValues = True
            MarkControl(nudUCPTheatTn, objLONMarkObject.UCPTheatTn.UpdateRequired)
        End If

        If objLONMarkObject.UCPTfanStageLev.Available = True Then
            strField1 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            strField2 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            strField3 = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            strSCPTsetPntsHeatOccup = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            strSCPTsetPntsHeatStandBy = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            strSCPTsetPntsHeatUnoccupied = gobjStrings.GetString(objLONMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        If ReadControl(nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatOccup) = True Then
            If ReadControl(nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatStandBy) = True Then
                If ReadControl(nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.Available, strSCPTsetPntsHeatUnoccupied) = True Then
                    If mfrmMain.LoadFileFlag = True Then
                    Else
                        ' The pattern ###0.000 gives the same text as ##0.000 in WriteValues; a
                        ' stage level of 2 becomes 2.000 with either.
                        objLONMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CSng(strField1), "###0.000") & ";" & Format(CSng(strField2), "###0.000") & ";" & Format(CSng(strField3), "###0.000") & ";" _
                                                                                 & Format(CSng(strSCPTsetPntsHeatOccup), "###0.000") & ";" & Format(CSng(strSCPTsetPntsHeatStandBy), "###0.000") & ";" & Format(CSng(strSCPTsetPntsHeatUnoccupied), "###0.000")
                    End If
                    ' One UpdateRequired flag covers all six fields, so all three stage controls
                    ' are marked alike even if only one of them changed.
                    If objLONMarkObject.UCPTfanStageLev.UpdateRequired = True Then TransferValues = True
                    MarkControl(nudUCPTfanStageLevHeatStg1, objLONMarkObject.UCPTfanStageLev.UpdateRequired)
                    MarkControl(nudUCPTfanStageLevHeatStg2, objLONMarkObject.UCPTfanStageLev.UpdateRequired)
                    MarkControl(nudUCPTfanStageLevHeatStg3, objLONMarkObject.UCPTfanStageLev.UpdateRequired)
                End If
            End If
        End If

        objLONMarkObject = Nothing
    End Function

    ''' <summary>
    ''' Sends the text box content straight to the monitored nviHeatPriSlave data point. This does
    ''' not use the pending text and WriteValue path that the configuration properties go through.
    ''' </summary>
    Private Sub btnnviHeatPriSlave_Click(sender As System.Object, e As System.EventArgs) Handles btnnviHeatPriSlave.Click
        Try
            ' mdtpnviHeatPriSlave stays Nothing unless CreateMonitorSet has passed it to
            ' AddNvMonitorPoint. Any failure here, including text the data point rejects, is
            ' shown in a message box.
            mdtpnviHeatPriSlave.FormattedValue = txtnviHeatPriSlave.Text

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

#End Region

#Region " Monitoring "
    ''' <summary>
    ''' Turns live monitoring on or off. Enabling turns on the monitor set and then each of its
    ''' points, walking the LNS collection from index 1 to Count. Disabling only turns off the set
    ''' and blanks the three monitored text boxes. If CreateMonitorSet has not run, mmst is Nothing
    ''' and the resulting error is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim pi As Integer
        Dim mtgs As LcaNvMonitorPoints = Nothing
        Dim mtg As LcaNvMonitorPoint = Nothing

        pi = 0

        Try
            If chkMonitoring.Checked = True Then
                mmst.Enable(True)
                mtgs = mmst.NvMonitorPoints
                For pi = 1 To mtgs.Count
                    mtg = mtgs(pi)
                    mtg.Enable(True)
                Next
            Else
                mmst.Enable(False)

                ' The boxes are blanked so that readings from before monitoring was switched off
                ' are not left on screen.
                txtnviHeatPriSlave.Text = Nothing
                txtnvoHeatPrimary.Text = Nothing
                txtnvoHeatPWM.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for every connection change that the object server reports. The checks drop events for
    ''' other networks, systems or devices, and a Nothing network, system or AppDevice ends the
    ''' handler before its handle is read.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(NetworkHandle As Integer, _
                                            SystemHandle As Integer, _
                                            EventTag As Short, _
                                            TargetDeviceHandle As Integer, _
                                            Version As Short, _
                                            ConnectionChangeType As Short, _
                                            TargetNvMtIndex As Short, _
                                            HubDeviceHandle As Integer, _
                                            HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        If mnwk Is Nothing = True Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing = True Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        ' mobjDevice is set through the Device property and must not be Nothing when this event
        ' arrives.
        If mobjDevice.AppDevice Is Nothing = True Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

        If mobjLonMarkObject Is Nothing = False Then
            With mobjLonMarkObject
            End With
        End If
    End Sub

    ''' <summary>
    ''' Routes each monitor point update to the text box whose tag matches. The tags are the ones
    ''' AddNvMonitorPoint returned in CreateMonitorSet. An update whose point cannot be cast, or
    ''' whose tag matches none of the three fields, is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(NvMonitorPoint As Object, _
                                                 DataPoint As Object, _
                                                 SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim objLsnNVMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim tag As String = Nothing
        Dim objLsnDataPoint As LcaDataPoint = Nothing

        Try
            objLsnNVMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            tag = objLsnNVMonitorPoint.Tag
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case tag
            Case mstrTagnviHeatPriSlave
                objLsnDataPoint = DataPoint
                ' Availability comes from the controller stored in CreateMonitorSet, while the
                ' shown text comes from the data point delivered with the event.
                UpdateControl(lblnviHeatPriSlave, txtnviHeatPriSlave, mobjLonMarkObject.nviHeatPriSlave.Available, objLsnDataPoint.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoHeatPrimary
                objLsnDataPoint = DataPoint
                UpdateControl(lblnvoHeatPrimary, txtnvoHeatPrimary, mobjLonMarkObject.nvoHeatPrimary.Available, objLsnDataPoint.FormattedValue, 0, 0, 0, Nothing)

            Case mstrTagnvoHeatPWM
                objLsnDataPoint = DataPoint
                UpdateControl(lblnvoHeatPWM, txtnvoHeatPWM, mobjLonMarkObject.nvoHeatPWM.Available, objLsnDataPoint.FormattedValue, 0, 0, 0, Nothing)
        End Select
    End Sub
#End Region

#Region " Form Events "

    ''' <summary>
    ''' Forwards a change on any of the eleven numeric controls as this control's own ValueChanged
    ''' event, with this control as sender, so the host handles one event source instead of eleven.
    ''' </summary>
    Private Sub nud_ValueChanged(sender As Object, e As System.EventArgs) Handles nudUCPTheatMax.ValueChanged, nudUCPTheatTn.ValueChanged, nudUCPTheatXp.ValueChanged, nudUCPTheatMinDay.ValueChanged, nudUCPTspAntiFreez.ValueChanged, nudSCPTsetPntsHeatUnoccupied.ValueChanged, nudSCPTsetPntsHeatStandBy.ValueChanged, nudSCPTsetPntsHeatOccup.ValueChanged, nudUCPTfanStageLevHeatStg3.ValueChanged, nudUCPTfanStageLevHeatStg2.ValueChanged, nudUCPTfanStageLevHeatStg1.ValueChanged
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub tbx_TextChanged_TextChanged(sender As Object, e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(sender As Object, e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim l As Integer = 0
        l = Me.pnlGeneralSettingsControls.Width - 501
    End Sub

#End Region


    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist; the main form is kept for the
    ''' LoadFileFlag check in TransferValues.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mfrmMain = mainForm

    End Sub

    ''' <summary>
    ''' Builds a node for copying parameters: a new Container named rootName under parentContainer,
    ''' holding one Parameter for each available configuration property. Each Parameter's text joins
    ''' the label, the current control values and the property name in square brackets. For example,
    ''' with the setpoint controls at 21, 19 and 17, the text shows the setpoint section label, then
    ''' 21 | 19 | 17, then the name. The numbers come from the controls, so they include edits that
    ''' have not been written yet.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objContainer As Container = Nothing

        objContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        ' The container is added to the parent before it is filled, so the parent holds it even
        ' when no property is available.
        parentContainer.Containers.Add(objContainer)

        With objDevice.Controller

            'Sollwerte
            If .SCPTsetPnts.Available = True Then
                ' One Parameter stands for the whole SCPTsetPnts property, although only its
                ' heating fields 4 to 6 appear in the text.
                objContainer.Parameters.Add(New Parameter(.SCPTsetPnts.ConfigProperty.Name, lblSetpointsSettings.Text & " " & nudSCPTsetPntsHeatOccup.Value & " | " & nudSCPTsetPntsHeatStandBy.Value & " | " & nudSCPTsetPntsHeatUnoccupied.Value & " [" & .SCPTsetPnts.ConfigProperty.Name & "]", False, .SCPTsetPnts))
            End If

            If .UCPTspAntiFreez.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTspAntiFreez.ConfigProperty.Name, lblUCPTspAntiFreez.Text & " " & nudUCPTspAntiFreez.Value & " [" & .UCPTspAntiFreez.ConfigProperty.Name & "]", False, .UCPTspAntiFreez))
            End If

            'R-Kreis
            If .UCPTheatMax.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTheatMax.ConfigProperty.Name, lblUCPTheatMax.Text & " " & nudUCPTheatMax.Value & " [" & .UCPTheatMax.ConfigProperty.Name & "]", False, .UCPTheatMax))
            End If

            If .UCPTheatMinDay.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTheatMinDay.ConfigProperty.Name, lblUCPTheatMinDay.Text & " " & nudUCPTheatMinDay.Value & " [" & .UCPTheatMinDay.ConfigProperty.Name & "]", False, .UCPTheatMinDay))
            End If

            If .UCPTheatXp.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTheatXp.ConfigProperty.Name, lblUCPTheatXp.Text & " " & nudUCPTheatXp.Value & " [" & .UCPTheatXp.ConfigProperty.Name & "]", False, .UCPTheatXp))
            End If

            If .UCPTheatTn.Available = True Then
                objContainer.Parameters.Add(New Parameter(.UCPTheatTn.ConfigProperty.Name, lblUCPTheatTn.Text & " " & nudUCPTheatTn.Value & " [" & .UCPTheatTn.ConfigProperty.Name & "]", False, .UCPTheatTn))
            End If
            If .UCPTfanStageLev.Available = True Then
                ' Likewise, the single UCPTfanStageLev parameter lists the three heat stage
                ' values, each with its label.
                objContainer.Parameters.Add(New Parameter(.UCPTfanStageLev.ConfigProperty.Name, lblUCPTfanStageLevHeatStg1.Text & " " & nudUCPTfanStageLevHeatStg1.Value & " | " & lblUCPTfanStageLevHeatStg2.Text & " " & nudUCPTfanStageLevHeatStg2.Value & " | " & lblUCPTfanStageLevHeatStg3.Text & " " & nudUCPTfanStageLevHeatStg3.Value & " |  [" & .UCPTfanStageLev.ConfigProperty.Name & "]", False, .UCPTfanStageLev))
            End If

        End With
    End Sub

    'Monitoring
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                     ByRef network As LcaNetwork, _
                                     ByRef system As LcaSystem, _
                                     ByRef objLonMarkObject As LnsController) As Boolean
        ' Stores the LNS objects and the controller for the event handlers. It then creates a
        ' temporary monitor set inside one system transaction, sets initial fetch, polling and
        ' report by exception, and adds monitor points for nviHeatPriSlave, nvoHeatPrimary and
        ' nvoHeatPWM. A failure after the transaction has started cancels it and returns False.
        ' True is returned only after a successful commit.
        Dim mtgs As LcaNvMonitorPoints = Nothing
        Dim mtg As LcaNvMonitorPoint = Nothing

        ' These are assigned before anything can fail, so the event handlers and SetMgmtMode see
        ' them even when the function returns False.
        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        Try
            ' If the transaction cannot start, nothing has been created yet, so there is nothing
            ' to cancel.
            system.StartTransaction()
        Catch ex As Exception
            Return False
        End Try

        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            ' The options are set and assigned back to the set before the monitor points are added
            ' below; the poll interval comes from the shared PollInterval in modDefinitions.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1

            mmst.NvOptions = mnvmo
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try
            mtgs = mmst.NvMonitorPoints()

            ' Only nviHeatPriSlave passes a data point variable, which btnnviHeatPriSlave_Click
            ' later writes to. The other two pass Nothing and are only shown through update
            ' events.
            mstrTagnviHeatPriSlave = AddNvMonitorPoint(mtgs, objLonMarkObject.nviHeatPriSlave, mdtpnviHeatPriSlave)

            mstrTagnvoHeatPrimary = AddNvMonitorPoint(mtgs, objLonMarkObject.nvoHeatPrimary, Nothing)
            mstrTagnvoHeatPWM = AddNvMonitorPoint(mtgs, objLonMarkObject.nvoHeatPWM, Nothing)

        Catch ex As Exception
            system.CancelTransaction()
            Return False

        End Try

        Try
            system.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Shows the management mode and device state icons and texts. Monitoring and the
    ''' nviHeatPriSlave button are allowed only when the device is on-net and configured online.
    ''' mobjLonMarkObject must already be stored by CreateMonitorSet.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As Interop.LnsConstMgmtModes)
        ' The starting value is lnsStateInvalid, so a state that cannot be read falls into the
        ' offline branch.
        Dim state As Interop.LnsConstDeviceStates = Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim devConnected As Boolean = False

        Select Case mgmtMode
            ' Only lnsMgmtModePropagateConfigUpdates counts as on-net. Every other mode shows off-net
            ' and offline without reading the device state.
            Case Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates ' Onnet
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    state = device.AppDevice.State
                Catch ex As Exception

                End Try

                ' Only lnsStateCnfgOnline is shown as online, and only then is monitoring allowed.
                If state = Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    devConnected = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case Else ' Offnet or others
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)

                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
        End Select

        ' devConnected is True only in the on-net, configured-online case, so every other path
        ' disables monitoring.
        chkMonitoring.Enabled = devConnected

        ' When nviHeatPriSlave is not available, the button keeps whatever Enabled state it had
        ' before.
        If mobjLonMarkObject.nviHeatPriSlave.Available = True Then btnnviHeatPriSlave.Enabled = devConnected

        If devConnected = False Then
            ' If the box was checked, unchecking it raises CheckedChanged, which disables the
            ' monitor set and blanks the monitored text boxes.
            chkMonitoring.Checked = False
        End If
    End Sub


End Class
