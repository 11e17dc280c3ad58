' Shows a controller's cooling configuration properties in numeric controls, lets the user edit
' them, and shows three of its network variables live. ReadValues fetches the properties and calls
' UpdateControls to fill the controls. WriteValues, TransferValues, PrintValues and
' CreateParameterCopyEntries read the controls back to write, stage, print or list the values.
' CreateMonitorSet keeps the object server, network, system and LonMark object in fields and
' builds the monitor set. It must run before SetMgmtMode, the monitoring checkbox or the send
' button, because they use those fields. Monitor-point update events then reach
' mlns_OnNvMonitorPointUpdateEvent, which matches each point by the tag stored when it was added.
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra

''' <summary>
''' Settings panel for one controller's cooling parameters. The main form is kept so TransferValues
''' can check its LoadFileFlag.
''' </summary>
Friend Class ctlWRF07CoolSettings

#Region "Class Declarations: Events "

  ''' <summary>
  ''' Raised with this control as sender whenever one of the numeric setting controls changes, so a
  ''' container can react to edits without knowing which control changed.
  ''' </summary>
  Public Event ValueChanged _
( _
  ByVal sender As System.Object, _
  ByVal e As System.EventArgs _
  )

#End Region

#Region "Class Declarations"

  ''' <summary>
  ''' Declared WithEvents so the object server's node connection and monitor-point update events
  ''' reach the handlers in this class. It stays Nothing, and no events arrive, until
  ''' CreateMonitorSet assigns it.
  ''' </summary>
  Private WithEvents mlns As LcaObjectServer = Nothing
  ''' <summary>
  ''' Network and system from CreateMonitorSet. The connection-change handler compares their Handle
  ''' values with the event's handles, so events for other networks or systems are ignored.
  ''' </summary>
  Private mnwk As LcaNetwork = Nothing
  Private msys As LcaSystem = Nothing
  ''' <summary>
  ''' Object whose network variables are monitored. SetMgmtMode and the update handler dereference
  ''' it, so CreateMonitorSet must have run before either is used.
  ''' </summary>
  Private mobjLonMarkObject As LnsController = Nothing
  ''' <summary>
  ''' Temporary monitor set created inside the CreateMonitorSet transaction. The monitoring checkbox
  ''' enables and disables it.
  ''' </summary>
  Private mmst As LcaMonitorSet = Nothing
  ''' <summary>
  ''' Options object read from the monitor set, changed, and assigned back to it in
  ''' CreateMonitorSet.
  ''' </summary>
  Private mnvmo As LcaNvMonitorOptions = Nothing
  Private mshtTag As Short
  ''' <summary>
  ''' Tags returned by AddNvMonitorPoint for each monitored variable. The update handler compares an
  ''' incoming point's Tag with these to pick the text box that shows its value.
  ''' </summary>
  Private mstrTagnviCoolPriSlave As String
  Private mstrTagnvoCoolPWM As String
  Private mstrTagnvoCoolPrimary As String
  ''' <summary>
  ''' Data point that AddNvMonitorPoint returns for the input variable. The send button writes the
  ''' typed text through it.
  ''' </summary>
  Private mdtpnviCoolPriSlave As LcaDataPoint = Nothing

  ''' <summary>
  ''' Device whose AppDevice handle the connection-change handler compares against. It is set
  ''' through the Device property.
  ''' </summary>
  Private mobjDevice As Device
  Private mfrmMain As frmMain = Nothing

#End Region

#Region "Constructor"

  ''' <summary>
  ''' Builds the designer controls first, then keeps the main form that TransferValues reads
  ''' LoadFileFlag from.
  ''' </summary>
  Public Sub New(ByRef mainForm As frmMain)

    InitializeComponent()

    mfrmMain = mainForm

  End Sub

#End Region

#Region "General Procedures"

  ''' <summary>
  ''' Gives callers direct access to this control's child controls.
  ''' </summary>
  Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
    Get
      Return Me.Controls
    End Get
  End Property

  ''' <summary>
  ''' True when the control has any child controls at all.
  ''' </summary>
  Public ReadOnly Property HasInternalChildren() As Boolean
    Get
      Return (Me.Controls.Count > 0)
    End Get
  End Property

  ''' <summary>
  ''' Device used by the connection-change handler. The read, write and print methods take their
  ''' device as a parameter instead of using this one.
  ''' </summary>
  Public Property Device() As Device
    Get
      Return (mobjDevice)
    End Get
    Set(ByVal Value As Device)
      mobjDevice = Value
    End Set
  End Property

  ''' <summary>
  ''' Main form whose LoadFileFlag decides whether TransferValues stages control values.
  ''' </summary>
  Friend Property MainForm() As frmMain
    Get
      Return (mfrmMain)
    End Get
    Set(ByVal Value As frmMain)
      mfrmMain = Value
    End Set
  End Property

#End Region

