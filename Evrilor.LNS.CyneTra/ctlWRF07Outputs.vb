' A user control that shows and edits the low three bits of a device controller's UCPTgeneralCP2
' configuration property, using one combo box per bit. UpdateControls splits the property's
' current or pending value into the combo boxes. ReadValues fetches the value from the device
' before refreshing them. WriteValues and TransferValues rebuild the value from the combo boxes,
' keep its upper nibble, and stage it as pending. PrintValues and CreateParameterCopyEntries
' export the same setting for reports and parameter copying, and any combo box selection raises
' ValueChanged.
Option Strict Off
Option Explicit On

Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Evrilor.General.Basic.StringFunctions

Friend Class ctlWRF07Outputs
	
	'--------------------------------------------------------------------------------
	' members
	
	Private mobjobjDevice As Device = Nothing
	
	'--------------------------------------------------------------------------------
	' events
	
	Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
	
	'--------------------------------------------------------------------------------
	' properties

    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Controls
        End Get
	End Property
	
	''' <summary>
	''' True as soon as the control hosts at least one child control.
	''' </summary>
	Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Controls.Count > 0)
        End Get
    End Property
	
	''' <summary>
	''' Backs the Device property only; UpdateControls keeps its own device reference in
	''' mobjobjDevice.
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
	
	Private mfrmMain As CyneTra.frmMain = Nothing
	''' <summary>
	''' TransferValues reads LoadFileFlag through this form, so it must be set before transfers; the
	''' constructor assigns it.
	''' </summary>
	Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As CyneTra.frmMain)
            mfrmMain = Value
        End Set
    End Property
	
	'--------------------------------------------------------------------------------
	' methods
	
	Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
		
		' check parameter(s)
		If objDevice Is Nothing Then
			' A Nothing device leaves every label and combo box as it was.
			Exit Sub
		End If
		
		Dim objLNSController As Evrilor.LNS.LnsController = objDevice.Controller
		
		'  initialize members
		mobjobjDevice = objDevice
		
		' adjust caption
		Try
            ' The headline placeholder is filled with the LonMark object's name; any failure, such
            ' as the cast, is swallowed and the previous text stays.
            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07Outputs.lblHeadline.Text").Text, New Object() {DirectCast(objLNSController.LonMarkObject.LonMarkObject, Echelon.LNS.Interop.ILcaLonMarkObject).Name})
        Catch ex As Exception
		End Try
		
		' check pending value flag
		If PendingValue = False Then
			
			' update UCPTgeneralCP2
			UpdateControl(lblUCPTgeneralCP20, cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValue) >> 0) And 1), 0D, 65535D, 1D, Nothing)
			' Each combo box gets one bit, taken by shifting right by the bit index and masking
			' with 1. For a value of 5 (binary 101), the three boxes get "1", "0" and "1".
			UpdateControl(lblUCPTgeneralCP21, cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValue) >> 1) And 1), 0D, 65535D, 1D, Nothing)
			UpdateControl(lblUCPTgeneralCP22, cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValue) >> 2) And 1), 0D, 65535D, 1D, Nothing)
			
		Else
			
			' update UCPTgeneralCP2 (pending)
			UpdateControl(lblUCPTgeneralCP20, cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValuePending) >> 0) And 1), 0D, 65535D, 1D, Nothing)
			' The pending branch decodes FormattedValuePending, so the boxes show a staged value
			' not yet written to the device.
			UpdateControl(lblUCPTgeneralCP21, cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValuePending) >> 1) And 1), 0D, 65535D, 1D, Nothing)
			UpdateControl(lblUCPTgeneralCP22, cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.Available, CStr((SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValuePending) >> 2) And 1), 0D, 65535D, 1D, Nothing)
			
		End If
		' The hint is hidden when UCPTgeneralCP2 is unavailable, and shown otherwise.
		lblHint.Visible = objLNSController.UCPTgeneralCP2.Available
		
		objLNSController = Nothing
		
	End Sub
	
	''' <summary>
	''' The device is not checked for Nothing here. After the read, the controls show the freshly
	''' read current value, not the pending one.
	''' </summary>
	Public Sub ReadValues(ByRef objDevice As Device)
		
		Dim objLNSController As Evrilor.LNS.LnsController = objDevice.Controller
		
		' read UCPTgeneralCP2
		objLNSController.UCPTgeneralCP2.ReadValue()
		
		' update controls
		UpdateControls(objDevice)
		
		objLNSController = Nothing
		
	End Sub
	
	''' <summary>
	''' Each combo box is read only if the one before it succeeded, and the property is written only
	''' when all three are readable. The controls are refreshed with current values either way.
	''' </summary>
	Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
		
		Dim strUCPTgeneralCP20 As String = Nothing
		Dim strUCPTgeneralCP21 As String = Nothing
		Dim strUCPTgeneralCP22 As String = Nothing
        Dim strResetReason As String = Nothing
		
		Dim lngTemp As Integer
		
		Dim objLNSController As Evrilor.LNS.LnsController = objDevice.Controller
		
		If ReadControl(cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP20) = True Then
			If ReadControl(cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP21) = True Then
				If ReadControl(cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP22) = True Then
					' The reset reason is fixed at "0", so bit 3 is always cleared when the value
					' is rebuilt.
					strResetReason = "0"
					' Bits 4 to 7 of the current value are kept and bits 0 to 3 are replaced. For
					' example, current &HA7 masked with &HF0 gives &HA0 (160); selections 1, 0, 1
					' add 1 + 0 + 4 + 0 = 5, so the result is 165 (&HA5). Shift operators bind
					' after addition in VB, so the shift by 0 applies to the whole sum and changes
					' nothing.
					lngTemp = (SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValue) And &HF0) + (CInt(strUCPTgeneralCP20) * 1 + CInt(strUCPTgeneralCP21) * 2 + CInt(strUCPTgeneralCP22) * 4 + CInt(strResetReason) * 8 << 0)
					objLNSController.UCPTgeneralCP2.FormattedValuePending = Integer_to_SNVTstate(lngTemp)
					' The value is staged as pending first; WriteValue then decides, using the two
					' flags passed through, whether it is actually sent.
					objLNSController.UCPTgeneralCP2.WriteValue(WhenChangedOnly, WhenCheckedOnly)
				End If
			End If
		End If
		
		' update controls
		UpdateControls(objDevice, False)
		
		objLNSController = Nothing
		
	End Sub
	
	''' <summary>
	''' Unlike writing, each bit is reported on its own, so one unreadable combo box does not drop
	''' the others.
	''' </summary>
	Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As General.DeviceInformation)
		
		Dim strUCPTgeneralCP20 As String = Nothing
		Dim strUCPTgeneralCP21 As String = Nothing
		Dim strUCPTgeneralCP22 As String = Nothing
		Dim strResetReason As String = Nothing
		
		Dim objLNSController As Evrilor.LNS.LnsController = objDevice.Controller
		
		If ReadControl(cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP20) = True Then
			objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblDigitalOutputSettings.Text, lblUCPTgeneralCP20.Text, cboUCPTgeneralCP20.Text))
		End If
		If ReadControl(cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP21) = True Then
			objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblDigitalOutputSettings.Text, lblUCPTgeneralCP21.Text, cboUCPTgeneralCP21.Text))
		End If
		
		If ReadControl(cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP22) = True Then
			' The third entry is grouped under the analog output settings caption, while the first
			' two use the digital one.
			objDeviceInformation.Parameters.Add(New General.Value(DirectCast(objDevice.AppDevice, Echelon.LNS.Interop.ILcaAppDevice).Name, lblHeadline.Text, lblAnalogOutputSettings.Text, lblUCPTgeneralCP22.Text, cboUCPTgeneralCP22.Text))
		End If
		
		objLNSController = Nothing
		
	End Sub
	
	''' <summary>
	''' Returns True only when all three boxes are readable and the property then reports
	''' UpdateRequired; otherwise it returns False.
	''' </summary>
	Public Function TransferValues(ByRef objDevice As Device) As Boolean
		
		Dim strUCPTgeneralCP20 As String = Nothing
		Dim strUCPTgeneralCP21 As String = Nothing
		Dim strUCPTgeneralCP22 As String = Nothing
		Dim strResetReason As String = Nothing
		
		Dim lngTemp As Integer
		TransferValues = False
		
		Dim objLNSController As Evrilor.LNS.LnsController = objDevice.Controller
		
		If ReadControl(cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP20) = True Then
			If ReadControl(cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP21) = True Then
				If ReadControl(cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.Available, strUCPTgeneralCP22) = True Then
					strResetReason = "0"
					lngTemp = (SNVTstate_to_Integer(objLNSController.UCPTgeneralCP2.FormattedValue) And &HF0) + (CInt(strUCPTgeneralCP20) * 1 + CInt(strUCPTgeneralCP21) * 2 + CInt(strUCPTgeneralCP22) * 4 + CInt(strResetReason) * 8 << 0)
					' While the main form is loading a file, the pending value is left untouched
					' so the loaded value survives. UpdateRequired and the marking below are still
					' evaluated.
					If mfrmMain.LoadFileFlag Then
					Else
						objLNSController.UCPTgeneralCP2.FormattedValuePending = Integer_to_SNVTstate(lngTemp)
					End If
					If objLNSController.UCPTgeneralCP2.UpdateRequired = True Then
						TransferValues = True
					End If
					' All three boxes share one property, so they are marked together from the
					' same UpdateRequired flag.
					MarkControl(cboUCPTgeneralCP20, objLNSController.UCPTgeneralCP2.UpdateRequired)
					MarkControl(cboUCPTgeneralCP21, objLNSController.UCPTgeneralCP2.UpdateRequired)
					MarkControl(cboUCPTgeneralCP22, objLNSController.UCPTgeneralCP2.UpdateRequired)
				End If
			End If
		End If
		objLNSController = Nothing
		
	End Function
	
    ''' <summary>
    ''' The container is added to the parent even when the property is unavailable, in which case it
    ''' holds no parameters.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim oContainer As Container = Nothing

        oContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(oContainer)

        With objDevice.Controller
            If .UCPTgeneralCP2.Available = True Then oContainer.Parameters.Add(New Parameter(.UCPTgeneralCP2.ConfigProperty.Name, lblDigitalOutputSettings.Text & " [" & .UCPTgeneralCP2.ConfigProperty.Name & "]", False, .UCPTgeneralCP2))
        End With
    End Sub
    ''' <summary>
    ''' Every failure after StartTransaction cancels the transaction and returns False. The
    ''' temporary monitor set is kept in the global gmstLearn.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As Echelon.LNS.Interop.LcaObjectServer, ByRef network As Echelon.LNS.Interop.LcaNetwork, ByRef system As Echelon.LNS.Interop.LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean

        Dim mpts As Echelon.LNS.Interop.LcaNvMonitorPoints = Nothing
        Dim mpt As Echelon.LNS.Interop.LcaNvMonitorPoint = Nothing
        Dim mpo As Echelon.LNS.Interop.LcaNvMonitorOptions = Nothing

        Try
            system.StartTransaction()
        Catch ex As Exception
            CreateMonitorSet = False : Exit Function
        End Try

        Try
            ' The monitor set is created inside the open transaction so a later failure can roll
            ' it back.
            gmstLearn = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            system.CancelTransaction() : CreateMonitorSet = False : Exit Function
        End Try

        Try
            mpo = DirectCast(gmstLearn.NvOptions, Echelon.LNS.Interop.LcaNvMonitorOptions)
        Catch ex As Exception
            system.CancelTransaction() : CreateMonitorSet = False : Exit Function
        End Try

        Try
            ' The set does an initial fetch, polls at the shared interval, and reports by
            ' exception.
            mpo.GenerateInitialFetch = 1
            mpo.PollInterval = modDefinitions.PollInterval
            mpo.ReportByException = 1
            ' The modified options object is assigned back so the set takes the new settings.
            gmstLearn.NvOptions = mpo
        Catch ex As Exception
            system.CancelTransaction() : CreateMonitorSet = False : Exit Function
        End Try

        Try
            ' The point collection is fetched, but no points are added to it.
            mpts = gmstLearn.NvMonitorPoints
        Catch ex As Exception
            system.CancelTransaction() : CreateMonitorSet = False : Exit Function
        End Try

        'do not save network variables in the file to avoid situation that they are written auto when LoadFile is executed, e. g. nviSetpointOccupCool in ctlDL1SetpointsHeatingCooling

        Try
            system.CommitTransaction()
        Catch ex As Exception
            ' A commit failure returns False without cancelling the transaction.
            CreateMonitorSet = False : Exit Function
        End Try

        CreateMonitorSet = True ' exit if no error occurs

    End Function
	
	'--------------------------------------------------------------------------------
	' event methods
	
	Private Sub cbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboUCPTgeneralCP20.SelectedIndexChanged, cboUCPTgeneralCP21.SelectedIndexChanged, cboUCPTgeneralCP22.SelectedIndexChanged
		' Each of the three combo boxes raises the same event, with this control as the sender.
		RaiseEvent ValueChanged(Me, New EventArgs)
	End Sub
	
	'--------------------------------------------------------------------------------
	' constructor
	
	Public Sub New(ByRef objMainForm As CyneTra.frmMain)
        InitializeComponent()
		
		' Runs after InitializeComponent, so the designer controls exist before the form reference
		' is stored.
		Me.MainForm = objMainForm
		
	End Sub
End Class
