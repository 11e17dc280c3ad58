Imports Echelon.LNS.Interop
Imports Evrilor.General

''' <summary>Sensoreinstellungen</summary>
Friend Class ctlWRF07TempSettings

    '-----------------------------
    'Netzwerkvariablen-Deklaration
    '-----------------------------
    Private WithEvents mlns As LcaObjectServer = Nothing                  'Referenz auf LNS-Server
    Private mnwk As LcaNetwork = Nothing                 'Referenz auf aktuelles Netzwerk
    Private msys As LcaSystem = Nothing                'Referenz auf aktuelles System
    Private mobjLonMarkObject As LnsController = Nothing         'Referenz auf aktuelles LonMark-Objekt
    Private mmst As LcaMonitorSet = Nothing               'Referenz für MonitorSet, dazu werden NVs zugefügt, die interessieren
    Private mnvmo As LcaNvMonitorOptions = Nothing           'Referenz für NVoptions, die festlegen, welche NVs am Netzwerk gelesen werden dürfen
    Private mshtTag As Short                 'Aktuelles Tag beim Erstellen des Monitorsets
    Private mstrTagnviSpaceTemp As String    'Tag für nviSpaceTemp in DataPoint hinterlegen
    Private mstrTagnvoSpaceTemp As String    'Tag für nvoSpaceTemp in DataPoint hinterlegen
    Private mdtpnviSpaceTemp As LcaDataPoint = Nothing    'Referenz auf nviSpaceTemp
    Private mstrTagnvoSpaceHumidity As String    'Tag für nvoSpaceHumidity in DataPoint hinterlegen

    '--------------------
    ' Created Events
    '--------------------
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    '--------------------
    ' Interface 
    '--------------------

    Public ReadOnly Property InternalControls As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property


    Private mobjDevice As Device
    Public Property Device As Device
        Get
            Return mobjDevice
        End Get
        Set(value As Device)
            mobjDevice = value

        End Set
    End Property

    ''' <summary>
    ''' Gibt an, ob untergeordnete Steuerelemente vorhanden sind.
    ''' </summary>
    Public ReadOnly Property HasInternalChildren As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property

    Friend mfrmMain As CyneTra.frmMain = Nothing
    Friend Property MainForm As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Aktualisiert die Steuerelemente mit Daten aus dem Geräteobjekt
    ''' </summary>
    ''' <param name="objDevice">Geräteobjekt</param>
    ''' <param name="PendingValue">Wenn True, werden die PendingValue-Eigenschaften verwendet.</param>
    Sub UpdateControls(ByRef objDevice As Device, Optional ByVal PendingValue As Boolean = False)

        If objDevice IsNot Nothing Then
            Dim lctrlLnsController As LnsController = objDevice.Controller

            Try
                ' If the headline text or object name cannot be resolved, the headline keeps its
                ' previous text.
                lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, lctrlLnsController.LonMarkObject.LonMarkObject.Name)
            Catch ex As Exception

            End Try

            'Aktuelle Temperatur
            Call modControls.UpdateControl(Me.lblnviSpaceTemp, Me.txtnviSpaceTemp, _
                                           lctrlLnsController.nviSpaceTemp.Available)
            Call modControls.UpdateControl(Me.lblnvoSpaceTemp, Me.txtnvoSpaceTemp, _
                                           lctrlLnsController.nvoSpaceTemp.Available)

            'Relative Luftfeuchtigkeit im Raum
            Call modControls.UpdateControl(Me.lblnvoSpaceHumidity, Me.txtnvoSpaceHumidity, _
                                           lctrlLnsController.nvoSpaceHumidity.Available)


            ' With PendingValue set, the page shows values still waiting to be sent to the device
            ' instead of the current ones.
            If PendingValue = False Then
                'Temperaturoffset
                Call modControls.UpdateControl(Me.lblSCPToffsetTemp, Me.nudSCPToffsetTemp, _
                                               lctrlLnsController.SCPToffsetTemp.Available, _
                                               lctrlLnsController.SCPToffsetTemp.FormattedValue, _
                                               -327.66, 327.67)
                'Sendezyklus [sek]
                Call modControls.UpdateControl(Me.lblSCPTminSendTime, Me.nudSCPTminSendTime, _
                                               lctrlLnsController.SCPTminSendTime.Available, _
                                               lctrlLnsController.SCPTminSendTime.FormattedValue, _
                                               0, 6553.5)
                'Send temperature when change exceeds x K
                Call modControls.UpdateControl(Me.lblSCPTminDeltaTemp, Me.nudSCPTminDeltaTemp, _
                                               lctrlLnsController.SCPTminDeltaTemp.Available, _
                                               lctrlLnsController.SCPTminDeltaTemp.FormattedValue, _
                                               -327.66, 327.67)
            Else
                Call modControls.UpdateControl(Me.lblSCPToffsetTemp, Me.nudSCPToffsetTemp, _
                           lctrlLnsController.SCPToffsetTemp.Available, _
                           lctrlLnsController.SCPToffsetTemp.FormattedValuePending, _
                           -327.66, 327.67)
                'Sendezyklus [sek]
                Call modControls.UpdateControl(Me.lblSCPTminSendTime, Me.nudSCPTminSendTime, _
                                               lctrlLnsController.SCPTminSendTime.Available, _
                                               lctrlLnsController.SCPTminSendTime.FormattedValuePending, _
                                               0, 6553.5)
                'Send temperature when change exceeds x K
                Call modControls.UpdateControl(Me.lblSCPTminDeltaTemp, Me.nudSCPTminDeltaTemp, _
                                               lctrlLnsController.SCPTminDeltaTemp.Available, _
                                               lctrlLnsController.SCPTminDeltaTemp.FormattedValuePending, _
                                               -327.66, 327.67)
            End If

            lctrlLnsController = Nothing
        End If
    End Sub

    Sub ReadValues(ByRef objDevice As Device)
        ' Unlike UpdateControls, this does not check for Nothing, so objDevice must be set.
        Dim lctrlLnsController As LnsController = objDevice.Controller

        lctrlLnsController.SCPTminSendTime.ReadValue()
        lctrlLnsController.SCPTminDeltaTemp.ReadValue()
        lctrlLnsController.SCPToffsetTemp.ReadValue()
        lctrlLnsController.SCPTminDeltaTemp.ReadValue()

        ' The controls are refilled from current values, not pending ones.
        Call UpdateControls(objDevice)

        lctrlLnsController = Nothing
    End Sub

    Sub WriteValues(ByRef objDevice As Device, ByVal WhenChangedOnly As Boolean, ByVal WhenCheckedOnly As Boolean)

        '-----------------------
        ' Eigenschaften schreiben
        '-----------------------
        Dim strValue As String = Nothing
        Dim strMinValue As String = Nothing
        Dim strMaxValue As String = Nothing
        Dim strDefaultValue As String = Nothing

        Dim objLNSController As LnsController = objDevice.Controller
        '---------------------
        'SCPTminDeltaTemp
        '---------------------
        If modControls.ReadControl(Me.nudSCPTminDeltaTemp, objLNSController.SCPTminDeltaTemp.Available, strValue) = True Then
            ' Two decimals with rounding. For example, 0.5 becomes "0.50" and 1.234 becomes
            ' "1.23".
            objLNSController.SCPTminDeltaTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLNSController.SCPTminDeltaTemp.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If
        '---------------------
        'SCPTminSendTime
        '---------------------
        If modControls.ReadControl(Me.nudSCPTminSendTime, objLNSController.SCPTminSendTime.Available, strValue) = True Then
            ' The send interval keeps one decimal. For example, 60 becomes "60.0".
            objLNSController.SCPTminSendTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            objLNSController.SCPTminSendTime.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        '---------------------
        'SCPToffsetTemp
        '---------------------
        If modControls.ReadControl(Me.nudSCPToffsetTemp, objLNSController.SCPToffsetTemp.Available, strValue) = True Then
            objLNSController.SCPToffsetTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            objLNSController.SCPToffsetTemp.WriteValue(WhenChangedOnly, WhenCheckedOnly)
        End If

        ' After writing, the controls show current device values rather than what was typed.
        Call UpdateControls(objDevice)

        objLNSController = Nothing
    End Sub

    Sub PrintValues(ByRef objDevice As Device, ByRef objDeviceInformation As DeviceInformation)

        '-----------------------
        ' Eigenschaften schreiben
        '-----------------------
        Dim strValue As String = Nothing
        Dim strMinValue As String = Nothing
        Dim strMaxValue As String = Nothing
        Dim strDefaultValue As String = Nothing

        Dim objLNSController As LnsController = objDevice.Controller

        '---------------------
        'SCPToffsetTemp
        '---------------------
        If modControls.ReadControl(Me.nudSCPToffsetTemp, objLNSController.SCPToffsetTemp.Available, strValue) = True Then
            ' The printed value is taken from the spin box, not from the device. ReadControl only
            ' decides whether the line is printed. The lines appear in the order of these three
            ' blocks.
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblSCPToffsetTemp.Text, CStr(Me.nudSCPToffsetTemp.Value)))
        End If
        '-----------------------
        'SCPTminDeltaTemp
        '-----------------------
        If modControls.ReadControl(Me.nudSCPTminDeltaTemp, objLNSController.SCPTminDeltaTemp.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblSCPTminDeltaTemp.Text, CStr(Me.nudSCPTminDeltaTemp.Value)))
        End If
        '-----------------------
        'SCPTminSendTime
        '-----------------------
        If modControls.ReadControl(Me.nudSCPTminSendTime, objLNSController.SCPTminSendTime.Available, strValue) = True Then
            objDeviceInformation.Parameters.Add(New Value(objDevice.AppDevice.Name, Me.lblHeadline.Text, Me.lblGeneralSettings.Text, Me.lblSCPTminSendTime.Text, CStr(Me.nudSCPTminSendTime.Value)))
        End If

        objLNSController = Nothing
    End Sub

    ''' <summary>
    ''' Wert in LNS für Parameter übernehmen
    ''' </summary>
    ''' <param name="objDevice">Geräteobjekt</param>
    ''' <returns>True, wenn die Daten an das Gerät gesendet werden müssen.</returns>
    Function TransferValues(ByRef objDevice As Device) As Boolean

        Dim strValue As String = Nothing
        Dim strMinValue As String = Nothing
        Dim strMaxValue As String = Nothing
        Dim strDefaultValue As String = Nothing

        Dim objLNSController As LnsController = objDevice.Controller

        ' Once set to True, this stays True, so the function returns True if any one of the three
        ' parameters needs an update.
        Dim boolTransferValues As Boolean = False           'Merker, der angibt, ob noch Daten an das Gerät zu senden sind

        '---------------------
        ' SCPTminDeltaTemp
        '---------------------
        If Not (modControls.ReadControl(Me.nudSCPTminDeltaTemp, objLNSController.SCPTminDeltaTemp.Available, strValue) = False) Then
            ' When the main form is loading a DTX file, the pending value was already set from
            ' that file and is kept; the spin box value is not copied over it. UpdateRequired is
            ' still checked and the control still marked. This needs MainForm to be set.
            If mfrmMain.LoadFileFlag Then
                'Wert wurde bereits beim Laden der DTX-Datei geändert
            Else
                objLNSController.SCPTminDeltaTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            End If
            If Not (objLNSController.SCPTminDeltaTemp.UpdateRequired = False) Then
                boolTransferValues = True
            End If
            ' This is called for every available parameter, with False as well as True, so a
            ' control's mark follows the latest check.
            modControls.MarkControl(Me.nudSCPTminDeltaTemp, objLNSController.SCPTminDeltaTemp.UpdateRequired)
        End If
        '---------------------
        ' SCPTminSendTime
        '---------------------
        If Not (modControls.ReadControl(Me.nudSCPTminSendTime, objLNSController.SCPTminSendTime.Available, strValue) = False) Then
            If mfrmMain.LoadFileFlag Then
                'Wert wurde bereits beim Laden der DTX-Datei geändert
            Else
                objLNSController.SCPTminSendTime.FormattedValuePending = Format(CSng(strValue), "##0.0")
            End If
            If Not (objLNSController.SCPTminSendTime.UpdateRequired = False) Then
                boolTransferValues = True
            End If
            modControls.MarkControl(Me.nudSCPTminSendTime, objLNSController.SCPTminSendTime.UpdateRequired)
        End If

        '---------------------
        ' SCPToffsetTemp
        '---------------------
        If Not (modControls.ReadControl(Me.nudSCPToffsetTemp, objLNSController.SCPToffsetTemp.Available, strValue) = False) Then
            If mfrmMain.LoadFileFlag Then
                'Wert wurde bereits beim Laden der DTX-Datei geändert
            Else
                objLNSController.SCPToffsetTemp.FormattedValuePending = Format(CSng(strValue), "##0.00")
            End If
            If Not (objLNSController.SCPToffsetTemp.UpdateRequired = False) Then
                boolTransferValues = True
            End If
            modControls.MarkControl(Me.nudSCPToffsetTemp, objLNSController.SCPToffsetTemp.UpdateRequired)
        End If

        objLNSController = Nothing
        Return boolTransferValues

    End Function

    ''' <summary>
    ''' Erstellt Datenknoten für den Parameterkopiervorgang.
    ''' </summary>
    ''' <param name="objDevice">Geräteobjekt</param>
    ''' <param name="rootName">Name des Wurzelknotens</param>
    ''' <param name="parentContainer">Daten</param>
    Sub CreateParameterCopyEntries(ByRef objDevice As Device, ByVal rootName As String, ByRef parentContainer As Container)

        Dim objRootContainer As Container = Nothing

        'Wurzelknoten erstellen
        objRootContainer = New Container(rootName, rootName, False, objDevice.Controller, ContainerType.LonMarkObject)
        ' The root container is added even when none of the three parameters is available, in
        ' which case it stays empty.
        parentContainer.Containers.Add(objRootContainer)

        Dim objLNSController As LnsController = objDevice.Controller

        If objLNSController.SCPTminSendTime.Available = True Then
            ' The display text is the label, the current spin box value and the property name in
            ' brackets. For example, "<label> 60 [<name>]".
            objRootContainer.Parameters.Add(New Parameter(objLNSController.SCPTminSendTime.ConfigProperty.Name, lblSCPTminSendTime.Text & " " & nudSCPTminSendTime.Value & " [" & objLNSController.SCPTminSendTime.ConfigProperty.Name & "]", False, objLNSController.SCPTminSendTime))
        End If

        If objLNSController.SCPTminDeltaTemp.Available = True Then
            objRootContainer.Parameters.Add(New Parameter(objLNSController.SCPTminDeltaTemp.ConfigProperty.Name, lblSCPTminDeltaTemp.Text & " " & nudSCPTminDeltaTemp.Value & " [" & objLNSController.SCPTminDeltaTemp.ConfigProperty.Name & "]", False, objLNSController.SCPTminDeltaTemp))
        End If

        If objLNSController.SCPToffsetTemp.Available = True Then
            objRootContainer.Parameters.Add(New Parameter(objLNSController.SCPToffsetTemp.ConfigProperty.Name, lblSCPToffsetTemp.Text & " " & nudSCPToffsetTemp.Value & " [" & objLNSController.SCPToffsetTemp.ConfigProperty.Name & "]", False, objLNSController.SCPToffsetTemp))
        End If

        objLNSController = Nothing

    End Sub

    ''' <summary>
    ''' MonitorSet für angegebenes Lonmark-Objekt erstellen und Netzvariablen asynchron ausgeben
    ''' </summary>
    ''' <param name="lns">Zeiger auf LonMaker</param>
    ''' <param name="network">Zeiger auf akt. Netzwerk</param>
    ''' <param name="system">Zeiger auf akt. System</param>
    ''' <param name="objLonMarkObject">Referenz auf akt. LonMark-Objekt</param>
    ''' <returns>
    ''' True: Monitorset erfolgreich angelegt; False: Fehler bei anlegen aufgetreten
    ''' </returns>
    Function CreateMonitorSet(ByRef lns As LcaObjectServer, ByRef network As LcaNetwork, ByRef system As LcaSystem, ByRef objLonMarkObject As LnsController) As Boolean
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        '---------------------------------------------------
        'Verweis auf angeklicktes LonMark-Object speichern
        '---------------------------------------------------
        mobjLonMarkObject = objLonMarkObject

        '-------------------------------------------
        'Monitorsetzeiger global verfügbar machen
        '-------------------------------------------
        mlns = lns
        ' These are stored before any LNS call, so they stay set even when the method later
        ' returns False. The event handlers compare incoming handles against them.
        mnwk = network
        msys = system

        '-----------------------------------------
        ' Transaktion starten
        '-----------------------------------------
        Try
            ' Every failure after this point cancels the transaction before returning False, so a
            ' partly built monitor set is not committed.
            system.StartTransaction()
        Catch exptLNS As Exception
            'Fehler beim Starten der Transaktion
            Return False
        End Try

        '--------------------------------
        'temporäres Monitorset erstellen
        '--------------------------------
        Try
            mmst = network.CreateTemporaryMonitorSet()
        Catch exptLNS As Exception
            '------------------------
            ' Transaktion abbrechen
            '------------------------
            system.CancelTransaction()

            'Fehler beim Erstellen des MonitorSet
            Return False
        End Try

        '----------------------------------------------
        'Objekt für NV-Abrufe der nicht gebundenen NVs
        'abrufen, um Monitorparameter zu setzen
        '----------------------------------------------
        Try
            mnvmo = mmst.NvOptions
        Catch exptLNS As Exception
            '------------------------
            ' Transaktion abbrechen
            '------------------------
            system.CancelTransaction()

            Return False
        End Try

        '------------------------
        ' NV-Optionen festlegen
        '------------------------
        Try
            mnvmo.GenerateInitialFetch = 1

            '------------------------------------
            ' Polling nach 0.5 Sekunden
            '------------------------------------
            mnvmo.PollInterval = modDefinitions.PollInterval
            '------------------------------------------
            ' 0 = ask for values explicitly ("Fetch")
            ' 1 = don't ask for the values explicitly
            '------------------------------------------
            mnvmo.ReportByException = 1
            'Setzt die Parameter NV-Optionen
            mmst.NvOptions = mnvmo
        Catch exptLNS As Exception
            '------------------------
            ' Transaktion abbrechen
            '------------------------
            system.CancelTransaction()

            Return False
        End Try

        '------------------------------------------
        ' Die zu überwachenden Netzwerkvariablen
        ' hinzufügen
        '------------------------------------------
        Try
            'Zeiger auf Netzwerkvaribale holen
            '----------------------------------
            nvmps = mmst.NvMonitorPoints

            '------------------------------------------
            ' * nviSpaceTemp:   Temperatur
            '------------------------------------------
            mstrTagnviSpaceTemp = AddNvMonitorPoint(nvmps, objLonMarkObject.nviSpaceTemp, mdtpnviSpaceTemp)
            ' Only nviSpaceTemp keeps a data point reference, which btnnviSpaceTemp_Click writes
            ' through. The two outputs are only displayed.
            mstrTagnvoSpaceTemp = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSpaceTemp)

            '------------------------------------------
            ' * nvoSpaceHumidity: relat. Luftfeuchte
            '------------------------------------------
            mstrTagnvoSpaceHumidity = AddNvMonitorPoint(nvmps, objLonMarkObject.nvoSpaceHumidity)

        Catch exptLNS As Exception
            '------------------------
            ' Transaktion abbrechen
            '------------------------
            system.CancelTransaction()

            'Fehler beim Erstellen des MonitorSet
            Return False
        End Try

        '-----------------------------
        ' Transaktion beenden
        '-----------------------------
        Try
            system.CommitTransaction()
        Catch exp As Exception
            'Fehler beim Beenden der Transaktion
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Ändert den Status in MainForm und Geräte-Property-Page
    ''' </summary>
    ''' <param name="device">Geräteobjekt</param>
    Public Sub SetMgmtMode(ByRef device As Device, ByVal mgmtMode As Interop.LnsConstMgmtModes)
        ' lnsStateInvalid matches no device state, so if the state cannot be read the device is shown as
        ' offline.
        Dim OldDeviceState As Interop.LnsConstDeviceStates = Interop.LnsConstDeviceStates.lnsStateInvalid       'Letzer Status des Gerätes
        Dim Online As Boolean = False                           'Zeigt den Online-Status des Gerätes an

        Select Case mgmtMode
            Case Interop.LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
                '--------------------------------------
                ' 1. Gerät am Netz anmelden
                ' = im LonWorks-Netzwerk registrieren
                '--------------------------------------
                Me.picMgmtMode.Image = My.Resources.Onnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07TempSettings.lblMgmtModeText.Onnet", True)

                '--------------------------------------
                ' 2. Aktuellen Status abfragen
                '--------------------------------------
                Try
                    ' A failure to read the state is swallowed and leaves the lnsStateInvalid set above.
                    OldDeviceState = device.AppDevice.State
                Catch ex As Exception

                End Try


                '--------------------------------------
                ' 3. Gerätestatus ermitteln
                '--------------------------------------
                If OldDeviceState = Interop.LnsConstDeviceStates.lnsStateCnfgOnline Then
                    'Gerät "Online", d.h. verbunden
                    Me.picDeviceState.Image = My.Resources.Online_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07TempSettings.lblDeviceStateText.Online", True)

                    Online = True
                Else
                    'Gerät "Offline", d.h. gestört
                    Me.picDeviceState.Image = My.Resources.Offline_24
                    Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07TempSettings.lblDeviceStateText.Offline", True)
                End If
            Case Else
                '-----------------------------------------
                ' Gerät vom Netz nehmen
                ' = im LonWorks-Netzwerk abmelden
                '-----------------------------------------

                '--------------------------------------
                ' 1. Gerät als abgemeldet kennzeichnen
                ' und INIT-Parameter zurücksetzen
                '--------------------------------------
                Me.picMgmtMode.Image = My.Resources.Offnet_24
                Me.lblMgmtModeText.Text = GetStringResource("frmMain.ctlWRF07TempSettings.lblMgmtModeText.Offnet", True)

                '--------------------------------------
                ' 3. Gerätestatus "Offline" anzeigen,
                ' wenn Gerät vom Netz genommen
                '--------------------------------------
                Me.picDeviceState.Image = My.Resources.Offline_24
                Me.lblDeviceStateText.Text = GetStringResource("frmMain.ctlWRF07TempSettings.lblDeviceStateText.Offline", True)
        End Select

        ' Monitoring is only possible while the device is on-net and reported online.
        Me.chkMonitoring.Enabled = Online

        ' This needs CreateMonitorSet to have run first, because mobjLonMarkObject is assigned
        ' only there. If nviSpaceTemp is not available, the write button keeps whatever enabled
        ' state it had.
        If Not (mobjLonMarkObject.nviSpaceTemp.Available = False) Then
            Me.btnnviSpaceTemp.Enabled = Online
        End If

        If Online = False Then
            ' Unchecking here raises chkMonitoring_CheckedChanged, which disables the monitor set
            ' and clears the live value boxes. CheckedChanged fires only on a real change, so an
            ' already unchecked box does nothing.
            Me.chkMonitoring.Checked = False
        End If

    End Sub

    Private Sub chkMonitoring_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonitoring.CheckedChanged
        Dim intIndex As Integer = 0
        Dim nvmp As LcaNvMonitorPoint = Nothing
        Dim nvmps As LcaNvMonitorPoints = Nothing

        Try
            '--------------------------
            ' 1. Monitorset aktivieren
            '--------------------------
            If (Me.chkMonitoring.Checked = True) Then
                ' If no monitor set was created, this throws. The error is shown in the message
                ' box below and the box stays checked.
                mmst.Enable(True)
                'Netzwerkvariablen-Zeiger holen
                '------------------------------
                nvmps = mmst.NvMonitorPoints

                '-----------------------------
                ' 2. Sich merken, dass erste
                ' Netzvariable "Idx = 1" ist
                '-----------------------------
                For intIndex = 1 To nvmps.Count
                    nvmp = nvmps.Item(intIndex)
                    nvmp.Enable(True)
                Next
            Else
                ' The boxes are cleared so that values from an earlier monitoring run are not left
                ' on display.
                mmst.Enable(False)
                '-------------------------------
                ' Textfelder zurücksetzen
                '-------------------------------
                Me.txtnviSpaceTemp.Text = Nothing
                Me.txtnvoSpaceTemp.Text = Nothing
                Me.txtnvoSpaceHumidity.Text = Nothing
            End If
        Catch exp As Exception
            ' The check box keeps its new state even when enabling or disabling fails.
            MsgBox(exp.Message)
        End Try
    End Sub

    Private Sub mlns_OnNodeConnChangeEvent(ByVal NetworkHandle As Integer, ByVal SystemHandle As Integer, ByVal EventTag As Short, ByVal TargetDeviceHandle As Integer, ByVal Version As Short, ByVal ConnectionChangeType As Short, ByVal TargetNvMtIndex As Short, ByVal HubDeviceHandle As Integer, ByVal HubNvMtIndex As Short) Handles mlns.OnNodeConnChangeEvent

        '--------------------------------------------
        'Überprüfen, ob hilfreiche Objekte vorhanden
        'sind
        '--------------------------------------------
        If mnwk Is Nothing Then GoTo Ende
        ' The server raises this event for any network, system and device. Only events for this
        ' page's device get past these checks.
        If mnwk.Handle <> NetworkHandle Then GoTo Ende
        'Es wurde ein Event für ein Ereignis bezgl. eines aktuellen
        'Netwerks ausgelöst

        If msys Is Nothing Then GoTo Ende
        If msys.Handle <> SystemHandle Then GoTo Ende

        ' The Device property must be assigned before the server raises events here.
        If mobjDevice.AppDevice Is Nothing Then GoTo Ende
        If mobjDevice.AppDevice.Handle <> TargetDeviceHandle Then GoTo Ende


        '--------------------------------
        'Zeiger vorhanden, d.h. MonitorSet
        'aktiviert, Geräte-Funktionsblöcke 
        'zugeordnet
        '--------------------------------

        '------------------------------------------
        'OnNodeConnectionStatusChange-Event
        '------------------------------------------
        If mobjLonMarkObject Is Nothing = False Then
            With mobjLonMarkObject

            End With
        End If

