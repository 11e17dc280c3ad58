' Shows an occupancy sensor's two configuration properties, bypass time and maximum send time, in
' numeric fields, and shows the live value of the nvoOsOccup network variable in a text box.
' Configuration data moves between the LNS objects and the controls in three ways: ReadValues
' loads from the database and then calls UpdateControls, WriteValues stages and writes the field
' values, and TransferValues only stages them and reports whether any update is needed.
' PrintValues and CreateParameterCopyEntries export the same two fields for printing and for
' copying parameters. Live values need CreateMonitorSet to run first, because it stores the LNS
' objects whose events the handlers filter on and builds the monitor set that the monitoring
' checkbox switches on and off. SetMgmtMode allows monitoring only while the device is online.
Imports Echelon.LNS.Interop
Imports Evrilor.LNS.CyneTra
Imports PrintDialog
Imports Evrilor.LNS.Interop
Friend Class ctlWRF07OccupSensor

#Region "Private Deklarationen"
    ' LNS-Datenstrukturen 
    Private WithEvents mlns As LcaObjectServer = Nothing
    Private mnwk As LcaNetwork = Nothing
    Private msys As LcaSystem = Nothing
    ''' <summary>
    ''' Set by CreateMonitorSet; the monitor-update handler reads its nvoOsOccup availability when
    ''' filling the text box.
    ''' </summary>
    Private mobjLonMarkObject As LnsOccupancy = Nothing
    ''' <summary>
    ''' Temporary monitor set built in CreateMonitorSet and switched on or off by the monitoring
    ''' checkbox; it stays Nothing if CreateMonitorSet was never called or failed early.
    ''' </summary>
    Private mmst As LcaMonitorSet = Nothing
    Private mnvmo As LcaNvMonitorOptions = Nothing
    Private mshtTag As Short
    ''' <summary>
    ''' Tag that AddNvMonitorPoint returned for nvoOsOccup; incoming monitor updates are matched
    ''' against it to decide which control to refresh.
    ''' </summary>
    Private mstrTagnvoOsOccup As String
    ''' <summary>
    ''' The connection-change handler reads AppDevice from this field without a Nothing check, so
    ''' Device must be set before those events can arrive.
    ''' </summary>
    Private mobjDevice As Device
    ''' <summary>
    ''' TransferValues reads LoadFileFlag from this form, so it must be set before values are
    ''' transferred.
    ''' </summary>
    Private mfrmMain As frmMain = Nothing
#End Region

