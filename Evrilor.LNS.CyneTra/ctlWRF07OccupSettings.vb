' Edits and monitors one occupancy controller object on an LNS network. Twelve combo boxes each
' hold one bit of the UCPTgeneralCP1 configuration property, and three text boxes show
' nviOccManCmd, nviOccSensor and nvoOccupEffect. UpdateControls unpacks bits 0 to 11 from the
' property's current or pending formatted value. WriteValues and TransferValues pack the combo
' selections back into the low twelve bits and keep the top four bits from the current value.
' CreateMonitorSet must run before monitoring: it stores the object server, network, system and
' controller in fields, and the WithEvents server then delivers point updates, which are routed by
' tag to the text boxes.
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.Logger
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra.frmMain

''' <summary>
''' One instance serves one controller. The state that CreateMonitorSet sets up is kept in the
''' fields below, so the event handlers and the monitoring checkbox can reach it later.
''' </summary>
Friend Class ctlWRF07OccupSettings

#Region " Eigenschaften "

#Region " Allgemein "
    ''' <summary>
    ''' Declared WithEvents, so the two mlns_ handlers receive server events only after
    ''' CreateMonitorSet has assigned it; while it is Nothing, no events arrive.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' The network and system whose handles the connection-change handler compares against the
    ''' handles in incoming events; both are set by CreateMonitorSet.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' The controller passed to CreateMonitorSet; the monitor update handler reads the Available
    ''' flags of the three network variables from it, not from Device.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' The temporary monitor set created in CreateMonitorSet, which the monitoring checkbox enables
    ''' or disables; it stays Nothing until CreateMonitorSet gets as far as creating it.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    ''' <summary>
    ''' Data points handed to AddNvMonitorPoint for the two inputs; the write buttons assign the
    ''' typed text to their FormattedValue.
    ''' </summary>
    Private mdtpnviOccManCmd As LcaDataPoint = Nothing
    Private mdtpnviOccSensor As LcaDataPoint = Nothing

    ''' <summary>
    ''' Raised whenever any of the bit combo boxes changes its selection, so the host can react to
    ''' edits.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Used by the connection-change handler to match the target device handle, so it must be set
    ''' before such events arrive; the other methods take the device as an argument instead of
    ''' reading this field.
    ''' </summary>
    Private mobjDevice As Device
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property

    ''' <summary>
    ''' The main form whose LoadFileFlag TransferValues reads; the constructor sets it.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing
    Friend Property MainForm() As Evrilor.LNS.CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As Evrilor.LNS.CyneTra.frmMain)
            mfrmMain = Value
        End Set
    End Property

#End Region

#End Region

#Region " Funktionen "

#Region " UpdateControls "

    ''' <summary>
    ''' Refreshes every row from the controller of objDevice and does nothing when objDevice is
    ''' Nothing. PendingValue chooses whether the combo boxes show the current formatted value or
    ''' the staged FormattedValuePending, so edits that have not been written yet can be displayed.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice IsNot Nothing Then

            Dim objLonMarkObject As LnsController = objDevice.Controller

            'Die Headline mit dem Namen des Devices ist
            Try
                ' Any exception while building the headline is swallowed, leaving the previous
                ' text, so the remaining rows are still updated.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07OccupSettings.lblHeadline.Text").Text, CType(objLonMarkObject.LonMarkObject.LonMarkObject, ILcaLonMarkObject).Name)
            Catch ex As Exception
            End Try

            'nviOccManCmd: SNVT_occupancy
            'nviOccSensor: SNVT_occupancy
            'nvoOccupEffect: SNVT_occupancy
            UpdateControl(lblnviOccManCmd, txtnviOccManCmd, objLonMarkObject.nviOccManCmd.Available, "", 0, 0, 0, Nothing)
            ' The three network variable rows are given an empty value here; their live readings
            ' arrive only through mlns_OnNvMonitorPointUpdateEvent.
            UpdateControl(lblnviOccSensor, txtnviOccSensor, objLonMarkObject.nviOccSensor.Available, "", 0, 0, 0, Nothing)
            UpdateControl(lblnvoOccupEffect, txtnvoOccupEffect, objLonMarkObject.nvoOccupEffect.Available, "", 0, 0, 0, Nothing)

            ' Each combo box shows one bit: the formatted value is converted to an integer,
            ' shifted right by the bit number and masked with 1. Shift binds tighter than And in
            ' VB, so for 0x0805 the row for bit 11 gets (0x0805 >> 11) And 1 = 1, bit 1 gets 0 and
            ' bit 2 gets 1.
            If PendingValue = False Then
                'UCPTgeneralCP1 - Configuration Property: UCPTcPage
                UpdateControl(lblUCPTgeneralCP100, cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 0 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP101, cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 1 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP102, cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 2 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP103, cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 3 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP104, cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 4 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP105, cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 5 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP106, cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 6 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP107, cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 7 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP108, cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 8 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP109, cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 9 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP110, cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 10 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP111, cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) >> 11 And 1, 0, 65535, 1, Nothing)
            Else
                'UCPTgeneralCP1 - Configuration Property: UCPTcPage
                UpdateControl(lblUCPTgeneralCP100, cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 0 And 1, 0, 65535, 1, Nothing)
                ' The unpacking is the same as in the branch above, but it starts from
                ' FormattedValuePending rather than FormattedValue.
                UpdateControl(lblUCPTgeneralCP101, cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 1 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP102, cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 2 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP103, cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 3 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP104, cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 4 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP105, cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 5 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP106, cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 6 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP107, cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 7 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP108, cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 8 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP109, cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 9 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP110, cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 10 And 1, 0, 65535, 1, Nothing)
                UpdateControl(lblUCPTgeneralCP111, cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.Available, SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValuePending) >> 11 And 1, 0, 65535, 1, Nothing)
            End If

            objLonMarkObject = Nothing

        End If

    End Sub