Ende:
    End Sub

    ''' <summary>
    ''' Ereignis geht auf, wenn eine Netzvariable sich ändert
    ''' </summary>
    ''' <param name="NvMonitorPoint">geänderte Netzvariable</param>
    ''' <param name="DataPoint">Datenpunkt</param>
    ''' <param name="SrcAddr">Sender</param>
    Private Sub mlns_OnNvMonitorPointUpdateEvent(ByVal NvMonitorPoint As Object, ByVal DataPoint As Object, ByVal SrcAddr As Object) Handles mlns.OnNvMonitorPointUpdateEvent

        Dim lclsLcaNvMonitorPoint As LcaNvMonitorPoint = Nothing
        Dim lclsLcaDataPoint As LcaDataPoint = Nothing      'Datenpunkt, um Werte aus LNS auszulesen
        Dim strTag As String = Nothing                      'Tag als String, um zu vergleichen, welche NV sich geändert hat

        Try
            ' If the sender is not a monitor point or has no readable tag, the update is dropped
            ' without a message.
            lclsLcaNvMonitorPoint = CType(NvMonitorPoint, LcaNvMonitorPoint)
            strTag = CStr(lclsLcaNvMonitorPoint.Tag) 'Um einzelne NV-Felder zu unterscheiden, aktuelle NV in String-Variable hinterlegen
        Catch
            Exit Sub
        End Try

        ' Each case matches the tag returned by AddNvMonitorPoint in CreateMonitorSet. A tag that
        ' matches none of the three leaves the page unchanged.
        Select Case strTag
            Case mstrTagnviSpaceTemp
                ' DataPoint is cast only after a tag matched, so updates for other points never
                ' touch it.
                lclsLcaDataPoint = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(Me.lblnviSpaceTemp, Me.txtnviSpaceTemp, mobjLonMarkObject.nviSpaceTemp.Available, lclsLcaDataPoint.FormattedValue)
            Case mstrTagnvoSpaceTemp
                lclsLcaDataPoint = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(Me.lblnvoSpaceTemp, Me.txtnvoSpaceTemp, mobjLonMarkObject.nvoSpaceTemp.Available, lclsLcaDataPoint.FormattedValue)
            Case mstrTagnvoSpaceHumidity
                lclsLcaDataPoint = CType(DataPoint, LcaDataPoint)
                Call modControls.UpdateControl(Me.lblnvoSpaceHumidity, Me.txtnvoSpaceHumidity, mobjLonMarkObject.nvoSpaceHumidity.Available, lclsLcaDataPoint.FormattedValue)
        End Select
    End Sub

    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSCPToffsetTemp.ValueChanged, nudSCPTminDeltaTemp.ValueChanged, nudSCPTminSendTime.ValueChanged
        ' The three spin boxes share one event, with this control as sender. NumericUpDown raises
        ' ValueChanged whenever Value changes, including changes made in code.
        RaiseEvent ValueChanged(Me, New EventArgs)
    End Sub

    Private Sub btnnviSpaceTemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnviSpaceTemp.Click
        Try
            ' The text is passed on as typed. Any error, such as a rejected value or no data point
            ' yet, is shown in a message box.
            mdtpnviSpaceTemp.FormattedValue = Me.txtnviSpaceTemp.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub pnlGeneralSettingsControls_Resize(sender As Object, e As EventArgs) Handles pnlGeneralSettingsControls.Resize
        Dim intBtnWidth As Integer = 0

        intBtnWidth = Me.pnlGeneralSettingsControls.Width - 501

    End Sub

    ''' <summary>
    ''' The main form passed here is used by TransferValues, which reads its LoadFileFlag.
    ''' </summary>
    Public Sub New(ByRef mainForm As CyneTra.frmMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Me.MainForm = mainForm

    End Sub


End Class