#Region "Konstruktoren/Destruktoren"
	''' <summary>
	''' The main form passed here is stored in mfrmMain and can be replaced later through MainForm.
	''' </summary>
	Public Sub New(ByRef mainForm As frmMain)
		' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
		mfrmMain = mainForm
	End Sub
#End Region

#Region "Events"
	''' <summary>
	''' Raised by nud_ValueChanged whenever either numeric field changes, so the container can track
	''' edits.
	''' </summary>
	Public Event ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
#End Region

#Region "Public Eigenschaften"
    ''' <summary>
    ''' Gibt die internen Controls zurück
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            InternalControls = Controls
        End Get
    End Property

    ''' <summary>
    ''' Gibt an, ob interne Controls vorhanden sind
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            HasInternalChildren = Controls.Count > 0
        End Get
    End Property

    Public Property Device() As Device
        Get
            Device = mobjDevice
        End Get
        Set(ByVal Value As Device)
            mobjDevice = Value
        End Set
    End Property
#End Region

#Region "Interne Eigenschaften"
    Friend Property MainForm() As frmMain
        Get
            MainForm = mfrmMain
        End Get
        Set(ByVal value As frmMain)
            mfrmMain = value
        End Set
    End Property
#End Region

#Region "Öffentliche Funktionen"

    ''' <summary>
    ''' Aktualisiert die Anzeige der Controls.
    ''' </summary>
    ''' <param name="objDevice"></param>
    ''' <param name="PendingValue"></param>
    ''' <remarks></remarks>
    Public Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)
        ' Überprüfung, ob ein Objekt verfügbar ist
        If Not objDevice Is Nothing Then
            ' All property accesses below go through this one occupancy object taken from the
            ' device.
            Dim lonOccup As LnsOccupancy = objDevice.Occupancy

            ' Namen des LonMark-Objektes einstellen
            Try
                ' The headline puts the LonMark object's name into a localized template through
                ' gobjStrings.PlaceHolder; any exception is swallowed, so the headline keeps its
                ' old text and the field updates below still run.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, _
                                                               CType(lonOccup.LonMarkObject.LonMarkObject, ILcaLonMarkObject).Name)
            Catch ex As Exception
            End Try

            ' nvoOsOccup
            UpdateControl(lblnvoOsOccup, txtnvoOsOccup, lonOccup.nvoOsOccup.Available, _
                          "", _
                          0, 0, 0, Nothing)
            ' PendingValue chooses which text the fields show: False shows the database value
            ' (FormattedValue), True shows the staged value (FormattedValuePending). nvoOsOccup
            ' above always gets an empty value here because its live value comes only from monitor
            ' events.
            If Not PendingValue Then
                ' SCPTbypassTime
                UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, lonOccup.SCPTbypassTime.Available, _
                              lonOccup.SCPTbypassTime.FormattedValue, _
                              0, 65535, _
                              90, Nothing)
                ' SCPTmaxSendTime
                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.Available, _
                              lonOccup.SCPTmaxSendTime.FormattedValue, _
                              0, 65535, _
                              300, Nothing)
            Else
                ' SCPTbypassTime
                UpdateControl(lblSCPTbypassTime, nudSCPTbypassTime, lonOccup.SCPTbypassTime.Available, _
                              lonOccup.SCPTbypassTime.FormattedValuePending, _
                              0, 65535, _
                              90, Nothing)
                ' SCPTmaxSendTime
                UpdateControl(lblSCPTmaxSendTime, nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.Available, _
                              lonOccup.SCPTmaxSendTime.FormattedValuePending, _
                              0, 65535, _
                              300, Nothing)
            End If

            lonOccup = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Parameterliste aus den Controlinhalten erstellen.
    ''' </summary>
    ''' <param name="objDevice"></param>
    ''' <remarks></remarks>
    Public Sub ReadValues(ByRef objDevice As Device)
        '----------------------------------------------------------------------------------------------------
        ' Variablendeklarationen
        '----------------------------------------------------------------------------------------------------
        Dim lonOccup As LnsOccupancy = objDevice.Occupancy

        '----------------------------------------------------------------------------------------------------
        ' Daten aus LNS-Datenbank auslesen
        '----------------------------------------------------------------------------------------------------
        ' SCPTbypassTime
        lonOccup.SCPTbypassTime.ReadValue()
        ' SCPTmaxSendTime
        lonOccup.SCPTmaxSendTime.ReadValue()

        ' Einstellungen in Controls übernehmen
        UpdateControls(objDevice, False)

        ' Objektreferenzen freigeben
        lonOccup = Nothing
    End Sub

    ''' <summary>
    ''' Schreibt die Werte aus den Controls in die angegebenen Ausgabeziele.
    ''' </summary>
    ''' <param name="objDevice"></param>
    ''' <param name="WhenChangedOnly">Gibt an, ob nur der Wert geschrieben werden soll, wenn er von der Datenbank abweicht.</param>
    ''' <param name="WhenCheckedOnly">Gibt an, ob nur der Wert geschrieben werden soll, wenn er geprüft wurde.</param>
    ''' <remarks></remarks>
    Public Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)
        '----------------------------------------------------------------------------------------------------
        ' Variablendeklarationen
        '----------------------------------------------------------------------------------------------------
        Dim strValue As String = Nothing
        Dim strFormattedValue As String = Nothing
        Dim strDefaultValue As String = Nothing
        Dim strUnvitalizedValue As String = Nothing
        Dim lonOccup As LnsOccupancy = objDevice.Occupancy

        '----------------------------------------------------------------------------------------------------
        ' Daten in LNS-Datenbank übernehmen
        '----------------------------------------------------------------------------------------------------
        ' SCPTbypassTime
        If ReadControl(nudSCPTbypassTime, lonOccup.SCPTbypassTime.Available, strValue) Then
            ' The field text is converted with CSng and then formatted as a whole number with no
            ' group separator, so "90.4" is staged as "90" and "1500" stays "1500"; non-numeric
            ' text makes CSng throw, and nothing in this method catches it.
            lonOccup.SCPTbypassTime.FormattedValuePending = Format(CSng(strValue), "###0")
            ' The two flags are passed on unchanged, so the property object decides whether to
            ' skip a value that is unchanged or unchecked.
            lonOccup.SCPTbypassTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        ' SCPTmaxSendTime
        If ReadControl(nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.Available, strValue) Then
            lonOccup.SCPTmaxSendTime.FormattedValuePending = Format(CSng(strValue), "###0")
            ' Same steps for maximum send time; afterwards UpdateControls reloads both fields from
            ' the database values, not the pending ones.
            lonOccup.SCPTmaxSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' Einstellungen in Controls übernehmen
        UpdateControls(objDevice, False)

        ' Objektreferenzen freigeben
        lonOccup = Nothing
    End Sub

    ''' <summary>
    ''' Gibt die Werte zum Drucken aus
    ''' </summary>
    ''' <param name="objDevice"></param>
    ''' <param name="objDeviceInformation"></param>
    ''' <remarks></remarks>
    Public Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As Evrilor.General.DeviceInformation)
        '----------------------------------------------------------------------------------------------------
        ' Variablendeklarationen
        '----------------------------------------------------------------------------------------------------
        Dim strValue As String = Nothing
        Dim strFormattedValue As String = Nothing
        Dim strDefaultValue As String = Nothing
        Dim strUnvitalizedValue As String = Nothing
        ' Only the availability flags are used from the occupancy object; the printed values come
        ' from the numeric fields' current values, not from the database.
        Dim lonOccup As LnsOccupancy = objDevice.Occupancy

        '----------------------------------------------------------------------------------------------------
        ' Daten in LNS-Datenbank übernehmen
        '----------------------------------------------------------------------------------------------------
        ' SCPTbypassTime
        If ReadControl(nudSCPTbypassTime, lonOccup.SCPTbypassTime.Available, strValue) Then
            ' Each entry carries the device name, the headline, the section label, the field label
            ' and the field value as text; since the labels are localized, the printed keys follow
            ' the current interface language.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                                                          lblHeadline.Text, _
                                                                          lblGeneralSettings.Text, _
                                                                          lblSCPTbypassTime.Text, _
                                                                          CStr(nudSCPTbypassTime.Value)))
        End If
        ' SCPTmaxSendTime
        If ReadControl(nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.Available, strValue) Then
            ' Same entry layout for maximum send time, added only when that property is available.
            objDeviceInformation.Parameters.Add(New Evrilor.General.Value(CType(objDevice.AppDevice, ILcaAppDevice).Name, _
                                                                          lblHeadline.Text, _
                                                                          lblGeneralSettings.Text, _
                                                                          lblSCPTmaxSendTime.Text, _
                                                                          CStr(nudSCPTmaxSendTime.Value)))
        End If

        ' Objektreferenzen freigeben
        lonOccup = Nothing
    End Sub

    ''' <summary>
    ''' Überträgt die Werte in die Datenbank.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function TransferValues(ByRef objDevice As Device) As Boolean
        '----------------------------------------------------------------------------------------------------
        ' Variablendeklarationen
        '----------------------------------------------------------------------------------------------------
        Dim strValue As String = Nothing
        Dim strFormattedValue As String = Nothing
        Dim strDefaultValue As String = Nothing
        Dim strUnvitalizedValue As String = Nothing
        ' Set to True as soon as any available property reports UpdateRequired, and returned as
        ' the function result.
        Dim UpdateRequired As Boolean = False
        Dim lonOccup As LnsOccupancy = objDevice.Occupancy

        '----------------------------------------------------------------------------------------------------
        ' Daten in LNS-Datenbank übernehmen
        '----------------------------------------------------------------------------------------------------
        ' SCPTbypassTime
        If ReadControl(nudSCPTbypassTime, lonOccup.SCPTbypassTime.Available, strValue) Then
            ' While the main form is loading a file, the field text is not staged; UpdateRequired
            ' and the marking below are then judged against whatever pending value the property
            ' already holds.
            If mfrmMain.LoadFileFlag Then
            Else
                ' Unlike WriteValues, the raw field text is staged here with no numeric
                ' formatting.
                lonOccup.SCPTbypassTime.FormattedValuePending = strValue
            End If
            If lonOccup.SCPTbypassTime.UpdateRequired Then UpdateRequired = True
            ' MarkControl receives the property's own UpdateRequired flag, so the field is marked
            ' exactly when that property reports that it still needs an update.
            MarkControl(nudSCPTbypassTime, lonOccup.SCPTbypassTime.UpdateRequired)
        End If
        ' SCPTmaxSendTime
        If ReadControl(nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.Available, strValue) Then
            ' Same load-file rule as for bypass time.
            If mfrmMain.LoadFileFlag Then
            Else
                lonOccup.SCPTmaxSendTime.FormattedValuePending = strValue
            End If
            ' Maximum send time also adds to the overall result, so True is returned when either
            ' property needs an update.
            If lonOccup.SCPTmaxSendTime.UpdateRequired Then UpdateRequired = True
            MarkControl(nudSCPTmaxSendTime, lonOccup.SCPTmaxSendTime.UpdateRequired)
        End If

        ' Objektreferenzen freigeben
        lonOccup = Nothing

        ' Ergebnis zurückgeben
        TransferValues = UpdateRequired
    End Function

    ''' <summary>
    ''' Erzeugt die Einträge für die Kopieliste der Parameter.
    ''' </summary>
    ''' <param name="objDevice"></param>
    ''' <param name="rootName"></param>
    ''' <param name="parentContainer"></param>
    ''' <remarks></remarks>
    Public Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)
        '----------------------------------------------------------------------------------------------------
        ' Variablendeklarationen
        '----------------------------------------------------------------------------------------------------
        Dim typContainer As Container = Nothing

        '----------------------------------------------------------------------------------------------------
        ' Root-Eintrag hinzufügen
        '----------------------------------------------------------------------------------------------------
        typContainer = New Container(rootName, rootName, False, objDevice.Occupancy, ContainerType.LonMarkObject)
        ' The root entry uses rootName as both its name and its display text, is bound to the
        ' device's occupancy object, and is added to the parent before any parameters are added to
        ' it.
        parentContainer.Containers.Add(typContainer)

        ' For each available property, one Parameter is added; its key is the config property name
        ' and its display text is the label, the current field value and the name in brackets, so
        ' label "X", value 90 and name "Y" give "X 90 [Y]".
        Dim lonOccup As LnsOccupancy = objDevice.Occupancy

        ' SCPTbypassTime
        If lonOccup.SCPTbypassTime.Available Then typContainer.Parameters.Add(New Parameter(CType(lonOccup.SCPTbypassTime.ConfigProperty, ILcaConfigProperty).Name, lblSCPTbypassTime.Text & " " & nudSCPTbypassTime.Value & " [" & CType(lonOccup.SCPTbypassTime.ConfigProperty, ILcaConfigProperty).Name & "]", False, lonOccup.SCPTbypassTime))
        ' SCPTmaxSendTime
        If lonOccup.SCPTmaxSendTime.Available Then typContainer.Parameters.Add(New Parameter(CType(lonOccup.SCPTmaxSendTime.ConfigProperty, ILcaConfigProperty).Name, lblSCPTmaxSendTime.Text & " " & nudSCPTmaxSendTime.Value & " [" & CType(lonOccup.SCPTmaxSendTime.ConfigProperty, ILcaConfigProperty).Name & "]", False, lonOccup.SCPTmaxSendTime))

        ' Objektreferenzen freigeben
        lonOccup = Nothing
    End Sub