#Region "Control Management Procedures"

  ''' <summary>
  ''' Fills each label and numeric control through UpdateControl, passing the property's Available
  ''' flag, its text and three decimal arguments. With PendingValue False the last value read
  ''' (FormattedValue) is shown; with True, the staged value waiting to be written
  ''' (FormattedValuePending) is shown. The two branches repeat the same eleven calls with identical
  ''' decimal arguments, so a change to a range or default must be made in both.
  ''' </summary>
  Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "UpdateControls"
    '---------------------------------------------------------------------------------------------------------------------

    With objDevice

      ' With a Nothing device the controls keep whatever they showed before.
      If (Not (objDevice) Is Nothing) Then

        With objDevice.Controller

          'try
          'update headline including device name
          Try

            ' The headline resource takes the LonMark object name as a placeholder. Any failure
            ' here is swallowed so the settings below are still filled.
            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, _
                                                       .LonMarkObject.LonMarkObject.Name)

          Catch ex As Exception
            'probably caused when no name placeholder is available...
          End Try
          'catch

          If Not (PendingValue) Then

            ' For UCPTcoolMax the decimal arguments are 0, 100 and 100. Each single-value property
            ' maps to exactly one control.
            UpdateControl( _
            lblUCPTcoolMax, nudUCPTcoolMax, _
            .UCPTcoolMax.Available, _
            .UCPTcoolMax.FormattedValue, _
            CDec(0), CDec(100), CDec(100))

            UpdateControl( _
            lblUCPTcoolXp, nudUCPTcoolXp, _
            .UCPTcoolXp.Available, _
            .UCPTcoolXp.FormattedValue, _
            CDec(0), CDec(10), CDec(4))

            UpdateControl( _
            lblUCPTcoolTn, nudUCPTcoolTn, _
            .UCPTcoolTn.Available, _
            .UCPTcoolTn.FormattedValue, _
            CDec(0), CDec(255), CDec(100))


            UpdateControl( _
            lblUCPTcoolMinDay, nudUCPTcoolMinDay, _
            .UCPTcoolMinDay.Available, _
            .UCPTcoolMinDay.FormattedValue, _
            CDec(0), CDec(100), CDec(0))

            UpdateControl( _
            lblUCPTcoolMinNight, nudUCPTcoolMinNight, _
            .UCPTcoolMinNight.Available, _
            .UCPTcoolMinNight.FormattedValue, _
            CDec(0), CDec(100), CDec(0))


            ' SCPTsetPnts is one property holding a semicolon-separated list, and only items 1 to
            ' 3 are shown. For example, if the text were "21.00;19.00;17.00;…", item 2 would give
            ' "19.00" for the stand-by control. All three controls share the one Available flag.
            UpdateControl( _
            lblSCPTsetPntsCoolOccup, nudSCPTsetPntsCoolOccup, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 1, ";"), _
            CDec(-327.66), CDec(327.67), CDec(21))

            UpdateControl( _
            lblSCPTsetPntsCoolStandBy, nudSCPTsetPntsCoolStandBy, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 2, ";"), _
            CDec(-327.66), CDec(327.67), CDec(19))

            UpdateControl( _
            lblSCPTsetPntsCoolUnoccupied, nudSCPTsetPntsCoolUnoccupied, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 3, ";"), _
            CDec(-327.66), CDec(327.67), CDec(17))

            ' UCPTfanStageLev is also a semicolon-separated list. Items 1 to 3 go to the three
            ' stage controls, each with arguments 0, 65535 and 0.
            UpdateControl( _
            lblUCPTfanStageLevCoolStg1, nudUCPTfanStageLevCoolStg1, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 1, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))

            UpdateControl( _
            lblUCPTfanStageLevCoolStg2, nudUCPTfanStageLevCoolStg2, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 2, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))

            UpdateControl( _
            lblUCPTfanStageLevCoolStg3, nudUCPTfanStageLevCoolStg3, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 3, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))


          Else

            ' The pending branch shows staged values, for example after TransferValues or a file
            ' load, using the same arguments as above.
            UpdateControl( _
            lblUCPTcoolMax, nudUCPTcoolMax, _
            .UCPTcoolMax.Available, _
            .UCPTcoolMax.FormattedValuePending, _
            CDec(0), CDec(100), CDec(100))

            UpdateControl( _
            lblUCPTcoolXp, nudUCPTcoolXp, _
            .UCPTcoolXp.Available, _
            .UCPTcoolXp.FormattedValuePending, _
            CDec(0), CDec(10), CDec(4))

            UpdateControl( _
            lblUCPTcoolTn, nudUCPTcoolTn, _
            .UCPTcoolTn.Available, _
            .UCPTcoolTn.FormattedValuePending, _
            CDec(0), CDec(255), CDec(100))


            UpdateControl( _
            lblUCPTcoolMinDay, nudUCPTcoolMinDay, _
            .UCPTcoolMinDay.Available, _
            .UCPTcoolMinDay.FormattedValuePending, _
            CDec(0), CDec(100), CDec(0))

            UpdateControl( _
            lblUCPTcoolMinNight, nudUCPTcoolMinNight, _
            .UCPTcoolMinNight.Available, _
            .UCPTcoolMinNight.FormattedValuePending, _
            CDec(0), CDec(100), CDec(0))


            ' Items are cut from the pending setpoint list in the same positions as from the read
            ' list.
            UpdateControl( _
            lblSCPTsetPntsCoolOccup, nudSCPTsetPntsCoolOccup, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValuePending, 1, ";"), _
            CDec(-327.66), CDec(327.67), CDec(21))

            UpdateControl( _
            lblSCPTsetPntsCoolStandBy, nudSCPTsetPntsCoolStandBy, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValuePending, 2, ";"), _
            CDec(-327.66), CDec(327.67), CDec(19))

            UpdateControl( _
            lblSCPTsetPntsCoolUnoccupied, nudSCPTsetPntsCoolUnoccupied, _
            .SCPTsetPnts.Available, _
            gobjStrings.GetString(.SCPTsetPnts.FormattedValuePending, 3, ";"), _
            CDec(-327.66), CDec(327.67), CDec(17))

            UpdateControl( _
            lblUCPTfanStageLevCoolStg1, nudUCPTfanStageLevCoolStg1, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValuePending, 1, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))

            UpdateControl( _
            lblUCPTfanStageLevCoolStg2, nudUCPTfanStageLevCoolStg2, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValuePending, 2, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))

            UpdateControl( _
            lblUCPTfanStageLevCoolStg3, nudUCPTfanStageLevCoolStg3, _
            .UCPTfanStageLev.Available, _
            gobjStrings.GetString(.UCPTfanStageLev.FormattedValuePending, 3, ";"), _
            CDec(0.0), CDec(65535), CDec(0.0))

          End If

        End With

      End If

    End With

  End Sub

  ''' <summary>
  ''' Fetches each configuration property from the device, including range, string and edit-delta
  ''' properties beyond the cooling ones. It then refreshes the controls from the freshly read
  ''' values, so the panel shows device values, not pending ones.
  ''' </summary>
  Public Sub ReadValues(ByRef objDevice As Device)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "ReadValues"
    '---------------------------------------------------------------------------------------------------------------------

    With objDevice.Controller

      .SCPTminRnge.ReadValue()
      .SCPTmaxRnge.ReadValue()
      .UCPTstring40.ReadValue()
      .UCPTstring41.ReadValue()
      .UCPTspEditDelta.ReadValue()
      .SCPTsetPnts.ReadValue()
      .UCPTfanStageLev.ReadValue()

      .UCPTcoolMax.ReadValue()
      .UCPTcoolXp.ReadValue()
      .UCPTcoolTn.ReadValue()
      .UCPTcoolMinDay.ReadValue()
      .UCPTcoolMinNight.ReadValue()

      ' Refreshing only after all reads means every control reflects the same read pass.
      UpdateControls(objDevice, False)

    End With

  End Sub

  ''' <summary>
  ''' Reads each group of controls back through ReadControl, formats the result into the property's
  ''' pending value and writes it. WhenChangedOnly and WhenCheckedOnly are passed to every
  ''' WriteValue unchanged. A property is written only when ReadControl accepts all of its controls.
  ''' </summary>
  Public Sub WriteValues(ByRef objDevice As Device, _
                         ByVal WhenChangedOnly As Boolean, _
                         ByVal WhenCheckedOnly As Boolean)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "WriteValues"
    '---------------------------------------------------------------------------------------------------------------------
    Dim strValue As String = Nothing
    Dim strValue1 As String = Nothing
    Dim strValue2 As String = Nothing
    Dim strValue3 As String = Nothing
    Dim strValue4 As String = Nothing
    Dim strValue5 As String = Nothing
    Dim strValue6 As String = Nothing

    With objDevice.Controller

      ' Items 4 to 6 of the setpoint list have no control here. They are taken from the current
      ' value so the joined string keeps all six positions, and items 1 to 3 are seeded the same
      ' way before ReadControl supplies the control text.
      If .SCPTsetPnts.Available = True Then

        strValue1 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 1, ";")
        strValue2 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 2, ";")
        strValue3 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 3, ";")
        strValue4 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 4, ";")
        strValue5 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 5, ";")
        strValue6 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 6, ";")

      End If

      ' AndAlso stops at the first control ReadControl rejects. The whole setpoint list is then
      ' skipped instead of being written partly.
      If _
      ReadControl( _
      nudSCPTsetPntsCoolOccup, .SCPTsetPnts.Available, strValue1) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolStandBy, .SCPTsetPnts.Available, strValue2) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolUnoccupied, .SCPTsetPnts.Available, strValue3) Then

        ' Each item is converted to Single and formatted with two decimals, then joined with ";".
        ' For example, 21 becomes "21.00", and six items give five separators.
        .SCPTsetPnts.FormattedValuePending = _
        Format(CSng(strValue1), "###0.00") & ";" & _
        Format(CSng(strValue2), "###0.00") & ";" & _
        Format(CSng(strValue3), "###0.00") & ";" & _
        Format(CSng(strValue4), "###0.00") & ";" & _
        Format(CSng(strValue5), "###0.00") & ";" & _
        Format(CSng(strValue6), "###0.00")

        ' Writes the staged list. The write flags decide whether an unchanged or unchecked value
        ' is skipped.
        .SCPTsetPnts.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If

      ' ReadControl fills strValue from the control. Only then is it formatted with three
      ' decimals, so 75 becomes "75.000".
      If _
      ReadControl( _
      nudUCPTcoolMax, .UCPTcoolMax.Available, _
      strValue) Then

        .UCPTcoolMax.FormattedValuePending = _
        Format(CSng(strValue), "##0.000")

        .UCPTcoolMax.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If

      If _
      ReadControl( _
      nudUCPTcoolMinDay, .UCPTcoolMinDay.Available, _
      strValue) Then

        ' The day and night minimums use the same three-decimal format as the maximum.
        .UCPTcoolMinDay.FormattedValuePending = _
        Format(CSng(strValue), "##0.000")

        .UCPTcoolMinDay.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If

      If _
   ReadControl( _
   nudUCPTcoolMinNight, .UCPTcoolMinNight.Available, _
   strValue) Then

        .UCPTcoolMinNight.FormattedValuePending = _
        Format(CSng(strValue), "##0.000")

        .UCPTcoolMinNight.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If


      If _
      ReadControl( _
      nudUCPTcoolXp, .UCPTcoolXp.Available, _
      strValue) Then

        ' UCPTcoolXp uses two decimals, so 4 becomes "4.00".
        .UCPTcoolXp.FormattedValuePending = _
        Format(CSng(strValue), "##0.00")

        .UCPTcoolXp.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If

      If _
      ReadControl( _
      nudUCPTcoolTn, .UCPTcoolTn.Available, _
      strValue) Then

        ' UCPTcoolTn is staged as the control text itself, with no numeric formatting.
        .UCPTcoolTn.FormattedValuePending = strValue

        .UCPTcoolTn.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If



      ' The fan stage list is handled like the setpoints. Items 4 to 6 carry over from the current
      ' value, and items 1 to 3 come from the controls.
      If .UCPTfanStageLev.Available = True Then

        strValue1 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 1, ";")
        strValue2 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 2, ";")
        strValue3 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 3, ";")


        strValue4 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 4, ";")
        strValue5 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 5, ";")
        strValue6 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 6, ";")

      End If

      If _
      ReadControl( _
      nudUCPTfanStageLevCoolStg1, .UCPTfanStageLev.Available, strValue1) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg2, .UCPTfanStageLev.Available, strValue2) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg3, .UCPTfanStageLev.Available, strValue3) Then

        ' Fan stage items use three decimals, so 1500 becomes "1500.000". The six items are joined
        ' with ";".
        .UCPTfanStageLev.FormattedValuePending = _
        Format(CSng(strValue1), "##0.000") & ";" & _
        Format(CSng(strValue2), "##0.000") & ";" & _
        Format(CSng(strValue3), "##0.000") & ";" & _
        Format(CSng(strValue4), "##0.000") & ";" & _
        Format(CSng(strValue5), "##0.000") & ";" & _
        Format(CSng(strValue6), "##0.000")

        .UCPTfanStageLev.WriteValue(WhenChangedOnly, WhenCheckedOnly)

      End If

      ' Refreshes the controls from FormattedValue after writing, so they show the device-side
      ' values and not the pending ones.
      UpdateControls(objDevice, False)

    End With

  End Sub

  ''' <summary>
  ''' Adds one Value per readable setting to the device information. Each carries the device name,
  ''' headline, section label, setting label and the control's value as text. The strValue variables
  ''' only receive ReadControl's output; the printed text comes from the control's Value.
  ''' </summary>
  Public Sub PrintValues(ByRef objDevice As Device, _
                         ByRef objDeviceInformation As DeviceInformation)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "PrintValues"
    '---------------------------------------------------------------------------------------------------------------------
    Dim strValue1 As String = Nothing
    Dim strValue2 As String = Nothing
    Dim strValue3 As String = Nothing
    Dim strValue4 As String = Nothing

    With objDevice.Controller

      ' Single-value settings are grouped under lblGeneralSettings, and the setpoints under
      ' lblSetpointsSettings.
      If ReadControl( _
          nudUCPTcoolXp, .UCPTcoolXp.Available, _
          strValue1) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTcoolXp.Text, _
        CStr(nudUCPTcoolXp.Value)) _
        )

      End If

      If ReadControl( _
          nudUCPTcoolTn, .UCPTcoolTn.Available, _
          strValue1) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTcoolTn.Text, _
        CStr(nudUCPTcoolTn.Value)) _
        )

      End If

      If ReadControl( _
          nudUCPTcoolMax, .UCPTcoolMax.Available, _
          strValue1) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTcoolMax.Text, _
        CStr(nudUCPTcoolMax.Value)) _
        )

      End If

      If ReadControl( _
          nudUCPTcoolMinDay, .UCPTcoolMinDay.Available, _
          strValue1) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTcoolMinDay.Text, _
        CStr(nudUCPTcoolMinDay.Value)) _
        )

      End If

      If ReadControl( _
    nudUCPTcoolMinNight, .UCPTcoolMinNight.Available, _
    strValue1) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTcoolMinNight.Text, _
        CStr(nudUCPTcoolMinNight.Value)) _
        )

      End If

      ' The three fan stage rows are printed together or not at all, in the same way WriteValues
      ' treats the list.
      If _
      ReadControl( _
      nudUCPTfanStageLevCoolStg1, .UCPTfanStageLev.Available, strValue1) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg2, .UCPTfanStageLev.Available, strValue2) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg3, .UCPTfanStageLev.Available, strValue3) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTfanStageLevCoolStg1.Text, _
        CStr(nudUCPTfanStageLevCoolStg1.Value)) _
        )

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTfanStageLevCoolStg2.Text, _
        CStr(nudUCPTfanStageLevCoolStg2.Value)) _
        )

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblGeneralSettings.Text, _
        lblUCPTfanStageLevCoolStg3.Text, _
        CStr(nudUCPTfanStageLevCoolStg3.Value)) _
        )

      End If

      ' The setpoint rows are added only when all three controls pass ReadControl, so a print
      ' never holds a partial setpoint list.
      If _
      ReadControl( _
      nudSCPTsetPntsCoolOccup, .SCPTsetPnts.Available, strValue1) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolStandBy, .SCPTsetPnts.Available, strValue2) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolUnoccupied, .SCPTsetPnts.Available, strValue3) Then

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblSetpointsSettings.Text, _
        lblSCPTsetPntsCoolOccup.Text, _
        CStr(nudSCPTsetPntsCoolOccup.Value)) _
        )

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblSetpointsSettings.Text, _
        lblSCPTsetPntsCoolStandBy.Text, _
        CStr(nudSCPTsetPntsCoolStandBy.Value)) _
        )

        objDeviceInformation.Parameters.Add(New Value( _
        objDevice.AppDevice.Name, _
        lblHeadline.Text, _
        lblSetpointsSettings.Text, _
        lblSCPTsetPntsCoolUnoccupied.Text, _
        CStr(nudSCPTsetPntsCoolUnoccupied.Value)) _
        )

      End If

    End With

  End Sub

  ''' <summary>
  ''' Stages control values as pending values without writing them. It marks each control according
  ''' to the property's UpdateRequired flag and returns True if any property needs an update.
  ''' Properties whose controls fail ReadControl are neither staged, marked nor counted.
  ''' </summary>
  Public Function TransferValues(ByRef objDevice As Device) As Boolean

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "TransferValues"
    '---------------------------------------------------------------------------------------------------------------------
    Dim strValue As String = Nothing
    Dim strValue1 As String = Nothing
    Dim strValue2 As String = Nothing
    Dim strValue3 As String = Nothing
    Dim strValue4 As String = Nothing
    Dim strValue5 As String = Nothing
    Dim strValue6 As String = Nothing
    Dim blnResult As Boolean = False

    With objDevice.Controller

      ' As in WriteValues, items 4 to 6 come from the current setpoint value so the staged list
      ' keeps all six positions.
      If .SCPTsetPnts.Available = True Then

        strValue1 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 1, ";")
        strValue2 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 2, ";")
        strValue3 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 3, ";")
        strValue4 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 4, ";")
        strValue5 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 5, ";")
        strValue6 = gobjStrings.GetString(.SCPTsetPnts.FormattedValue, 6, ";")

      End If

      If _
      ReadControl( _
      nudSCPTsetPntsCoolOccup, .SCPTsetPnts.Available, strValue1) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolStandBy, .SCPTsetPnts.Available, strValue2) AndAlso _
      ReadControl( _
      nudSCPTsetPntsCoolUnoccupied, .SCPTsetPnts.Available, strValue3) Then

        ' When the main form's LoadFileFlag is set, the control text is not copied. UpdateRequired
        ' and the marking then follow the pending value already held.
        If (mfrmMain.LoadFileFlag) = True Then

        Else

          .SCPTsetPnts.FormattedValuePending = _
          Format(CSng(strValue1), "###0.00") & ";" & _
          Format(CSng(strValue2), "###0.00") & ";" & _
          Format(CSng(strValue3), "###0.00") & ";" & _
          Format(CSng(strValue4), "###0.00") & ";" & _
          Format(CSng(strValue5), "###0.00") & ";" & _
          Format(CSng(strValue6), "###0.00")

        End If

        ' blnResult only changes from False to True. One property needing an update is enough for
        ' a True result.
        If (.SCPTsetPnts.UpdateRequired = True) Then
          blnResult = True
        End If

        ' All three setpoint controls share the list's single UpdateRequired flag, so they are
        ' always marked alike.
        MarkControl( _
        nudSCPTsetPntsCoolOccup, .SCPTsetPnts.UpdateRequired)
        MarkControl( _
        nudSCPTsetPntsCoolStandBy, .SCPTsetPnts.UpdateRequired)
        MarkControl( _
        nudSCPTsetPntsCoolUnoccupied, .SCPTsetPnts.UpdateRequired)

      End If

      If _
      ReadControl( _
      nudUCPTcoolMax, .UCPTcoolMax.Available, _
      strValue) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          ' The format here is "#0.000", while WriteValues uses "##0.000". For these placeholders
          ' both give 75 as "75.000" and 100 as "100.000".
          .UCPTcoolMax.FormattedValuePending = _
          Format(CSng(strValue), "#0.000")

        End If

        If (.UCPTcoolMax.UpdateRequired = True) Then
          blnResult = True
        End If

        MarkControl( _
        nudUCPTcoolMax, .UCPTcoolMax.UpdateRequired)

      End If

      If _
      ReadControl( _
      nudUCPTcoolMinDay, .UCPTcoolMinDay.Available, _
      strValue) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          .UCPTcoolMinDay.FormattedValuePending = _
          Format(CSng(strValue), "#0.000")

        End If

        If (.UCPTcoolMinDay.UpdateRequired = True) Then
          blnResult = True
        End If

        MarkControl( _
        nudUCPTcoolMinDay, .UCPTcoolMinDay.UpdateRequired)

      End If


      If _
     ReadControl( _
     nudUCPTcoolMinNight, .UCPTcoolMinNight.Available, _
     strValue) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          .UCPTcoolMinNight.FormattedValuePending = _
          Format(CSng(strValue), "#0.000")

        End If

        If (.UCPTcoolMinNight.UpdateRequired = True) Then
          blnResult = True
        End If

        MarkControl( _
        nudUCPTcoolMinNight, .UCPTcoolMinNight.UpdateRequired)

      End If


      If _
    ReadControl( _
    nudUCPTcoolXp, .UCPTcoolXp.Available, _
    strValue) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          ' Two decimals, matching WriteValues, so 4 becomes "4.00".
          .UCPTcoolXp.FormattedValuePending = _
          Format(CSng(strValue), "#0.00")

        End If

        If (.UCPTcoolXp.UpdateRequired = True) Then
          blnResult = True
        End If

        MarkControl( _
        nudUCPTcoolXp, .UCPTcoolXp.UpdateRequired)

      End If

      If _
      ReadControl( _
      nudUCPTcoolTn, .UCPTcoolTn.Available, _
      strValue) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          ' UCPTcoolTn is staged as the raw control text, the same as in WriteValues.
          .UCPTcoolTn.FormattedValuePending = _
          strValue

        End If

        If (.UCPTcoolTn.UpdateRequired = True) Then
          blnResult = True
        End If

        MarkControl( _
        nudUCPTcoolTn, .UCPTcoolTn.UpdateRequired)

      End If


      ' Items 4 to 6 of the fan stage list carry over from the current value before the controls
      ' supply items 1 to 3.
      If .UCPTfanStageLev.Available = True Then

        strValue1 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 1, ";")
        strValue2 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 2, ";")
        strValue3 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 3, ";")

        strValue4 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 4, ";")
        strValue5 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 5, ";")
        strValue6 = gobjStrings.GetString(.UCPTfanStageLev.FormattedValue, 6, ";")

      End If

      If _
      ReadControl( _
      nudUCPTfanStageLevCoolStg1, .UCPTfanStageLev.Available, strValue1) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg2, .UCPTfanStageLev.Available, strValue2) AndAlso _
      ReadControl( _
      nudUCPTfanStageLevCoolStg3, .UCPTfanStageLev.Available, strValue3) Then

        If (mfrmMain.LoadFileFlag) = True Then

        Else

          ' Uses the "###0.000" format, so 1500 becomes "1500.000", the same result WriteValues
          ' produces with "##0.000".
          .UCPTfanStageLev.FormattedValuePending = _
          Format(CSng(strValue1), "###0.000") & ";" & _
          Format(CSng(strValue2), "###0.000") & ";" & _
          Format(CSng(strValue3), "###0.000") & ";" & _
          Format(CSng(strValue4), "###0.000") & ";" & _
          Format(CSng(strValue5), "###0.000") & ";" & _
          Format(CSng(strValue6), "###0.000")

        End If

        If (.UCPTfanStageLev.UpdateRequired = True) Then
          blnResult = True
        End If

        ' The three stage controls share the list's single UpdateRequired flag.
        MarkControl( _
        nudUCPTfanStageLevCoolStg1, .UCPTfanStageLev.UpdateRequired)
        MarkControl( _
        nudUCPTfanStageLevCoolStg2, .UCPTfanStageLev.UpdateRequired)
        MarkControl( _
        nudUCPTfanStageLevCoolStg3, .UCPTfanStageLev.UpdateRequired)

      End If

    End With

    ' False means no property that passed ReadControl needs an update.
    Return (blnResult)

  End Function

#End Region

#Region "Parameter Copy Procedures"

  ''' <summary>
  ''' Creates a container named rootName, adds it to parentContainer, then adds one Parameter for
  ''' each available property. The container is added before it is filled, so it appears even when
  ''' no property is available.
  ''' </summary>
  Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, _
                                        ByVal rootName As String, _
                                        ByRef parentContainer As Container)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "CreateParameterCopyEntries"
    '---------------------------------------------------------------------------------------------------------------------
    Dim objContainer As Container = Nothing

    objContainer = _
    New Container( _
    rootName, rootName, False, _
    objDevice.Controller, _
    ContainerType.LonMarkObject)

    ' Parameters added later still land in the container that is now part of the parent.
    parentContainer.Containers.Add(objContainer)

    With objDevice.Controller

      If .SCPTsetPnts.Available = True Then

        ' The caption joins the section label, the three current control values separated by " |
        ' ", and the property name in brackets. For example, "<setpoints label> 21 | 19 | 17
        ' [<property name>]".
        objContainer.Parameters.Add(New Parameter( _
        .SCPTsetPnts.ConfigProperty.Name, _
        lblSetpointsSettings.Text & " " & _
        nudSCPTsetPntsCoolOccup.Value & " | " & _
        nudSCPTsetPntsCoolStandBy.Value & " | " & _
        nudSCPTsetPntsCoolUnoccupied.Value & _
        " [" & .SCPTsetPnts.ConfigProperty.Name & "]", _
        False, .SCPTsetPnts))

      End If

      If .UCPTcoolMax.Available = True Then

        ' Single-value captions read as label, value, then the bracketed property name, taken from
        ' the controls and not from the device.
        objContainer.Parameters.Add(New Parameter( _
        .UCPTcoolMax.ConfigProperty.Name, _
        lblUCPTcoolMax.Text & " " & _
        nudUCPTcoolMax.Value & _
        " [" & .UCPTcoolMax.ConfigProperty.Name & "]", _
        False, .UCPTcoolMax))

      End If

      If .UCPTcoolMinDay.Available = True Then

        objContainer.Parameters.Add(New Parameter( _
        .UCPTcoolMinDay.ConfigProperty.Name, _
        lblUCPTcoolMinDay.Text & " " & _
        nudUCPTcoolMinDay.Value & _
        " [" & .UCPTcoolMinDay.ConfigProperty.Name & "]", _
        False, .UCPTcoolMinDay))

      End If

      If .UCPTcoolMinNight.Available = True Then

        objContainer.Parameters.Add(New Parameter( _
        .UCPTcoolMinNight.ConfigProperty.Name, _
        lblUCPTcoolMinNight.Text & " " & _
        nudUCPTcoolMinNight.Value & _
        " [" & .UCPTcoolMinNight.ConfigProperty.Name & "]", _
        False, .UCPTcoolMinNight))

      End If

      If .UCPTcoolXp.Available = True Then

        objContainer.Parameters.Add(New Parameter( _
        .UCPTcoolXp.ConfigProperty.Name, _
        lblUCPTcoolXp.Text & " " & _
        nudUCPTcoolXp.Value & _
        " [" & .UCPTcoolXp.ConfigProperty.Name & "]", _
        False, .UCPTcoolXp))

      End If

      If .UCPTcoolTn.Available = True Then

        objContainer.Parameters.Add(New Parameter( _
        .UCPTcoolTn.ConfigProperty.Name, _
        lblUCPTcoolTn.Text & " " & _
        nudUCPTcoolTn.Value & _
        " [" & .UCPTcoolTn.ConfigProperty.Name & "]", _
        False, .UCPTcoolTn))

      End If


      If .UCPTfanStageLev.Available = True Then

        ' Unlike the setpoints, each fan stage value is preceded by its own label. The parts are
        ' separated by " | ", with an extra space before the bracketed name.
        objContainer.Parameters.Add(New Parameter( _
        .UCPTfanStageLev.ConfigProperty.Name, _
        lblUCPTfanStageLevCoolStg1.Text & " " & _
        nudUCPTfanStageLevCoolStg1.Value & " | " & _
        lblUCPTfanStageLevCoolStg2.Text & " " & _
        nudUCPTfanStageLevCoolStg2.Value & " | " & _
        lblUCPTfanStageLevCoolStg3.Text & " " & _
        nudUCPTfanStageLevCoolStg3.Value & " |  " & _
        "[" & .UCPTfanStageLev.ConfigProperty.Name & "]", _
        False, .UCPTfanStageLev))

      End If

    End With

  End Sub

