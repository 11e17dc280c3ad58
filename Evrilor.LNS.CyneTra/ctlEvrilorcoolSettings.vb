' A Windows Forms user control that shows and edits the cooling settings of a device's controller
' and watches three of its network variables live. ReadValues asks each configuration property to
' read from the device, then UpdateControls copies those values into pairs of labels and numeric
' up-downs. WriteValues and TransferValues go the other way: they read the numeric controls back
' through modControls.ReadControl, format them into FormattedValuePending strings, and then either
' write them or only flag and mark what differs. Setpoints and fan stage levels are six-field
' semicolon lists; only fields 1 to 3 appear here and fields 4 to 6 are carried over from the
' current value. CreateMonitorSet sets the references that SetMgmtMode, the monitoring checkbox
' and the LNS event handlers read, so it has to be called before them.
Option Strict Off

Imports Echelon.LNS.Interop
Imports Evrilor.General
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra
Imports System.Threading
Imports Evrilor.General.Basic

Friend Class ctlEvrilorcoolSettings
    Inherits System.Windows.Forms.UserControl

#Region "Variablen"

    ''' <summary>
    ''' WithEvents binds OnNodeConnChangeEvent and OnNvMonitorPointUpdateEvent to whichever object
    ''' server CreateMonitorSet assigns here; while this is Nothing, neither handler runs.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    'Declare networkVariable Monitor Points
    Private mnwk As LcaNetwork = Nothing
    ''' <summary>
    ''' System whose transaction wraps CreateMonitorSet and whose handle filters connection change
    ''' events.
    ''' </summary>
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Controller kept by CreateMonitorSet; SetMgmtMode and the monitor update handler read the
    ''' Available flags of its network variables from it.
    ''' </summary>
    Private mobjLonMarkObject As LnsController = Nothing
    ''' <summary>
    ''' Temporary monitor set from CreateMonitorSet; chkMonitoring turns it on and off.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Dim mshtTag As Short
    ''' <summary>
    ''' Tags returned by AddNvMonitorPoint for the three monitored variables; the update handler
    ''' compares each incoming point's Tag against them to pick the text box to fill.
    ''' </summary>
    Private mstrTagnviCoolPriSlave As String
    Private mstrTagnvoCoolPWM As String
    Private mstrTagnvoCoolPrimary As String
    ''' <summary>
    ''' Data point handed to AddNvMonitorPoint with the input variable; the send button writes the
    ''' text box content into it.
    ''' </summary>
    Private mdtpnviCoolPriSlave As LcaDataPoint = Nothing

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Raised by nud_ValueChanged for any of the ten numeric up-downs, and by
    ''' tbx_TextChanged_TextChanged, so a host can react to edits in this control.
    ''' </summary>
    Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Set through the Device property; the connection change handler compares its AppDevice handle
    ''' with the event's target.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' Main form given to the constructor; TransferValues reads its LoadFileFlag to decide whether
    ''' to restage pending values.
    ''' </summary>
    Private mfrmMain As CyneTra.frmMain = Nothing

#End Region