#End Region

#Region "MonitorSet anlegen und initialisieren"
    ''' <summary>
    ''' Builds the monitor set inside one LNS transaction and returns True only if every step,
    ''' including the commit, succeeds.
    ''' </summary>
    Public Function CreateMonitorSet(ByRef lns As LcaObjectServer, _
                                     ByRef network As LcaNetwork, _
                                     ByRef system As LcaSystem, _
                                     ByRef objLonMarkObject As LnsOccupancy) As Boolean
        Dim typNvMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim typNvPoint As LcaNvMonitorPoint = Nothing

        ' Globale Zuweisung
        mobjLonMarkObject = objLonMarkObject
        ' These references are stored before the transaction starts, so the event handlers filter
        ' on this network and system even when a later step fails.
        mlns = lns
        mnwk = network
        msys = system

        ' Eine Objektidentifikation anlegen
        Try
            ' Transaktion starten
            CType(system, ILcaSystem).StartTransaction()
        Catch ex As Exception
            ' No transaction was opened, so there is nothing to cancel.
            Return False
        End Try
        Try
            ' Die Monitorliste erzeugen
            mmst = CType(network, ILcaNetwork).CreateTemporaryMonitorSet()
        Catch ex As Exception
            ' From here on every failure cancels the open transaction before returning False, so a
            ' partly built monitor set is never committed.
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try
        Try
            ' NV-Monitorliste erzeugen und Initialisierungen durchführen
            mnvmo = CType(mmst, ILcaMonitorSet).NvOptions
        Catch ex As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try
        ' GenerateInitialFetch and ReportByException are set to 1, and the poll interval comes
        ' from modDefinitions.PollInterval.
        Try
            ' Optionen für diese Monitorliste setzen
            CType(mnvmo, ILcaNvMonitorOptions).GenerateInitialFetch = 1
            CType(mnvmo, ILcaNvMonitorOptions).PollInterval = modDefinitions.PollInterval
            CType(mnvmo, ILcaNvMonitorOptions).ReportByException = 1
            ' The changed options object is assigned back to the monitor set's NvOptions.
            CType(mmst, ILcaMonitorSet).NvOptions = mnvmo
        Catch ex As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try
        ' The tag stored here is what mlns_OnNvMonitorPointUpdateEvent uses to recognise
        ' nvoOsOccup updates.
        Try
            ' Monitorliste verwenden
            typNvMonitorPoints = CType(mmst, ILcaMonitorSet).NvMonitorPoints
            ' nvoOsOccup
            mstrTagnvoOsOccup = AddNvMonitorPoint(typNvMonitorPoints, objLonMarkObject.nvoOsOccup, Nothing)
        Catch ex As Exception
            CType(system, ILcaSystem).CancelTransaction()
            Return False
        End Try
        Try
            ' Transaktion beenden
            CType(system, ILcaSystem).CommitTransaction()
        Catch ex As Exception
            ' A failed commit returns False without calling CancelTransaction.
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "Modus ändern"
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As LnsConstMgmtModes)
        Dim objState As LnsConstDeviceStates = LnsConstDeviceStates.lnsStateInvalid
        Dim objOnline As Boolean = False

        ' Only lnsMgmtModePropagateConfigUpdates counts as on-net; every other mode shows off-net
        ' and offline without reading the device state.
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                picMgmtMode.Image = My.Resources.Onnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07OccupSensor.lblMgmtModeText.Onnet", True, True)

                ' Status abfragen
                Try
                    ' Reading the state can throw. In that case objState keeps its initial value
                    ' of lnsStateInvalid.
                    objState = CType(device.AppDevice, ILcaAppDevice).State
                Catch ex As Exception
                End Try
                ' Only lnsStateCnfgOnline counts as online; any other state, including
                ' lnsStateInvalid left behind by a failed read, shows offline.
                If objState = LnsConstDeviceStates.lnsStateCnfgOnline Then
                    picDeviceState.Image = My.Resources.Online_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSensor.lblDeviceStateText.Online", True, True)
                    objOnline = True
                Else
                    picDeviceState.Image = My.Resources.Offline_24
                    lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSensor.lblDeviceStateText.Offline", True, True)
                End If
            Case Else
                picMgmtMode.Image = My.Resources.Offnet_24
                lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07OccupSensor.lblMgmtModeText.Offnet", True, True)
                picDeviceState.Image = My.Resources.Offline_24
                lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07OccupSensor.lblDeviceStateText.Offline", True, True)
        End Select
        ' Monitoring can be switched on only while the device is on-net and online.
        chkMonitoring.Enabled = objOnline

        ' Unchecking a checked box raises CheckedChanged, which disables the monitor set and
        ' clears the live value; if the box was already unchecked, no event is raised.
        If Not objOnline Then
            chkMonitoring.Checked = False
        End If
    End Sub