#End Region

#Region "Monitor Set Procedures"

  ''' <summary>
  ''' Keeps the passed LNS objects, then starts one system transaction. Inside it the method creates
  ''' a temporary monitor set, sets its options and adds the three monitor points, storing their
  ''' tags. A failure after the transaction starts cancels it and returns False. True is returned
  ''' only after the commit succeeds.
  ''' </summary>
  Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                   ByRef network As LcaNetwork, _
                                   ByRef system As LcaSystem, _
                                   ByRef objLonMarkObject As LnsController) _
  As Boolean

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "CreateMonitorSet"
    '---------------------------------------------------------------------------------------------------------------------
    Dim mnvmt As LcaNvMonitorPoint = Nothing
    Dim mnvmps As LcaNvMonitorPoints = Nothing

    ' The fields are assigned before any step can fail, so they hold these objects even when False
    ' is returned.
    mobjLonMarkObject = objLonMarkObject
    mlns = lns
    mnwk = network
    msys = system

    Try
      system.StartTransaction()
    Catch exc As Exception
      ' If the transaction never started there is nothing to cancel.
      Return False
    End Try

    Try
      mmst = network.CreateTemporaryMonitorSet()
    Catch exc As Exception
      system.CancelTransaction()
      Return False
    End Try

    Try
      mnvmo = mmst.NvOptions
    Catch exc As Exception
      system.CancelTransaction()
      Return False
    End Try

    Try

      ' Initial fetch, polling at modDefinitions.PollInterval and report-by-exception are switched
      ' on. The options object is then assigned back to the set's NvOptions.
      mnvmo.GenerateInitialFetch = 1
      mnvmo.PollInterval = modDefinitions.PollInterval
      mnvmo.ReportByException = 1
      mmst.NvOptions = mnvmo

    Catch exc As Exception
      system.CancelTransaction()
      Return False
    End Try

    Try

      ' Adding the input variable also returns its data point into mdtpnviCoolPriSlave for the
      ' send button. The two output variables only return tags.
      mnvmps = mmst.NvMonitorPoints

      'add nvInPuts
      mstrTagnviCoolPriSlave = _
      AddNvMonitorPoint(mnvmps, objLonMarkObject.nviCoolPriSlave, mdtpnviCoolPriSlave)
      'add nvOutPuts
      mstrTagnvoCoolPrimary = _
      AddNvMonitorPoint(mnvmps, objLonMarkObject.nvoCoolPrimary)
      mstrTagnvoCoolPWM = _
      AddNvMonitorPoint(mnvmps, objLonMarkObject.nvoCoolPWM)

    Catch exc As Exception
      system.CancelTransaction()
      Return False
    End Try

    Try
      ' A failed commit returns False without cancelling.
      system.CommitTransaction()
    Catch exc As Exception
      Return False
    End Try

    Return True

  End Function

  ''' <summary>
  ''' Sets the management-mode and device-state icons and texts. Live monitoring and sending are
  ''' enabled only when updates are propagated and the device state is configured online; every
  ''' other case shows offline. Unchecking the monitoring box here fires CheckedChanged when it was
  ''' checked, which disables the monitor set.
  ''' </summary>
  Public Sub SetMgmtMode(ByRef device As Device, _
                         ByVal mgmtMode As LnsConstMgmtModes)

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "SetMgmtMode"
    '---------------------------------------------------------------------------------------------------------------------
    Dim intDeviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
    Dim blnRequestEnabled As Boolean = False

    With device

      Select Case mgmtMode

        Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates

          picMgmtMode.Image = My.Resources.Onnet_24
          lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet")

          ' If reading the state fails, intDeviceState stays lnsStateInvalid, so the device is
          ' shown offline.
          Try
            intDeviceState = .AppDevice.State
          Catch exc As Exception
            'probably does not exist
          End Try

          If (intDeviceState = LnsConstDeviceStates.lnsStateCnfgOnline) Then

            picDeviceState.Image = My.Resources.Online_24
            lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online")
            blnRequestEnabled = True

          Else

            picDeviceState.Image = My.Resources.Offline_24
            lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline")

          End If

        ' Any mode other than propagating config updates is shown as off-net, with the device
        ' offline and nothing enabled.
        Case Else

          picMgmtMode.Image = My.Resources.Offnet_24
          lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet")

          picDeviceState.Image = My.Resources.Offline_24
          lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline")

      End Select

      chkMonitoring.Enabled = blnRequestEnabled

      ' The send button changes only when the input variable is available; otherwise its Enabled
      ' state is left as it is. This reads mobjLonMarkObject, so CreateMonitorSet must have run.
      If (mobjLonMarkObject.nviCoolPriSlave.Available = True) Then
        btnnviCoolPriSlave.Enabled = blnRequestEnabled
      End If

      ' Forcing monitoring off ensures a panel that cannot reach the device stops showing live
      ' values.
      If (Not (blnRequestEnabled)) Then
        chkMonitoring.Checked = False
      End If

    End With

  End Sub

  ''' <summary>
  ''' Checking the box enables the monitor set and then each of its points. Unchecking disables the
  ''' set as a whole and clears the three value boxes. Any exception, such as mmst still being
  ''' Nothing, is shown in a message box.
  ''' </summary>
  Private Sub chkMonitoring_CheckedChanged( _
  ByVal sender As System.Object, _
  ByVal e As System.EventArgs _
  ) _
  Handles chkMonitoring.CheckedChanged

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "chkMonitoring_CheckedChanged"
    '---------------------------------------------------------------------------------------------------------------------
    Dim mnvmt As LcaNvMonitorPoint = Nothing
    Dim intCount As Integer = 0
    Dim mnvmps As LcaNvMonitorPoints = Nothing

    Try

      If (chkMonitoring.Checked = True) Then

        mmst.Enable(True)

        mnvmps = mmst.NvMonitorPoints

        ' The points collection is indexed from 1 to Count.
        For intCount = 1 To mnvmps.Count

          mnvmt = mnvmps.Item(intCount)
          mnvmt.Enable(True)

        Next intCount

      Else

        ' The points are not disabled one by one here. Checking the box again re-enables each of
        ' them.
        mmst.Enable(False)

        txtnviCoolPriSlave.Text = Nothing
        txtnvoCoolPrimary.Text = Nothing
        txtnvoCoolPWM.Text = Nothing

      End If

    Catch exc As Exception
      MsgBox(exc.Message)

    End Try

  End Sub

#End Region

#Region "Lns and Lon System Procedures"

  ''' <summary>
  ''' Returns unless the event concerns this control's network, system and device, comparing each
  ''' stored object's Handle with the event's argument.
  ''' </summary>
  Private Sub mlns_OnNodeConnChangeEvent( _
  ByVal NetworkHandle As Integer, _
  ByVal SystemHandle As Integer, _
  ByVal EventTag As Short, _
  ByVal TargetDeviceHandle As Integer, _
  ByVal Version As Short, _
  ByVal ConnectionChangeType As Short, _
  ByVal TargetNvMtIndex As Short, _
  ByVal HubDeviceHandle As Integer, _
  ByVal HubNvMtIndex As Short _
  ) _
  Handles mlns.OnNodeConnChangeEvent

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "mlns_OnNodeConnChangeEvent"
    '---------------------------------------------------------------------------------------------------------------------

    If mnwk Is Nothing Then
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
    ' The device checks use mobjDevice from the Device property, not the LonMark object.
    If (mobjDevice.AppDevice Is Nothing) Then
      Exit Sub
    End If
    If (Not (mobjDevice.AppDevice.Handle = TargetDeviceHandle)) Then
      Exit Sub
    End If
    If (Not mobjLonMarkObject Is Nothing) Then

      With mobjLonMarkObject

      End With

    End If

  End Sub

  ''' <summary>
  ''' Casts the untyped event arguments to the LNS types. If the monitor point cast or its Tag read
  ''' fails, the event is ignored. The Tag picks which label and text box receive the data point's
  ''' formatted value.
  ''' </summary>
  Private Sub mlns_OnNvMonitorPointUpdateEvent( _
  ByVal NvMonitorPoint As Object, _
  ByVal DataPoint As Object, _
  ByVal SrcAddr As Object _
  ) _
  Handles mlns.OnNvMonitorPointUpdateEvent

    '---------------------------------------------------------------------------------------------------------------------
    Const ThisProcedure As String = "mlns_OnNvMonitorPointUpdateEvent"
    '---------------------------------------------------------------------------------------------------------------------
    Dim mnvmt As LcaNvMonitorPoint = Nothing
    Dim mdtp As LcaDataPoint = Nothing
    Dim strTagKey As String = Nothing

    Try

      ' This is a bit of a fishy method in which I
      ' attempt a conversion.

      mnvmt = NvMonitorPoint
      strTagKey = mnvmt.Tag

    Catch exc As Exception
      Return
    End Try

    '#######################################################################################################################
    Select Case strTagKey

      ' Cases are compared with the tags stored by CreateMonitorSet. A tag that matches none
      ' leaves every box unchanged.
      Case mstrTagnviCoolPriSlave

        mdtp = DataPoint

        ' Text boxes get zeros for the three decimal arguments that the numeric controls use.
        UpdateControl( _
        lblnviCoolPriSlave, txtnviCoolPriSlave, _
        mobjLonMarkObject.nviCoolPriSlave.Available, _
        mdtp.FormattedValue, _
        0, 0, 0)

      Case mstrTagnvoCoolPrimary

        mdtp = DataPoint

        UpdateControl( _
        lblnvoCoolPrimary, txtnvoCoolPrimary, _
        mobjLonMarkObject.nvoCoolPrimary.Available, _
        mdtp.FormattedValue, _
        0, 0, 0)

      Case mstrTagnvoCoolPWM

        mdtp = DataPoint

        UpdateControl( _
        lblnvoCoolPWM, txtnvoCoolPWM, _
        mobjLonMarkObject.nvoCoolPWM.Available, _
        mdtp.FormattedValue, _
        0, 0, 0)

    End Select

  End Sub

