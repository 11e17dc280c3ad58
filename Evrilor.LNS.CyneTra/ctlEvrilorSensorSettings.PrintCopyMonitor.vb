' Keeps the sensor settings editors in step with the sensor's configuration properties and network
' variables, for printing, writing, parameter copy and live monitoring. Each property is handled
' only when modControls.ReadControl returns True for its editor and availability flag, or when its
' Available flag is set. PrintValues appends printable rows to a DeviceInformation list.
' TransferValues stages edited values as pending formatted values and marks changed editors.
' WriteSnvtIds, CreateParameterCopyEntries, CreateMonitorSet and SetMgmtMode cover type writes,
' the copy tree, a monitor set kept in shared fields, and the status display.
Imports C1.Win.C1Command
Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.Interop

Partial Friend Class ctlEvrilorSensorSettings
	Inherits UserControl

	' Note: The code related to reading values from the session and print may change
	'       from one project to another because of different device properties.
	'       The code may contain modifications in some functions.

	' Note: For interchangeability, it is very important that the variables have the 
	'       same names in all projects.
	'       Changes in names have consequences to the other code portions. See the Notes
	'       within the code.


	Public Sub PrintValues(ByRef objLonMarkObject As LnsSensor, ByRef objDeviceInformation As General.DeviceInformation)

		' strReadValue is reused by every read in turn, so it only holds the value of the latest
		' successful read; the three byte variables exist so all four UCPTdiConfig bytes can be
		' held at once.
		Dim strReadValue As String = Nothing
		Dim strByte1Function As String = Nothing
		Dim strByte2Function As String = Nothing
		Dim strByte3Function As String = Nothing

		With objLonMarkObject

			' General settings
			If modControls.ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strReadValue) = True Then
				' The device type row joins both combo boxes with " / ", type first and selection
				' second, while its ReadControl check looks only at cboUCPTdeviceType.
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTdeviceType.Text, cboUCPTdeviceType.Text & " / " & cboUCPTdeviceTypeSelection.Text))
			End If
			If modControls.ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strReadValue) = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblUCPTenoceanID.Text, mtbUCPTenoceanID.Text))
			End If
			If modControls.ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strReadValue) = True Then
				' Numeric settings pass the NumericUpDown Value itself rather than its text,
				' unlike the combo and masked-box rows above.
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxSendTime.Text, nudSCPTmaxSendTime.Value))
			End If
			If modControls.ReadControl(nudSCTPmaxOut, .SCPTmaxOut.Available, strReadValue) = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCTPmaxOut.Text, nudSCTPmaxOut.Value))
			End If
			If modControls.ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strReadValue) = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTminRnge.Text, nudSCPTminRnge.Value))
			End If
			If modControls.ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strReadValue) = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTmaxRnge.Text, nudSCPTmaxRnge.Value))
			End If
			If modControls.ReadControl(nudSCPTtempOffset, .SCPTtempOffset.Available, strReadValue) = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblGeneralSettings.Text, lblSCPTtempOffset.Text, nudSCPTtempOffset.Value))
			End If

			' NV types settings
			If .nvoMultiOut_1.Available AndAlso .nvoMultiOut_1.NetworkVariable.SnvtTypeIsModifiable = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblNVtypesSettings.Text, lblnvoMultiOut_1.Text, cboSNVTnvoMultiOut_1.Text))
			End If
			If .nvoMultiOut_2.Available AndAlso .nvoMultiOut_2.NetworkVariable.SnvtTypeIsModifiable = True Then
				objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblNVtypesSettings.Text, lblnvoMultiOut_2.Text, cboSNVTnvoMultiOut_2.Text))
			End If

			'Key settings

			' UCPTdiConfig
			If modControls.ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strReadValue) = True Then
				' The four byte reads are nested, so all four editors must read successfully
				' before any row is added; if one read fails, none of the four key rows is
				' printed. Each row joins the group combo text and the function combo text with "
				' | ".
				If modControls.ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strByte1Function) = True Then
					If modControls.ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strByte2Function) = True Then
						If modControls.ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strByte3Function) = True Then
							objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte0.Text, cboUCPTdiConfigByte0FunctionGroup.Text & " | " & cboUCPTdiConfigByte0Function.Text))
							objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte1.Text, cboUCPTdiConfigByte1FunctionGroup.Text & " | " & cboUCPTdiConfigByte1Function.Text))
							objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte2.Text, cboUCPTdiConfigByte2FunctionGroup.Text & " | " & cboUCPTdiConfigByte2Function.Text))
							objDeviceInformation.Parameters.Add(New General.Value(.LonMarkObject.LonMarkObject.Name, lblHeadline.Text, lblKeySettings.Text, lblUCPTdiConfigByte3.Text, cboUCPTdiConfigByte3FunctionGroup.Text & " | " & cboUCPTdiConfigByte3Function.Text))
						End If
					End If
				End If
			End If

		End With

	End Sub

	''' <summary>
	''' For each available output, the chosen combo value is converted with CShort before it is
	''' staged, so the read value must be a whole-number string within Short range or the conversion
	''' throws. Both flags are passed through unchanged to WriteSnvtId.
	''' </summary>
	Public Sub WriteSnvtIds(ByRef objLonMarkObject As LnsSensor, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

		Dim strReadValue As String = Nothing

		With objLonMarkObject
			If modControls.ReadControl(cboSNVTnvoMultiOut_1, .nvoMultiOut_1.Available, strReadValue) = True Then
				.nvoMultiOut_1.SnvtIdPending = CShort(strReadValue)
				.nvoMultiOut_1.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
			End If
			If modControls.ReadControl(cboSNVTnvoMultiOut_2, .nvoMultiOut_2.Available, strReadValue) = True Then
				.nvoMultiOut_2.SnvtIdPending = CShort(strReadValue)
				.nvoMultiOut_2.WriteSnvtId(WhenChangedOnly, WhenCheckedOnly)
			End If
		End With

	End Sub

	''' <summary>
	''' Returns True when at least one processed property reports UpdateRequired after staging. A
	''' property that is unavailable, or whose editor fails to read, adds nothing to the result and
	''' leaves its editor unmarked.
	''' </summary>
	Public Function TransferValues(ByRef objLonMarkObject As LnsSensor) As Boolean

		' The result starts False and is only ever set to True afterwards, so a single property
		' that needs an update is enough to make the whole call return True.
		TransferValues = False

		Dim strReadValue As String = Nothing
		Dim strByte1Function As String = Nothing
		Dim strByte2Function As String = Nothing
		Dim strByte3Function As String = Nothing

		With objLonMarkObject

			' General settings
			If modControls.ReadControl(cboUCPTdeviceType, .UCPTdeviceType.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					' While a file is loaded the editor value is not staged. UpdateRequired is
					' still read and the editor is still marked, so both then reflect whatever the
					' property already held.
					.UCPTdeviceType.FormattedValuePending = strReadValue
				End If
				If .UCPTdeviceType.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(cboUCPTdeviceType, .UCPTdeviceType.UpdateRequired)
				' Both device type combos are marked from the same flag, since together they edit
				' one property.
				modControls.MarkControl(cboUCPTdeviceTypeSelection, .UCPTdeviceType.UpdateRequired)
			End If
			If modControls.ReadControl(mtbUCPTenoceanID, .UCPTenoceanID.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					' The masked hex text is converted by HexString_to_EnoceanID and lower-cased
					' before staging.
					.UCPTenoceanID.FormattedValuePending = LCase(modControls.HexString_to_EnoceanID(strReadValue))
				End If
				If .UCPTenoceanID.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(mtbUCPTenoceanID, .UCPTenoceanID.UpdateRequired)
			End If
			If modControls.ReadControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					' CSng follows the current culture's decimal separator. The format fixes one
					' decimal place, so a read value of "5" is staged as "5.0".
					.SCPTmaxSendTime.FormattedValuePending = Format(CSng(strReadValue), "###0.0")
				End If
				If .SCPTmaxSendTime.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(nudSCPTmaxSendTime, .SCPTmaxSendTime.UpdateRequired)
			End If
			If modControls.ReadControl(nudSCTPmaxOut, .SCPTmaxOut.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					' Same conversion as above with a shorter integer mask; "##0.0" still keeps
					' the one decimal, so "0" is staged as "0.0".
					.SCPTmaxOut.FormattedValuePending = Format(CSng(strReadValue), "##0.0")
				End If
				If .SCPTmaxOut.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(nudSCTPmaxOut, .SCPTmaxOut.UpdateRequired)
			End If
			If modControls.ReadControl(nudSCPTminRnge, .SCPTminRnge.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					' Two decimals with a forced units digit: "0.5" becomes "0.50" and "-1.5"
					' becomes "-1.50".
					.SCPTminRnge.FormattedValuePending = Format(CSng(strReadValue), "##0.00")
				End If
				If .SCPTminRnge.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(nudSCPTminRnge, .SCPTminRnge.UpdateRequired)
			End If
			If modControls.ReadControl(nudSCPTmaxRnge, .SCPTmaxRnge.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					.SCPTmaxRnge.FormattedValuePending = Format(CSng(strReadValue), "##0.00")
				End If
				If .SCPTmaxRnge.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(nudSCPTmaxRnge, .SCPTmaxRnge.UpdateRequired)
			End If
			If modControls.ReadControl(nudSCPTtempOffset, .SCPTtempOffset.Available, strReadValue) = True Then
				' Note: Only write values if a file is not loaded
				If Not mfrmMain.LoadFileFlag Then
					.SCPTtempOffset.FormattedValuePending = Format(CSng(strReadValue), "##0.00")
				End If
				If .SCPTtempOffset.UpdateRequired = True Then TransferValues = True
				modControls.MarkControl(nudSCPTtempOffset, .SCPTtempOffset.UpdateRequired)
			End If

			' Key settings

			' UCPTdiConfig
			If modControls.ReadControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.Available, strReadValue) = True Then
				' strReadValue holds byte 0, and strByte1Function to strByte3Function hold bytes 1
				' to 3. All four must be read, or nothing is written or marked.
				If modControls.ReadControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.Available, strByte1Function) = True Then
					If modControls.ReadControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.Available, strByte2Function) = True Then
						If modControls.ReadControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.Available, strByte3Function) = True Then
							' Note: Only write values if a file is not loaded
							If Not mfrmMain.LoadFileFlag Then
								' Each byte is converted with CInt and written as unpadded
								' upper-case hex, joined by commas. For byte reads "10", "0",
								' "255" and "1" the staged value is "A,0,FF,1".
								.UCPTdiConfig.FormattedValuePending = Hex(CInt(strReadValue)) & "," & Hex(CInt(strByte1Function)) & "," & Hex(CInt(strByte2Function)) & "," & Hex(CInt(strByte3Function))
							End If
							If .UCPTdiConfig.UpdateRequired = True Then TransferValues = True
							' All four byte editors are marked from the one UCPTdiConfig flag,
							' since they edit a single property.
							modControls.MarkControl(cboUCPTdiConfigByte0Function, .UCPTdiConfig.UpdateRequired)
							modControls.MarkControl(cboUCPTdiConfigByte1Function, .UCPTdiConfig.UpdateRequired)
							modControls.MarkControl(cboUCPTdiConfigByte2Function, .UCPTdiConfig.UpdateRequired)
							modControls.MarkControl(cboUCPTdiConfigByte3Function, .UCPTdiConfig.UpdateRequired)
						End If
					End If
				End If
			End If

		End With

	End Function

	''' <summary>
	''' Creates one container per call, named rootName for both name arguments, and adds it to
	''' parentContainer before filling it. Each parameter is keyed by its property or variable name.
	''' Its display text is the label, the current editor value, then that name in brackets, for
	''' example "label 60 [name]" when the editor shows 60.
	''' </summary>
	Public Sub CreateParameterCopyEntries(ByRef objLonMarkObject As LnsSensor, ByVal rootName As String, ByRef parentContainer As Container)

		Dim objContainer As Container = Nothing

		objContainer = New Container(rootName, rootName, False, objLonMarkObject.LonMarkObject, ContainerType.LonMarkObject)
		parentContainer.Containers.Add(objContainer)

		With objLonMarkObject

			' General settings
			If .UCPTdeviceType.Available Then
				' The display text puts the selection combo before the type combo, joined by " |
				' ", the reverse of the order PrintValues uses.
				objContainer.Parameters.Add(New Parameter(.UCPTdeviceType.ConfigProperty.Name, lblUCPTdeviceType.Text & " " & cboUCPTdeviceTypeSelection.Text & " | " & cboUCPTdeviceType.Text & " [" & .UCPTdeviceType.ConfigProperty.Name & "]", False, .UCPTdeviceType))
			End If
			If .UCPTenoceanID.Available Then
				objContainer.Parameters.Add(New Parameter(.UCPTenoceanID.ConfigProperty.Name, lblUCPTenoceanID.Text & " " & mtbUCPTenoceanID.Text & " [" & .UCPTenoceanID.ConfigProperty.Name & "]", False, .UCPTenoceanID))
			End If
			If .SCPTmaxSendTime.Available Then
				objContainer.Parameters.Add(New Parameter(.SCPTmaxSendTime.ConfigProperty.Name, lblSCPTmaxSendTime.Text & " " & nudSCPTmaxSendTime.Value & " [" & .SCPTmaxSendTime.ConfigProperty.Name & "]", False, .SCPTmaxSendTime))
			End If
			If .SCPTmaxOut.Available Then
				objContainer.Parameters.Add(New Parameter(.SCPTmaxOut.ConfigProperty.Name, lblSCTPmaxOut.Text & " " & nudSCTPmaxOut.Value & " [" & .SCPTmaxOut.ConfigProperty.Name & "]", False, .SCPTmaxOut))
			End If
			If .SCPTminRnge.Available Then
				objContainer.Parameters.Add(New Parameter(.SCPTminRnge.ConfigProperty.Name, lblSCPTminRnge.Text & " " & nudSCPTminRnge.Value & " [" & .SCPTminRnge.ConfigProperty.Name & "]", False, .SCPTminRnge))
			End If
			If .SCPTmaxRnge.Available Then
				objContainer.Parameters.Add(New Parameter(.SCPTmaxRnge.ConfigProperty.Name, lblSCPTmaxRnge.Text & " " & nudSCPTmaxRnge.Value & " [" & .SCPTmaxRnge.ConfigProperty.Name & "]", False, .SCPTmaxRnge))
			End If
			If .SCPTtempOffset.Available Then
				objContainer.Parameters.Add(New Parameter(.SCPTtempOffset.ConfigProperty.Name, lblSCPTtempOffset.Text & " " & nudSCPTtempOffset.Value & " [" & .SCPTtempOffset.ConfigProperty.Name & "]", False, .SCPTtempOffset))
			End If

			' Key settings

			' UCPTdiConfig
			If .UCPTdiConfig.Available Then
				' The UCPTdiConfig entry shows only the key settings label and the property name,
				' not the four byte values.
				objContainer.Parameters.Add(New Parameter(.UCPTdiConfig.ConfigProperty.Name, lblKeySettings.Text & " [" & .UCPTdiConfig.ConfigProperty.Name & "]", False, .UCPTdiConfig))
			End If

			' NV types settings
			If .nvoMultiOut_1.Available Then
				' Network variable entries are added whenever the output is available, whether or
				' not its type can be changed; PrintValues also requires that.
				objContainer.Parameters.Add(New Parameter(.nvoMultiOut_1.NetworkVariable.Name, lblSNVTnvoMultiOut_1.Text & " " & cboSNVTnvoMultiOut_1.Text & " [" & .nvoMultiOut_1.NetworkVariable.Name & "]", False, .nvoMultiOut_1))
			End If
			If .nvoMultiOut_2.Available Then
				objContainer.Parameters.Add(New Parameter(.nvoMultiOut_2.NetworkVariable.Name, lblSNVTnvoMultiOut_2.Text & " " & cboSNVTnvoMultiOut_2.Text & " [" & .nvoMultiOut_2.NetworkVariable.Name & "]", False, .nvoMultiOut_2))
			End If

		End With

	End Sub

	''' <summary>
	''' lns, network and system are stored in fields before anything can fail, so they are kept even
	''' when False is returned. Every step after StartTransaction has its own Try, and a failure
	''' cancels the transaction before returning False.
	''' </summary>
	Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsSensor) As Boolean

		Dim lmpts As LcaNvMonitorPoints = Nothing
		Dim pt As LcaNvMonitorPoint = Nothing

		' Create a monitor set with data points

		mlns = lns
		mnwk = network
		msys = system

		Try
			system.StartTransaction()
		Catch ex As Exception
			' No transaction was started yet, so there is nothing to cancel.
			Return False
		End Try
		Try
			' The temporary monitor set is kept in mmst so other members of the class can reach it
			' after this call.
			mmst = network.CreateTemporaryMonitorSet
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
			' The options ask for an initial fetch, polling at modDefinitions.PollInterval and
			' report by exception. They are then assigned back to the set's NvOptions.
			mnvmo.GenerateInitialFetch = 1
			mnvmo.PollInterval = modDefinitions.PollInterval
			mnvmo.ReportByException = 1
			mmst.NvOptions = mnvmo
		Catch ex As Exception
			system.CancelTransaction()
			Return False
		End Try
		Try
			lmpts = mmst.NvMonitorPoints
			' Each returned tag is kept in its own field. Only the two feedback inputs pass a
			' field as the third argument; the outputs pass Nothing. An exception while adding any
			' point cancels the whole transaction, so no points are kept.
			mstrTagnviMultiOut_1_Fb = AddNvMonitorPoint(lmpts, objLonMarkObject.nviMultiOut_1_Fb, mdtpnviMultiOut_1_Fb)
			mstrTagnviMultiOut_2_Fb = AddNvMonitorPoint(lmpts, objLonMarkObject.nviMultiOut_2_Fb, mdtpnviMultiOut_2_Fb)
			mstrTagnvoHVACTemp = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoHVACTemp, Nothing)
			mstrTagnvoMultiOut_1 = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoMultiOut_1, Nothing)
			mstrTagnvoMultiOut_2 = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoMultiOut_2, Nothing)
			mstrTagnvoSetpoint = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoSetpoint, Nothing)
			mstrTagnvoBattReplace = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoBattReplace, Nothing)
			mstrTagnvoMountError = AddNvMonitorPoint(lmpts, objLonMarkObject.nvoMountError, Nothing)
		Catch ex As Exception
			system.CancelTransaction()
			Return False
		End Try
		Try
			' A failed commit returns False without calling CancelTransaction.
			system.CommitTransaction()
		Catch ex As Exception
			Return False
		End Try

		Return True

	End Function

	''' <summary>
	''' Only lnsMgmtModePropagateConfigUpdates can lead to an online display, and then only when the
	''' device state is exactly lnsStateCnfgOnline. Every other mode shows off-net and offline
	''' without reading the state.
	''' </summary>
	Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)

		' If reading the state throws, this stays lnsStateInvalid and the device is shown as offline.
		Dim lngLnsState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
		Dim boolDeviceIsOnline As Boolean = False

		Select Case mgmtMode
			Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
				picMgmtMode.Image = My.Resources.Resources.Onnet_24
				lblMgmtModeText.Text = modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)
				' Check device state
				Try
					lngLnsState = CType(device.AppDevice.State, LnsConstDeviceStates)
				Catch ex As Exception
				End Try
				If lngLnsState = LnsConstDeviceStates.lnsStateCnfgOnline Then
					picDeviceState.Image = My.Resources.Resources.Online_24
					lblDeviceStateText.Text = modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
					boolDeviceIsOnline = True
				Else
					picDeviceState.Image = My.Resources.Resources.Offline_24
					lblDeviceStateText.Text = modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
				End If
			Case Else
				picMgmtMode.Image = My.Resources.Resources.Offnet_24
				lblMgmtModeText.Text = modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
				picDeviceState.Image = My.Resources.Resources.Offline_24
				lblDeviceStateText.Text = modDefinitions.GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
		End Select

		' Monitoring and the send buttons follow the online flag, so none of them can be enabled
		' while off-net.
		chkMonitoring.Enabled = boolDeviceIsOnline

		' Availability is checked on the mobjLonMarkObject field, not on the device argument. A
		' button whose input is unavailable keeps its current Enabled state.
		If mobjLonMarkObject.nviMultiOut_1_Fb.Available Then btnnviMultiOut_1_Fb.Enabled = boolDeviceIsOnline
		If mobjLonMarkObject.nviMultiOut_2_Fb.Available Then btnnviMultiOut_2_Fb.Enabled = boolDeviceIsOnline
		' The learn button depends on the device's node object, and it stays disabled while
		' nviLearnSensor is unavailable, even when the device is online.
		If device.NodeObject.nviLearnSensor.Available Then
			btnUCPTenoceanID.Enabled = boolDeviceIsOnline
		Else
			btnUCPTenoceanID.Enabled = False
		End If

		' Uncheck the monitoring checkbox if the mode is off-net
		If Not boolDeviceIsOnline Then chkMonitoring.Checked = False

	End Sub

	''' <summary>
	''' Disables the label and combo when the SNVT type cannot be changed or the output is bound. Or
	''' evaluates both sides, and nothing here enables them again.
	''' </summary>
	Private Sub CheckStateOfNvoMultiOut_1(ByRef objLonMarkObject As LnsSensor)
		With objLonMarkObject
			If .nvoMultiOut_1.Available Then
				If .nvoMultiOut_1.NetworkVariable.SnvtTypeIsModifiable = False Or .nvoMultiOut_1.Bound = True Then
					lblnvoMultiOut_1.Enabled = False
					cboSNVTnvoMultiOut_1.Enabled = False
				End If
			End If
		End With
	End Sub

	''' <summary>
	''' Same rule as CheckStateOfNvoMultiOut_1, applied to the second output's label and combo.
	''' </summary>
	Private Sub CheckStateOfNvoMultiOut_2(ByRef objLonMarkObject As LnsSensor)
		With objLonMarkObject
			If .nvoMultiOut_2.Available Then
				If .nvoMultiOut_2.NetworkVariable.SnvtTypeIsModifiable = False Or .nvoMultiOut_2.Bound = True Then
					lblnvoMultiOut_2.Enabled = False
					cboSNVTnvoMultiOut_2.Enabled = False
				End If
			End If
		End With
	End Sub

End Class