#End Region

#Region "chKMonitoring_CheckedChanged"
    ''' <summary>
    ''' Needs mmst from CreateMonitorSet; if it is Nothing, the call on it throws, and the message
    ''' is shown in a message box.
    ''' </summary>
    Private Sub chkMonitoring_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim intI As Integer = 0
        Dim typNvMonitorPoints As LcaNvMonitorPoints = Nothing
        Dim typNvPoint As LcaNvMonitorPoint = Nothing
        Try
            If chkMonitoring.Checked Then
                ' The set is enabled first and then each of its points; the points collection is
                ' 1-based, so the loop runs from 1 to Count.
                CType(mmst, ILcaMonitorSet).Enable(True)
                typNvMonitorPoints = CType(mmst, ILcaMonitorSet).NvMonitorPoints
                For intI = 1 To CType(typNvMonitorPoints, ILcaNvMonitorPoints).Count
                    typNvPoint = CType(typNvMonitorPoints, ILcaNvMonitorPoints).Item(intI)
                    CType(typNvPoint, ILcaNvMonitorPoint).Enable(True)
                Next intI
            Else
                ' Only the set is disabled here and its points keep their enabled state; the text
                ' box is cleared so that no old value is left on screen.
                CType(mmst, ILcaMonitorSet).Enable(False)
                txtnvoOsOccup.Text = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
