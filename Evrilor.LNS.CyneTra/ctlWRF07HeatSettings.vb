' Shows and edits heating configuration properties of one LonMark object on a device, and monitors
' four of its network variables live. Values flow from the device's LnsController into the label
' and numeric control pairs through UpdateControls, which ReadValues calls after reading from the
' device. WriteValues, TransferValues, PrintValues and CreateParameterCopyEntries read the
' controls back to write, stage, report or copy the values. CreateMonitorSet must run before
' SetMgmtMode, the monitoring checkbox or the event handlers, because it stores the controller,
' network, system and monitor set that they use. The two composite properties each hold six
' semicolon-separated fields, and this control edits fields 4 to 6 of each.
Imports Evrilor.General


Friend Class ctlWRF07HeatSettings

    ''' <summary>
    ''' Declared WithEvents so that the OnNodeConnChangeEvent and OnNvMonitorPointUpdateEvent
    ''' handlers below receive this object server's events. It is assigned in CreateMonitorSet.
    ''' </summary>
    Private WithEvents mlns As Echelon.LNS.Interop.LcaObjectServer = Nothing
    ''' <summary>
    ''' Network and system stored by CreateMonitorSet. The connection-change handler compares their
    ''' Handle values with the event's handles, and it ignores events while either one is Nothing.
    ''' </summary>
    Private mnwk As Echelon.LNS.Interop.LcaNetwork = Nothing
    Private msys As Echelon.LNS.Interop.LcaSystem = Nothing

    ''' <summary>
    ''' Controller passed to CreateMonitorSet. SetMgmtMode and the monitor point handler read its
    ''' Available flags, so both need CreateMonitorSet to have run first.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set built in CreateMonitorSet and switched on and off by chkMonitoring.
    ''' mnvmo holds its NV options while they are being set.
    ''' </summary>
    Private mmst As Echelon.LNS.Interop.LcaMonitorSet = Nothing
    Private mnvmo As Echelon.LNS.Interop.LcaNvMonitorOptions = Nothing

    Private mshtTag As Short

    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for the four monitored variables.
    ''' OnNvMonitorPointUpdateEvent compares each incoming point's Tag against these to choose which
    ''' text box to update.
    ''' </summary>
    Private mstrTagnviHeatPriSlave As String
    Private mstrTagnvoHeatPWM As String
    Private mstrTagnvoHeatPrimary As String
    Private mstrTagnvoReheat As String

    ''' <summary>
    ''' Data point handed to AddNvMonitorPoint for the nviHeatPriSlave point alone.
    ''' btnnviHeatPriSlave writes the text box value through it.
    ''' </summary>
    Private mdtpnviHeatPriSlave As Echelon.LNS.Interop.LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised for every edit in the numeric controls and by the text box handler, so a host can
    ''' react to any change through one subscription.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Shadows the base member and returns this control's own Controls collection.
    ''' </summary>
    Public Shadows ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property


    ''' <summary>
    ''' True when this control has at least one child control.
    ''' </summary>
    Public Shadows ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    Private mobjDevice As Device
    ''' <summary>
    ''' Device whose AppDevice handle the connection-change handler matches against the event. It
    ''' must be set before such an event arrives, because the handler reads mobjDevice.AppDevice
    ''' without checking mobjDevice for Nothing.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing
    ''' <summary>
    ''' Main form set by the constructor. TransferValues reads its LoadFileFlag.
    ''' </summary>
    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each property into its label and numeric control through UpdateControl. It reads
    ''' FormattedValuePending when PendingValue is True and FormattedValue otherwise, and it does
    ''' nothing when objDevice is Nothing. Both branches pass the same three numeric arguments for
    ''' each property, so a change in one branch must be mirrored in the other.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)


        If (objDevice IsNot Nothing) Then
            Dim objLonMarkObject As LnsController = objDevice.Controller
            ' Builds the headline by putting the LonMark object's Name into the placeholder of a
            ' language string. Any failure, such as a missing string, leaves the headline text as
            ' it was and does not stop the controls from updating.
            Try
                Me.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, (CType(objLonMarkObject.LonMarkObject.LonMarkObject, Echelon.LNS.Interop.ILcaLonMarkObject)).Name)
            Catch ex As Exception

            End Try


            If (PendingValue = False) Then

                UpdateControl(lblUCPTheatMax, nudUCPTheatMax, objLonMarkObject.UCPTheatMax.Available, objLonMarkObject.UCPTheatMax.FormattedValue, 0.0, 100.0, 100.0, Nothing)
                UpdateControl(lblUCPTheatXp, nudUCPTheatXp, objLonMarkObject.UCPTheatXp.Available, objLonMarkObject.UCPTheatXp.FormattedValue, 0.0, 10.0, 4.0, Nothing)
                UpdateControl(lblUCPTheatTn, nudUCPTheatTn, objLonMarkObject.UCPTheatTn.Available, objLonMarkObject.UCPTheatTn.FormattedValue, 0.0, 255.0, 100.0, Nothing)
                UpdateControl(lblUCPTheatMinDay, nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.Available, objLonMarkObject.UCPTheatMinDay.FormattedValue, 0.0, 100.0, 0.0, Nothing)
                UpdateControl(lblUCPTheatMinNight, nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.Available, objLonMarkObject.UCPTheatMinNight.FormattedValue, 0.0, 100.0, 0.0, Nothing)

                ' SCPTsetPnts is one semicolon-separated value, and GetString picks fields 4, 5
                ' and 6 for the three controls. For a value "22.00;24.00;26.00;21.00;19.00;17.00"
                ' the controls get "21.00", "19.00" and "17.00". Fields 1 to 3 are not shown on
                ' this control.
                UpdateControl(lblSCPTsetPntsHeatOccup, nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 4, ";"), -327.66, 327.67, 21, Nothing)
                UpdateControl(lblSCPTsetPntsHeatStandBy, nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 5, ";"), -327.66, 327.67, 19, Nothing)
                UpdateControl(lblSCPTsetPntsHeatUnoccupied, nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 6, ";"), -327.66, 327.67, 17, Nothing)

                UpdateControl(lblUCPTspAntiFreez, nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.Available, objLonMarkObject.UCPTspAntiFreez.FormattedValue, -327.66, 327.67, 10, Nothing)

                ' UCPTfanStageLev is split the same way, with fields 4 to 6 going to the three
                ' stage controls.
                UpdateControl(lblUCPTfanStageLevHeatStg1, nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 4, ";"), 0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanStageLevHeatStg2, nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 5, ";"), 0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanStageLevHeatStg3, nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 6, ";"), 0, 65535, 0, Nothing)


                UpdateControl(lblUCPTreheatLevel, nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.Available, objLonMarkObject.UCPTreheatLevel.FormattedValue, -327.66, 327.67, 80, Nothing)


            Else

                ' Same calls as in the branch above, but on FormattedValuePending, so the controls
                ' show the staged value rather than the last value read.
                UpdateControl(lblUCPTheatMax, nudUCPTheatMax, objLonMarkObject.UCPTheatMax.Available, objLonMarkObject.UCPTheatMax.FormattedValuePending, 0, 100.0, 100.0, Nothing)
                UpdateControl(lblUCPTheatXp, nudUCPTheatXp, objLonMarkObject.UCPTheatXp.Available, objLonMarkObject.UCPTheatXp.FormattedValuePending, 0.0, 10.0, 4.0, Nothing)
                UpdateControl(lblUCPTheatTn, nudUCPTheatTn, objLonMarkObject.UCPTheatTn.Available, objLonMarkObject.UCPTheatTn.FormattedValuePending, 0.0, 255.0, 100.0, Nothing)
                UpdateControl(lblUCPTheatMinDay, nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.Available, objLonMarkObject.UCPTheatMinDay.FormattedValuePending, 0.0, 100.0, 0.0, Nothing)
                UpdateControl(lblUCPTheatMinNight, nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.Available, objLonMarkObject.UCPTheatMinNight.FormattedValuePending, 0.0, 100.0, 0.0, Nothing)

                UpdateControl(lblSCPTsetPntsHeatOccup, nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 4, ";"), -327.66, 327.67, 21, Nothing)
                UpdateControl(lblSCPTsetPntsHeatStandBy, nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 5, ";"), -327.66, 327.67, 19, Nothing)
                UpdateControl(lblSCPTsetPntsHeatUnoccupied, nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 6, ";"), -327.66, 327.67, 17, Nothing)

                UpdateControl(lblUCPTspAntiFreez, nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.Available, objLonMarkObject.UCPTspAntiFreez.FormattedValuePending, -327.66, 327.67, 10, Nothing)

                UpdateControl(lblUCPTfanStageLevHeatStg1, nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 4, ";"), 0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanStageLevHeatStg2, nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 5, ";"), 0, 65535, 0, Nothing)
                UpdateControl(lblUCPTfanStageLevHeatStg3, nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 6, ";"), 0, 65535, 0, Nothing)


                UpdateControl(lblUCPTreheatLevel, nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.Available, objLonMarkObject.UCPTreheatLevel.FormattedValuePending, -327.66, 327.67, 80, Nothing)

            End If

            objLonMarkObject = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Refreshes each listed property from the device with ReadValue, then redraws the controls
    ''' from the freshly read FormattedValue. objDevice must not be Nothing, because its Controller
    ''' is used at once. Some properties read here, such as SCPTminRnge and the two string
    ''' properties, are not shown by UpdateControls.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objLonMarkObject As LnsController = objDevice.Controller
        With objLonMarkObject
            .SCPTminRnge.ReadValue()
            .SCPTmaxRnge.ReadValue()
            .UCPTstring40.ReadValue()
            .UCPTstring41.ReadValue()

            .UCPTspEditDelta.ReadValue()
            .SCPTsetPnts.ReadValue()

            .UCPTspAntiFreez.ReadValue()

            .UCPTheatXp.ReadValue()
            .UCPTheatTn.ReadValue()
            .UCPTfanStageLev.ReadValue()
            .UCPTreheatLevel.ReadValue()
            .UCPTheatMinDay.ReadValue()
            .UCPTheatMinNight.ReadValue()
            .UCPTheatMax.ReadValue()
        End With
        ' False selects the values just read rather than any pending ones.
        UpdateControls(objDevice, False)
        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Writes each property whose ReadControl call returns True. The control value is formatted
    ''' into FormattedValuePending, then WriteValue is called with the two flags passed through
    ''' unchanged. The properties are independent, so a False from ReadControl skips only that
    ''' property. At the end the controls are redrawn from FormattedValue.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        Dim val As String = Nothing
        Dim val1 As String = Nothing
        Dim val2 As String = Nothing
        Dim val3 As String = Nothing
        Dim val4 As String = Nothing
        Dim val5 As String = Nothing
        Dim val6 As String = Nothing

        Dim objLonMarkObject As LnsController = objDevice.Controller
        ' Fields 1 to 3 are taken from the current value so that they survive the rewrite. Fields
        ' 4 to 6 are filled from the same value first and then handed to ReadControl for the three
        ' controls. When the property is not available, all six stay Nothing.
        If (objLonMarkObject.SCPTsetPnts.Available = True) Then
            val1 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            val2 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            val3 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            val4 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            val5 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            val6 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        ' AndAlso stops at the first False. The composite is therefore written only when all three
        ' controls pass, and the controls after a False are not read.
        If ReadControl(nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.Available, val4) AndAlso _
        ReadControl(nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.Available, val5) AndAlso _
        ReadControl(nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.Available, val6) Then
            ' Each field is reformatted with two decimals and the six fields are joined with
            ' semicolons. In a culture whose decimal separator is a period, fields 22, 24, 26,
            ' 21.5, 19 and 17 give "22.00;24.00;26.00;21.50;19.00;17.00". CSng throws on text that
            ' is not numeric.
            objLonMarkObject.SCPTsetPnts.FormattedValuePending = Format(CSng(val1), "###0.00") & ";" & Format(CSng(val2), "###0.00") & ";" & Format(CSng(val3), "###0.00") & ";" & Format(CSng(val4), "###0.00") & ";" & Format(CSng(val5), "###0.00") & ";" & Format(CSng(val6), "###0.00")
            ' The pending value must be set before WriteValue is called. WhenChangedOnly and
            ' WhenCheckedOnly are passed to it unchanged.
            objLonMarkObject.SCPTsetPnts.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If


        If ReadControl(nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.Available, val) Then
            ' Two decimals here, so 10 becomes "10.00".
            objLonMarkObject.UCPTspAntiFreez.FormattedValuePending = Format(CSng(val), "##0.00")
            objLonMarkObject.UCPTspAntiFreez.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If


        If ReadControl(nudUCPTheatMax, objLonMarkObject.UCPTheatMax.Available, val) Then
            ' Three decimals for UCPTheatMax and the two minimum values, so 100 becomes "100.000".
            objLonMarkObject.UCPTheatMax.FormattedValuePending = Format(CSng(val), "##0.000")
            objLonMarkObject.UCPTheatMax.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.Available, val) Then
            objLonMarkObject.UCPTheatMinDay.FormattedValuePending = Format(CSng(val), "##0.000")
            objLonMarkObject.UCPTheatMinDay.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.Available, val) Then
            objLonMarkObject.UCPTheatMinNight.FormattedValuePending = Format(CSng(val), "##0.000")
            objLonMarkObject.UCPTheatMinNight.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatXp, objLonMarkObject.UCPTheatXp.Available, val) Then
            objLonMarkObject.UCPTheatXp.FormattedValuePending = Format(CSng(val), "##0.00")
            objLonMarkObject.UCPTheatXp.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTheatTn, objLonMarkObject.UCPTheatTn.Available, val) Then
            ' UCPTheatTn is written as the text that ReadControl produced, with no Format step.
            objLonMarkObject.UCPTheatTn.FormattedValuePending = val
            objLonMarkObject.UCPTheatTn.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' val1 to val6 are reused for the second composite. They are refilled only when
        ' UCPTfanStageLev is available; otherwise they keep what the setpoint block left in them.
        If (objLonMarkObject.UCPTfanStageLev.Available = True) Then
            val1 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            val2 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            val3 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            val4 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            val5 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            val6 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        If ReadControl(nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.Available, val4) AndAlso _
ReadControl(nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.Available, val5) AndAlso _
ReadControl(nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.Available, val6) Then

            ' Same six-field rebuild, but with three decimals, so a stage value of 30 becomes
            ' "30.000".
            objLonMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CSng(val1), "##0.000") & ";" & Format(CSng(val2), "##0.000") & ";" & Format(CSng(val3), "##0.000") & ";" & Format(CSng(val4), "##0.000") & ";" & Format(CSng(val5), "##0.000") & ";" & Format(CSng(val6), "##0.000")
            objLonMarkObject.UCPTfanStageLev.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.Available, val) Then
            objLonMarkObject.UCPTreheatLevel.FormattedValuePending = Format(CSng(val), "##0.000")
            objLonMarkObject.UCPTreheatLevel.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Redraws the controls from FormattedValue so that they show the state after writing.
        UpdateControls(objDevice, False)
        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Adds one Value to objDeviceInformation.Parameters for each shown property. Each entry
    ''' carries the device name, the headline, a section label, the property's label and the numeric
    ''' control's Value. Only the Boolean result of ReadControl decides whether an entry is added;
    ''' the entries take the control's Value directly.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)

        Dim val As String = Nothing
        Dim val1 As String = Nothing
        Dim val2 As String = Nothing
        Dim val3 As String = Nothing

        Dim objLonMarkObject As LnsController = objDevice.Controller

        If ReadControl(nudUCPTheatXp, objLonMarkObject.UCPTheatXp.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatXp.Text, nudUCPTheatXp.Value))
        End If

        If ReadControl(nudUCPTheatTn, objLonMarkObject.UCPTheatTn.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatTn.Text, nudUCPTheatTn.Value))
        End If

        If ReadControl(nudUCPTheatMax, objLonMarkObject.UCPTheatMax.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatMax.Text, nudUCPTheatMax.Value))
        End If


        If ReadControl(nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatMinDay.Text, nudUCPTheatMinDay.Value))
        End If

        If ReadControl(nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTheatMinNight.Text, nudUCPTheatMinNight.Value))
        End If

        ' The three stage entries are added together or not at all, and the same holds for the
        ' three setpoint entries below.
        If ReadControl(nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.Available, val) AndAlso _
            ReadControl(nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.Available, val1) AndAlso _
            ReadControl(nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.Available, val2) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg1.Text, nudUCPTfanStageLevHeatStg1.Value))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg2.Text, nudUCPTfanStageLevHeatStg2.Value))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTfanStageLevHeatStg3.Text, nudUCPTfanStageLevHeatStg3.Value))


        End If

        If ReadControl(nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.Available, val) AndAlso _
        ReadControl(nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.Available, val1) AndAlso _
        ReadControl(nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.Available, val2) Then

            ' The setpoint and anti-freeze entries use lblSetpointsSettings as their section, and
            ' the other entries use lblGeneralSettings.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatOccup.Text, nudSCPTsetPntsHeatOccup.Value))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatStandBy.Text, nudSCPTsetPntsHeatStandBy.Value))
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblSetpointsSettings.Text, lblSCPTsetPntsHeatUnoccupied.Text, nudSCPTsetPntsHeatUnoccupied.Value))
        End If


        If ReadControl(nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblSetpointsSettings.Text, lblUCPTspAntiFreez.Text, nudUCPTspAntiFreez.Value))
        End If

        If ReadControl(nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.Available, val) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value((CType(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice)).Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTreheatLevel.Text, nudUCPTreheatLevel.Value))
        End If

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Stages values and reports whether any shown property needs writing, without writing
    ''' anything. For each property that passes ReadControl, the pending value is set from the
    ''' control unless the main form's LoadFileFlag is True. UpdateRequired is then read and passed
    ''' to MarkControl for that property's controls. mfrmMain must be set, which the constructor
    ''' does.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean

        Dim blnUpdateRequired As Boolean = False

        Dim val As String = Nothing
        Dim val1 As String = Nothing
        Dim val2 As String = Nothing
        Dim val3 As String = Nothing
        Dim val4 As String = Nothing
        Dim val5 As String = Nothing
        Dim val6 As String = Nothing

        Dim objLonMarkObject As LnsController = objDevice.Controller
        ' Same field preparation as in WriteValues: fields 1 to 3 are kept from the current value,
        ' and fields 4 to 6 go through ReadControl.
        If (objLonMarkObject.SCPTsetPnts.Available = True) Then
            val1 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            val2 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            val3 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            val4 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            val5 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            val6 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        If ReadControl(nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.Available, val4) AndAlso _
        ReadControl(nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.Available, val5) AndAlso _
        ReadControl(nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.Available, val6) Then

            ' With LoadFileFlag True the pending value is left as it was, so UpdateRequired and
            ' the marks reflect whatever was staged before this call.
            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.SCPTsetPnts.FormattedValuePending = Format(CSng(val1), "###0.00") & ";" & Format(CSng(val2), "###0.00") & ";" & Format(CSng(val3), "###0.00") & ";" & Format(CSng(val4), "###0.00") & ";" & Format(CSng(val5), "###0.00") & ";" & Format(CSng(val6), "###0.00")
            End If

            ' blnUpdateRequired only ever changes from False to True, so the result is True when at
            ' least one available property needs writing.
            If objLonMarkObject.SCPTsetPnts.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            ' All three controls share one mark, because they map to the single SCPTsetPnts
            ' property.
            MarkControl(nudSCPTsetPntsHeatOccup, objLonMarkObject.SCPTsetPnts.UpdateRequired)
            MarkControl(nudSCPTsetPntsHeatStandBy, objLonMarkObject.SCPTsetPnts.UpdateRequired)
            MarkControl(nudSCPTsetPntsHeatUnoccupied, objLonMarkObject.SCPTsetPnts.UpdateRequired)

        End If


        ' This format has fewer optional digit placeholders than the one in WriteValues. A # only
        ' drops digits that are absent, though, so 10 is still "10.00" and the staged text matches
        ' what WriteValues produces.
        If ReadControl(nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTspAntiFreez.FormattedValuePending = Format(CSng(val), "#0.00")
            End If


            If objLonMarkObject.UCPTspAntiFreez.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTspAntiFreez, objLonMarkObject.UCPTspAntiFreez.UpdateRequired)

        End If
        If ReadControl(nudUCPTheatMax, objLonMarkObject.UCPTheatMax.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTheatMax.FormattedValuePending = Format(CSng(val), "#0.000")
            End If


            If objLonMarkObject.UCPTheatMax.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTheatMax, objLonMarkObject.UCPTheatMax.UpdateRequired)

        End If

        If ReadControl(nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTheatMinDay.FormattedValuePending = Format(CSng(val), "#0.000")
            End If


            If objLonMarkObject.UCPTheatMinDay.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTheatMinDay, objLonMarkObject.UCPTheatMinDay.UpdateRequired)

        End If
        If ReadControl(nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTheatMinNight.FormattedValuePending = Format(CSng(val), "#0.000")
            End If


            If objLonMarkObject.UCPTheatMinNight.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTheatMinNight, objLonMarkObject.UCPTheatMinNight.UpdateRequired)

        End If

        If ReadControl(nudUCPTheatXp, objLonMarkObject.UCPTheatXp.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTheatXp.FormattedValuePending = Format(CSng(val), "#0.00")
            End If


            If objLonMarkObject.UCPTheatXp.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTheatXp, objLonMarkObject.UCPTheatXp.UpdateRequired)

        End If


        ' As in WriteValues, UCPTheatTn takes the ReadControl text as it is.
        If ReadControl(nudUCPTheatTn, objLonMarkObject.UCPTheatTn.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTheatTn.FormattedValuePending = val
            End If


            If objLonMarkObject.UCPTheatTn.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTheatTn, objLonMarkObject.UCPTheatTn.UpdateRequired)

        End If

        ' val1 to val6 are refilled from UCPTfanStageLev only when it is available; otherwise they
        ' keep the setpoint fields.
        If (objLonMarkObject.UCPTfanStageLev.Available = True) Then
            val1 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            val2 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            val3 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            val4 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            val5 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            val6 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        If ReadControl(nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.Available, val4) AndAlso _