#Region "Public properties"

    ''' <summary>
    ''' Exposes the control's own child collection directly, not a copy made here.
    ''' </summary>
    Public ReadOnly Property InternalControls() As Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Only stores the device; the public methods take their device as a parameter and do not read
    ''' this field.
    ''' </summary>
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property

    Friend Property MainForm As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

#End Region

#Region "Public methods"

    ''' <summary>
    ''' Fills every label/numeric pair from the controller. With PendingValue False it shows
    ''' FormattedValue, what the device holds; with True it shows FormattedValuePending, what
    ''' WriteValues or TransferValues staged. Each UpdateControl call gets the property's Available
    ''' flag and its text, followed by three numbers that differ per property, for example 0, 10 and
    ''' 4 for UCPTcoolXp, and -327.66, 327.67 with 21, 19 or 17 for the three setpoints.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        Dim objLonMarkObject As LnsController

        Dim objException As Exception

        ' This is the only public method here that checks for a missing device; it returns without
        ' touching any control.
        If objDevice Is Nothing Then
            Exit Sub
        End If

        objLonMarkObject = objDevice.Controller

        ' If the headline string or the object name cannot be resolved, the exception is kept in
        ' objException and not used further, so the old headline stays and the value controls are
        ' still filled.
        Try
            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, objLonMarkObject.LonMarkObject.LonMarkObject.Name)
        Catch ex As Exception
            objException = ex
        End Try

        If PendingValue = False Then ' Actual values

            modControls.UpdateControl(Me.lblUCPTcoolMax, Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.Available, objLonMarkObject.UCPTcoolMax.FormattedValue, 0, 100, 100, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolXp, Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.Available, objLonMarkObject.UCPTcoolXp.FormattedValue, 0, 10, 4, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolTn, Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.Available, objLonMarkObject.UCPTcoolTn.FormattedValue, 0, 255, 100, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolMinDay, Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.Available, objLonMarkObject.UCPTcoolMinDay.FormattedValue, 0, 100, 0, Nothing)
            ' GetString picks field n of a semicolon list, counting from 1 as the indices used
            ' here show: for a setpoint list "a;b;c;d;e;f", fields 1, 2 and 3 feed the occupied,
            ' standby and unoccupied controls. All three controls share the single SCPTsetPnts
            ' Available flag.
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolOccup, Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 1, ";"), -327.66D, 327.67D, 21, Nothing)
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolStandBy, Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 2, ";"), -327.66D, 327.67D, 19, Nothing)
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolUnoccupied, Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 3, ";"), -327.66D, 327.67D, 17, Nothing)
            ' Fan stage levels are split the same way; fields 1 to 3 feed the three cooling stage
            ' controls.
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg1, Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 1, ";"), 0, 65535, 0, Nothing)
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg2, Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 2, ";"), 0, 65535, 0, Nothing)
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg3, Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 3, ";"), 0, 65535, 0, Nothing)

        Else
            ' Same calls and numbers as the branch above, but fed from the pending text, so staged
            ' and actual values show on the same controls with the same settings.
            modControls.UpdateControl(Me.lblUCPTcoolMax, Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.Available, objLonMarkObject.UCPTcoolMax.FormattedValuePending, 0, 100, 100, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolXp, Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.Available, objLonMarkObject.UCPTcoolXp.FormattedValuePending, 0, 10, 4, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolTn, Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.Available, objLonMarkObject.UCPTcoolTn.FormattedValuePending, 0, 255, 100, Nothing)
            modControls.UpdateControl(Me.lblUCPTcoolMinDay, Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.Available, objLonMarkObject.UCPTcoolMinDay.FormattedValuePending, 0, 100, 0, Nothing)
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolOccup, Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 1, ";"), -327.66D, 327.67D, 21, Nothing)
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolStandBy, Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 2, ";"), -327.66D, 327.67D, 19, Nothing)
            modControls.UpdateControl(Me.lblSCPTsetPntsCoolUnoccupied, Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.Available, gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValuePending, 3, ";"), -327.66D, 327.67D, 17, Nothing)
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg1, Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 1, ";"), 0, 65535, 0, Nothing)
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg2, Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 2, ";"), 0, 65535, 0, Nothing)
            modControls.UpdateControl(Me.lblUCPTfanStageLevCoolStg3, Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.Available, gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValuePending, 3, ";"), 0, 65535, 0, Nothing)
        End If

        ' Drops only this local reference; the controller itself stays with the device.
        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Refreshes every property this control uses from the device, then shows the actual values
    ''' through UpdateControls. SCPTminRnge, SCPTmaxRnge, UCPTstring40, UCPTstring41 and
    ''' UCPTspEditDelta are also read although no control here shows them. objDevice must not be
    ''' Nothing, since there is no check before Controller is read.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)

        Dim objLonMarkObject As LnsController

        objLonMarkObject = objDevice.Controller

        objLonMarkObject.SCPTminRnge.ReadValue()
        objLonMarkObject.SCPTmaxRnge.ReadValue()
        objLonMarkObject.UCPTstring40.ReadValue()
        objLonMarkObject.UCPTstring41.ReadValue()

        objLonMarkObject.UCPTspEditDelta.ReadValue()

        objLonMarkObject.UCPTcoolMax.ReadValue()
        objLonMarkObject.UCPTcoolXp.ReadValue()
        objLonMarkObject.UCPTcoolTn.ReadValue()
        objLonMarkObject.UCPTcoolMinDay.ReadValue()

        objLonMarkObject.SCPTsetPnts.ReadValue()
        objLonMarkObject.UCPTfanStageLev.ReadValue()

        ' Called without PendingValue, so the controls show the freshly read FormattedValue texts.
        UpdateControls(objDevice)

        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Stages and writes each available property from its control. WhenChangedOnly and
    ''' WhenCheckedOnly are passed through unchanged to every WriteValue call. Properties go in the
    ''' order setpoints, cool max, min day, Xp, Tn, fan stages; a failed ReadControl skips only that
    ''' property.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        ' strPropertyValue is reused for the four single-value properties; s1 to s6 are reused for
        ' both six-field lists.
        Dim strPropertyValue As String = Nothing
        Dim s1 As String = Nothing, s2 As String = Nothing, s3 As String = Nothing, s4 As String = Nothing, s5 As String = Nothing, s6 As String = Nothing

        Dim objLonMarkObject As LnsController

        objLonMarkObject = objDevice.Controller

        ' When SCPTsetPnts is unavailable, s1 to s6 stay Nothing and ReadControl below gets the
        ' False flag.
        If objLonMarkObject.SCPTsetPnts.Available = True Then
            s1 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            s2 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            s3 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            s4 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            s5 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            s6 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        ' AndAlso stops at the first ReadControl that returns False, so the list is written only
        ' when all three setpoint controls pass. s1 to s3 go through ReadControl and s4 to s6 do
        ' not, so fields 4 to 6 go back out as they were read from FormattedValue.
        If modControls.ReadControl(Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.Available, s1) = True AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.Available, s2) = True AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.Available, s3) = True Then
            ' Each field is formatted with two decimals and joined with ";", for example 21, 19
            ' and 17 plus three carried fields give "21.00;19.00;17.00;" and then fields 4 to 6 in
            ' the same form. The pending text must keep all six fields in their original order.
            objLonMarkObject.SCPTsetPnts.FormattedValuePending = Format(CType(s1, Single), "###0.00") & ";" & Format(CType(s2, Single), "###0.00") & ";" & Format(CType(s3, Single), "###0.00") & ";" & Format(CType(s4, Single), "###0.00") & ";" & Format(CType(s5, Single), "###0.00") & ";" & Format(CType(s6, Single), "###0.00")
            objLonMarkObject.SCPTsetPnts.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.Available, strPropertyValue) = True Then
            ' "##0.000" gives three decimals, so 100 becomes "100.000" and 7.5 becomes "7.500".
            objLonMarkObject.UCPTcoolMax.FormattedValuePending = Format(CType(strPropertyValue, Single), "##0.000")
            objLonMarkObject.UCPTcoolMax.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.Available, strPropertyValue) = True Then
            objLonMarkObject.UCPTcoolMinDay.FormattedValuePending = Format(CType(strPropertyValue, Single), "##0.000")
            objLonMarkObject.UCPTcoolMinDay.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.Available, strPropertyValue) = True Then
            ' UCPTcoolXp is staged with two decimals, for example 4 becomes "4.00".
            objLonMarkObject.UCPTcoolXp.FormattedValuePending = Format(CType(strPropertyValue, Single), "##0.00")
            objLonMarkObject.UCPTcoolXp.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.Available, strPropertyValue) = True Then
            ' UCPTcoolTn is staged as ReadControl returns it, with no number formatting.
            objLonMarkObject.UCPTcoolTn.FormattedValuePending = strPropertyValue
            objLonMarkObject.UCPTcoolTn.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        ' Reloads s1 to s6 from the fan stage list. If UCPTfanStageLev is unavailable, they keep
        ' whatever the setpoint step left, but the same False flag then goes to ReadControl below.
        If objLonMarkObject.UCPTfanStageLev.Available = True Then
            s1 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            s2 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            s3 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            s4 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            s5 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            s6 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        If modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.Available, s1) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.Available, s2) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.Available, s3) = True Then
            ' Same six-field join as the setpoints, with three decimals per field, for example a
            ' stage value of 2 becomes "2.000".
            objLonMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CType(s1, Single), "##0.000") & ";" & Format(CType(s2, Single), "##0.000") & ";" & Format(CType(s3, Single), "##0.000") & ";" & Format(CType(s4, Single), "##0.000") & ";" & Format(CType(s5, Single), "##0.000") & ";" & Format(CType(s6, Single), "##0.000")
            objLonMarkObject.UCPTfanStageLev.WriteValue(WhenChangedOnly:=WhenChangedOnly, WhenCheckedOnly:=WhenCheckedOnly)
        End If

        ' Shows the device's values again after the writes, not the pending texts.
        UpdateControls(objDevice)

        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Adds one Value row per available parameter to objDeviceInformation.Parameters, each with the
    ''' device name, the headline, a section label, the parameter label and the numeric control's
    ''' value as text. ReadControl serves only as the availability check here; the strings it fills
    ''' are not used. Rows come in the order Xp, Tn, max, min day, the three fan stages under the
    ''' general settings label, then the three setpoints under the setpoints label.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)

        Dim s1 As String = Nothing, s2 As String = Nothing, s3 As String = Nothing, s4 As String = Nothing

        Dim objLonMarkObject As LnsController

        objLonMarkObject = objDevice.Controller

        If modControls.ReadControl(Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.Available, s1) = True Then
            ' CType of the control's Decimal value to String follows the current culture, so the
            ' decimal separator can differ from the "." used elsewhere.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTcoolXp.Text, CType(Me.nudUCPTcoolXp.Value, String)))
        End If
        If modControls.ReadControl(Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.Available, s1) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTcoolTn.Text, CType(Me.nudUCPTcoolTn.Value, String)))
        End If
        If modControls.ReadControl(Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.Available, s1) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTcoolMax.Text, CType(Me.nudUCPTcoolMax.Value, String)))
        End If
        If modControls.ReadControl(Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.Available, s1) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTcoolMinDay.Text, CType(Me.nudUCPTcoolMinDay.Value, String)))
        End If

        ' Fan stage rows are added as a group of three, and only when all three ReadControl calls
        ' pass.
        If modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.Available, s1) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.Available, s2) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.Available, s3) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTfanStageLevCoolStg1.Text, CType(Me.nudUCPTfanStageLevCoolStg1.Value, String)))
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTfanStageLevCoolStg2.Text, CType(Me.nudUCPTfanStageLevCoolStg2.Value, String)))
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblUCPTfanStageLevCoolStg3.Text, CType(Me.nudUCPTfanStageLevCoolStg3.Value, String)))
        End If

        If modControls.ReadControl(Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.Available, s1) AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.Available, s2) AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.Available, s3) Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblSetpointsSettings.Text, Me.lblSCPTsetPntsCoolOccup.Text, CType(Me.nudSCPTsetPntsCoolOccup.Value, String)))
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblSetpointsSettings.Text, Me.lblSCPTsetPntsCoolStandBy.Text, CType(Me.nudSCPTsetPntsCoolStandBy.Value, String)))
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblSetpointsSettings.Text, Me.lblSCPTsetPntsCoolUnoccupied.Text, CType(Me.nudSCPTsetPntsCoolUnoccupied.Value, String)))
        End If

        objLonMarkObject = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when at least one property has UpdateRequired after staging, and marks each
    ''' control through MarkControl with that flag. blnReturn only ever goes from False to True, so
    ''' one changed property is enough. Unlike WriteValues, nothing is sent to the device here.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        Dim blnReturn As Boolean, strControlValue As String = Nothing
        Dim s1 As String = Nothing, s2 As String = Nothing, s3 As String = Nothing, s4 As String = Nothing, s5 As String = Nothing, s6 As String = Nothing
        Dim objLonMarkObject As LnsController

        blnReturn = False

        ' objDevice and mfrmMain must both be set; neither is checked before use.
        objLonMarkObject = objDevice.Controller

        If objLonMarkObject.SCPTsetPnts.Available = True Then
            s1 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 1, ";")
            s2 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 2, ";")
            s3 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 3, ";")
            s4 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 4, ";")
            s5 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 5, ";")
            s6 = gobjStrings.GetString(objLonMarkObject.SCPTsetPnts.FormattedValue, 6, ";")
        End If

        If modControls.ReadControl(Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.Available, s1) = True AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.Available, s2) = True AndAlso modControls.ReadControl(Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.Available, s3) = True Then
            ' While the main form's LoadFileFlag is set, the pending value is left as it is and
            ' not overwritten from the control; UpdateRequired is still checked and the controls
            ' still marked.
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' Same six-field format as in WriteValues: two decimals per field, fields 4 to 6
                ' carried over from FormattedValue.
                objLonMarkObject.SCPTsetPnts.FormattedValuePending = Format(CType(s1, Single), "###0.00") & ";" & Format(CType(s2, Single), "###0.00") & ";" & Format(CType(s3, Single), "###0.00") & ";" & Format(CType(s4, Single), "###0.00") & ";" & Format(CType(s5, Single), "###0.00") & ";" & Format(CType(s6, Single), "###0.00")
            End If
            If objLonMarkObject.SCPTsetPnts.UpdateRequired = True Then blnReturn = True
            ' All three setpoint controls share one flag because the whole list is a single
            ' property.
            modControls.MarkControl(Me.nudSCPTsetPntsCoolOccup, objLonMarkObject.SCPTsetPnts.UpdateRequired)
            modControls.MarkControl(Me.nudSCPTsetPntsCoolStandBy, objLonMarkObject.SCPTsetPnts.UpdateRequired)
            modControls.MarkControl(Me.nudSCPTsetPntsCoolUnoccupied, objLonMarkObject.SCPTsetPnts.UpdateRequired)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.Available, strControlValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' "#0.000" gives the same text as "##0.000" in WriteValues, since extra integer
                ' digits are always shown: 100 gives "100.000" with either pattern.
                objLonMarkObject.UCPTcoolMax.FormattedValuePending = Format(CType(strControlValue, Single), "#0.000")
            End If
            If objLonMarkObject.UCPTcoolMax.UpdateRequired = True Then blnReturn = True
            modControls.MarkControl(Me.nudUCPTcoolMax, objLonMarkObject.UCPTcoolMax.UpdateRequired)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.Available, strControlValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                objLonMarkObject.UCPTcoolMinDay.FormattedValuePending = Format(CType(strControlValue, Single), "#0.000")
            End If
            If objLonMarkObject.UCPTcoolMinDay.UpdateRequired = True Then blnReturn = True
            modControls.MarkControl(Me.nudUCPTcoolMinDay, objLonMarkObject.UCPTcoolMinDay.UpdateRequired)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.Available, strControlValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' Two decimals, matching WriteValues: 4 gives "4.00".
                objLonMarkObject.UCPTcoolXp.FormattedValuePending = Format(CType(strControlValue, Single), "#0.00")
            End If
            If objLonMarkObject.UCPTcoolXp.UpdateRequired = True Then blnReturn = True
            modControls.MarkControl(Me.nudUCPTcoolXp, objLonMarkObject.UCPTcoolXp.UpdateRequired)
        End If

        If modControls.ReadControl(Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.Available, strControlValue) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' As in WriteValues, Tn is staged without formatting.
                objLonMarkObject.UCPTcoolTn.FormattedValuePending = strControlValue
            End If
            If objLonMarkObject.UCPTcoolTn.UpdateRequired = True Then blnReturn = True
            modControls.MarkControl(Me.nudUCPTcoolTn, objLonMarkObject.UCPTcoolTn.UpdateRequired)
        End If

        ' As in WriteValues, s1 to s6 keep the setpoint fields if the fan stage property is
        ' unavailable, but ReadControl then gets the False flag.
        If objLonMarkObject.UCPTfanStageLev.Available = True Then
            s1 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 1, ";")
            s2 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 2, ";")
            s3 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 3, ";")
            s4 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 4, ";")
            s5 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 5, ";")
            s6 = gobjStrings.GetString(objLonMarkObject.UCPTfanStageLev.FormattedValue, 6, ";")
        End If

        If modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.Available, s1) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.Available, s2) = True AndAlso modControls.ReadControl(Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.Available, s3) = True Then
            If mfrmMain.LoadFileFlag = True Then
            Else
                ' "###0.000" gives the same text as the "##0.000" used in WriteValues, for example
                ' 2 gives "2.000".
                objLonMarkObject.UCPTfanStageLev.FormattedValuePending = Format(CType(s1, Single), "###0.000") & ";" & Format(CType(s2, Single), "###0.000") & ";" & Format(CType(s3, Single), "###0.000") & ";" & Format(CType(s4, Single), "###0.000") & ";" & Format(CType(s5, Single), "###0.000") & ";" & Format(CType(s6, Single), "###0.000")
            End If
            If objLonMarkObject.UCPTfanStageLev.UpdateRequired = True Then blnReturn = True
            modControls.MarkControl(Me.nudUCPTfanStageLevCoolStg1, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
            modControls.MarkControl(Me.nudUCPTfanStageLevCoolStg2, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
            modControls.MarkControl(Me.nudUCPTfanStageLevCoolStg3, objLonMarkObject.UCPTfanStageLev.UpdateRequired)
        End If

        objLonMarkObject = Nothing

        Return blnReturn

    End Function

    ''' <summary>
    ''' Adds one container named rootName under parentContainer and, inside it, one Parameter per
    ''' available property. Each parameter's text has the form "label value [config property name]",
    ''' built from the values currently in the controls rather than from the device. The setpoint
    ''' entry joins its three values with " | ", and the fan stage entry joins label and value for
    ''' each stage. The container is added even when no property is available.
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        Dim objContainer As Container = Nothing

        objContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        parentContainer.Containers.Add(objContainer)

        With objDevice.Controller
            If .SCPTsetPnts.Available = True Then objContainer.Parameters.Add(New Parameter(.SCPTsetPnts.ConfigProperty.Name, Me.lblSetpointsSettings.Text & " " & Me.nudSCPTsetPntsCoolOccup.Value & " | " & Me.nudSCPTsetPntsCoolStandBy.Value & " | " & Me.nudSCPTsetPntsCoolUnoccupied.Value & " [" & .SCPTsetPnts.ConfigProperty.Name & "]", False, .SCPTsetPnts))

            If .UCPTcoolMax.Available = True Then objContainer.Parameters.Add(New Parameter(.UCPTcoolMax.ConfigProperty.Name, Me.lblUCPTcoolMax.Text & " " & Me.nudUCPTcoolMax.Value & " [" & .UCPTcoolMax.ConfigProperty.Name & "]", False, .UCPTcoolMax))
            If .UCPTcoolMinDay.Available = True Then objContainer.Parameters.Add(New Parameter(.UCPTcoolMinDay.ConfigProperty.Name, Me.lblUCPTcoolMinDay.Text & " " & Me.nudUCPTcoolMinDay.Value & " [" & .UCPTcoolMinDay.ConfigProperty.Name & "]", False, .UCPTcoolMinDay))

            If .UCPTcoolXp.Available = True Then objContainer.Parameters.Add(New Parameter(.UCPTcoolXp.ConfigProperty.Name, Me.lblUCPTcoolXp.Text & " " & Me.nudUCPTcoolXp.Value & " [" & .UCPTcoolXp.ConfigProperty.Name & "]", False, .UCPTcoolXp))
            If .UCPTcoolTn.Available = True Then objContainer.Parameters.Add(New Parameter(.UCPTcoolTn.ConfigProperty.Name, Me.lblUCPTcoolTn.Text & " " & Me.nudUCPTcoolTn.Value & " [" & .UCPTcoolTn.ConfigProperty.Name & "]", False, .UCPTcoolTn))

            If .UCPTfanStageLev.Available = True Then objContainer.Parameters.Add(New Parameter(.UCPTfanStageLev.ConfigProperty.Name, Me.lblUCPTfanStageLevCoolStg1.Text & " " & Me.nudUCPTfanStageLevCoolStg1.Value & " | " & Me.lblUCPTfanStageLevCoolStg2.Text & " " & Me.nudUCPTfanStageLevCoolStg2.Value & " | " & Me.lblUCPTfanStageLevCoolStg3.Text & " " & Me.nudUCPTfanStageLevCoolStg3.Value & " |  [" & .UCPTfanStageLev.ConfigProperty.Name & "]", False, .UCPTfanStageLev))

        End With

    End Sub

    ''' <summary>
    ''' Builds a temporary monitor set for nviCoolPriSlave, nvoCoolPrimary and nvoCoolPWM inside a
    ''' system transaction. The references passed in are stored first, so they are replaced even
    ''' when a later step fails. Any failure after StartTransaction cancels the transaction; a
    ''' failed commit does not. Each Exit Function returns the default False, since retVal itself is
    ''' never returned; only a completed commit returns True. A second call replaces mmst and the
    ''' three tags.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean

        'Boolean used to return if the monitor is created successfully
        Dim retVal As Boolean

        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = lns
        mnwk = network
        msys = system

        'Start a transaction
        Try
            system.StartTransaction()
        Catch ex As Exception
            retVal = False
            Exit Function
        End Try

        'Create a temporary monitor set
        Try
            ' mmst keeps this set even if a later step cancels the transaction.
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            system.CancelTransaction()
            retVal = False
            Exit Function
        End Try

        'Get the Nv Monitor Options
        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            system.CancelTransaction()
            retVal = False
            Exit Function
        End Try

        'Setup the values
        Try
            ' The initial fetch should supply a first value as soon as monitoring starts; with
            ' report by exception set, updates come on change, polled at
            ' modDefinitions.PollInterval.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1
            ' Writes the modified options back to the set so they apply to the points added next.
            mmst.NvOptions = mnvmo
        Catch ex As Exception
            system.CancelTransaction()
            retVal = False
            Exit Function
        End Try

        'Add the Nv Monitor Point
        Try
            objMonitorPoints = mmst.NvMonitorPoints

            ' The returned tags are what mlns_OnNvMonitorPointUpdateEvent matches against; only
            ' the input variable also gets the data point field, the two outputs get Nothing.
            mstrTagnviCoolPriSlave = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviCoolPriSlave, mdtpnviCoolPriSlave)

            mstrTagnvoCoolPrimary = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nvoCoolPrimary, Nothing)
            mstrTagnvoCoolPWM = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nvoCoolPWM, Nothing)

        Catch ex As Exception
            system.CancelTransaction()
            retVal = False
            Exit Function
        End Try

        Try
            system.CommitTransaction()
        Catch ex As Exception
            retVal = False
            Exit Function
        End Try

        Return True

    End Function

    ''' <summary>
    ''' The image and text pair for management mode and device state is chosen here. Only the
    ''' propagate-updates mode with the device in the configured online state counts as online. That
    ''' flag then sets whether monitoring and the send button can be used.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)

        ' lnsStateInvalid matches no LnsConstDeviceStates value that is tested. If reading the state fails, the
        ' device is therefore treated as offline.
        Dim deviceState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim online As Boolean = False
        Dim objException As Exception

        'set the right images for MgmtMode
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                Me.picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Onnet", True, True)
                ' The device state is read only in this mode; a failure leaves lnsStateInvalid and
                ' the exception in objException, which is not used further.
                Try : deviceState = CType(device.AppDevice.State, LnsConstDeviceStates) : Catch ex As Exception : objException = ex : End Try
                If deviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    Me.picDeviceState.Image = My.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Online", True, True)
                    online = True
                Else
                    Me.picDeviceState.Image = My.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                Me.picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblMgmtModeText.Offnet", True, True)
                'not onnet so we set the device-state-image to offline
                Me.picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlEvrilorSensorSettings.lblDeviceStateText.Offline", True, True)

        End Select

        'change enable of monitoring point
        Me.chkMonitoring.Enabled = online

        ' The send button is changed only when nviCoolPriSlave exists; otherwise its Enabled state
        ' is left as it is. mobjLonMarkObject must have been set by CreateMonitorSet.
        If mobjLonMarkObject.nviCoolPriSlave.Available = True Then Me.btnnviCoolPriSlave.Enabled = online

        ' Unchecking raises chkMonitoring_CheckedChanged only if the box was checked, which
        ' disables the monitor set and clears the three value boxes.
        If online = False Then Me.chkMonitoring.Checked = False

    End Sub

    ''' <summary>
    ''' Checking enables the monitor set and then each of its points, which the collection indexes
    ''' from 1 to Count. Unchecking disables only the set, not the single points, and clears the
    ''' three value text boxes. Any exception, including an mmst that CreateMonitorSet never set, is
    ''' shown in a message box and the checkbox keeps its new state.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged

        Dim iMonitor As Integer = 0
        Dim MonitorPoint As LcaNvMonitorPoint = Nothing
        Dim ex As Exception
        Dim MonitorPoints As LcaNvMonitorPoints = Nothing

        ' ##################################################################################################
        Try
            If chkMonitoring.Checked = True Then
                mmst.Enable(True)
                MonitorPoints = mmst.NvMonitorPoints
                For iMonitor = 1 To MonitorPoints.Count
                    MonitorPoint = MonitorPoints(iMonitor)
                    MonitorPoint.Enable(True)
                Next iMonitor
            Else
                mmst.Enable(False)
                txtnviCoolPriSlave.Text = Nothing
                txtnvoCoolPrimary.Text = Nothing
                txtnvoCoolPWM.Text = Nothing
            End If
        Catch ex
            MsgBox(ex.Message)
        End Try
        ' ##################################################################################################

    End Sub

    ''' <summary>
    ''' Passes on only events for this network, system and device. The handle tests follow the
    ''' Nothing tests, so they never run on a missing object. After the filters no further step
    ''' runs. mobjDevice must be set through the Device property before such an event arrives.
    ''' </summary>
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        If mnwk Is Nothing Then Exit Sub
        If (mnwk.Handle <> NetworkHandle) Then Exit Sub
        If msys Is Nothing Then Exit Sub
        If (msys.Handle <> SystemHandle) Then Exit Sub
        If mobjDevice.AppDevice Is Nothing Then Exit Sub
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then Exit Sub

    End Sub

    ''' <summary>
    ''' Routes each monitor update to its text box by comparing the point's Tag with the tags stored
    ''' by CreateMonitorSet. If the sender cannot be used as a monitor point or has no readable tag,
    ''' the update is ignored. With Option Strict Off, the Object arguments are converted by late
    ''' binding. Case order matters: the first matching tag wins.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim MonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing
        Dim monitorTag As String = Nothing

        Try
            MonitorPoint = NvMonitorPoint
            monitorTag = MonitorPoint.Tag
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case monitorTag
            Case mstrTagnviCoolPriSlave
                'Create the local variable
                objDataPoint = DataPoint
                ' The shown text is the data point's FormattedValue; the trailing zeros are passed
                ' for all three monitored values alike.
                modControls.UpdateControl(lblnviCoolPriSlave, txtnviCoolPriSlave, mobjLonMarkObject.nviCoolPriSlave.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoCoolPrimary
                'Create the local variable
                objDataPoint = DataPoint
                modControls.UpdateControl(lblnvoCoolPrimary, txtnvoCoolPrimary, mobjLonMarkObject.nvoCoolPrimary.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)
            Case mstrTagnvoCoolPWM
                'Create the local variable
                objDataPoint = DataPoint
                modControls.UpdateControl(lblnvoCoolPWM, txtnvoCoolPWM, mobjLonMarkObject.nvoCoolPWM.Available, objDataPoint.FormattedValue, 0, 0, 0, Nothing)
            ' Updates from points with other tags, such as from other controls sharing the object
            ' server, fall through here unchanged.
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' One handler for all ten numeric up-downs; each change raises one ValueChanged with this
    ''' control as sender, whatever up-down changed.
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudUCPTcoolMax.ValueChanged, nudUCPTcoolMinDay.ValueChanged, nudUCPTcoolXp.ValueChanged, nudUCPTcoolTn.ValueChanged, nudSCPTsetPntsCoolOccup.ValueChanged, nudSCPTsetPntsCoolStandBy.ValueChanged, nudSCPTsetPntsCoolUnoccupied.ValueChanged, nudUCPTfanStageLevCoolStg1.ValueChanged, nudUCPTfanStageLevCoolStg2.ValueChanged, nudUCPTfanStageLevCoolStg3.ValueChanged
        RaiseEvent ValueChanged(Me, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached with AddHandler.
    ''' </summary>
    Private Sub tbx_TextChanged_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ValueChanged(Me, New System.EventArgs())
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize

        Dim iPadding As Integer = 0

        iPadding = Me.pnlGeneralSettingsControls.Width - 501

    End Sub

    Private Sub btnnviCoolPriSlave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviCoolPriSlave.Click
        Try
            ' The text is passed to the data point unchanged. Any exception, including a missing
            ' data point, is shown in a message box.
            mdtpnviCoolPriSlave.FormattedValue = txtnviCoolPriSlave.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent has to come first because it creates every control the methods above
    ''' use; mfrmMain is set here so TransferValues can read LoadFileFlag.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mfrmMain = mainForm

    End Sub

End Class