#Region "mlns_OnNodeConnChangeEvent()"
    ' Kommunikationsstatus
    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent
        ' Überprüfung, ob ein Objekt verfügbar ist, dass die Daten holt
        If mnwk Is Nothing Then
            ' The object server reports changes for every network, system and device, so each
            ' handle is compared in turn and the handler returns at the first mismatch.
            Return
        End If

        ' Überprüfung, ob Daten für dieses Netwerk empfangen werden
        If CType(mnwk, ILcaNetwork).Handle <> NetworkHandle Then
            Return
        End If

        ' Überprüfung, ob ein Objekt verfügbar ist, dass die Daten holt
        If msys Is Nothing Then
            Return
        End If

        ' Überprüfung, ob Daten für dieses Systemobjekt empfangen werden
        If CType(msys, ILcaSystem).Handle <> SystemHandle Then
            Return
        End If

        ' Überprüfung, ob ein Objekt verfügbar ist
        If mobjDevice.AppDevice Is Nothing Then
            Return
        End If

        ' Überprüfung, ob Daten für dieses Geräteobjekt empfangen werden
        If CType(mobjDevice.AppDevice, ILcaAppDevice).Handle <> TargetDeviceHandle Then
            ' Only events whose target device handle matches this control's device get past this
            ' point.
            Return
        End If

        ' Aktualisierung der Werte
    End Sub
