' Shows and edits two groups of values for one device's node object: eight nviMessage rows with a
' text box and a send button each, and eight UCPTstring rows of text boxes only. UpdateControls
' fills the UI from objDevice.NodeObject. ReadValues, WriteValues, TransferValues, PrintValues and
' CreateParameterCopyEntries move the UCPTstring text between the boxes, the node object, a
' DeviceInformation report and a parameter container. The nviMessage rows are live:
' CreateMonitorSet builds a temporary monitor set and stores the node object, data points and tags
' in fields. SetMgmtMode, the monitoring check box, the update event handler and the send buttons
' all rely on those fields, so CreateMonitorSet must run before any of them.
Imports Echelon.LNS.Interop

Imports Evrilor.LNS.Interop
Imports Evrilor.Logger
Imports Evrilor.General
Imports Evrilor.General.Basic

''' <summary>
''' The two row groups are handled differently. UCPTstring values are staged through
''' FormattedValuePending and written with WriteValue. nviMessage values arrive only through monitor
''' events and leave only through the data point fields.
''' </summary>
Friend Class ctlThanosMessageSettings
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Declared WithEvents so that mlns_OnNvMonitorPointUpdateEvent is attached to whatever server
    ''' CreateMonitorSet assigns. While the field is Nothing, no update events reach this control.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer = Nothing
    ''' <summary>
    ''' Assigned by CreateMonitorSet together with mlns and msys, from the same arguments.
    ''' </summary>
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Assigned only in CreateMonitorSet. SetMgmtMode and the update handler read the Available
    ''' flags through this field, so they need CreateMonitorSet to have run first.
    ''' </summary>
    Private mobjLonMarkObject As LnsNodeObject = Nothing
    ''' <summary>
    ''' Created inside the transaction in CreateMonitorSet. chkMonitoring enables and disables the
    ''' whole set through it.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    ''' <summary>
    ''' Holds the options object read from mmst. It is changed and then assigned back to
    ''' mmst.NvOptions.
    ''' </summary>
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Receives the value returned by AddNvMonitorPoint for the matching nviMessage row. The update
    ''' handler compares each incoming monitor point's Tag against these eight fields. Select Case
    ''' takes the first matching Case, so if two tags were equal only the earlier row would be
    ''' updated.
    ''' </summary>
    Private mstrTagnviMessage1 As String
    Private mstrTagnviMessage2 As String
    Private mstrTagnviMessage3 As String
    Private mstrTagnviMessage4 As String
    Private mstrTagnviMessage5 As String
    Private mstrTagnviMessage6 As String
    Private mstrTagnviMessage7 As String
    Private mstrTagnviMessage8 As String
    ''' <summary>
    ''' Handed to AddNvMonitorPoint together with the matching tag field. The send button for the
    ''' same row writes the text box content through this data point.
    ''' </summary>
    Private mdtpnviMessage1 As LcaDataPoint = Nothing
    Private mdtpnviMessage2 As LcaDataPoint = Nothing
    Private mdtpnviMessage3 As LcaDataPoint = Nothing
    Private mdtpnviMessage4 As LcaDataPoint = Nothing
    Private mdtpnviMessage5 As LcaDataPoint = Nothing
    Private mdtpnviMessage6 As LcaDataPoint = Nothing
    Private mdtpnviMessage7 As LcaDataPoint = Nothing
    Private mdtpnviMessage8 As LcaDataPoint = Nothing
    ''' <summary>
    ''' Raised only from txt_TextChanged, so only edits to the UCPTstring boxes raise it. Changes in
    ''' the nviMessage boxes do not.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Only the Device property reads or writes this field. The methods below take the device as a
    ''' parameter instead.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' TransferValues reads LoadFileFlag through this field, so it must be set before
    ''' TransferValues is called.
    ''' </summary>
    Private mfrmMain As Evrilor.LNS.CyneTra.frmMain = Nothing

    ''' <summary>
    ''' Returns the control's own Controls collection, not a copy. Callers that add or remove items
    ''' change this control's children directly.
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

    ''' <summary>
    ''' The form is only stored, so the ByRef has no effect here. InitializeComponent runs first
    ''' because every handler and method touches designer-created controls.
    ''' </summary>
    Public Sub New(ByRef objMainForm As Evrilor.LNS.CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        mfrmMain = objMainForm
    End Sub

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
    ''' Returns silently for Nothing. Each row is refreshed through UpdateControl with its label,
    ''' its text box and the Available flag of its property. PendingValue chooses whether the
    ''' UCPTstring boxes show the stored value or the staged one.
    ''' </summary>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        If objDevice Is Nothing Then
            Exit Sub
        End If

        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        ' The headline needs the name three objects deep. Any failure on the way is swallowed, and
        ' the label keeps its previous text.
        Try
            ' PlaceHolder fills the localized headline template with the LonMarkObject's name.
            lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosMessageSettings.lblHeadline.Text").Text, objLonMarkObject.LonMarkObject.LonMarkObject.Name)
        Catch ex As Exception
        End Try

        ' The message rows always get an empty value string here. Their real content comes only
        ' from monitor updates. Each row's button is passed along with it, while the UCPTstring
        ' rows pass Nothing. The three Decimal arguments are zero for every text row in this
        ' control.
        UpdateControl(lblnviMessage1, txtnviMessage1, objLonMarkObject.nviMessage1.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage1)
        UpdateControl(lblnviMessage2, txtnviMessage2, objLonMarkObject.nviMessage2.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage2)
        UpdateControl(lblnviMessage3, txtnviMessage3, objLonMarkObject.nviMessage3.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage3)
        UpdateControl(lblnviMessage4, txtnviMessage4, objLonMarkObject.nviMessage4.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage4)
        UpdateControl(lblnviMessage5, txtnviMessage5, objLonMarkObject.nviMessage5.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage5)
        UpdateControl(lblnviMessage6, txtnviMessage6, objLonMarkObject.nviMessage6.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage6)
        UpdateControl(lblnviMessage7, txtnviMessage7, objLonMarkObject.nviMessage7.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage7)
        UpdateControl(lblnviMessage8, txtnviMessage8, objLonMarkObject.nviMessage8.Available, "", Decimal.Zero, Decimal.Zero, Decimal.Zero, btnnviMessage8)

        ' False shows FormattedValue. True shows FormattedValuePending, which WriteValues and
        ' TransferValues set from the boxes, so staged edits stay visible after a refresh.
        ' ReadValues and WriteValues both call with the default False.
        If PendingValue = False Then
            UpdateControl(lblUCPTstring30, txtUCPTstring30, objLonMarkObject.UCPTstring30.Available, objLonMarkObject.UCPTstring30.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring31, txtUCPTstring31, objLonMarkObject.UCPTstring31.Available, objLonMarkObject.UCPTstring31.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring32, txtUCPTstring32, objLonMarkObject.UCPTstring32.Available, objLonMarkObject.UCPTstring32.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring33, txtUCPTstring33, objLonMarkObject.UCPTstring33.Available, objLonMarkObject.UCPTstring33.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring34, txtUCPTstring34, objLonMarkObject.UCPTstring34.Available, objLonMarkObject.UCPTstring34.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring35, txtUCPTstring35, objLonMarkObject.UCPTstring35.Available, objLonMarkObject.UCPTstring35.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring36, txtUCPTstring36, objLonMarkObject.UCPTstring36.Available, objLonMarkObject.UCPTstring36.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring37, txtUCPTstring37, objLonMarkObject.UCPTstring37.Available, objLonMarkObject.UCPTstring37.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
        Else
            UpdateControl(lblUCPTstring30, txtUCPTstring30, objLonMarkObject.UCPTstring30.Available, objLonMarkObject.UCPTstring30.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring31, txtUCPTstring31, objLonMarkObject.UCPTstring31.Available, objLonMarkObject.UCPTstring31.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring32, txtUCPTstring32, objLonMarkObject.UCPTstring32.Available, objLonMarkObject.UCPTstring32.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring33, txtUCPTstring33, objLonMarkObject.UCPTstring33.Available, objLonMarkObject.UCPTstring33.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring34, txtUCPTstring34, objLonMarkObject.UCPTstring34.Available, objLonMarkObject.UCPTstring34.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring35, txtUCPTstring35, objLonMarkObject.UCPTstring35.Available, objLonMarkObject.UCPTstring35.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring36, txtUCPTstring36, objLonMarkObject.UCPTstring36.Available, objLonMarkObject.UCPTstring36.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            UpdateControl(lblUCPTstring37, txtUCPTstring37, objLonMarkObject.UCPTstring37.Available, objLonMarkObject.UCPTstring37.FormattedValuePending, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
        End If

        ' Clears only the local reference. The node object itself still belongs to the device.
        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Unlike UpdateControls there is no Nothing check, so the device must be set. The eight reads
    ''' run in order. An exception from one read stops the later reads and skips the refresh. The
    ''' boxes are refreshed only after all eight reads succeed.
    ''' </summary>
    Public Sub ReadValues(ByRef objDevice As Device)
        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        objLonMarkObject.UCPTstring30.ReadValue()
        objLonMarkObject.UCPTstring31.ReadValue()
        objLonMarkObject.UCPTstring32.ReadValue()
        objLonMarkObject.UCPTstring33.ReadValue()
        objLonMarkObject.UCPTstring34.ReadValue()
        objLonMarkObject.UCPTstring35.ReadValue()
        objLonMarkObject.UCPTstring36.ReadValue()
        objLonMarkObject.UCPTstring37.ReadValue()

        UpdateControls(objDevice)

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' For each UCPTstring row, the box content is staged as the pending value and written at once.
    ''' Both flags pass unchanged to each WriteValue call. At the end the boxes are refreshed from
    ''' FormattedValue, not from the pending values.
    ''' </summary>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        ' Reused across all eight rows, and passed to ReadControl before each staging step.
        Dim strValue As String = Nothing
        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        ' A False result from ReadControl skips the row completely: nothing is staged or written
        ' for it. This gate is the same in WriteValues, PrintValues and TransferValues.
        If ReadControl(txtUCPTstring30, objLonMarkObject.UCPTstring30.Available, strValue) = True Then
            objLonMarkObject.UCPTstring30.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring30.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring31, objLonMarkObject.UCPTstring31.Available, strValue) = True Then
            objLonMarkObject.UCPTstring31.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring31.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring32, objLonMarkObject.UCPTstring32.Available, strValue) = True Then
            objLonMarkObject.UCPTstring32.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring32.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring33, objLonMarkObject.UCPTstring33.Available, strValue) = True Then
            objLonMarkObject.UCPTstring33.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring33.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring34, objLonMarkObject.UCPTstring34.Available, strValue) = True Then
            objLonMarkObject.UCPTstring34.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring34.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring35, objLonMarkObject.UCPTstring35.Available, strValue) = True Then
            objLonMarkObject.UCPTstring35.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring35.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring36, objLonMarkObject.UCPTstring36.Available, strValue) = True Then
            objLonMarkObject.UCPTstring36.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring36.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        If ReadControl(txtUCPTstring37, objLonMarkObject.UCPTstring37.Available, strValue) = True Then
            objLonMarkObject.UCPTstring37.FormattedValuePending = strValue
            objLonMarkObject.UCPTstring37.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        UpdateControls(objDevice)

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Adds one entry to objDeviceInformation.Parameters per row that passes ReadControl, in row
    ''' order 30 to 37. Nothing is written to the device.
    ''' </summary>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)
        'Benötigte Variablen deklarieren
        Dim strValue As String = Nothing
        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        'Werte einlesen und in Objekt schreiben, sofern Netzwerkzugang gegeben ist
        If ReadControl(txtUCPTstring30, objLonMarkObject.UCPTstring30.Available, strValue) = True Then
            ' Each entry holds the device name, the headline, the section label, the row label and
            ' the box text. It uses txtUCPTstring30.Text directly rather than strValue, so
            ' ReadControl here serves only as the gate.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring30.Text, txtUCPTstring30.Text))
        End If
        If ReadControl(txtUCPTstring31, objLonMarkObject.UCPTstring31.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring31.Text, txtUCPTstring31.Text))
        End If
        If ReadControl(txtUCPTstring32, objLonMarkObject.UCPTstring32.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring32.Text, txtUCPTstring32.Text))
        End If
        If ReadControl(txtUCPTstring33, objLonMarkObject.UCPTstring33.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring33.Text, txtUCPTstring33.Text))
        End If
        If ReadControl(txtUCPTstring34, objLonMarkObject.UCPTstring34.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring34.Text, txtUCPTstring34.Text))
        End If
        If ReadControl(txtUCPTstring35, objLonMarkObject.UCPTstring35.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring35.Text, txtUCPTstring35.Text))
        End If
        If ReadControl(txtUCPTstring36, objLonMarkObject.UCPTstring36.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring36.Text, txtUCPTstring36.Text))
        End If
        If ReadControl(txtUCPTstring37, objLonMarkObject.UCPTstring37.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(objDevice.AppDevice.Name, lblHeadline.Text, lblMessageSettings.Text, lblUCPTstring37.Text, txtUCPTstring37.Text))
        End If

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' Stages each row whose ReadControl succeeds and marks its text box. Returns True when at
    ''' least one row reports UpdateRequired afterwards. Rows never stop early, so every available
    ''' box gets marked. Example: if only UCPTstring33 reports UpdateRequired, binTransMade turns
    ''' True at that row, stays True through rows 34 to 37, and the function returns True.
    ''' </summary>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        'Benötigte Variablen deklarieren
        Dim strValue As String = Nothing
        ' Nothing already yields False for a Boolean. The next assignment states that start value
        ' explicitly.
        Dim binTransMade As Boolean = Nothing

        binTransMade = False

        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        If ReadControl(txtUCPTstring30, objLonMarkObject.UCPTstring30.Available, strValue) = True Then
            ' While LoadFileFlag is True the pending value is left as it is, so a value staged
            ' elsewhere is not overwritten by the box. UpdateRequired is still checked and shown.
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring30.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring30.UpdateRequired = True Then binTransMade = True
            ' MarkControl gets the flag whether it is True or False, so the mark on the box
            ' follows the current UpdateRequired state.
            MarkControl(txtUCPTstring30, objLonMarkObject.UCPTstring30.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring31, objLonMarkObject.UCPTstring31.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring31.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring31.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring31, objLonMarkObject.UCPTstring31.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring32, objLonMarkObject.UCPTstring32.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring32.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring32.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring32, objLonMarkObject.UCPTstring32.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring33, objLonMarkObject.UCPTstring33.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring33.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring33.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring33, objLonMarkObject.UCPTstring33.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring34, objLonMarkObject.UCPTstring34.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring34.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring34.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring34, objLonMarkObject.UCPTstring34.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring35, objLonMarkObject.UCPTstring35.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring35.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring35.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring35, objLonMarkObject.UCPTstring35.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring36, objLonMarkObject.UCPTstring36.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring36.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring36.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring36, objLonMarkObject.UCPTstring36.UpdateRequired)
        End If
        If ReadControl(txtUCPTstring37, objLonMarkObject.UCPTstring37.Available, strValue) = True Then
            If mfrmMain.LoadFileFlag = False Then objLonMarkObject.UCPTstring37.FormattedValuePending = strValue
            If objLonMarkObject.UCPTstring37.UpdateRequired = True Then binTransMade = True
            MarkControl(txtUCPTstring37, objLonMarkObject.UCPTstring37.UpdateRequired)
        End If

        objLonMarkObject = Nothing

        Return binTransMade
    End Function

    ''' <summary>
    ''' Builds one container named rootName for this node object and adds it to parentContainer
    ''' before any parameters are added. A device with no available UCPTstring rows therefore still
    ''' adds an empty container. Availability alone gates each row here, not ReadControl. Each
    ''' Parameter keeps a reference to the property object itself, together with a display text. For
    ''' label A, box text B and config property name C, the display text is "A B [C]".
    ''' </summary>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        'Containerobjekt vorbereiten
        Dim objTempContainer As Container = Nothing
        ' rootName serves as both of the first two Container arguments. The controller comes from
        ' the device.
        objTempContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)

        'Neuen Container in Parameter Copy Kategorie einfügen
        parentContainer.Containers.Add(objTempContainer)

        'Variablen deklarieren
        Dim objLonMarkObject As LnsNodeObject = objDevice.NodeObject

        If objLonMarkObject.UCPTstring30.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring30.ConfigProperty.Name, lblUCPTstring30.Text & " " & txtUCPTstring30.Text & " [" & objLonMarkObject.UCPTstring30.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring30))
        End If
        If objLonMarkObject.UCPTstring31.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring31.ConfigProperty.Name, lblUCPTstring31.Text & " " & txtUCPTstring31.Text & " [" & objLonMarkObject.UCPTstring31.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring31))
        End If
        If objLonMarkObject.UCPTstring32.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring32.ConfigProperty.Name, lblUCPTstring32.Text & " " & txtUCPTstring32.Text & " [" & objLonMarkObject.UCPTstring32.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring32))
        End If
        If objLonMarkObject.UCPTstring33.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring33.ConfigProperty.Name, lblUCPTstring33.Text & " " & txtUCPTstring33.Text & " [" & objLonMarkObject.UCPTstring33.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring33))
        End If
        If objLonMarkObject.UCPTstring34.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring34.ConfigProperty.Name, lblUCPTstring34.Text & " " & txtUCPTstring34.Text & " [" & objLonMarkObject.UCPTstring34.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring34))
        End If
        If objLonMarkObject.UCPTstring35.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring35.ConfigProperty.Name, lblUCPTstring35.Text & " " & txtUCPTstring35.Text & " [" & objLonMarkObject.UCPTstring35.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring35))
        End If
        If objLonMarkObject.UCPTstring36.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring36.ConfigProperty.Name, lblUCPTstring36.Text & " " & txtUCPTstring36.Text & " [" & objLonMarkObject.UCPTstring36.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring36))
        End If
        If objLonMarkObject.UCPTstring37.Available = True Then
            'Parameter hinzufügen
            objTempContainer.Parameters.Add(New Parameter(objLonMarkObject.UCPTstring37.ConfigProperty.Name, lblUCPTstring37.Text & " " & txtUCPTstring37.Text & " [" & objLonMarkObject.UCPTstring37.ConfigProperty.Name & "]", False, objLonMarkObject.UCPTstring37))
        End If

        objLonMarkObject = Nothing
    End Sub

    ''' <summary>
    ''' The four arguments are stored in fields before any step that can fail, so the fields hold
    ''' the new references even when the function returns False. Each later step has its own Try.
    ''' After the transaction has started, a failure cancels it and returns False. The sequence is:
    ''' start the transaction, create the set, read the options, change and write the options back,
    ''' add the eight points, commit.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef objLns As LcaObjectServer, ByRef network As LcaNetwork, ByRef objSystem As LcaSystem, ByRef objLonMarkObject As LnsNodeObject) As Boolean
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing

        mobjLonMarkObject = objLonMarkObject
        mlns = objLns
        mnwk = network
        msys = objSystem

        'Transaktion starten
        Try
            objSystem.StartTransaction()
        Catch ex As Exception
            ' Assigning to the function name sets the return value, and Exit Function returns it.
            ' No transaction has started at this point, so there is nothing to cancel.
            CreateMonitorSet = False
            Exit Function
        End Try

        'Create new Temporary Monitor Set
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch ex As Exception
            objSystem.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        'Die Standard Options für neue erstellte NV-Monitore lesen
        Try
            mnvmo = mmst.NvOptions
        Catch ex As Exception
            objSystem.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        Try
            ' These options are set and written back to mmst before any monitor point is added.
            ' PollInterval comes from modDefinitions.
            mnvmo.GenerateInitialFetch = 1
            mnvmo.PollInterval = modDefinitions.PollInterval
            mnvmo.ReportByException = 1

            mmst.NvOptions = mnvmo
        Catch ex As Exception
            objSystem.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        Try
            ' All eight points are added inside one Try. If one of them throws, the whole
            ' transaction is cancelled, but the tag fields already assigned for earlier rows keep
            ' their values.
            objMonitorPoints = mmst.NvMonitorPoints

            mstrTagnviMessage1 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage1, mdtpnviMessage1)
            mstrTagnviMessage2 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage2, mdtpnviMessage2)
            mstrTagnviMessage3 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage3, mdtpnviMessage3)
            mstrTagnviMessage4 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage4, mdtpnviMessage4)
            mstrTagnviMessage5 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage5, mdtpnviMessage5)
            mstrTagnviMessage6 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage6, mdtpnviMessage6)
            mstrTagnviMessage7 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage7, mdtpnviMessage7)
            mstrTagnviMessage8 = AddNvMonitorPoint(objMonitorPoints, objLonMarkObject.nviMessage8, mdtpnviMessage8)

        Catch ex As Exception
            objSystem.CancelTransaction()
            CreateMonitorSet = False
            Exit Function
        End Try

        'Die Transaktion Commiten
        Try
            ' A failed commit returns False. CancelTransaction is not called on this path.
            objSystem.CommitTransaction()
        Catch ex As Exception
            CreateMonitorSet = False
            Exit Function
        End Try

        'Falls alles erfüllt wurde, Funktion auf Erfolg setzen
        Return True
    End Function

    ''' <summary>
    ''' Reads mobjLonMarkObject, so CreateMonitorSet must have run before this is called. Only
    ''' lnsMgmtModePropagateConfigUpdates reads the device state. Every other mode shows off-net and
    ''' offline without touching the device. binOnline then enables or disables the monitoring box
    ''' and the send buttons.
    ''' </summary>
    Public Sub SetMgmtMode(ByRef objDevice As Device, ByVal mgmtMode As LnsConstMgmtModes)
        ' lnsStateInvalid matches no device state, so a state that cannot be read counts as not
        ' online.
        Dim intDeviceState As Evrilor.LNS.Interop.LnsConstDeviceStates = Evrilor.LNS.Interop.LnsConstDeviceStates.lnsStateInvalid
        Dim binOnline As Boolean = False

        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosMessageSettings.lblMgmtModeText.Onnet", True, True)
                Try
                    intDeviceState = CType(objDevice.AppDevice.State, Interop.LnsConstDeviceStates)
                Catch ex As Exception
                End Try
                ' Only lnsStateCnfgOnline counts as online. Every other state shows offline and
                ' keeps monitoring and writes disabled.
                If intDeviceState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosMessageSettings.lblDeviceStateText.Online", True, True)
                    binOnline = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosMessageSettings.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlThanosMessageSettings.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlThanosMessageSettings.lblDeviceStateText.Offline", True, True)
        End Select

        ' The monitoring box can be used only while the device is online.
        chkMonitoring.Enabled = binOnline
        ' A button changes only when its point is available. A button for an unavailable point
        ' keeps whatever state UpdateControl left it in.
        If mobjLonMarkObject.nviMessage1.Available = True Then btnnviMessage1.Enabled = binOnline
        If mobjLonMarkObject.nviMessage2.Available = True Then btnnviMessage2.Enabled = binOnline
        If mobjLonMarkObject.nviMessage3.Available = True Then btnnviMessage3.Enabled = binOnline
        If mobjLonMarkObject.nviMessage4.Available = True Then btnnviMessage4.Enabled = binOnline
        If mobjLonMarkObject.nviMessage5.Available = True Then btnnviMessage5.Enabled = binOnline
        If mobjLonMarkObject.nviMessage6.Available = True Then btnnviMessage6.Enabled = binOnline
        If mobjLonMarkObject.nviMessage7.Available = True Then btnnviMessage7.Enabled = binOnline
        If mobjLonMarkObject.nviMessage8.Available = True Then btnnviMessage8.Enabled = binOnline

        ' Unchecking a checked box raises chkMonitoring_CheckedChanged. That disables mmst and
        ' clears the message boxes when the device goes offline. If the box is already unchecked,
        ' no event fires.
        If binOnline = False Then
            chkMonitoring.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever Checked changes, including when SetMgmtMode sets it. Any exception, for
    ''' example while mmst is still Nothing, ends up in a message box, and the check box keeps its
    ''' new state.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim intMonitorPoint As Integer = 0

        Try
            If chkMonitoring.Checked = True Then
                'Monitoring starten
                mmst.Enable(True)

                'Navigation Properties
                objMonitorPoints = mmst.NvMonitorPoints

                'Monitor Points durchlaufen und enablen
                For intMonitorPoint = 1 To objMonitorPoints.Count
                    objMonitorPoint = objMonitorPoints.Item(intMonitorPoint)
                    objMonitorPoint.Enable(True)
                Next
            Else
                'Monitoring beenden
                mmst.Enable(False)

                'Textboxen leeren
                txtnviMessage1.Text = Nothing
                ' Only the eight message boxes are cleared. The txt_TextChanged handler does not
                ' cover them, so clearing them does not raise ValueChanged.
                txtnviMessage2.Text = Nothing
                txtnviMessage3.Text = Nothing
                txtnviMessage4.Text = Nothing
                txtnviMessage5.Text = Nothing
                txtnviMessage6.Text = Nothing
                txtnviMessage7.Text = Nothing
                txtnviMessage8.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The handler is attached to the server object, so updates from any monitor point on mlns
    ''' arrive here. The Tag comparison picks out this control's eight points. If the sender cannot
    ''' be cast or its Tag cannot be read, the handler returns silently. A tag that matches none of
    ''' the fields is ignored.
    ''' </summary>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent
        Dim objMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim objDataPoint As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        Try
            objMonitorPoint = NvMonitorPoint
            strTag = objMonitorPoint.Tag
        Catch ex As Exception
            Exit Sub
        End Try

        Select Case strTag
            Case mstrTagnviMessage1
                ' DataPoint is cast only after a tag has matched, so updates for other points are
                ' never cast.
                objDataPoint = DataPoint
                ' The update's formatted value goes to the row through UpdateControl. No button is
                ' passed here, unlike in UpdateControls.
                UpdateControl(lblnviMessage1, txtnviMessage1, mobjLonMarkObject.nviMessage1.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage2
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage2, txtnviMessage2, mobjLonMarkObject.nviMessage2.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage3
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage3, txtnviMessage3, mobjLonMarkObject.nviMessage3.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage4
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage4, txtnviMessage4, mobjLonMarkObject.nviMessage4.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage5
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage5, txtnviMessage5, mobjLonMarkObject.nviMessage5.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage6
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage6, txtnviMessage6, mobjLonMarkObject.nviMessage6.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage7
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage7, txtnviMessage7, mobjLonMarkObject.nviMessage7.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
            Case mstrTagnviMessage8
                objDataPoint = DataPoint
                UpdateControl(lblnviMessage8, txtnviMessage8, mobjLonMarkObject.nviMessage8.Available, objDataPoint.FormattedValue, Decimal.Zero, Decimal.Zero, Decimal.Zero, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' The assignment to the data point is the only write step. Any exception is shown in a message
    ''' box, including the one for a data point that was never set because CreateMonitorSet did
    ''' not run.
    ''' </summary>
    Private Sub btnnviMessage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage1.Click
        Try
            mdtpnviMessage1.FormattedValue = txtnviMessage1.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each remaining send button follows the pattern of btnnviMessage1_Click for its own row, data
    ''' point field and text box.
    ''' </summary>
    Private Sub btnnviMessage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage2.Click
        Try
            mdtpnviMessage2.FormattedValue = txtnviMessage2.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage3.Click
        Try
            mdtpnviMessage3.FormattedValue = txtnviMessage3.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage4.Click
        Try
            mdtpnviMessage4.FormattedValue = txtnviMessage4.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage5.Click
        Try
            mdtpnviMessage5.FormattedValue = txtnviMessage5.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage6.Click
        Try
            mdtpnviMessage6.FormattedValue = txtnviMessage6.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage7.Click
        Try
            mdtpnviMessage7.FormattedValue = txtnviMessage7.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnnviMessage8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviMessage8.Click
        Try
            mdtpnviMessage8.FormattedValue = txtnviMessage8.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Covers only the eight UCPTstring boxes. It fires on every change of any of them and carries
    ''' no information about which row changed, so listeners have to read the values again
    ''' themselves.
    ''' </summary>
    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUCPTstring30.TextChanged, txtUCPTstring31.TextChanged, _
        txtUCPTstring32.TextChanged, txtUCPTstring33.TextChanged, txtUCPTstring34.TextChanged, txtUCPTstring35.TextChanged, _
        txtUCPTstring36.TextChanged, txtUCPTstring37.TextChanged
        ' A new EventArgs instance is created each time. The sender is always this control, never
        ' the text box.
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub
End Class