#End Region

#Region " ReadValues "

    ''' <summary>
    ''' Reads UCPTgeneralCP1 from the device and then shows its current value. Unlike
    ''' UpdateControls, it does not check for a missing device, so objDevice must not be Nothing.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objLonMarkObject As LnsController = objDevice.Controller

        'Alle Werte lesen
        objLonMarkObject.UCPTgeneralCP1.ReadValue()

        'Controls mit neuen Werten updaten
        UpdateControls(objDevice)
        objLonMarkObject = Nothing
    End Sub

#End Region

#Region " WriteValues "

    ''' <summary>
    ''' Packs the twelve combo boxes into UCPTgeneralCP1, stages the result as the pending value and
    ''' writes it, passing WhenChangedOnly and WhenCheckedOnly through to WriteValue. The write is
    ''' skipped entirely unless every ReadControl call succeeds, because AndAlso stops at the first
    ''' box that fails. Either way, the controls are refreshed from the current value afterwards.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim objLonMarkObject As LnsController = objDevice.Controller

        Dim intUCPTgeneralCP1 As Int32
        Dim strUCPTgeneralCP100 As String = Nothing
        Dim strUCPTgeneralCP101 As String = Nothing
        Dim strUCPTgeneralCP110 As String = Nothing
        Dim strUCPTgeneralCP111 As String = Nothing
        Dim strUCPTgeneralCP102 As String = Nothing
        Dim strUCPTgeneralCP103 As String = Nothing
        Dim strUCPTgeneralCP104 As String = Nothing
        Dim strUCPTgeneralCP105 As String = Nothing
        Dim strUCPTgeneralCP106 As String = Nothing
        Dim strUCPTgeneralCP107 As String = Nothing
        Dim strUCPTgeneralCP108 As String = Nothing
        Dim strUCPTgeneralCP109 As String = Nothing

        If ReadControl(cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) AndAlso _
            ReadControl(cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP101) AndAlso _
            ReadControl(cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP102) AndAlso _
            ReadControl(cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP103) AndAlso _
            ReadControl(cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP104) AndAlso _
            ReadControl(cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP105) AndAlso _
            ReadControl(cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP106) AndAlso _
            ReadControl(cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP107) AndAlso _
            ReadControl(cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP108) AndAlso _
            ReadControl(cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP109) AndAlso _
            ReadControl(cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP110) AndAlso _
            ReadControl(cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP111) Then

            ' Bits 12 to 15 are kept from the current value by masking with &HF000, and the combo
            ' selections fill bits 0 to 11, each multiplied by its power of two; the final shift
            ' by 0 leaves the sum unchanged. Each selection must convert with CInt, or this line
            ' throws. Example: a current value of 0xA0F5, with boxes 100 and 102 at 1 and all
            ' others at 0, gives 0xA000 + 1 + 4 = 0xA005.
            intUCPTgeneralCP1 = (SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) And &HF000) + _
                ((CInt(strUCPTgeneralCP100) * 1 + _
                CInt(strUCPTgeneralCP101) * 2 + _
                CInt(strUCPTgeneralCP102) * 4 + _
                CInt(strUCPTgeneralCP103) * 8 + _
                (CInt(strUCPTgeneralCP104) * 16 + _
                CInt(strUCPTgeneralCP105) * 32 + _
                CInt(strUCPTgeneralCP106) * 64 + _
                CInt(strUCPTgeneralCP107) * 128) + _
                (CInt(strUCPTgeneralCP108) * 256 + _
                CInt(strUCPTgeneralCP109) * 512 + _
                CInt(strUCPTgeneralCP110) * 1024 + _
                CInt(strUCPTgeneralCP111) * 2048)) << 0)

            ' Staging comes before WriteValue so the write sends the packed value; the later
            ' UpdateControls call shows FormattedValue, not this pending value.
            objLonMarkObject.UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(intUCPTgeneralCP1)
            objLonMarkObject.UCPTgeneralCP1.WriteValue(WhenChangedOnly, WhenCheckedOnly)

        End If

        'Control mit neuen Werten updaten
        UpdateControls(objDevice)
        objLonMarkObject = Nothing
    End Sub