#End Region

#Region "mlns_OnNvMonitorPointUpdateEvent()"
    ' Änderung des Wertes
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, _
                                                 ByVal DataPoint As Object, _
                                                 ByVal SrcAddr As Object) _
                                                 Handles mlns.OnNvMonitorPointUpdateEvent
        Dim typMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim typDataPoint As LcaDataPoint = Nothing
        Dim strTag As String = Nothing

        ' Überprüfung, ob Daten für dieses Datenpunktobjekt empfangen werden
        Try
            ' If the cast or the tag read fails, the event is ignored.
            typMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(CType(typMonitorPoint, ILcaNvMonitorPoint).Tag)
        Catch ex As Exception
            Return
        End Try

        ' Überprüfung des Bezeichners, um festzustellen, welcher Wert aktualisiert wurde
        Select Case strTag
            ' Tags that do not match any stored tag, such as those from other monitor sets, fall
            ' through without any update.
            Case mstrTagnvoOsOccup
                typDataPoint = CType(DataPoint, LcaDataPoint)
                ' The text box shows the data point's FormattedValue text, and UpdateControl
                ' receives the availability flag of the stored LonMark object.
                UpdateControl(lblnvoOsOccup, txtnvoOsOccup, mobjLonMarkObject.nvoOsOccup.Available, _
                              CStr(CType(typDataPoint, ILcaDataPoint).FormattedValue), _
                              0, 0, 0, Nothing)
        End Select
    End Sub
#End Region

	''' <summary>
	''' One handler serves both numeric fields and passes this control as the sender, not the
	''' individual field.
	''' </summary>
	Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSCPTmaxSendTime.ValueChanged, nudSCPTbypassTime.ValueChanged
		RaiseEvent ValueChanged(Me, New System.EventArgs)
	End Sub

	Private Sub pnlGeneralSettingsControls_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlGeneralSettingsControls.Resize
		Dim intAddWidth As Integer = 0

		intAddWidth = pnlGeneralSettingsControls.Width - 501
	End Sub
End Class