ReadControl(nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.Available, val5) AndAlso _
ReadControl(nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.Available, val6) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CSng(val1), "###0.000") & ";" & Format(CSng(val2), "###0.000") & ";" & Format(CSng(val3), "###0.000") & ";" & Format(CSng(val4), "###0.000") & ";" & Format(CSng(val5), "###0.000") & ";" & Format(CSng(val6), "###0.000")
            End If

            If objLonMarkObject.UCPTfanStageLev.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            ' One UpdateRequired flag marks all three stage controls.
            MarkControl(nudUCPTfanStageLevHeatStg1, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
            MarkControl(nudUCPTfanStageLevHeatStg2, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
            MarkControl(nudUCPTfanStageLevHeatStg3, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
        End If
        If ReadControl(nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.Available, val) Then

            If (mfrmMain.LoadFileFlag = True) Then
                ' Import values from file

            Else
                ' Read values from control (gui)

                objLonMarkObject.UCPTreheatLevel.FormattedValuePending = Format(CSng(val), "#0.000")
            End If


            If objLonMarkObject.UCPTreheatLevel.UpdateRequired = True Then
                blnUpdateRequired = True
            End If

            MarkControl(nudUCPTreheatLevel, objLonMarkObject.UCPTreheatLevel.UpdateRequired)

        End If

        objLonMarkObject = Nothing

        ' True when any of the nine properties needed an update. False when none did, or when none
        ' passed ReadControl.
        Return blnUpdateRequired
    End Function

    ''' <summary>
    ''' Adds a new container named rootName under parentContainer and puts into it one Parameter per
    ''' available property. Each Parameter is named after its config property and holds the property
    ''' object itself. Its display text is the label, the current control value, and the config
    ''' property name in brackets. The container is added to the parent before it is filled, so the
    ''' parent holds it even if a later step throws.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)

        Dim cntType As Container = Nothing
        cntType = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(cntType)
        With objDevice.Controller

            If (.SCPTsetPnts.Available = True) Then
                ' The three setpoint values share one entry because they form one property. With
                ' values 21, 19 and 17 the text reads "<section label> 21 | 19 | 17 [<config
                ' property name>]".
                cntType.Parameters.Add(New Parameter(CType(.SCPTsetPnts.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblSetpointsSettings.Text & " " & CStr(nudSCPTsetPntsHeatOccup.Value) & " | " & CStr(nudSCPTsetPntsHeatStandBy.Value) & " | " & CStr(nudSCPTsetPntsHeatUnoccupied.Value) & " [" & CType(.SCPTsetPnts.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .SCPTsetPnts))
            End If

            If (.UCPTspAntiFreez.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTspAntiFreez.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTspAntiFreez.Text & " " & CStr(nudUCPTspAntiFreez.Value) & " [" & CType(.UCPTspAntiFreez.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTspAntiFreez))
            End If

            If (.UCPTheatMax.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTheatMax.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTheatMax.Text & " " & CStr(nudUCPTheatMax.Value) & " [" & CType(.UCPTheatMax.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTheatMax))
            End If

            If (.UCPTheatMinDay.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTheatMinDay.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTheatMinDay.Text & " " & CStr(nudUCPTheatMinDay.Value) & " [" & CType(.UCPTheatMinDay.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTheatMinDay))
            End If

            If (.UCPTheatMinNight.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTheatMinNight.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTheatMinNight.Text & " " & CStr(nudUCPTheatMinNight.Value) & " [" & CType(.UCPTheatMinNight.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTheatMinNight))
            End If

            If (.UCPTheatXp.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTheatXp.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTheatXp.Text & " " & CStr(nudUCPTheatXp.Value) & " [" & CType(.UCPTheatXp.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTheatXp))
            End If

            If (.UCPTheatTn.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTheatTn.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTheatTn.Text & " " & CStr(nudUCPTheatTn.Value) & " [" & CType(.UCPTheatTn.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTheatTn))
            End If

            If (.UCPTfanStageLev.Available = True) Then
                ' Unlike the setpoint entry, each stage value here is prefixed with its own label,
                ' and the text ends with " |  [" before the name.
                cntType.Parameters.Add(New Parameter(CType(.UCPTfanStageLev.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTfanStageLevHeatStg1.Text & " " & CStr(nudUCPTfanStageLevHeatStg1.Value) & " | " & lblUCPTfanStageLevHeatStg2.Text & " " & CStr(nudUCPTfanStageLevHeatStg2.Value) & " | " & lblUCPTfanStageLevHeatStg3.Text & " " & CStr(nudUCPTfanStageLevHeatStg3.Value) & " |  [" & CType(.UCPTfanStageLev.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTfanStageLev))

            End If

            If (.UCPTreheatLevel.Available = True) Then
                cntType.Parameters.Add(New Parameter(CType(.UCPTreheatLevel.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name, lblUCPTreheatLevel.Text & " " & CStr(nudUCPTreheatLevel.Value) & " [" & CType(.UCPTreheatLevel.ConfigProperty, Echelon.LNS.Interop.ILcaConfigProperty).Name & "]", False, .UCPTreheatLevel))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Stores the controller, object server, network and system in fields. Then, inside one LNS
    ''' transaction, it builds a temporary monitor set with four NV monitor points and commits it.
    ''' Returns True only when the commit succeeds. A failure between StartTransaction and the
    ''' commit cancels the transaction and returns False. A failure in StartTransaction or
    ''' CommitTransaction returns False without cancelling. The fields are assigned before the
    ''' transaction starts, so they stay set even when False is returned.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean

        Dim nvmp As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim nvmpt As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        Try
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

            ' Sets the options: initial fetch on, poll interval from modDefinitions.PollInterval,
            ' and report by exception on. The value 1 is cast to Short to match these properties.
            mnvmo.GenerateInitialFetch = CType(1, Short)
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = CType(1, Short)
            ' The changed options object is assigned back to the monitor set.
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try

        Try

            nvmpt = mmst.NvMonitorPoints

            ' Each AddNvMonitorPoint call returns the tag that OnNvMonitorPointUpdateEvent matches
            ' later. Only the nviHeatPriSlave point is given mdtpnviHeatPriSlave, the data point
            ' that the send button writes through.
            mstrTagnviHeatPriSlave = AddNvMonitorPoint(nvmpt, objLonMarkObject.nviHeatPriSlave, mdtpnviHeatPriSlave)
            mstrTagnvoHeatPrimary = AddNvMonitorPoint(nvmpt, objLonMarkObject.nvoHeatPrimary, Nothing)
            mstrTagnvoHeatPWM = AddNvMonitorPoint(nvmpt, objLonMarkObject.nvoHeatPWM, Nothing)
            mstrTagnvoReheat = AddNvMonitorPoint(nvmpt, objLonMarkObject.nvoReheat, Nothing)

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
    ''' Shows the management mode and device state icons and texts. It enables monitoring only for a
    ''' device that is in the propagate mode and reports a configured online state. Any other mode
    ''' shows offnet and offline without reading the device. Needs mobjLonMarkObject from
    ''' CreateMonitorSet.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As Evrilor.LNS.Interop.LnsConstMgmtModes)

        ' lnsStateInvalid is not NodeOnline, so if reading State throws, the device is shown as offline.
        Dim DeviceState As Evrilor.LNS.Interop.LnsConstDeviceStates = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim Online As Boolean = False

        Select Case mgmtMode
            Case Evrilor.LNS.Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)

                Try
                    ' Reading State can throw. The exception is swallowed and DeviceState keeps
                    ' its initial value.
                    DeviceState = CType(device.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).State
                Catch ex As Exception

                End Try

                ' Only lnsStateCnfgOnline counts as online; every other state shows offline.
                If (DeviceState = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateCnfgOnline) Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    Online = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If

            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
        End Select

        Me.chkMonitoring.Enabled = Online

        ' The send button is changed only when nviHeatPriSlave is available; otherwise its Enabled
        ' state is left as it was.
        If mobjLonMarkObject.nviHeatPriSlave.Available Then
            btnnviHeatPriSlave.Enabled = Online
        End If

        ' If the box was checked, unchecking it raises CheckedChanged, which disables the monitor
        ' set and clears the monitored text boxes.
        If Online = False Then
            chkMonitoring.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Turns monitoring on or off. Checking enables the monitor set and then each of its points,
    ''' looping from 1 to Count. Unchecking disables only the set and clears the four monitor text
    ''' boxes. Any exception, for instance when CreateMonitorSet has not built mmst, is shown in a
    ''' message box, and the check state stays as the user set it.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim nvmp As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim nvmpt As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        Dim i As Integer = 0

        Try
            If (chkMonitoring.Checked = True) Then
                mmst.Enable(True)

                nvmpt = mmst.NvMonitorPoints
                For i = 1 To nvmpt.Count
                    nvmp = nvmpt.Item(i)
                    nvmp.Enable(True)
                Next
            Else
                mmst.Enable(False)

                txtnviHeatPriSlave.Text = Nothing
                txtnvoHeatPrimary.Text = Nothing
                txtnvoHeatPWM.Text = Nothing
                txtnvoReheat.Text = Nothing

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Ignores the event unless it belongs to the stored network and system and targets the device
    ''' in mobjDevice. Each check exits early, so the Nothing checks on mnwk and msys come before
    ''' their Handle values are compared.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        If (mnwk Is Nothing) Then
            Exit Sub
        End If
        If (Not (mnwk.Handle = NetworkHandle)) Then
            Exit Sub
        End If
        If (msys Is Nothing) Then
            Exit Sub
        End If
        If (Not (msys.Handle = SystemHandle)) Then
            Exit Sub
        End If

        If (mobjDevice.AppDevice Is Nothing) Then
            Exit Sub
        End If

        If (Not (CType(mobjDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Handle = TargetDeviceHandle)) Then
            Exit Sub
        End If

        If (mobjLonMarkObject Is Nothing = False) Then
            With mobjLonMarkObject

            End With
        End If


    End Sub

    ''' <summary>
    ''' Routes monitor point updates to the matching text box by comparing the point's Tag with the
    ''' four tags stored in CreateMonitorSet. The event is dropped if the sender is not an
    ''' LcaNvMonitorPoint or its Tag cannot be converted to a string. A tag that matches none of the
    ''' four is ignored, and if two stored tags were equal, only the first matching Case would run.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim nvmp As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim dtp As Echelon.LNS.Interop.LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try
            nvmp = CType(NvMonitorPoint, Echelon.LNS.Interop.LcaNvMonitorPoint)
            strTag = CStr(nvmp.Tag)
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case strTag
            Case mstrTagnviHeatPriSlave
                dtp = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                ' The data point's FormattedValue is passed as text, together with the variable's
                ' Available flag from the stored controller.
                UpdateControl(lblnviHeatPriSlave, txtnviHeatPriSlave, mobjLonMarkObject.nviHeatPriSlave.Available, CStr(dtp.FormattedValue), 0.0, 0.0, 0.0, Nothing)

            Case mstrTagnvoHeatPrimary
                dtp = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoHeatPrimary, txtnvoHeatPrimary, mobjLonMarkObject.nvoHeatPrimary.Available, CStr(dtp.FormattedValue), 0, 0.0, 0.0, Nothing)

            Case mstrTagnvoHeatPWM
                dtp = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoHeatPWM, txtnvoHeatPWM, mobjLonMarkObject.nvoHeatPWM.Available, CStr(dtp.FormattedValue), 0, 0.0, 0.0, Nothing)
            Case mstrTagnvoReheat
                dtp = CType(DataPoint, Echelon.LNS.Interop.LcaDataPoint)
                UpdateControl(lblnvoReheat, txtnvoReheat, mobjLonMarkObject.nvoReheat.Available, CStr(dtp.FormattedValue), 0, 0.0, 0.0, Nothing)

        End Select



    End Sub


    ''' <summary>
    ''' Handles ValueChanged for all thirteen numeric controls. Each change is forwarded as this
    ''' control's ValueChanged event, with this control as the sender rather than the numeric
    ''' control.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTheatMax.ValueChanged, nudUCPTheatTn.ValueChanged, nudUCPTheatXp.ValueChanged, _
        nudUCPTheatMinDay.ValueChanged, nudUCPTheatMinNight.ValueChanged, nudSCPTsetPntsHeatOccup.ValueChanged, _
        nudSCPTsetPntsHeatStandBy.ValueChanged, nudSCPTsetPntsHeatUnoccupied.ValueChanged, nudUCPTspAntiFreez.ValueChanged, _
        nudUCPTfanStageLevHeatStg1.ValueChanged, nudUCPTfanStageLevHeatStg2.ValueChanged, nudUCPTfanStageLevHeatStg3.ValueChanged, nudUCPTreheatLevel.ValueChanged

        ' Raise an event when Value in (m)nud changed

        RaiseEvent ValueChanged(Me, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Raises the same ValueChanged event as the numeric controls, so a host receives text edits
    ''' and numeric edits through one event.
    ''' </summary>
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Raise an event when Text in textbox changed

        RaiseEvent ValueChanged(Me, New System.EventArgs)

    End Sub


    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize

        Dim tbxValueWidth As Integer = 0

        tbxValueWidth = pnlGeneralSettingsControls.Width - 501

    End Sub

    ''' <summary>
    ''' Sends the text typed in txtnviHeatPriSlave to the network variable by assigning it to the
    ''' data point's FormattedValue. The text is passed as it is, with no parsing in this handler.
    ''' </summary>
    Private Sub btnnviHeatPriSlave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviHeatPriSlave.Click

        Try

            ' Any exception here is shown in a message box, including when mdtpnviHeatPriSlave
            ' was never set.
            mdtpnviHeatPriSlave.FormattedValue = txtnviHeatPriSlave.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Takes the main form so that TransferValues can read its LoadFileFlag. InitializeComponent
    ''' runs first so that the designer-created child controls exist before anything uses them.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mfrmMain = mainForm


    End Sub

End Class