#End Region

#Region "Control Event Procedures"

  ''' <summary>
  ''' One handler for all eleven numeric controls. Each change raises this control's ValueChanged
  ''' with Me as sender, so listeners cannot tell which control changed.
  ''' </summary>
  Private Sub nud_ValueChanged(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles nudSCPTsetPntsCoolOccup.ValueChanged, _
                                       nudSCPTsetPntsCoolStandBy.ValueChanged, _
                                       nudSCPTsetPntsCoolUnoccupied.ValueChanged, _
                                       nudUCPTfanStageLevCoolStg1.ValueChanged, _
                                       nudUCPTfanStageLevCoolStg2.ValueChanged, _
                                       nudUCPTfanStageLevCoolStg3.ValueChanged, _
                                       nudUCPTcoolMax.ValueChanged, _
                                       nudUCPTcoolMinDay.ValueChanged, _
                                       nudUCPTcoolXp.ValueChanged, _
                                       nudUCPTcoolTn.ValueChanged, _
                                       nudUCPTcoolMinNight.ValueChanged


    RaiseEvent ValueChanged(Me, New System.EventArgs)

  End Sub

  ''' <summary>
  ''' Raises the same ValueChanged event as the numeric controls.
  ''' </summary>
  Private Sub tbx_TextChanged_TextChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs)

    RaiseEvent ValueChanged(Me, New System.EventArgs)

  End Sub

  Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) _
                                                Handles pnlGeneralSettingsControls.Resize

    Const ThisProcedure As String = "pnlGeneralSettingsControls_Resize"

    Dim intDesiredWidth As Integer = 0

    intDesiredWidth = (pnlGeneralSettingsControls.Width - 501)

  End Sub

#Region "Input Variable Button Event Procedures"

  ''' <summary>
  ''' Writes the typed text to the input variable through the data point kept when the monitor set
  ''' was built. Invalid text, or a data point that was never set, is shown to the user.
  ''' </summary>
  Private Sub btnnviCoolPriSlave_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles btnnviCoolPriSlave.Click

    Try
      ' Assigning FormattedValue makes the data point convert the typed text.
      mdtpnviCoolPriSlave.FormattedValue = _
      txtnviCoolPriSlave.Text
    Catch exc As Exception
      MsgBox(exc.Message)
    End Try

  End Sub

#End Region

#End Region

End Class