#End Region

#Region " PrintValues "

    ''' <summary>
    ''' Adds one parameter entry per bit row to objDeviceInformation. Each entry is labelled with
    ''' the device name, the headline, the general settings caption and the row caption, and it
    ''' carries the combo box's visible text rather than a numeric bit. Each row is checked on its
    ''' own, so a row whose ReadControl fails is left out and fewer than twelve entries can result.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        Dim objLonMarkObject As LnsController = objDevice.Controller

        Dim strUCPTgeneralCP100 As String = Nothing
        Dim strUCPTgeneralCP101 As String = Nothing
        Dim strUCPTgeneralCP102 As String = Nothing
        Dim strUCPTgeneralCP103 As String = Nothing
        Dim strUCPTgeneralCP104 As String = Nothing
        Dim strUCPTgeneralCP105 As String = Nothing
        Dim strUCPTgeneralCP106 As String = Nothing
        Dim strUCPTgeneralCP107 As String = Nothing
        Dim strUCPTgeneralCP108 As String = Nothing
        Dim strUCPTgeneralCP109 As String = Nothing
        Dim strUCPTgeneralCP110 As String = Nothing
        Dim strUCPTgeneralCP111 As String = Nothing

        'General
        If ReadControl(cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP100.Text, Me.cboUCPTgeneralCP100.Text))
        End If
        If ReadControl(cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP101.Text, Me.cboUCPTgeneralCP101.Text))
        End If
        If ReadControl(cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP102.Text, Me.cboUCPTgeneralCP102.Text))
        End If
        If ReadControl(cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP103.Text, Me.cboUCPTgeneralCP103.Text))
        End If
        If ReadControl(cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP104.Text, Me.cboUCPTgeneralCP104.Text))
        End If
        If ReadControl(cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP105.Text, Me.cboUCPTgeneralCP105.Text))
        End If
        If ReadControl(cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP106.Text, Me.cboUCPTgeneralCP106.Text))
        End If
        If ReadControl(cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP107.Text, Me.cboUCPTgeneralCP107.Text))
        End If
        If ReadControl(cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP108.Text, Me.cboUCPTgeneralCP108.Text))
        End If
        If ReadControl(cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP109.Text, Me.cboUCPTgeneralCP109.Text))
        End If
        If ReadControl(cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP110.Text, Me.cboUCPTgeneralCP110.Text))
        End If
        If ReadControl(cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTgeneralCP111.Text, Me.cboUCPTgeneralCP111.Text))
        End If

        objLonMarkObject = Nothing
    End Sub

#End Region

#Region " TransferValues "

    ''' <summary>
    ''' Stages the combo selections as the pending value and reports whether UCPTgeneralCP1 now
    ''' needs writing to the device, marking every combo box with that state. It returns False
    ''' without marking anything when any of the first eleven boxes cannot be read. A failure on the
    ''' twelfth box skips staging, but the marks and the result still follow the existing pending
    ''' state.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim objLonMarkObject As LnsController = objDevice.Controller
        Dim blnValuesChanged As Boolean = False
        Dim intUCPTgeneralCP1 As Int32
        Dim strUCPTgeneralCP100 As String = Nothing
        Dim strUCPTgeneralCP101 As String = Nothing
        Dim strUCPTgeneralCP102 As String = Nothing
        Dim strUCPTgeneralCP103 As String = Nothing
        Dim strUCPTgeneralCP104 As String = Nothing
        Dim strUCPTgeneralCP105 As String = Nothing
        Dim strUCPTgeneralCP106 As String = Nothing
        Dim strUCPTgeneralCP107 As String = Nothing
        Dim strUCPTgeneralCP108 As String = Nothing
        Dim strUCPTgeneralCP109 As String = Nothing
        Dim strUCPTgeneralCP110 As String = Nothing
        Dim strUCPTgeneralCP111 As String = Nothing

        If ReadControl(cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP100) AndAlso _
             ReadControl(cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP101) AndAlso _
             ReadControl(cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP102) AndAlso _
             ReadControl(cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP103) AndAlso _
             ReadControl(cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP104) AndAlso _
             ReadControl(cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP105) AndAlso _
             ReadControl(cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP106) AndAlso _
             ReadControl(cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP107) AndAlso _
             ReadControl(cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP108) AndAlso _
             ReadControl(cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP109) AndAlso _
             ReadControl(cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP110) Then

            ' The twelfth box is read separately; a new value is packed only when this read also
            ' succeeds.
            If ReadControl(cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.Available, strUCPTgeneralCP111) Then
                'Werte übernehmen
                strUCPTgeneralCP103 = "0"
                ' The packing matches WriteValues, except that bit 3 is always 0 here whatever box
                ' 103 shows, because strUCPTgeneralCP103 is overwritten just before. For example,
                ' all twelve boxes at 1 with a current value of 0 gives 0x0FF7 rather than 0x0FFF.
                intUCPTgeneralCP1 = (SNVTstate_to_Integer(objLonMarkObject.UCPTgeneralCP1.FormattedValue) And &HF000) + _
                    ((CInt(strUCPTgeneralCP100) * 1 + _
                    CInt(strUCPTgeneralCP101) * 2 + _
                    CInt(strUCPTgeneralCP102) * 4 + _
                    CInt(strUCPTgeneralCP103) * 8 + _
                    (CInt(strUCPTgeneralCP104) * 16 + _
                    CInt(strUCPTgeneralCP105) * 32 + _
                    CInt(strUCPTgeneralCP106) * 64 + _
                    CInt(strUCPTgeneralCP107) * 128) + _
                    (CInt(strUCPTgeneralCP108) * 256 + _
                    CInt(strUCPTgeneralCP109) * 512 + _
                    CInt(strUCPTgeneralCP110) * 1024 + _
                    CInt(strUCPTgeneralCP111) * 2048)) << 0)
                ' mfrmMain must be set, since LoadFileFlag is read from it; when the flag is True,
                ' the packed value is computed but not staged.
                If mfrmMain.LoadFileFlag = True Then
                Else
                    ' Nur, wenn keine DB geladen wird, wird der Formated Value In den Listen Übernommen
                    objLonMarkObject.UCPTgeneralCP1.FormattedValuePending = Integer_to_SNVTstate(intUCPTgeneralCP1)
                End If
            End If

            ' UpdateRequired is read after staging, so it reflects the new pending value. All
            ' twelve boxes share one property, so they are all marked the same way.
            If objLonMarkObject.UCPTgeneralCP1.UpdateRequired Then
                blnValuesChanged = True
            End If
            MarkControl(cboUCPTgeneralCP100, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP101, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP102, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP103, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP104, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP105, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP106, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP107, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP108, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP109, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP110, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
            MarkControl(cboUCPTgeneralCP111, objLonMarkObject.UCPTgeneralCP1.UpdateRequired)
        End If
        objLonMarkObject = Nothing
        Return blnValuesChanged
    End Function

#End Region

#Region " CreateParameterCopyEntries "

    ''' <summary>
    ''' Adds a container named rootName under parentContainer for this controller and, when
    ''' UCPTgeneralCP1 is available, one parameter inside it. The container is added even when the
    ''' property is missing, in which case it stays empty.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objContainer As Container = Nothing
        'Kategorie-Container hinzufügen
        objContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)

        Dim objLonMarkObject As LnsController = objDevice.Controller

#Region " UCPTgeneralCP1 "
        If objLonMarkObject.UCPTgeneralCP1.Available Then
            ' The parameter is keyed by the configuration property's name; its description is the
            ' headline text followed by that name in square brackets, so headline H and name N
            ' give "H [N]".
            objContainer.Parameters.Add(New Parameter(CType(objLonMarkObject.UCPTgeneralCP1.ConfigProperty, ILcaConfigProperty).Name, Me.lblHeadline.Text & " [" & CType(objLonMarkObject.UCPTgeneralCP1.ConfigProperty, ILcaConfigProperty).Name & "]", False, objLonMarkObject.UCPTgeneralCP1))
        End If
#End Region

        objLonMarkObject = Nothing
    End Sub

#End Region

#Region " CreateMonitorSet "

    ''' <summary>
    ''' Builds a temporary monitor set for the three occupancy network variables inside one LNS
    ''' transaction and keeps the objects in fields for the event handlers and the monitoring
    ''' checkbox. After StartTransaction, each step that fails cancels the transaction and returns
    ''' False; True means the commit succeeded. The object server, network, system and controller
    ''' are stored before the transaction starts, so they remain set even when the function returns
    ''' False.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, _
                                    ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean
        Dim nvmps As LcaNvMonitorPoints = Nothing
        Dim nvmp As LcaNvMonitorPoint = Nothing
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
            ' Initial fetch and report by exception are switched on with 1, polling uses the
            ' shared interval, and the changed options object is then assigned back to the monitor
            ' set.
            mnvmo.GenerateInitialFetch = CShort(1)
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = CShort(1)
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try
        Try
            nvmps = mmst.NvMonitorPoints

            ' The returned tags are what the monitor update handler compares against to route each
            ' update to its text box.
            mstrTagnviOccManCmd = AddNvMonitorPoint(nvmps, objLonMarkObject.nviOccManCmd, mdtpnviOccManCmd)
            mstrTagnviOccSensor = AddNvMonitorPoint(nvmps, objLonMarkObject.nviOccSensor, mdtpnviOccSensor)
            ' Only the two inputs get a data point for writing; nvoOccupEffect is monitored
            ' without one.
            mstrTagnvoOccupEffect = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoOccupEffect, Nothing)

        Catch ex As Exception
            system.CancelTransaction()
            Return False
        End Try
        Try
            ' A failed commit returns False without cancelling the transaction.
            system.CommitTransaction()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Sets the management-mode and device-state icons and texts. The monitoring checkbox is
    ''' enabled only in the on-net, configured-online case, and the device state is read only in the
    ''' on-net branch.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' Starting at lnsStateInvalid means a failed state read falls into the offline branch.
        Dim state As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim stateValid As Boolean = False
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                Me.picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07OccupSettings.lblMgmtModeText.Onnet", True, True)
                Try
                    state = CType(CType(device.AppDevice, ILcaAppDevice).State, Evrilor.LNS.Interop.LnsConstDeviceStates)
                Catch ex As Exception
                End Try
                ' The device is shown as online, and monitoring is allowed, only when the network
                ' access mode is on-net and the state read is configured online.
                If state = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    Me.picDeviceState.Image = My.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSettings.lblDeviceStateText.Online", True, True)
                    stateValid = True
                Else
                    Me.picDeviceState.Image = My.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSettings.lblDeviceStateText.Offline", True, True)
                End If
            ' Every other management mode is shown as off-net and offline, without reading the
            ' device state.
            Case Else
                Me.picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07OccupSettings.lblMgmtModeText.Offnet", True, True)
                Me.picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSettings.lblDeviceStateText.Offline", True, True)
        End Select
        Me.chkMonitoring.Enabled = stateValid
        ' If the box was checked, clearing it here raises CheckedChanged, which disables the
        ' monitor set and empties the three value boxes.
        If stateValid = False Then Me.chkMonitoring.Checked = False
    End Sub

    ''' <summary>
    ''' Checking enables the monitor set and then each of its points, walking the points collection
    ''' with indices 1 to Count. Unchecking disables only the set and empties the three value boxes.
    ''' Any exception, including one from a monitor set that was never created, is shown in a
    ''' message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim objPoint As LcaNvMonitorPoint = Nothing
        Dim objPoints As LcaNvMonitorPoints = Nothing
        Dim i As Integer = 0
        Try
            If Me.chkMonitoring.Checked = True Then
                Me.mmst.Enable(True)
                objPoints = Me.mmst.NvMonitorPoints
                For i = 1 To objPoints.Count
                    objPoint = objPoints.Item(i)
                    objPoint.Enable(True)
                Next
            Else
                Me.mmst.Enable(False)
                Me.txtnviOccManCmd.Text = Nothing
                Me.txtnviOccSensor.Text = Nothing
                Me.txtnvoOccupEffect.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint in CreateMonitorSet; the update handler matches incoming
    ''' monitor point tags against them.
    ''' </summary>
    Private mstrTagnviOccManCmd As String
    Private mstrTagnviOccSensor As String
    Private mstrTagnvoOccupEffect As String
    Private mshtTag As Short
    ''' <summary>
    ''' Returns early unless the event belongs to this control's network and system and targets the
    ''' device held in Device; events for other networks, systems or devices are ignored.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        If mnwk Is Nothing Then Exit Sub
        If mnwk.Handle <> NetworkHandle Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If msys.Handle <> SystemHandle Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If CType(mobjDevice.AppDevice, ILcaAppDevice).Handle <> TargetDeviceHandle Then Exit Sub
    End Sub

    ''' <summary>
    ''' Routes a monitor update to the text box whose stored tag matches the monitor point's tag,
    ''' showing the data point's formatted value. A point that cannot be cast, or whose tag cannot
    ''' be read, is ignored, and so is any tag other than the three stored ones.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim monitorPoint As LcaNvMonitorPoint = Nothing
        Dim dataPoint_ As LcaDataPoint = Nothing
        Dim tag As String = Nothing
        Try
            monitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            tag = CStr(monitorPoint.Tag)
        Catch ex As Exception
            Return
        End Try
        Select Case tag
            Case mstrTagnviOccManCmd
                dataPoint_ = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviOccManCmd, Me.txtnviOccManCmd, Me.mobjLonMarkObject.nviOccManCmd.Available, dataPoint_.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnviOccSensor
                dataPoint_ = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnviOccSensor, Me.txtnviOccSensor, Me.mobjLonMarkObject.nviOccSensor.Available, dataPoint_.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoOccupEffect
                dataPoint_ = CType(DataPoint, LcaDataPoint)
                UpdateControl(Me.lblnvoOccupEffect, Me.txtnvoOccupEffect, Me.mobjLonMarkObject.nvoOccupEffect.Available, dataPoint_.FormattedValue, 0, 0, 0, Nothing)
        End Select
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim textBoxWidth As Integer = 0
        textBoxWidth = Me.pnlGeneralSettingsControls.Width - 501
    End Sub


    ''' <summary>
    ''' All twelve bit combo boxes share this handler, so any selection change, whether made by the
    ''' user or by code that sets the selection, is reported as one ValueChanged event.
    ''' </summary>
    Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUCPTgeneralCP100.SelectedIndexChanged, cboUCPTgeneralCP101.SelectedIndexChanged, cboUCPTgeneralCP102.SelectedIndexChanged, cboUCPTgeneralCP103.SelectedIndexChanged, cboUCPTgeneralCP104.SelectedIndexChanged, _
        cboUCPTgeneralCP105.SelectedIndexChanged, cboUCPTgeneralCP106.SelectedIndexChanged, cboUCPTgeneralCP107.SelectedIndexChanged, cboUCPTgeneralCP108.SelectedIndexChanged, cboUCPTgeneralCP109.SelectedIndexChanged, _
        cboUCPTgeneralCP110.SelectedIndexChanged, cboUCPTgeneralCP111.SelectedIndexChanged

        RaiseEvent ValueChanged(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so the designer controls exist; the main form is stored
    ''' afterwards because TransferValues needs it.
    ''' </summary>
    Public Sub New(ByRef mainForm As Evrilor.LNS.CyneTra.frmMain)
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Neue Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen

        mfrmMain = mainForm
    End Sub

    Private Sub btnnviOccManCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviOccManCmd.Click
        ' Add +Schreiben Button for nviOccManCmd, nviOccSensor

        Try
            ' The typed text is passed to the data point as a formatted value. Any failure,
            ' including text that cannot be parsed or a data point that was never created, is
            ' shown to the user and the box keeps what was typed.
            mdtpnviOccManCmd.FormattedValue = Me.txtnviOccManCmd.Text
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try 'Write the value

    End Sub

    Private Sub btnnviOccSensor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviOccSensor.Click
        ' Add +Schreiben Button for nviOccManCmd, nviOccSensor

        Try
            ' Same behaviour as for nviOccManCmd: text the data point rejects is reported with a
            ' message.
            mdtpnviOccSensor.FormattedValue = Me.txtnviOccSensor.Text
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try 'Write the value

    End Sub
#End Region

#End Region

End Class
