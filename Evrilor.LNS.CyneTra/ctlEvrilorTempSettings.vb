' Shows and edits one device's sensor configuration properties and its live network variable
' values in a WinForms user control. UpdateControls fills the labels and numeric boxes from the
' controller's current or pending formatted values. ReadValues fetches from the device before
' refreshing, while WriteValues and TransferValues copy the numeric boxes back into pending
' values; PrintValues and CreateParameterCopyEntries export those values. CreateMonitorSet must
' run before SetMgmtMode, monitoring or update events are used, because it stores the controller,
' network, system and monitor set that those members read. The monitor-point tags it keeps route
' each update event to the matching text box.
Option Strict Off
Option Explicit On

Imports Echelon.LNS.Interop
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra
Imports Evrilor.DSC.Logger
Imports Evrilor.General.Dialogs
Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Evrilor.LNS.CyneTra.modControls
Imports Evrilor.LNS.ctlParameterCopy

Partial Friend Class ctlEvrilorTempSettings
	Inherits System.Windows.Forms.UserControl
	
	''' <summary>
	''' Raised by nud_ValueChanged whenever any of the five numeric boxes changes value; the sender
	''' is this control, not the numeric box.
	''' </summary>
	Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
	
	''' <summary>
	''' Declared WithEvents so the mlns_ handlers below receive object server events once
	''' CreateMonitorSet assigns it.
	''' </summary>
	Private WithEvents mlns As LcaObjectServer
	
	''' <summary>
	''' Stored by CreateMonitorSet; its Handle filters connection-change events to this network.
	''' </summary>
	Private mnwk As LcaNetwork
	Private msys As LcaSystem
	
	''' <summary>
	''' Controller stored by CreateMonitorSet; SetMgmtMode and the monitor update handler read its
	''' availability flags, so both throw if it is still Nothing.
	''' </summary>
	Private mobjLonMarkObject As LnsController
	
	''' <summary>
	''' Temporary monitor set built in CreateMonitorSet and switched on or off by chkMonitoring.
	''' </summary>
	Private mmst As LcaMonitorSet
	Private mnvmo As LcaNvMonitorOptions
	
	Private mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint, compared with the monitor point's Tag in
    ''' mlns_OnNvMonitorPointUpdateEvent to choose the text box to update.
    ''' </summary>
    Private mstrTagnviSpaceTemp As String
    Private mstrTagnvoSpaceTemp As String
    ''' <summary>
    ''' Data point handed to AddNvMonitorPoint for nviSpaceTemp; btnnviSpaceTemp_Click writes the
    ''' typed text into it.
    ''' </summary>
    Private mdtpnviSpaceTemp As LcaDataPoint
    Private mstrTagnvoSpaceHumidity As String
	
	''' <summary>
	''' Read by mlns_OnNodeConnChangeEvent to compare the event's target device handle.
	''' </summary>
	Private mobjDevice As Device
    ''' <summary>
    ''' Read by TransferValues through LoadFileFlag, so it must be set before that call; the
    ''' constructor assigns it.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain 'Provides access to the Main forms

    ''' <summary>
    ''' Exposes this control's own child collection to callers.
    ''' </summary>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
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
	''' Refreshes availability for the three network variable boxes and availability plus value for
	''' the five property boxes. PendingValue picks FormattedValuePending (value about to be
	''' written) over FormattedValue (value last read). A Nothing device leaves every control
	''' untouched. Range bounds go to UpdateControl: 0 to 6553.5 for SCPTminSendTime, -327.66 to
	''' 327.67 for the other four.
	''' </summary>
	Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

		Dim objLonMarkObject As LnsController
		Dim exc As System.Exception
		
		If Not objDevice Is Nothing Then
			
			objLonMarkObject = objDevice.Controller
			
			Try
                ' SetHeadline: Text with the name of the device: Like "Einstellungen des Sensors: ..."
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, objLonMarkObject.LonMarkObject.LonMarkObject.Name)
			Catch exc
				
			End Try


            ' Only availability is passed for the network variable boxes; their text comes from
            ' monitor update events, not from here.
            UpdateControl(lblnviSpaceTemp, txtnviSpaceTemp, objLonMarkObject.nviSpaceTemp.Available)
            UpdateControl(lblnvoSpaceTemp, txtnvoSpaceTemp, objLonMarkObject.nvoSpaceTemp.Available)
            UpdateControl(lblnvoSpaceHumidity, txtnvoSpaceHumidity, objLonMarkObject.nvoSpaceHumidity.Available)

            If (Not PendingValue) Then

                UpdateControl(lblSCPTtempOffset, nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.Available, objLonMarkObject.SCPTtempOffset.FormattedValue, CDec(-327.66), CDec(327.67))
                UpdateControl(lblSCPToffsetRH, nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.Available, objLonMarkObject.SCPToffsetRH.FormattedValue, CDec(-327.66), CDec(327.67))
                UpdateControl(lblSCPTminSendTime, nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.Available, objLonMarkObject.SCPTminSendTime.FormattedValue, CDec(0), CDec(6553.5))
                UpdateControl(lblSCPTminDeltaTemp, nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.Available, objLonMarkObject.SCPTminDeltaTemp.FormattedValue, CDec(-327.66), CDec(327.67))

                UpdateControl(lblUCPTrhSpOffsetRg, nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.Available, objLonMarkObject.UCPTrhSpOffsetRg.FormattedValue, CDec(-327.66), CDec(327.67))

            Else

                UpdateControl(lblSCPTtempOffset, nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.Available, objLonMarkObject.SCPTtempOffset.FormattedValuePending, CDec(-327.66), CDec(327.67))
                UpdateControl(lblSCPToffsetRH, nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.Available, objLonMarkObject.SCPToffsetRH.FormattedValuePending, CDec(-327.66), CDec(327.67))
                UpdateControl(lblSCPTminSendTime, nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.Available, objLonMarkObject.SCPTminSendTime.FormattedValuePending, CDec(0), CDec(6553.5))
                UpdateControl(lblSCPTminDeltaTemp, nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.Available, objLonMarkObject.SCPTminDeltaTemp.FormattedValuePending, CDec(-327.66), CDec(327.67))

                UpdateControl(lblUCPTrhSpOffsetRg, nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.Available, objLonMarkObject.UCPTrhSpOffsetRg.FormattedValuePending, CDec(-327.66), CDec(327.67))

            End If

            objLonMarkObject = Nothing

        End If

    End Sub
	
	''' <summary>
	''' Unlike UpdateControls there is no Nothing check, so a Nothing device throws at the
	''' Controller access.
	''' </summary>
	Public Sub ReadValues(ByRef objDevice As Device)
		Dim objLonMarkObject As LnsController

        '*********************************************************************************************************************************
        '* Most routines use the UpdateControls routine to read and update the values in the GUI. This routine doesn't use this procedure.
        '*********************************************************************************************************************************

        objLonMarkObject = objDevice.Controller

        ' SCPTmaxSendTime is read as well, although no control in this method shows it.
        objLonMarkObject.SCPTmaxSendTime.ReadValue()
        objLonMarkObject.SCPTminDeltaTemp.ReadValue()
        objLonMarkObject.SCPTtempOffset.ReadValue()
        objLonMarkObject.SCPTminSendTime.ReadValue()
        objLonMarkObject.SCPToffsetRH.ReadValue()
        objLonMarkObject.UCPTrhSpOffsetRg.ReadValue()

        ' Called with PendingValue False, so the boxes show the values just read from the device.
        UpdateControls(objDevice)

        objLonMarkObject = Nothing


	End Sub
	
    ''' <summary>
    ''' Turns each available box into a pending value, then writes it with the two flags passed
    ''' through to WriteValue. Properties are written in this order: SCPTminDeltaTemp,
    ''' SCPTminSendTime, SCPTtempOffset, SCPToffsetRH, UCPTrhSpOffsetRg.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        Dim objLonMarkObject As LnsController
            Dim strValue As String = Nothing
            Dim tmpC As String = Nothing
            Dim channelSetting As String = Nothing
            Dim channelName As String = Nothing


        objLonMarkObject = objDevice.Controller

        If ReadControl(nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.Available, strValue) Then
            ' Format uses the current culture, so the pending string can carry a comma as decimal
            ' separator. With "##0.00", 0.5 becomes "0.50".
            objLonMarkObject.SCPTminDeltaTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLonMarkObject.SCPTminDeltaTemp.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.Available, strValue) Then
            ' With "##0.0", 12.5 becomes "12.5".
            objLonMarkObject.SCPTminSendTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            objLonMarkObject.SCPTminSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.Available, strValue) Then
            objLonMarkObject.SCPTtempOffset.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLonMarkObject.SCPTtempOffset.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.Available, strValue) Then
            ' Three decimals here: 1.5 becomes "1.500".
            objLonMarkObject.SCPToffsetRH.FormattedValuePending = Format(CSng(strValue), "##0.000")
            objLonMarkObject.SCPToffsetRH.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        If ReadControl(nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.Available, strValue) Then
            objLonMarkObject.UCPTrhSpOffsetRg.FormattedValuePending = Format(CSng(strValue), "##0.000")
            objLonMarkObject.UCPTrhSpOffsetRg.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

            ' Refreshes with PendingValue False, so the boxes show FormattedValue after the
            ' writes.
            UpdateControls(objDevice)

            objLonMarkObject = Nothing

    End Sub
	
    ''' <summary>
    ''' Appends one entry per available property to objDeviceInformation.Parameters, in a different
    ''' order from WriteValues with SCPTtempOffset first. Each entry carries the device name, the
    ''' headline, the section label, the property label and the numeric box's Decimal value, so it
    ''' reflects what is on screen rather than a fresh device read.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        Dim objLonMarkObject As LnsController
            Dim strValue As String = Nothing
            Dim tmpC As String = Nothing
            Dim channelSetting As String = Nothing
            Dim channelName As String = Nothing

            '*********************************************************************************************************************************
            '* Most routines use the UpdateControls routine to read and update the values in the GUI. This routine doesn't use this procedure.
            '*********************************************************************************************************************************

            objLonMarkObject = objDevice.Controller

            If ReadControl(nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTtempOffset.Text, nudSCPTtempOffset.Value))
            End If
            If ReadControl(nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTminDeltaTemp.Text, nudSCPTminDeltaTemp.Value))
            End If
            If ReadControl(nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTminSendTime.Text, nudSCPTminSendTime.Value))
            End If
            If ReadControl(nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPToffsetRH.Text, nudSCPToffsetRH.Value))
            End If

            If ReadControl(nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.Available, strValue) Then
                objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTrhSpOffsetRg.Text, nudUCPTrhSpOffsetRg.Value))
            End If

            objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Returns True if any available property reports UpdateRequired after its pending value is
    ''' set; it writes nothing to the device. For example, if only SCPToffsetRH differs, the result
    ''' is True, and MarkControl gets True for that box and False for the other four.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim objLonMarkObject As LnsController
        Dim strValue As String = Nothing
        Dim tmpC As String = Nothing
        Dim channelSetting As String = Nothing
        Dim channelName As String = Nothing
        ' Starts False; each property can only raise it, so one pending change is enough to return
        ' True.
        TransferValues = False

        objLonMarkObject = objDevice.Controller

        If ReadControl(nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.Available, strValue) Then
            ' While the main form's LoadFileFlag is set, the box value is not copied, so the
            ' pending value already present is what UpdateRequired judges.
            If mfrmMain.LoadFileFlag Then
            Else
                objLonMarkObject.SCPTminDeltaTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            End If

            If objLonMarkObject.SCPTminDeltaTemp.UpdateRequired Then
                TransferValues = True
            End If
            ' Each available box gets its own flag here whether it is True or False.
            MarkControl(nudSCPTminDeltaTemp, objLonMarkObject.SCPTminDeltaTemp.UpdateRequired)
        End If
        If ReadControl(nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.Available, strValue) Then
            If mfrmMain.LoadFileFlag Then
            Else
                objLonMarkObject.SCPTminSendTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            End If

            If objLonMarkObject.SCPTminSendTime.UpdateRequired Then
                TransferValues = True
            End If
            MarkControl(nudSCPTminSendTime, objLonMarkObject.SCPTminSendTime.UpdateRequired)
        End If
        If ReadControl(nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.Available, strValue) Then
            If mfrmMain.LoadFileFlag Then
            Else
                objLonMarkObject.SCPTtempOffset.FormattedValuePending = Format(CSng(strValue), "##0.00")
            End If

            If objLonMarkObject.SCPTtempOffset.UpdateRequired Then
                TransferValues = True
            End If
            MarkControl(nudSCPTtempOffset, objLonMarkObject.SCPTtempOffset.UpdateRequired)
        End If
        If ReadControl(nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.Available, strValue) Then
            If mfrmMain.LoadFileFlag Then
            Else
                objLonMarkObject.SCPToffsetRH.FormattedValuePending = Format(CSng(strValue), "##0.000")
            End If

            If objLonMarkObject.SCPToffsetRH.UpdateRequired Then
                TransferValues = True
            End If
            MarkControl(nudSCPToffsetRH, objLonMarkObject.SCPToffsetRH.UpdateRequired)
        End If

        If ReadControl(nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.Available, strValue) Then
            If mfrmMain.LoadFileFlag Then
            Else
                objLonMarkObject.UCPTrhSpOffsetRg.FormattedValuePending = Format(CSng(strValue), "##0.000")
            End If

            If objLonMarkObject.UCPTrhSpOffsetRg.UpdateRequired Then
                TransferValues = True
            End If
            MarkControl(nudUCPTrhSpOffsetRg, objLonMarkObject.UCPTrhSpOffsetRg.UpdateRequired)
        End If

        objLonMarkObject = Nothing

    End Function

    ''' <summary>
    ''' Adds a new device container named rootName to parentContainer, then adds one Parameter for
    ''' each available property. Availability is checked directly here rather than through
    ''' ReadControl.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objLonMarkObject As LnsController
        Dim PCC As Container = Nothing

        '
        '------------------------------------------------------------------------------------------------------
        ' Parameter Copy Code Entry Block Start
        '------------------------------------------------------------------------------------------------------
        '
        ' Create the container with all the controls
        '
        PCC = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.Device)
        ' The container is added to the parent before its parameters are filled in.
        parentContainer.Containers.Add(PCC)

        '
        ' Add the control you want to copy to this container
        '
        objLonMarkObject = objDevice.Controller

        If objLonMarkObject.SCPTminSendTime.Available Then
            ' The display text joins label, box value and property name, for example label text,
            ' then " 12.5 ", then the name in brackets. The Decimal-to-string conversion follows
            ' the current culture.
            PCC.Parameters.Add(New Parameter(objLonMarkObject.SCPTminSendTime.ConfigProperty.Name, lblSCPTminSendTime.Text & " " & nudSCPTminSendTime.Value & " [" & objLonMarkObject.SCPTminSendTime.ConfigProperty.Name & "]", False, objLonMarkObject.SCPTminSendTime))
        End If
        If objLonMarkObject.SCPTminDeltaTemp.Available Then
            PCC.Parameters.Add(New Parameter(objLonMarkObject.SCPTminDeltaTemp.ConfigProperty.Name, lblSCPTminDeltaTemp.Text & " " & nudSCPTminDeltaTemp.Value & " [" & objLonMarkObject.SCPTminDeltaTemp.ConfigProperty.Name & "]", False, objLonMarkObject.SCPTminDeltaTemp))
        End If
        If objLonMarkObject.SCPTtempOffset.Available Then
            PCC.Parameters.Add(New Parameter(objLonMarkObject.SCPTtempOffset.ConfigProperty.Name, lblSCPTtempOffset.Text & " " & nudSCPTtempOffset.Value & " [" & objLonMarkObject.SCPTtempOffset.ConfigProperty.Name & "]", False, objLonMarkObject.SCPTtempOffset))
        End If
        If objLonMarkObject.SCPToffsetRH.Available Then
            PCC.Parameters.Add(New Parameter(objLonMarkObject.SCPToffsetRH.ConfigProperty.Name, lblSCPToffsetRH.Text & " " & nudSCPToffsetRH.Value & " [" & objLonMarkObject.SCPToffsetRH.ConfigProperty.Name & "]", False, objLonMarkObject.SCPToffsetRH))
        End If
        If objLonMarkObject.UCPTrhSpOffsetRg.Available Then
            PCC.Parameters.Add(New Parameter(objLonMarkObject.UCPTrhSpOffsetRg.ConfigProperty.Name, lblUCPTrhSpOffsetRg.Text & " " & nudUCPTrhSpOffsetRg.Value & " [" & objLonMarkObject.UCPTrhSpOffsetRg.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTrhSpOffsetRg))
        End If

        objLonMarkObject = Nothing
        '
    End Sub

    ''' <summary>
    ''' Stores the four references before anything can fail, so the fields are replaced even when
    ''' False is returned. Every step after StartTransaction cancels the transaction on failure.
    ''' Returns True only after a successful commit.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean
        Dim exc As System.Exception
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system
        Try

            ' If the transaction cannot start, nothing has been opened, so it returns False
            ' without cancelling.
            system.StartTransaction()
        Catch exc

            CreateMonitorSet = False
            Exit Function

        End Try

        Try

            ' Created inside the transaction so the later option and point changes can be rolled
            ' back with it.
            mmst = network.CreateTemporaryMonitorSet

        Catch exc

            system.CancelTransaction()

            CreateMonitorSet = False
            Exit Function

        End Try


        ' Get the default monitor set options
        ' (These are the ones set
        ' in LNS Alarming Editor's "Monitoring Options" dialog

        Try


            ' The options object is changed below and assigned back to the set.
            mnvmo = CType(mmst.NvOptions, LcaNvMonitorOptions)
        Catch exc
            system.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        Try


            ' Change some properties in the mnvmo and reassign it to the
            ' monitor
            ' set. This is because ShowMySetSettingsDialog doesn't seem
            ' to let you
            ' change these options and it seems like they should be
            ' changed to
            ' the values you see below. Substitute any properties as
            ' needed.
            mnvmo.GenerateInitialFetch = 1
            ' Poll interval comes from modDefinitions; initial fetch and report by exception are
            ' switched on with 1.
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1

            mmst.NvOptions = mnvmo

        Catch exc
            system.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try


        Try


            ' ----create NV monitor points----
            nvmps = mmst.NvMonitorPoints
            ' Create the following network variable fields
            mstrTagnviSpaceTemp = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSpaceTemp, mdtpnviSpaceTemp)
            ' Only nviSpaceTemp also gets a data point; the two output variables are monitored for
            ' display only.
            mstrTagnvoSpaceTemp = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSpaceTemp)
            mstrTagnvoSpaceHumidity = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSpaceHumidity)


        Catch exc
            system.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        Try

            ' A commit failure returns False without cancelling the transaction.
            system.CommitTransaction()
        Catch exc

            CreateMonitorSet = False
            Exit Function

        End Try

        CreateMonitorSet = True
    End Function

    ''' <summary>
    ''' Only lnsMgmtModePropagateConfigUpdates counts as on-net; every other mode shows off-net and
    ''' offline. ok becomes True only when on-net and the State read returns lnsStateCnfgOnline.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' devicestate starts at lnsStateInvalid, which matches no state, so a failed State read counts as
        ' offline.
        Dim ok As Boolean
        Dim devicestate As LnsConstDeviceStates
        Dim exc As System.Exception

        '* Set the device state of the device to an invalid state
        devicestate = LnsConstDeviceStates.lnsStateInvalid

        '* We set ok to false, so the Read&Write part of the controls will be diabled
        '* We set it to true, whenever the device is online an relevant bouth to read and write to it
        ok = False

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                '* Set the images to show that the device is onnet
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet")
                '* Get the devicestate and update the controls accrodingly
                Try
                    ' A failed read is swallowed, leaving devicestate at lnsStateInvalid.
                    devicestate = CType(device.AppDevice.State, LnsConstDeviceStates)
                Catch exc

                End Try

                '* We only set ok to true, when the device is onnet and online
                If (devicestate = LnsConstDeviceStates.lnsStateCnfgOnline) Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online")
                    ok = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline")
                End If
            Case Else
                '* Set the images to show that the device is offnet and offline
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet")
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline")
        End Select

        '* Set the enable value for all controls accordingly
        Me.chkMonitoring.Enabled = ok

        '* Some controls shall be enabled or disabled if the available value is set to true
        '* The follwoing commands checks two conditions.
        '* 1. Is the Device online and available
        '* 2. Is is recomended to use the readcontrol commands for this.
        If (mobjLonMarkObject.nviSpaceTemp.Available) Then
            ' When nviSpaceTemp is not available the button's Enabled state is left as it was.
            Me.btnnviSpaceTemp.Enabled = ok
        End If

        ' Unchecking raises chkMonitoring_CheckedChanged, which disables the monitor set and
        ' clears the value boxes; if the box is already unchecked no event fires.
        If (Not ok) Then
            '* Auch das Monitoring beenden, falls es noch l"auft.
            Me.chkMonitoring.Checked = False
        End If

    End Sub
	
	''' <summary>
	''' Checking enables the monitor set and then each of its points; unchecking disables only the
	''' set, leaving points enabled for the next start. If CreateMonitorSet never set mmst, the
	''' resulting exception's message is shown in a message box.
	''' </summary>
	Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMonitoring.CheckedChanged
        Dim iMonitorPoint As Integer
        Dim nvmp As LcaNvMonitorPoint
        Dim nvmps As LcaNvMonitorPoints
        nvmps = Nothing
        nvmp = Nothing
        iMonitorPoint = 0
        Try

            If (chkMonitoring.Checked) Then

                '-------- StartMonitoring---------
                mmst.Enable(True)

                nvmps = mmst.NvMonitorPoints
                ' The monitor point collection is indexed from 1 to Count.
                For iMonitorPoint = 1 To nvmps.Count
                    nvmp = nvmps.Item(iMonitorPoint)
                    nvmp.Enable(True)
                Next iMonitorPoint

            Else
                ' stop monitoring
                mmst.Enable(False)
                ' Values are cleared so stale readings are not shown while monitoring is off.
                txtnviSpaceTemp.Text = Nothing
                txtnvoSpaceTemp.Text = Nothing
                txtnvoSpaceHumidity.Text = Nothing

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
	
	''' <summary>
	''' Returns early for events from another network, another system or another device, or when the
	''' stored references are Nothing; a matching event runs no further code.
	''' </summary>
	Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
		' LNS
		' If myLCASession is nothing after closing then this is all moot.

        If (mnwk Is Nothing) Then
            Exit Sub
        End If

        ' Checked only after the Nothing test, since reading Handle on Nothing would throw.
        If (mnwk.Handle <> NetworkHandle) Then
            Exit Sub
        End If

		If (msys Is Nothing) Then
			Exit Sub
		End If
		
		If (msys.Handle <> SystemHandle) Then
			Exit Sub
		End If
		
		' LNS
		If (mobjDevice.AppDevice Is Nothing) Then
			Exit Sub
		End If

        If (mobjDevice.AppDevice.Handle <> TargetDeviceHandle) Then
            Exit Sub
        End If


	End Sub
	
	''' <summary>
	''' Routes a monitor update to the text box whose stored tag equals the point's Tag. Tags
	''' matching none of the three are ignored. If two stored tags were equal, the first matching
	''' case would take the update.
	''' </summary>
	Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
		Dim nvmp As LcaNvMonitorPoint = Nothing
		Dim dtp As LcaDataPoint = Nothing
        Dim exc As System.Exception
		Dim tag As String = Nothing
		
		Try
			' A failed cast or tag read ends the handler without updating anything.
			nvmp = CType(NvMonitorPoint, LcaNvMonitorPoint)
			tag = CStr(nvmp.Tag)
		Catch exc
			
			Exit Sub
		End Try
		
		Select Case tag
            Case mstrTagnviSpaceTemp
                dtp = CType(DataPoint, LcaDataPoint)
                ' Shows the data point's formatted value, still gated by the variable's
                ' availability.
                UpdateControl(lblnviSpaceTemp, txtnviSpaceTemp, mobjLonMarkObject.nviSpaceTemp.Available, dtp.FormattedValue)
            Case mstrTagnvoSpaceTemp
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSpaceTemp, txtnvoSpaceTemp, mobjLonMarkObject.nvoSpaceTemp.Available, dtp.FormattedValue)
            Case mstrTagnvoSpaceHumidity
                dtp = CType(DataPoint, LcaDataPoint)
                UpdateControl(lblnvoSpaceHumidity, txtnvoSpaceHumidity, mobjLonMarkObject.nvoSpaceHumidity.Available, dtp.FormattedValue)

        End Select
	End Sub
	
	''' <summary>
	''' One handler serves all five numeric boxes and forwards each change as this control's
	''' ValueChanged event.
	''' </summary>
	Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudSCPTtempOffset.ValueChanged, nudSCPTminDeltaTemp.ValueChanged, nudSCPTminSendTime.ValueChanged, nudSCPToffsetRH.ValueChanged, nudUCPTrhSpOffsetRg.ValueChanged
		RaiseEvent ValueChanged(Me, New System.EventArgs)
	End Sub
	
	''' <summary>
	''' Writes the typed text straight to the nviSpaceTemp data point. A rejected value or a missing
	''' data point is shown in a message box.
	''' </summary>
	Private Sub btnnviSpaceTemp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnnviSpaceTemp.Click

		Try

            mdtpnviSpaceTemp.FormattedValue = txtnviSpaceTemp.Text
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub

	Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles pnlGeneralSettingsControls.Resize
		Dim dblBase As Integer = 0
		
		dblBase = (pnlGeneralSettingsControls.Width) - 501
		
	End Sub
	
	''' <summary>
	''' The fields are cleared before InitializeComponent, and the main form is kept afterwards so
	''' TransferValues can read its LoadFileFlag. The MainForm property can replace it later.
	''' </summary>
	Public Sub New(ByRef mainForm As CyneTra.frmMain)
		
		' LNS
		mlns = Nothing
		mnwk = Nothing
		msys = Nothing
		mobjLonMarkObject = Nothing
		
		mmst = Nothing
		mnvmo = Nothing
        mdtpnviSpaceTemp = Nothing
        mfrmMain = Nothing
		
		InitializeComponent()
		
		mfrmMain = mainForm
		
		
	End Sub
End Class
