' Turns a host's request to edit one LNS application device into a settings window. The
' constructor prepares logging, a splash screen, device templates, frmMain and the language;
' AddObject collects LcaAppDevice objects, and Show builds a Device from the first one, then
' fills, monitors and displays the form. frmMain's command events then fan out over the pages:
' fixed pages chosen by the device's TvwDevice text, and per-item pages found as the Tag of the
' tree node whose index matches the item. TransferValues moves page edits into mobjDevice and
' reports changes, which read, write, open, save and close check before acting.
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework
Imports LnsSupport
Imports ILnsDialog
Imports Evrilor.LNS.Interop
Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Evrilor.General.Dialogs
Imports LnsPlugInConfiguration
Imports System.Windows.Forms

Namespace CyneTra

    Public Class LnsDialog

        Inherits Evrilor.LNS.Dialog.LnsDialog

#Region " category \ private variables "

        ''' <summary>
        ''' Supplied by the constructor and used throughout for logging. Its Log event is handled
        ''' below, so while a parameter copy runs each logged line also goes to the copy dialog.
        ''' </summary>
        Private WithEvents mobjLogger As Logger
        ''' <summary>
        ''' Created and shown by the constructor, then hidden by Show through CloseSplashScreen,
        ''' which sets it back to Nothing.
        ''' </summary>
        Private mobjSplashScreen As SplashScreen = Nothing
        ''' <summary>
        ''' Set in Show from the base class's LnsObjectServer. Being declared WithEvents is what
        ''' routes the server's management-mode change event to
        ''' mlnsLnsObjectServer_OnSystemMgmtModeChangeEvent.
        ''' </summary>
        Private WithEvents mlnsLnsObjectServer As LcaObjectServer = Nothing
        ''' <summary>
        ''' The settings window, built by the constructor. Its command events are handled in this
        ''' class, and every fan-out method reaches the pages and tree views through it.
        ''' </summary>
        Private WithEvents mfrmMain As frmMain = Nothing
        ''' <summary>
        ''' Filled by AddObject; Show uses only the entry at index 0.
        ''' </summary>
        Private mobjLnsObjects As clsLnsObjects
        ''' <summary>
        ''' The device being edited, created in Show from the first added object and the templates.
        ''' Its WriteLog event is forwarded to mobjLogger.
        ''' </summary>
        Private WithEvents mobjDevice As Device = Nothing
        ''' <summary>
        ''' Target device of one parameter copy step. It exists only inside
        ''' mobjParameterCopy_DeviceCopyRequest and is declared WithEvents so its log output also
        ''' reaches mobjLogger.
        ''' </summary>
        Private WithEvents mobjDeviceCopy As Device = Nothing
        Private mintDbValidationPhase As Int32 = -1
        Private WithEvents mobjLnsDialog As Dialog.ILnsDialog
        ''' <summary>
        ''' Taken from the plug-in configuration in the constructor and passed to every Device built
        ''' here, both for the edited device and for each copy target.
        ''' </summary>
        Private mobjDeviceTemplates As DeviceTemplates
        ''' <summary>
        ''' Created anew for each ParameterCopy command and set to Nothing when its modal dialog
        ''' closes. Its events request device copies, report tick-mark changes and mark the start
        ''' and end of copying.
        ''' </summary>
        Private WithEvents mobjParameterCopy As LnsParameterCopyDialog = Nothing
        ''' <summary>
        ''' True between the copy dialog's ParameterCopyProcessStart and ParameterCopyProcessEnd
        ''' events; mobjLogger_Log forwards lines to the dialog only while it is set.
        ''' </summary>
        Private mblnParameterCopyLog As Boolean = False
        ''' <summary>
        ''' Non-Nothing only during mfrmMain_CommandParameterWriteAll. AddProgressValueToBusyForm
        ''' does nothing at other times, so changed-only writes and copy writes advance no progress
        ''' bar.
        ''' </summary>
        Private mfrmBusyForm As frmBusy = Nothing

#End Region

#Region " method \ public "

#Region " method \ ILnsDialog Member "

        ''' <summary>
        ''' Accepts one object from the host. Anything that cannot be cast to LcaAppDevice is logged
        ''' as an error and ignored, leaving the list unchanged. Show reads only the first stored
        ''' object, so the order of the host's calls decides which device is edited.
        ''' </summary>
        Public Overrides Sub AddObject(ByRef newObject As Object)

            Dim objLcaAppDevice As LcaAppDevice

            'add LNS objects to list of LNS objects

            mobjLogger.WriteLog(New String("-", 40))
            mobjLogger.WriteLog("adding LNS object...")

            ' The list is created on the first call, so AddObject can be the first member the host
            ' uses.
            If mobjLnsObjects Is Nothing Then mobjLnsObjects = New clsLnsObjects
            Try
                ' A failed cast raises an exception here, which the Catch turns into a log entry
                ' and an early exit before Add runs.
                objLcaAppDevice = CType(newObject, LcaAppDevice)
            Catch ex As Exception
                mobjLogger.WriteLog("ERROR: wrong object!")
                mobjLogger.WriteLog(New String("-", 40))
                Exit Sub
            End Try
            mobjLnsObjects.Add(objLcaAppDevice)
            ' Logs handle and name so each added device can be matched against later log lines.
            mobjLogger.WriteLog("device added:              " + CStr(objLcaAppDevice.Handle) + " / " + objLcaAppDevice.Name)

            mobjLogger.WriteLog(New String("-", 40))

        End Sub

        Public Overrides Sub ObjectChange(ByVal networkHandle As Int32, ByVal systemHandle As Int32, ByVal objectType As ConstClassIds, ByVal changeType As ConstObjectChangeTypes, ByVal objectHandle As Int32)

            'no need for implementation of this interface routine here

        End Sub

        ''' <summary>
        ''' Parameterless form of Show; passing Nothing makes the window appear without an owner.
        ''' </summary>
        Public Overrides Sub Show()

            Show(Nothing)

        End Sub

        ''' <summary>
        ''' Brings the dialog up. It needs at least one device from AddObject, since it reads item 0
        ''' of mobjLnsObjects. The steps run in a fixed order: pages are filled, the tree views are
        ''' built, monitor sets are created on the controls the tree nodes hold, and the management
        ''' mode is applied before the splash screen closes and the form is shown.
        ''' </summary>
        Public Overrides Sub Show(ByVal owner As IWin32Window)

            'register to some events

            mlnsLnsObjectServer = LnsObjectServer
            ' Asks the LNS system to raise management-mode and node-connection change events. Of
            ' these, only the management-mode event has a handler in this class, reached through
            ' mlnsLnsObjectServer.
            If LnsSystem IsNot Nothing Then
                LnsSystem.BeginSystemMgmtModeChangeEvent()
                LnsSystem.BeginNodeConnChangeEvent()
            End If


            ' The constructor creates mfrmMain, so this guard only skips setup when the form is
            ' missing.
            If mfrmMain IsNot Nothing Then
                'evaluate device, node object

                mobjLogger.WriteLog("evaluating device:         handle: " + CStr(mobjLnsObjects.Item(0).Handle))

                ' Objects added after the first are not used. The Device combines the first
                ' LcaAppDevice with the device templates from the plug-in configuration.
                mobjDevice = New Device(mobjLnsObjects(0), mobjDeviceTemplates)
                ' The four localized texts come from the language resources under frmParameterCopy
                ' keys; DeviceCopyRequest sets the same four on each copy target.
                mobjDevice.ParameterWriteString = GetStringResource("frmParameterCopy.ParameterWriteString", True)
                mobjDevice.ParameterWriteErrorString = GetStringResource("frmParameterCopy.ParameterWriteErrorString", True)
                mobjDevice.NetworkVariableWriteString = GetStringResource("frmParameterCopy.NetworkVariableWriteString", True)
                mobjDevice.NetworkVariableWriteErrorString = GetStringResource("frmParameterCopy.NetworkVariableWriteErrorString", True)
                ' The form's device name is taken from the LNS object itself, not from the Device.
                mfrmMain.DeviceName = mobjLnsObjects.Item(0).Name

                ' Fills the pages from the new Device with PendingValue False, the same call the
                ' write commands make afterwards.
                UpdateControls()

                ' InitTreeViews has to run before CreateMonitorSets. That method looks up each
                ' item's settings control in the Tag of the matching tree node; with no nodes,
                ' each lookup fails inside its Try and the item silently gets no monitor set.
                mfrmMain.InitTreeViews(mobjDevice)
                CreateMonitorSets()

                ' The LNS mode value is converted once for the form and once for the pages. The
                ' mode change handler repeats these two calls whenever the mode changes later.
                mfrmMain.SetMgmtMode(LnsEnumConversion.ConvertMgmtMode(LnsSystem.MgmtMode))
                SetMgmtMode(LnsEnumConversion.ConvertMgmtMode(LnsSystem.MgmtMode))

                ' The form is enabled and the wait cursor removed before the form appears.
                mfrmMain.Enabled = True
                mfrmMain.Hourglass(False)

                ' The splash screen stays up through all the setup above and closes just before
                ' the form is shown.
                CloseSplashScreen()
                ' With an owner, the form stays above the host window; without one, it is a free
                ' top-level window.
                If owner Is Nothing Then
                    mfrmMain.Show()
                Else
                    mfrmMain.Show(owner)
                End If
                ' The form's Load fills this page's lists, after UpdateControls above: its values are set again.
                mfrmMain.ctlEvrilorGeneral.UpdateControls(mobjDevice)

                mfrmMain.BringToFront()

            End If


        End Sub

        ''' <summary>
        ''' Not modal: Show runs and DialogResult.None comes back at once, so a caller cannot wait
        ''' here for the user or read a result.
        ''' </summary>
        Public Overloads Overrides Function ShowDialog() As DialogResult
            Show(Nothing)
            Return DialogResult.None
        End Function

        ''' <summary>
        ''' Same as the parameterless form, with the owner passed on to Show.
        ''' </summary>
        Public Overloads Overrides Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Show(owner)
            Return DialogResult.None
        End Function

        ''' <summary>
        ''' Forwards to frmMain. Before the form exists, the getter reports False and the setter is
        ''' ignored.
        ''' </summary>
        Public Overrides Property ShowInTaskbar() As Boolean
            Get
                Return mfrmMain IsNot Nothing AndAlso mfrmMain.ShowInTaskbar
            End Get
            Set(ByVal value As Boolean)
                If mfrmMain IsNot Nothing Then mfrmMain.ShowInTaskbar = value
            End Set
        End Property

        ''' <summary>
        ''' Reports Manual when there is no form; the short constructor also defaults the form's
        ''' start position to Manual.
        ''' </summary>
        Public Overrides Property StartPosition() As FormStartPosition
            Get
                If mfrmMain IsNot Nothing Then
                    Return mfrmMain.StartPosition
                Else
                    Return FormStartPosition.Manual
                End If
            End Get
            Set(ByVal value As FormStartPosition)
                If mfrmMain IsNot Nothing Then mfrmMain.StartPosition = value
            End Set
        End Property

        ''' <summary>
        ''' Visibility is that of frmMain, and False without a form.
        ''' </summary>
        Public Overrides Property Visible() As Boolean
            Get
                Return mfrmMain IsNot Nothing AndAlso mfrmMain.Visible
            End Get
            Set(ByVal value As Boolean)
                If mfrmMain IsNot Nothing Then mfrmMain.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' Exposes frmMain to the host, or Nothing if it was never created.
        ''' </summary>
        Public Overrides ReadOnly Property Form() As System.Windows.Forms.Form
            Get
                If mfrmMain IsNot Nothing Then
                    Return mfrmMain
                Else
                    Return Nothing
                End If
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Registers monitoring on each page for the LNS object it shows. General and common pages
        ''' watch the node object, controller pages the Controller, ctlWRF07OccupSensor the
        ''' Occupancy object, the brarenex temperature page the Main object, and each per-item page
        ''' its own sensor, transmitter, switch, open loop, LED or submenu. Unlike UpdateControls,
        ''' it does not look at TvwDevice, so the pages of every family get monitor sets.
        ''' </summary>
        Public Sub CreateMonitorSets()

            'create monitor set

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            ' The fixed pages are called without Try. An exception from one of them ends the
            ' method and leaves the later pages, including all per-item pages, without monitor
            ' sets.
            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "CreateMonitorSets")

            'create monitor sets

            mfrmMain.ctlEvrilorGeneral.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.NodeObject)
            mfrmMain.ctlThanosCommon.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.NodeObject)
            mfrmMain.ctlEvrilorTempSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorSetptSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorOccupSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorHeatSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorcoolSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorControlSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlEvrilorFanSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)

            ' Item i of a device collection belongs to node i of the matching tree view, whose Tag
            ' holds its settings control; every per-item loop over the tree views in this class
            ' uses this pairing by index. Example: with three sensors, nodes 0, 1 and 2 of
            ' tvwSensors are visited; a missing node or a Tag of another type throws, and the
            ' Catch skips just that sensor.
            For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                Try

                    objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    ctlEsnSensorSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsSensor)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' Transmitters pair with the nodes of tvwTransmitters in the same way.
            For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                Try

                    objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                    ctlEsnTransmitterSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsTransmitter)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' The Device names this collection Switchs, and the tree view is tvwSwitchs; pairing
            ' is again by index.
            For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                Try

                    objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    ctlWRF07SwitchSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsSwitch)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' Open loops pair with tvwOpenLoops; a failing open loop is skipped without a log
            ' entry.
            For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                    ctlThanosOpenLoop.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsOpenLoop)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' LED pages are ctlWRF07LedSettings controls held in the tvwLeds node tags.
            For iLLoop = 0 To mobjDevice.Leds.Count - 1

                Try

                    objLnsLed = mobjDevice.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)
                    ctlLed.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsLed)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' The WRF07 pages are set up after the per-item loops. All of them except the
            ' occupancy sensor page watch the Controller.
            mfrmMain.ctlWRF07OccupSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07OccupSensor.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Occupancy)
            mfrmMain.ctlWRF07SetptSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07TempSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07ControlSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07HeatSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07CoolSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)
            mfrmMain.ctlWRF07FanSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Controller)

            'Thanos specific
            mfrmMain.ctlThanosBrarenexCommon.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.NodeObject)
            ' The brarenex display page watches the node object, and the temperature page watches
            ' the Main object.
            mfrmMain.ctlThanosBrarenexDisplay.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.NodeObject)
            mfrmMain.ctlThanosBrarenexTempSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.Main)

            ' Submenus pair with tvwSubMenues nodes; a failing submenu is skipped like the other
            ' items.
            For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                Try

                    objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                    ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                    ctlEsnRoom3215.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, objLnsSubMenue)

                Catch ex As Exception


                End Try

            Next iLLoop

            ' ctlThanosMessageSettings gets its monitor set last, on the node object.
            mfrmMain.ctlThanosMessageSettings.CreateMonitorSet(LnsObjectServer, LnsNetwork, LnsSystem, mobjDevice.NodeObject)

        End Sub

#End Region

#Region " method \ private "

        ''' <summary>
        ''' Chooses and applies the user interface language. The choice is made only while the
        ''' global gclsLanguage is empty; a later dialog in the same process reuses that language
        ''' and only applies it to its own form. The search order is the Language setting, then the
        ''' LCID read from the registry and passed in here, then a file marked as default, then LCID
        ''' 1033, then the first loaded language.
        ''' </summary>
        Private Sub LoadLanguage(ByVal languageLCID As Int32)

            'load language files

            Dim objLanguage As Language = Nothing
            Dim objStrings As New StringFunctions

            Dim key As DictionaryEntry

            Dim guidAttributes() As Object = Nothing

            Dim key_found As Boolean = False
            Dim load_failed As Boolean = False

            mobjLogger.WriteLog(New String("-", 40))
            mobjLogger.WriteLog("Loading language files...")
            mobjLogger.WriteLog(New String("-", 40))

            mobjLogger.WriteLog("    LCID (reg):      " + CStr(languageLCID))

            ' The test is on the chosen language, gclsLanguage, while the block below rebuilds the
            ' collection gclsLanguages.
            If gclsLanguage Is Nothing Then

                gclsLanguages = New Languages
                With gclsLanguages
                    ' Language files are looked for in a language folder under the application
                    ' directory, as NormPath returns that directory, with the extension mlrf.
                    .FolderPath = objStrings.NormPath(My.Application.Info.DirectoryPath) + "language"
                    .FileExtension = "mlrf"
                    ' The language files are matched by the assembly's GuidAttribute. The assembly
                    ' must carry one, or guidAttributes(0) fails.
                    guidAttributes = System.Reflection.Assembly.GetExecutingAssembly.GetCustomAttributes(GetType(System.Runtime.InteropServices.GuidAttribute), False)
                    .GUID = guidAttributes(0).Value
                    ' The revision numbers are set to 1.0 on the collection before LoadLanguages
                    ' runs and are logged with the other search settings.
                    .MajorRevision = 1
                    .MinorRevision = 0
                    mobjLogger.WriteLog("    FolderPath:    " + .FolderPath)
                    mobjLogger.WriteLog("    FileExtension: " + .FileExtension)
                    mobjLogger.WriteLog("    GUID:          " + .GUID)
                    mobjLogger.WriteLog("    MajorRevision: " + CStr(.MajorRevision))
                    mobjLogger.WriteLog("    MinorRevision: " + CStr(.MinorRevision))
                End With

                ' LoadLanguages reports whether the files could be read. Only then are the five
                ' selection steps tried, each one only when the earlier steps found nothing.
                If gclsLanguages.LoadLanguages Then

                    'first step: application settings > key, found?

                    For Each key In gclsLanguages
                        ' Step one: a language saved in the application settings wins over the
                        ' registry value.
                        objLanguage = CType(key.Value, Language)
                        If objLanguage.LCID = My.Settings.Language Then
                            gclsLanguage = objLanguage
                            key_found = True
                            Exit For
                        End If
                    Next

                    'second step: registry > key, found?

                    If Not key_found Then

                        ' Step two: match the LCID read from the registry by the constructor.
                        For Each key In gclsLanguages
                            objLanguage = CType(key.Value, Language)
                            If objLanguage.LCID = languageLCID Then
                                gclsLanguage = objLanguage
                                key_found = True
                                ' Only this step stores its choice in the settings, so on the next
                                ' start step one finds it. Example: the settings hold an LCID with
                                ' no file, and the registry gives one that has a file. That
                                ' language is chosen and saved, and step one picks it the next
                                ' time.
                                My.Settings.Language = languageLCID
                                My.Settings.Save()
                                Exit For
                            End If
                        Next

                    End If

                    'third step: default language, found?

                    If Not key_found Then

                        ' Step three: the first language in enumeration order whose file carries
                        ' the default flag.
                        For Each key In gclsLanguages
                            objLanguage = CType(key.Value, Language)
                            If objLanguage.DefaultFlag Then
                                gclsLanguage = objLanguage
                                key_found = True
                                Exit For
                            End If
                        Next

                    End If

                    'fourth step: language 1033, found?

                    If Not key_found Then

                        ' Step four: the language with LCID 1033, if its file was loaded.
                        For Each key In gclsLanguages
                            objLanguage = CType(key.Value, Language)
                            If objLanguage.LCID = 1033 Then
                                gclsLanguage = objLanguage
                                key_found = True
                                Exit For
                            End If
                        Next

                    End If

                    'fifth step: use first in list

                    If Not key_found Then

                        ' Step five: the loop exits after its first pass, so whichever language
                        ' the collection enumerates first is taken. The loop body never runs when
                        ' the collection is empty, which leaves key_found False.
                        For Each key In gclsLanguages
                            objLanguage = CType(key.Value, Language)
                            gclsLanguage = objLanguage
                            key_found = True
                            Exit For
                        Next

                    End If

                Else

                    load_failed = True

                    ' The failure is written to the log and shown to the user in a modal message
                    ' box with the product name as caption.
                    mobjLogger.WriteLog(New String("#", 40))
                    mobjLogger.WriteLog("Loading language files failed!")
                    mobjLogger.WriteLog("During language data load for this software a fatal error has occured. Please re-install the software to fix this problem. If this problem persists please contact the technical support. The software will be terminated.")
                    mobjLogger.WriteLog(New String("#", 40))

                    MessageBox.Show("During language data load for this software a fatal error has occured. Please re-install the software to fix this problem. If this problem persists please contact the technical support. The software will be terminated.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

                ' Reached when none of the five steps found a language.
                If Not key_found Then

                    load_failed = True

                    mobjLogger.WriteLog(New String("#", 40))
                    mobjLogger.WriteLog("Loading language files failed!")
                    mobjLogger.WriteLog("During language data load for this software a fatal error has occured. Please re-install the software to fix this problem. If this problem persists please contact the technical support. The software will be terminated.")
                    mobjLogger.WriteLog(New String("#", 40))

                    MessageBox.Show("During language data load for this software a fatal error has occured. Please re-install the software to fix this problem. If this problem persists please contact the technical support. The software will be terminated.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            End If

            ' Runs whenever a language is known, whether it was chosen just now or by an earlier
            ' call in the same process.
            If gclsLanguage IsNot Nothing Then

                'load language files

                mobjLogger.WriteLog(New String("-", 40))
                mobjLogger.WriteLog("Loading language files succeeded!")
                mobjLogger.WriteLog(New String("-", 40))

                mobjLogger.WriteLog("    Language no.:  " + CStr(gclsLanguage.LCID))
                mobjLogger.WriteLog("    Language name: " + gclsLanguage.Name)

                ' Loads the chosen language's texts onto frmMain and its tool tips; "DorveLio" is
                ' passed as it stands.
                gclsLanguage.LoadLanguageToForm(mfrmMain, "DorveLio", mfrmMain.ToolTipControl)
                ' The language menu lists every language held in gclsLanguages.
                mfrmMain.AddLanguageMenu(gclsLanguages)

            End If

        End Sub

        ''' <summary>
        ''' Shows the splash screen without blocking, so the constructor can go on building the form
        ''' and loading languages while it is visible. TopMost is off, so other windows can appear
        ''' above it.
        ''' </summary>
        Private Sub ShowSplashScreen()

            mobjSplashScreen = New SplashScreen

            With mobjSplashScreen
                .TopMost = False
                .BackgroundImage = My.Resources.SplashScreen
                .Text = Nothing
                .TextForeColor = Color.White
                .Show()
            End With

        End Sub

        ''' <summary>
        ''' Hides the splash screen and drops the reference. Show calls it once, after all setup is
        ''' done.
        ''' </summary>
        Private Sub CloseSplashScreen()

            mobjSplashScreen.Hide()
            mobjSplashScreen = Nothing

        End Sub

        ''' <summary>
        ''' Raised by the LNS object server after Show called BeginSystemMgmtModeChangeEvent. The
        ''' new mode arrives as a Short and is converted, then applied to the form and to the pages
        ''' in the same two steps as in Show.
        ''' </summary>
        Private Sub mlnsLnsObjectServer_OnSystemMgmtModeChangeEvent(ByVal NetworkHandle As Int32, ByVal SystemHandle As Int32, ByVal newMgmtMode As Short) Handles mlnsLnsObjectServer.OnSystemMgmtModeChangeEvent

            'the system management mode of the network has changed

            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "OnSystemMgmtModeChangeEvent: " + CStr(newMgmtMode))

            mfrmMain.SetMgmtMode(LnsEnumConversion.ConvertMgmtMode(newMgmtMode))
            SetMgmtMode(LnsEnumConversion.ConvertMgmtMode(newMgmtMode))

        End Sub

        ''' <summary>
        ''' Copies values from mobjDevice into the pages. PendingValue is passed to every page:
        ''' mfrmMain_Open passes True after loading a file, and all other callers use the default
        ''' False. Which fixed pages are refreshed depends on TvwDevice, while the per-item loops
        ''' run for every family.
        ''' </summary>
        Private Sub UpdateControls(Optional ByVal PendingValue As Boolean = False)

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "UpdateControls: " + CStr(PendingValue))

            ' The general and key pages are refreshed for every family.
            mfrmMain.ctlEvrilorGeneral.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorKeySettings.UpdateControls(mobjDevice, PendingValue)

            ' These pages are used only by the "thanos_scc" family. ctlEvrilorControlSettings is
            ' refreshed only here, not for the other families.
            If mobjDevice.TvwDevice = "thanos_scc" Then

                mfrmMain.ctlThanosDisplay.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosKey.UpdateControls(mobjDevice, PendingValue)

                mfrmMain.ctlThanosMessageSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosCommon.UpdateControls(mobjDevice, PendingValue)

                mfrmMain.ctlEvrilorControlSettings.UpdateControls(mobjDevice, PendingValue)

            End If

            ' The remaining Evrilor controller pages are refreshed for every family.
            mfrmMain.ctlEvrilorTempSettings.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorSetptSettings.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorOccupSettings.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorHeatSettings.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorcoolSettings.UpdateControls(mobjDevice, PendingValue)
            mfrmMain.ctlEvrilorFanSettings.UpdateControls(mobjDevice, PendingValue)

            ' The two 07 families share one set of WRF07 pages.
            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                mfrmMain.ctlWRF07Keys.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07Outputs.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07OccupSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07OccupSensor.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07SetptSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07TempSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07ControlSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07HeatSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07CoolSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlWRF07FanSettings.UpdateControls(mobjDevice, PendingValue)

            End If

            ' Sensor pages: a missing tree node or a Tag of another type makes that sensor's
            ' refresh fail silently, and the loop goes on with the next one.
            For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                Try

                    objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    ctlEsnSensorSettings.UpdateControls(objLnsSensor, PendingValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                Try

                    objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                    ctlEsnTransmitterSettings.UpdateControls(objLnsTransmitter, PendingValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                Try

                    objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    ctlWRF07SwitchSettings.UpdateControls(objLnsSwitch, PendingValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                    ctlThanosOpenLoop.UpdateControls(objLnsOpenLoop, PendingValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Leds.Count - 1

                Try

                    objLnsLed = mobjDevice.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)
                    ctlLed.UpdateControls(objLnsLed, PendingValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            'Thanos specific
            If mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' For "thanos_brarenex", the brarenex pages, the message page and then each
                ' submenu are refreshed; submenus are not touched for the other families.
                mfrmMain.ctlThanosBrarenexCommon.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosBrarenexDisplay.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosBrarenexKeySettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosBrarenexTempSettings.UpdateControls(mobjDevice, PendingValue)
                mfrmMain.ctlThanosMessageSettings.UpdateControls(mobjDevice, PendingValue)

                For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        ctlEsnRoom3215.UpdateControls(objLnsSubMenue, PendingValue)

                    Catch ex As Exception


                    End Try

                Next iLLoop

            End If

            'select node object

            mfrmMain.tvwNodeObject.SelectedNode = mfrmMain.tvwNodeObject.Nodes.Item(0)

        End Sub

        ''' <summary>
        ''' Passes a management mode to every page for all families, because it does not consult
        ''' TvwDevice. Each fixed page call and each item has its own Try, so an exception from one
        ''' page still leaves the others to be updated. Per-item pages are found by tree node index
        ''' as elsewhere, but each of them receives the whole mobjDevice, not its own item.
        ''' </summary>
        Private Sub SetMgmtMode(ByVal mgmtMode As LnsConstMgmtModes)

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlThanosCommon As ctlThanosCommon = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "SetMgmtMode: " + CStr(mgmtMode))

            Try
                mfrmMain.ctlEvrilorTempSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorSetptSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorOccupSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorHeatSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorcoolSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorControlSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlEvrilorFanSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try

            ' The Thanos common and message pages also get the mode, whatever the family.
            Try
                mfrmMain.ctlThanosCommon.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlThanosMessageSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try

            ' The item collections and tree views are walked here only to reach each item's
            ' settings control.
            For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                Try

                    objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)

                    ctlEsnSensorSettings.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                Try

                    objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)

                    ctlEsnTransmitterSettings.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                Try

                    objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)

                    ctlWRF07SwitchSettings.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)

                    ctlThanosOpenLoop.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Leds.Count - 1

                Try

                    objLnsLed = mobjDevice.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)

                    ctlLed.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' The WRF07 pages, and then the brarenex pages, follow the same pattern of one Try per
            ' call.
            Try
                mfrmMain.ctlWRF07OccupSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07OccupSensor.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07SetptSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07TempSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07ControlSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07HeatSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07CoolSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlWRF07FanSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try

            'Thanos specific
            Try
                mfrmMain.ctlThanosBrarenexCommon.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try
            Try
                mfrmMain.ctlThanosBrarenexTempSettings.SetMgmtMode(mobjDevice, mgmtMode)
            Catch ex As Exception
            End Try

            ' Submenu pages get the mode the same way as the other item pages.
            For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                Try

                    objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                    ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)

                    ctlEsnRoom3215.SetMgmtMode(mobjDevice, mgmtMode)

                Catch ex As Exception

                End Try

            Next iLLoop

        End Sub

        ''' <summary>
        ''' Has each page run ReadValues for mobjDevice, with the same family selection as
        ''' UpdateControls. mfrmMain_CommandParameterRead calls it and then calls TransferValues,
        ''' whose result it ignores.
        ''' </summary>
        Private Sub ReadValues()

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "ReadValues")

            ' The fixed pages have no Try here, so an exception from one of them propagates to the
            ' caller and stops the remaining reads.
            mfrmMain.ctlEvrilorGeneral.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorKeySettings.ReadValues(mobjDevice)

            ' The "thanos_scc" pages, including ctlEvrilorControlSettings, are read only for that
            ' family.
            If mobjDevice.TvwDevice = "thanos_scc" Then

                mfrmMain.ctlThanosDisplay.ReadValues(mobjDevice)
                mfrmMain.ctlThanosKey.ReadValues(mobjDevice)

                mfrmMain.ctlThanosMessageSettings.ReadValues(mobjDevice)
                mfrmMain.ctlThanosCommon.ReadValues(mobjDevice)

                mfrmMain.ctlEvrilorControlSettings.ReadValues(mobjDevice)

            End If

            mfrmMain.ctlEvrilorTempSettings.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorSetptSettings.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorOccupSettings.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorHeatSettings.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorcoolSettings.ReadValues(mobjDevice)
            mfrmMain.ctlEvrilorFanSettings.ReadValues(mobjDevice)

            ' Both 07 families read the ten WRF07 pages.
            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                mfrmMain.ctlWRF07Keys.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07Outputs.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07OccupSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07OccupSensor.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07SetptSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07TempSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07ControlSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07HeatSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07CoolSettings.ReadValues(mobjDevice)
                mfrmMain.ctlWRF07FanSettings.ReadValues(mobjDevice)

            End If

            ' Item pages are read by index pairing; a failing item is skipped and the loop
            ' continues.
            For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                Try

                    objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    ctlEsnSensorSettings.ReadValues(objLnsSensor)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                Try

                    objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                    ctlEsnTransmitterSettings.ReadValues(objLnsTransmitter)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                Try

                    objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    ctlWRF07SwitchSettings.ReadValues(objLnsSwitch)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                    ctlThanosOpenLoop.ReadValues(objLnsOpenLoop)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Leds.Count - 1

                Try

                    objLnsLed = mobjDevice.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)
                    ctlLed.ReadValues(objLnsLed)

                Catch ex As Exception

                End Try

            Next iLLoop

            'Thanos specific
            If mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' For "thanos_brarenex", the brarenex and message pages are read, then each
                ' submenu.
                mfrmMain.ctlThanosBrarenexCommon.ReadValues(mobjDevice)
                mfrmMain.ctlThanosBrarenexDisplay.ReadValues(mobjDevice)
                mfrmMain.ctlThanosBrarenexKeySettings.ReadValues(mobjDevice)
                mfrmMain.ctlThanosBrarenexTempSettings.ReadValues(mobjDevice)
                mfrmMain.ctlThanosMessageSettings.ReadValues(mobjDevice)

                For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        ctlEsnRoom3215.ReadValues(objLnsSubMenue)

                    Catch ex As Exception


                    End Try

                Next iLLoop

            End If

        End Sub

        ''' <summary>
        ''' Writes the page values to device, which is mobjDevice for normal writes or a copy target
        ''' during a parameter copy. WhenChangedOnly (default True) and WhenCheckedOnly (default
        ''' False) are handed unchanged to every page; write-all passes False for the first, and a
        ''' copy passes False and True. The family branches test mobjDevice.TvwDevice, while the
        ''' item loops and the progress step use device.
        ''' </summary>
        Private Sub WriteValues(ByRef device As Device, Optional ByVal WhenChangedOnly As Boolean = True, Optional ByVal WhenCheckedOnly As Boolean = False)

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim sngProgressValue As Double = 0
            Dim ctlWRF07LedSettings As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(device) + "WriteValues: " + CStr(WhenChangedOnly) + " | " + CStr(WhenCheckedOnly))

            ' This is the share of the busy-form bar added after each write step: the eight calls
            ' every device makes, the five Thanos and ten 07 pages where the device has them, and
            ' one per sensor, transmitter, switch, open loop and LED.
            sngProgressValue = 100 / (8 + If(device.TvwDevice = "thanos_scc", 5, 0) + If(device.TvwDevice = "07_scc_2di_2o" OrElse device.TvwDevice = "07_scc_4di", 10, 0) _
                + device.Sensors.Count + device.Transmitters.Count + device.Switchs.Count + device.OpenLoops.Count + device.Leds.Count)

            ' Each step below adds sngProgressValue to the busy form. Example: "thanos_scc" with 2
            ' sensors and 1 transmitter gives 100 / (8 + 5 + 3) = 6.25; AddProgressValueToBusyForm
            ' rounds this to 6, so 16 steps add 96. The divisor is at least 8, so it is never
            ' zero.
            mfrmMain.ctlEvrilorGeneral.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorKeySettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)

            ' The five "thanos_scc" pages match the 5 in the progress divisor.
            If mobjDevice.TvwDevice = "thanos_scc" Then

                mfrmMain.ctlThanosDisplay.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlThanosKey.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)

                mfrmMain.ctlThanosMessageSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlThanosCommon.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)

                mfrmMain.ctlEvrilorControlSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)

            End If

            ' Six Evrilor controller pages are written for every family; with the general and key
            ' pages above, these make the 8 in the divisor.
            mfrmMain.ctlEvrilorTempSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorSetptSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorOccupSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorHeatSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorcoolSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)
            mfrmMain.ctlEvrilorFanSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
            AddProgressValueToBusyForm(sngProgressValue)

            ' The ten WRF07 pages written for both 07 families are the 10 in the divisor.
            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                mfrmMain.ctlWRF07Keys.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07Outputs.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07OccupSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07OccupSensor.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07SetptSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07TempSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07ControlSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07HeatSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07CoolSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)
                mfrmMain.ctlWRF07FanSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                AddProgressValueToBusyForm(sngProgressValue)

            End If

            ' Sensors write their SNVT IDs before their values. Both calls for one item count as
            ' one progress step, and an item that throws adds no step, because the Catch skips
            ' AddProgressValueToBusyForm.
            For iLLoop = 0 To device.Sensors.Count - 1

                Try

                    objLnsSensor = device.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    ctlEsnSensorSettings.WriteSnvtIds(objLnsSensor, WhenChangedOnly, WhenCheckedOnly)
                    ctlEsnSensorSettings.WriteValues(objLnsSensor, WhenChangedOnly, WhenCheckedOnly)
                    AddProgressValueToBusyForm(sngProgressValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' Transmitters also write SNVT IDs first, then values.
            For iLLoop = 0 To device.Transmitters.Count - 1

                Try

                    objLnsTransmitter = device.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)

                    ctlEsnTransmitterSettings.WriteSnvtIds(objLnsTransmitter, WhenChangedOnly, WhenCheckedOnly)
                    ctlEsnTransmitterSettings.WriteValues(objLnsTransmitter, WhenChangedOnly, WhenCheckedOnly)
                    AddProgressValueToBusyForm(sngProgressValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' Switches write only their values, with no SNVT IDs.
            For iLLoop = 0 To device.Switchs.Count - 1

                Try

                    objLnsSwitch = device.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    ctlWRF07SwitchSettings.WriteValues(objLnsSwitch, WhenChangedOnly, WhenCheckedOnly)
                    AddProgressValueToBusyForm(sngProgressValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' Open loops write SNVT IDs and then values, like sensors.
            For iLLoop = 0 To device.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = device.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)

                    ctlThanosOpenLoop.WriteSnvtIds(objLnsOpenLoop, WhenChangedOnly, WhenCheckedOnly)
                    ctlThanosOpenLoop.WriteValues(objLnsOpenLoop, WhenChangedOnly, WhenCheckedOnly)
                    AddProgressValueToBusyForm(sngProgressValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' LEDs write only their values.
            For iLLoop = 0 To device.Leds.Count - 1

                Try

                    objLnsLed = device.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlWRF07LedSettings = CType(tvnNode.Tag, ctlWRF07LedSettings)

                    ctlWRF07LedSettings.WriteValues(objLnsLed, WhenChangedOnly, WhenCheckedOnly)
                    AddProgressValueToBusyForm(sngProgressValue)

                Catch ex As Exception

                End Try

            Next iLLoop

            'Thanos specific
            If mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' The brarenex pages, the message page and the submenus add no progress, and the
                ' divisor does not count them either.
                mfrmMain.ctlThanosBrarenexCommon.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                mfrmMain.ctlThanosBrarenexDisplay.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                mfrmMain.ctlThanosBrarenexKeySettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                mfrmMain.ctlThanosBrarenexTempSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)
                mfrmMain.ctlThanosMessageSettings.WriteValues(device, WhenChangedOnly, WhenCheckedOnly)

                For iLLoop = 0 To device.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = device.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        ctlEsnRoom3215.WriteValues(objLnsSubMenue, WhenChangedOnly, WhenCheckedOnly)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

        End Sub

        ''' <summary>
        ''' Lets each page add its settings to deviceInformation, which comes from the print
        ''' command's event arguments. The family selection mostly follows UpdateControls, with
        ''' three differences: the key page is left out for "thanos_brarenex", LED pages print only
        ''' for the two 07 families, and the brarenex pages and submenus are passed mobjDevice
        ''' instead of device.
        ''' </summary>
        Private Sub PrintValues(ByRef device As Device, ByRef deviceInformation As DeviceInformation)

            Dim iLLoop As Int32 = 0
            Dim tvnNode As TreeNode
            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlWRF07LedSettings As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(device) + "PrintValues: ")

            ' The general page prints for every family.
            mfrmMain.ctlEvrilorGeneral.PrintValues(device, deviceInformation)

            'not in 3215_scc
            If mobjDevice.TvwDevice <> "thanos_brarenex" Then mfrmMain.ctlEvrilorKeySettings.PrintValues(device, deviceInformation)

            If mobjDevice.TvwDevice = "thanos_scc" Then

                mfrmMain.ctlThanosDisplay.PrintValues(device, deviceInformation)
                mfrmMain.ctlThanosKey.PrintValues(device, deviceInformation)

                mfrmMain.ctlThanosMessageSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlThanosCommon.PrintValues(device, deviceInformation)

                mfrmMain.ctlEvrilorControlSettings.PrintValues(device, deviceInformation)

            End If

            mfrmMain.ctlEvrilorTempSettings.PrintValues(device, deviceInformation)
            mfrmMain.ctlEvrilorSetptSettings.PrintValues(device, deviceInformation)
            mfrmMain.ctlEvrilorOccupSettings.PrintValues(device, deviceInformation)
            mfrmMain.ctlEvrilorHeatSettings.PrintValues(device, deviceInformation)
            mfrmMain.ctlEvrilorcoolSettings.PrintValues(device, deviceInformation)
            mfrmMain.ctlEvrilorFanSettings.PrintValues(device, deviceInformation)

            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                mfrmMain.ctlWRF07Keys.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07Outputs.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07OccupSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07OccupSensor.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07SetptSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07TempSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07ControlSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07HeatSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07CoolSettings.PrintValues(device, deviceInformation)
                mfrmMain.ctlWRF07FanSettings.PrintValues(device, deviceInformation)

            End If

            For iLLoop = 0 To device.Sensors.Count - 1

                Try

                    objLnsSensor = device.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    ctlEsnSensorSettings.PrintValues(objLnsSensor, deviceInformation)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To device.Transmitters.Count - 1

                Try

                    objLnsTransmitter = device.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                    ctlEsnTransmitterSettings.PrintValues(objLnsTransmitter, deviceInformation)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To device.Switchs.Count - 1

                Try

                    objLnsSwitch = device.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    ctlWRF07SwitchSettings.PrintValues(objLnsSwitch, deviceInformation)

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To device.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = device.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                    ctlThanosOpenLoop.PrintValues(objLnsOpenLoop, deviceInformation)

                Catch ex As Exception

                End Try

            Next iLLoop

            ' LED pages are printed only for the two 07 families, unlike the other item types,
            ' which print for all families.
            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                For iLLoop = 0 To device.Leds.Count - 1

                    Try

                        objLnsLed = device.Leds.Item(iLLoop)

                        tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                        ctlWRF07LedSettings = CType(tvnNode.Tag, ctlWRF07LedSettings)
                        ctlWRF07LedSettings.PrintValues(objLnsLed, deviceInformation)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Thanos specific
            If mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' The brarenex common settings are not printed; the display, keys, messages,
                ' temperature and submenus are.
                mfrmMain.ctlThanosBrarenexDisplay.PrintValues(mobjDevice, deviceInformation)
                mfrmMain.ctlThanosBrarenexKeySettings.PrintValues(mobjDevice, deviceInformation)
                mfrmMain.ctlThanosMessageSettings.PrintValues(mobjDevice, deviceInformation)
                mfrmMain.ctlThanosBrarenexTempSettings.PrintValues(mobjDevice, deviceInformation)

                ' Submenus are taken from mobjDevice, not from the device parameter.
                For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        ctlEsnRoom3215.PrintValues(objLnsSubMenue, deviceInformation)

                    Catch ex As Exception


                    End Try

                Next iLLoop

            End If

        End Sub

        ''' <summary>
        ''' Asks every page of the current family to move its edits into mobjDevice, and returns
        ''' True when any page reports a change. Read, write, close, open and save call it first to
        ''' decide whether to ask about writing, and CheckRequiredUpdates passes its result to the
        ''' form.
        ''' </summary>
        Private Function TransferValues() As Boolean

            'transfer settings to device structure

            'result:
            ' True:     device settings have been changed
            ' False:    there are no changes to the configuration

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            Dim blnChangeMade As Boolean = False

            objLnsSensor = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            mobjLogger.WriteLog(GetPrefix(mobjDevice) + "TransferValues")

            ' Each page is called through its own If rather than chained with OrElse. This way,
            ' later pages still transfer their edits after an earlier page reported a change, and
            ' blnChangeMade only ever goes from False to True.
            If mfrmMain.ctlEvrilorGeneral.TransferValues(mobjDevice) Then blnChangeMade = True


            'not in 3215_scc
            If mobjDevice.TvwDevice <> "thanos_brarenex" Then
                ' The key page is skipped for "thanos_brarenex", as in PrintValues.
                If mfrmMain.ctlEvrilorKeySettings.TransferValues(mobjDevice) Then blnChangeMade = True
            End If

            If mobjDevice.TvwDevice = "thanos_scc" Then

                If mfrmMain.ctlThanosDisplay.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosKey.TransferValues(mobjDevice) Then blnChangeMade = True

                If mfrmMain.ctlThanosMessageSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosCommon.TransferValues(mobjDevice) Then blnChangeMade = True

                If mfrmMain.ctlEvrilorControlSettings.TransferValues(mobjDevice) Then blnChangeMade = True

            End If

            ' The six Evrilor controller pages transfer for every family.
            If mfrmMain.ctlEvrilorTempSettings.TransferValues(mobjDevice) Then blnChangeMade = True
            If mfrmMain.ctlEvrilorSetptSettings.TransferValues(mobjDevice) Then blnChangeMade = True
            If mfrmMain.ctlEvrilorHeatSettings.TransferValues(mobjDevice) Then blnChangeMade = True
            If mfrmMain.ctlEvrilorcoolSettings.TransferValues(mobjDevice) Then blnChangeMade = True
            If mfrmMain.ctlEvrilorOccupSettings.TransferValues(mobjDevice) Then blnChangeMade = True
            If mfrmMain.ctlEvrilorFanSettings.TransferValues(mobjDevice) Then blnChangeMade = True

            If mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                If mfrmMain.ctlWRF07Keys.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07Outputs.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07OccupSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07OccupSensor.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07SetptSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07TempSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07ControlSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07HeatSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07CoolSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlWRF07FanSettings.TransferValues(mobjDevice) Then blnChangeMade = True

            End If

            ' An item whose page lookup or transfer throws counts as unchanged.
            For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                Try

                    objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                    ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                    If ctlEsnSensorSettings.TransferValues(objLnsSensor) Then blnChangeMade = True

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                Try

                    objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                    tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                    ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                    If ctlEsnTransmitterSettings.TransferValues(objLnsTransmitter) Then blnChangeMade = True

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                Try

                    objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                    tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                    ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                    If ctlWRF07SwitchSettings.TransferValues(objLnsSwitch) Then blnChangeMade = True

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                Try

                    objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                    tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                    ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                    If ctlThanosOpenLoop.TransferValues(objLnsOpenLoop) Then blnChangeMade = True

                Catch ex As Exception

                End Try

            Next iLLoop

            For iLLoop = 0 To mobjDevice.Leds.Count - 1

                Try

                    objLnsLed = mobjDevice.Leds.Item(iLLoop)

                    tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                    ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)
                    If ctlLed.TransferValues(objLnsLed) Then blnChangeMade = True

                Catch ex As Exception

                End Try

            Next iLLoop

            'Thanos specific
            If mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' The brarenex pages, the message page and the submenus transfer only for
                ' "thanos_brarenex".
                If mfrmMain.ctlThanosBrarenexCommon.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosBrarenexDisplay.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosBrarenexKeySettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosBrarenexTempSettings.TransferValues(mobjDevice) Then blnChangeMade = True
                If mfrmMain.ctlThanosMessageSettings.TransferValues(mobjDevice) Then blnChangeMade = True

                For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        If ctlEsnRoom3215.TransferValues(objLnsSubMenue) Then blnChangeMade = True

                    Catch ex As Exception


                    End Try

                Next iLLoop

            End If

            ' True as soon as at least one page or item reported a change.
            Return blnChangeMade

        End Function

#End Region

#Region " event handler \ frmMain "

        ''' <summary>
        ''' Builds the About box and shows it modally over frmMain. gobjStrings.PlaceHolder fills
        ''' the executing assembly's version into the info text.
        ''' </summary>
        Private Sub mfrmMain_About(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.About

            '====================================================
            'mfrmMain  >  about
            '====================================================

            With New AboutBox
                .InfoTextForeColor = Color.Black
                .BackgroundImage = My.Resources.AboutScreen
                .Text = GetStringResource("AboutBoxText")
                .InfoText = gobjStrings.PlaceHolder(GetStringResource("AboutBoxInfo", True, True), System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString)
                .Url = GetStringResource("AboutBoxUrl")
                .UrlText = GetStringResource("AboutBoxUrlText")
                .ButtonText = GetStringResource("AboutBoxButton")
                .ShowDialog(mfrmMain)
            End With

        End Sub

        ''' <summary>
        ''' The form asks whether unwritten edits exist. TransferValues answers, and in doing so
        ''' also moves those edits into mobjDevice.
        ''' </summary>
        Private Sub mfrmMain_CheckRequiredUpdates(ByVal sender As Object, ByVal e As CheckRequiredUpdatesEventArgs) Handles mfrmMain.CheckRequiredUpdates

            '====================================================
            'mfrmMain  >  check required updates
            '====================================================

            e.UpdatesRequired = TransferValues()

        End Sub

        ''' <summary>
        ''' On closing with pending changes, Yes writes the changed values without a further
        ''' question, Cancel sets e.Cancel and keeps the form open, and No closes without writing.
        ''' Without changes, nothing is asked.
        ''' </summary>
        Private Sub mfrmMain_CommandFormClosing(ByVal sender As Object, ByRef e As System.Windows.Forms.FormClosingEventArgs) Handles mfrmMain.CommandFormClosing

            Dim dlgrResult As DialogResult = DialogResult.None

            If TransferValues() Then

                dlgrResult = MessageBox.Show(GetStringResource("frmMain.Message01", True), mfrmMain.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case dlgrResult
                    Case DialogResult.Yes
                        mfrmMain_CommandParameterWrite(mfrmMain, New CommandParameterWriteEventArgs(False))
                    Case DialogResult.Cancel
                        e.Cancel = True
                End Select

            End If

        End Sub

        ''' <summary>
        ''' Pending changes can be written first with Yes; on No they are not written, and the read
        ''' goes ahead anyway. The values read are then taken into mobjDevice through
        ''' TransferValues, whose result is not used.
        ''' </summary>
        Private Sub mfrmMain_CommandParameterRead(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.CommandParameterRead

            '====================================================
            'mfrmMain  >  command parameter read
            '====================================================

            Dim dlgrResult As DialogResult = DialogResult.None

            If TransferValues() Then

                dlgrResult = MessageBox.Show(GetStringResource("frmMain.Message01", True), mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgrResult = DialogResult.Yes Then mfrmMain_CommandParameterWrite(mfrmMain, New CommandParameterWriteEventArgs(False))

            End If

            mfrmMain.Hourglass(True)

            ReadValues()
            TransferValues()

            mfrmMain.Hourglass(False)

        End Sub

        ''' <summary>
        ''' With UserQuery set, a write with no changes leads to an offer to write all values
        ''' (Message08), while a write with changes writes only those, without asking. Internal
        ''' callers pass False and get the changed-only write. In both branches the pages are then
        ''' refreshed from mobjDevice and TransferValues runs.
        ''' </summary>
        Private Sub mfrmMain_CommandParameterWrite(ByVal sender As Object, ByVal e As CommandParameterWriteEventArgs) Handles mfrmMain.CommandParameterWrite

            '====================================================
            'mfrmMain  >  command parameter write
            '====================================================

            Dim dlgrResult As DialogResult = DialogResult.None

            If e.UserQuery Then

                If Not TransferValues() Then

                    dlgrResult = MessageBox.Show(GetStringResource("frmMain.Message08", True), mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dlgrResult = DialogResult.Yes Then mfrmMain_CommandParameterWriteAll(mfrmMain, New EventArgs)

                Else

                    'write only the changed values

                    mfrmMain.Hourglass(True)
                    ' WriteValues runs with its defaults: changed values only, tick marks ignored.
                    ' mfrmBusyForm is Nothing here, so no progress is shown.
                    WriteValues(mobjDevice)
                    mfrmMain.Hourglass(False)

                End If

            Else

                'write only the changed values

                mfrmMain.Hourglass(True)
                WriteValues(mobjDevice)
                mfrmMain.Hourglass(False)

            End If

            ' Every page takes the written values, also the controller pages a family runs but does
            ' not show, which hold the same CPs as the pages it shows.
            UpdateControls()
            TransferValues()

        End Sub

        ''' <summary>
        ''' Writes every value regardless of changes, showing frmBusy centred on frmMain with a
        ''' progress bar that WriteValues advances through AddProgressValueToBusyForm. The busy form
        ''' is closed and its field cleared at the end, so later writes report no progress.
        ''' </summary>
        Private Sub mfrmMain_CommandParameterWriteAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.CommandParameterWriteAll

            '====================================================
            'mfrmMain  >  command parameter write, all
            '====================================================

            Dim frm As Form

            'write all values

            mfrmMain.Hourglass(True)

            ' The field must be set before WriteValues runs, since AddProgressValueToBusyForm only
            ' updates a busy form that is not Nothing.
            mfrmBusyForm = New frmBusy

            frm = mfrmBusyForm
            CenterForm(frm, mfrmMain)

            mfrmBusyForm.Text = GetStringResource("BusyFormText")
            mfrmBusyForm.Message = GetStringResource("BusyFormAllParameters")
            mfrmBusyForm.Show(mfrmMain)

            ' WhenChangedOnly False writes all values; WhenCheckedOnly keeps its default of False.
            WriteValues(mobjDevice, False)
            ' The pages are refreshed and their state taken back into mobjDevice, as after a
            ' normal write.
            UpdateControls()
            TransferValues()

            mfrmMain.Hourglass(False)

            mfrmBusyForm.Close()
            mfrmBusyForm = Nothing

        End Sub

        ''' <summary>
        ''' The DeviceInformation object comes from the event arguments and is filled by
        ''' PrintValues.
        ''' </summary>
        Private Sub mfrmMain_CommandPrint(ByVal sender As Object, ByVal e As CommandPrintEventArgs) Handles mfrmMain.CommandPrint

            '====================================================
            'mfrmMain  >  command print
            '====================================================

            Dim deviceInfo As DeviceInformation

            deviceInfo = e.DeviceInformation
            PrintValues(mobjDevice, deviceInfo)

        End Sub

        ''' <summary>
        ''' Passes the form's closing on to the host through the base class's FormClosed event.
        ''' </summary>
        Private Sub mfrmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles mfrmMain.FormClosed

            RaiseFormClosedEvent(sender, e)

        End Sub

        ''' <summary>
        ''' Loads device settings from a file into mobjDevice. Pending changes can be written first;
        ''' on No they stay unwritten and the load proceeds. After loading, the pages are refreshed
        ''' with PendingValue True while the form's LoadFileFlag is set. The result then selects the
        ''' message: success, a deserialization error, or a model mismatch naming the expected and
        ''' received models for any other result.
        ''' </summary>
        Private Sub mfrmMain_Open(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.Open

            '====================================================
            'mfrmMain  >  open
            '====================================================

            Dim clsXmlDevice As XmlDevice = Nothing
            Dim loadResult As XmlDevice.LoadPropertiesResult

            Dim dlgOpenFile As New OpenFileDialog
            Dim dlgrResult As DialogResult = DialogResult.None
            Dim dlgrResult_SaveData As DialogResult = DialogResult.None
            Dim model_expected As String = Nothing
            Dim model_received As String = Nothing
            Dim objFileFunctions As New FileFunctions

            clsXmlDevice = New XmlDevice

            If TransferValues() Then
                dlgrResult = MessageBox.Show(GetStringResource("frmMain.Message01", True), mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgrResult = DialogResult.Yes Then mfrmMain_CommandParameterWrite(mfrmMain, New CommandParameterWriteEventArgs(False))
            End If

            ' The open dialog accepts one existing file, filtered by the frmMain.String01
            ' resource, with tcf as the default extension.
            With dlgOpenFile
                .AutoUpgradeEnabled = True
                .CheckFileExists = True
                .DefaultExt = "tcf"
                .Filter = GetStringResource("frmMain.String01")
                .Multiselect = False
                .Title = GetStringResource("frmMain.String02")
                ' The start folder is the saved DefaultDirectory, or the personal folder when the
                ' setting is empty or that directory no longer exists.
                If My.Settings.DefaultDirectory = Nothing Then
                    .InitialDirectory = objFileFunctions.GetPersonalPath
                ElseIf Not objFileFunctions.ExistsDirectory(My.Settings.DefaultDirectory) Then
                    .InitialDirectory = objFileFunctions.GetPersonalPath
                Else
                    .InitialDirectory = My.Settings.DefaultDirectory
                End If
                dlgrResult_SaveData = .ShowDialog(mfrmMain)
                ' Cancel or an empty file name leaves the device, the pages and DefaultDirectory
                ' unchanged.
                If dlgrResult_SaveData = DialogResult.OK AndAlso dlgOpenFile.FileName <> Nothing Then
                    mfrmMain.Hourglass(True)
                    ' LoadProperties writes into mobjDevice and fills model_expected and
                    ' model_received, which the log line and the mismatch message use.
                    loadResult = clsXmlDevice.LoadProperties(mobjDevice, dlgOpenFile.FileName, model_expected, model_received)
                    mobjLogger.WriteLog(GetPrefix(mobjDevice) + "LoadProperties: " + dlgOpenFile.FileName + " | expected: " + model_expected + " | received: " + model_received + " | " + CStr(loadResult))
                    ' The flag is raised only around this one UpdateControls call.
                    mfrmMain.LoadFileFlag = True
                    UpdateControls(True)
                    mfrmMain.LoadFileFlag = False
                    mfrmMain.Hourglass(False)
                    Select Case loadResult
                        Case XmlDevice.LoadPropertiesResult.OK
                            MessageBox.Show(GetStringResource("frmMain.Message03", True), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case XmlDevice.LoadPropertiesResult.DeserializingFailed
                            MessageBox.Show(GetStringResource("frmMain.Message04", True), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case Else
                            MessageBox.Show(gobjStrings.PlaceHolder(GetStringResource("frmMain.Message07", True), model_expected, model_received), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                    ' The folder saved for the next dialog is FileName shortened by the length of
                    ' what GetStringFromBack returns for it with "\". It is saved whatever the
                    ' load result.
                    My.Settings.DefaultDirectory = Left(dlgOpenFile.FileName, Len(dlgOpenFile.FileName) - Len(gobjStrings.GetStringFromBack(dlgOpenFile.FileName, 1, "\")))
                End If
            End With

        End Sub

        ''' <summary>
        ''' Prepares the parameter copy dialog: a root container for the device, a node object
        ''' container, family-specific containers, and one container each for sensors, transmitters,
        ''' switches, open loops and LEDs when the device has any. Pages add their entries under
        ''' group names read from tree node captions, so the node indexes used here must follow the
        ''' order in which InitTreeViews builds those trees.
        ''' </summary>
        Private Sub mfrmMain_ParameterCopy(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.ParameterCopy

            '====================================================
            'mfrmMain   >   parameter copy
            '====================================================

            Dim iLLoop As Int32 = 0

            Dim tvnNode As TreeNode
            Dim objContainer As Container = Nothing

            Dim objLnsLed As LnsLed
            Dim objLnsOpenLoop As LnsOpenLoop = Nothing
            Dim objLnsSensor As LnsSensor = Nothing
            Dim objLnsSubMenue As LnsSubMenue
            Dim objLnsSwitch As LnsSwitch = Nothing
            Dim objLnsTransmitter As LnsTransmitter = Nothing

            tvnNode = Nothing

            Dim ctlEsnSensorSettings As ctlEvrilorSensorSettings = Nothing
            Dim ctlEsnTransmitterSettings As ctlEvrilorTransmitterSettings = Nothing
            Dim ctlEsnRoom3215 As ctlThanosBrarenexRoomSettings = Nothing
            Dim ctlThanosOpenLoop As ctlThanosOpenLoopSettings = Nothing
            Dim ctlWRF07SwitchSettings As ctlEvrilorSwitchSettings = Nothing
            Dim ctlLed As ctlWRF07LedSettings = Nothing

            mfrmMain.Hourglass(True)

            ' A new dialog is built for each command, on the same LNS object server, network and
            ' system as the form.
            mobjParameterCopy = New LnsParameterCopyDialog( _
                LnsObjectServer, _
                LnsNetwork, _
                LnsSystem)
            ' The copy dialog gets the same language and tool tip control as frmMain.
            gclsLanguage.LoadLanguageToForm(mobjParameterCopy.Form, "DorveLio", mfrmMain.ToolTipControl)

            mobjParameterCopy.Message01 = GetStringResource("frmParameterCopy.Message01", True)
            mobjParameterCopy.Message02 = GetStringResource("frmParameterCopy.Message02", True)
            mobjParameterCopy.Message03 = GetStringResource("frmParameterCopy.Message03", True)
            mobjParameterCopy.Message04 = GetStringResource("frmParameterCopy.Message04", True)

            mobjParameterCopy.ProgramId = mobjDevice.AppDevice.ProgramId
            mobjParameterCopy.DeviceHandle = mobjDevice.AppDevice.Handle

            ' The root container wraps mobjDevice as type Device and is titled with the device
            ' name and its program ID.
            mobjParameterCopy.Container = New Container(mobjDevice.AppDevice.Name, mobjDevice.AppDevice.Name + ", Program-ID: " + mobjDevice.AppDevice.ProgramId, False, mobjDevice, ContainerType.Device)

            'node object

            objContainer = New Container(mfrmMain.pgeNodeObject.Text, mfrmMain.pgeNodeObject.Text, False, mfrmMain.pgeNodeObject, ContainerType.LonMarkObjects)
            ' The family branches below fill the node object container; for a TvwDevice that
            ' matches none of them, it stays empty.
            mobjParameterCopy.Container.Containers.Add(objContainer)

            ' "sxca" offers only the general and key pages, under the first two node object
            ' captions.
            If mobjDevice.TvwDevice = "sxca" Then

                mfrmMain.ctlEvrilorGeneral.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(0).Text, objContainer)
                mfrmMain.ctlEvrilorKeySettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(1).Text, objContainer)

            ElseIf mobjDevice.TvwDevice = "thanos_scc" Then

                ' For "thanos_scc", node object captions 0 to 4 name the display, Evrilor key,
                ' Thanos key, message and common groups, and the controller captions 0 to 6 follow
                ' below.
                mfrmMain.ctlThanosDisplay.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(0).Text, objContainer)
                mfrmMain.ctlEvrilorKeySettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(1).Text, objContainer)
                mfrmMain.ctlThanosKey.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(2).Text, objContainer)
                mfrmMain.ctlThanosMessageSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(3).Text, objContainer)
                mfrmMain.ctlThanosCommon.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(4).Text, objContainer)

                'control

                objContainer = New Container(mfrmMain.pgeControl.Text, mfrmMain.pgeControl.Text, False, mfrmMain.pgeControl, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                mfrmMain.ctlEvrilorTempSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(0).Text, objContainer)
                mfrmMain.ctlEvrilorSetptSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(1).Text, objContainer)
                mfrmMain.ctlEvrilorControlSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(2).Text, objContainer)

                mfrmMain.ctlEvrilorOccupSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(3).Text, objContainer)
                mfrmMain.ctlEvrilorHeatSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(4).Text, objContainer)
                mfrmMain.ctlEvrilorcoolSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(5).Text, objContainer)
                mfrmMain.ctlEvrilorFanSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(6).Text, objContainer)

            ElseIf mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then

                ' For these types, only the keys from the node-object tab are offered, using the
                ' caption of its one node.
                mfrmMain.ctlWRF07Keys.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(0).Text, objContainer)

                'control

                objContainer = New Container(mfrmMain.pgeControl.Text, mfrmMain.pgeControl.Text, False, mfrmMain.pgeControl, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                ' WRF07 controller pages are added in caption order 0 to 7; the occupancy settings
                ' and the occupancy sensor both use caption 3.
                mfrmMain.ctlWRF07TempSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(0).Text, objContainer)
                mfrmMain.ctlWRF07SetptSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(1).Text, objContainer)
                mfrmMain.ctlWRF07ControlSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(2).Text, objContainer)

                mfrmMain.ctlWRF07OccupSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(3).Text, objContainer)
                mfrmMain.ctlWRF07OccupSensor.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(3).Text, objContainer)
                mfrmMain.ctlWRF07HeatSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(4).Text, objContainer)
                mfrmMain.ctlWRF07CoolSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(5).Text, objContainer)
                mfrmMain.ctlWRF07FanSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(6).Text, objContainer)
                mfrmMain.ctlWRF07Outputs.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwControl.Nodes.Item(7).Text, objContainer)

            ElseIf mobjDevice.TvwDevice = "thanos_brarenex" Then

                ' For "thanos_brarenex", three node object pages, the Main temperature page and
                ' one entry per submenu are added, each named by its own tree node caption.
                mfrmMain.ctlThanosBrarenexDisplay.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(0).Text, objContainer)
                mfrmMain.ctlThanosBrarenexKeySettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(1).Text, objContainer)
                mfrmMain.ctlThanosMessageSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwNodeObject.Nodes.Item(2).Text, objContainer)

                'main control

                objContainer = New Container(mfrmMain.pgeMain.Text, mfrmMain.pgeMain.Text, False, mfrmMain.pgeMain, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                mfrmMain.ctlThanosBrarenexTempSettings.CreateParameterCopyEntries(mobjDevice, mfrmMain.tvwMain.Nodes.Item(0).Text, objContainer)

                'submenue

                objContainer = New Container(mfrmMain.pgeSubMenue.Text, mfrmMain.pgeSubMenue.Text, False, mfrmMain.pgeSubMenue, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.SubMenues.Count - 1

                    Try

                        objLnsSubMenue = mobjDevice.SubMenues.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSubMenues.Nodes.Item(iLLoop)
                        ctlEsnRoom3215 = CType(tvnNode.Tag, ctlThanosBrarenexRoomSettings)
                        ctlEsnRoom3215.CreateParameterCopyEntries(objLnsSubMenue, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Sensors

            If mobjDevice.Sensors.Count <> 0 Then

                ' Containers for an item type are added only when the device has at least one such
                ' item; these blocks apply to every family.
                objContainer = New Container(mfrmMain.pgeSensors.Text, mfrmMain.pgeSensors.Text, False, mfrmMain.pgeSensors, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.Sensors.Count - 1

                    Try

                        objLnsSensor = mobjDevice.Sensors.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSensors.Nodes.Item(iLLoop)
                        ctlEsnSensorSettings = CType(tvnNode.Tag, ctlEvrilorSensorSettings)
                        ctlEsnSensorSettings.CreateParameterCopyEntries(objLnsSensor, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Transmitters

            If mobjDevice.Transmitters.Count <> 0 Then

                objContainer = New Container(mfrmMain.pgeTransmitters.Text, mfrmMain.pgeTransmitters.Text, False, mfrmMain.pgeTransmitters, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.Transmitters.Count - 1

                    Try

                        objLnsTransmitter = mobjDevice.Transmitters.Item(iLLoop)

                        tvnNode = mfrmMain.tvwTransmitters.Nodes.Item(iLLoop)
                        ctlEsnTransmitterSettings = CType(tvnNode.Tag, ctlEvrilorTransmitterSettings)
                        ctlEsnTransmitterSettings.CreateParameterCopyEntries(objLnsTransmitter, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Switchs

            If mobjDevice.Switchs.Count <> 0 Then

                objContainer = New Container(mfrmMain.pgeSwitch.Text, mfrmMain.pgeSwitch.Text, False, mfrmMain.pgeSwitch, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.Switchs.Count - 1

                    Try

                        objLnsSwitch = mobjDevice.Switchs.Item(iLLoop)

                        tvnNode = mfrmMain.tvwSwitchs.Nodes.Item(iLLoop)
                        ctlWRF07SwitchSettings = CType(tvnNode.Tag, ctlEvrilorSwitchSettings)
                        ctlWRF07SwitchSettings.CreateParameterCopyEntries(objLnsSwitch, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Open loops

            If mobjDevice.OpenLoops.Count <> 0 Then

                objContainer = New Container(mfrmMain.pgeOpenLoop.Text, mfrmMain.pgeOpenLoop.Text, False, mfrmMain.pgeOpenLoop, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.OpenLoops.Count - 1

                    Try

                        objLnsOpenLoop = mobjDevice.OpenLoops.Item(iLLoop)

                        tvnNode = mfrmMain.tvwOpenLoops.Nodes.Item(iLLoop)
                        ctlThanosOpenLoop = CType(tvnNode.Tag, ctlThanosOpenLoopSettings)
                        ctlThanosOpenLoop.CreateParameterCopyEntries(objLnsOpenLoop, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            'Leds

            If mobjDevice.Leds.Count <> 0 Then

                objContainer = New Container(mfrmMain.pgeLed.Text, mfrmMain.pgeLed.Text, False, mfrmMain.pgeLed, ContainerType.LonMarkObjects)
                mobjParameterCopy.Container.Containers.Add(objContainer)

                For iLLoop = 0 To mobjDevice.Leds.Count - 1

                    Try

                        objLnsLed = mobjDevice.Leds.Item(iLLoop)

                        tvnNode = mfrmMain.tvwLeds.Nodes.Item(iLLoop)
                        ctlLed = CType(tvnNode.Tag, ctlWRF07LedSettings)
                        ctlLed.CreateParameterCopyEntries(objLnsLed, tvnNode.Text, objContainer)

                    Catch ex As Exception

                    End Try

                Next iLLoop

            End If

            mfrmMain.Hourglass(False)

            ' ShowDialog blocks until the user closes the copy dialog, and the copy events arrive
            ' while it is open. Afterwards the dialog is dropped, and the next command builds a
            ' new one.
            mobjParameterCopy.ShowDialog()
            mobjParameterCopy = Nothing

        End Sub

        ''' <summary>
        ''' Saves mobjDevice's settings to a file. Pending changes must be written first: Yes writes
        ''' the changed values, and No leaves without saving, so a file is only written when no
        ''' edits are pending or they have just been written.
        ''' </summary>
        Private Sub mfrmMain_Save(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmMain.Save

            '====================================================
            'mfrmMain  >  save
            '====================================================

            Dim clsXmlDevice As XmlDevice = Nothing
            Dim blnResult As Boolean = Nothing

            Dim dlgSaveFile As New SaveFileDialog
            Dim dlgrResult_UserQuery As DialogResult = DialogResult.None
            Dim dlgrResult_SaveData As DialogResult = DialogResult.None
            Dim objFileFunctions As New FileFunctions

            clsXmlDevice = New XmlDevice

            blnResult = False

            If TransferValues() Then
                dlgrResult_UserQuery = MessageBox.Show(GetStringResource("frmMain.Message02", True), mfrmMain.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgrResult_UserQuery = DialogResult.Yes Then
                    mfrmMain_CommandParameterWrite(mfrmMain, New CommandParameterWriteEventArgs(False))
                Else
                    Exit Sub
                End If
            End If

            ' AddExtension appends tcf when the user types a name without one, and OverwritePrompt
            ' asks before an existing file is replaced.
            With dlgSaveFile
                .AddExtension = True
                .AutoUpgradeEnabled = True
                .CheckPathExists = True
                .OverwritePrompt = True
                .DefaultExt = "tcf"
                .Filter = GetStringResource("frmMain.String01")
                .Title = GetStringResource("frmMain.String03")
                ' The default file name is the device name, an underscore and today's date
                ' formatted as yyyy_MM_dd.
                .FileName = mobjDevice.AppDevice.Name + "_" + Format(Now, "yyyy_MM_dd")
                If My.Settings.DefaultDirectory = Nothing Then
                    .InitialDirectory = objFileFunctions.GetPersonalPath
                ElseIf Not objFileFunctions.ExistsDirectory(My.Settings.DefaultDirectory) Then
                    .InitialDirectory = objFileFunctions.GetPersonalPath
                Else
                    .InitialDirectory = My.Settings.DefaultDirectory
                End If
                dlgrResult_SaveData = .ShowDialog(mfrmMain)
                If dlgrResult_SaveData = DialogResult.OK AndAlso .FileName <> Nothing Then
                    ' SaveProperties returns True on success, which selects the information
                    ' message; False selects the error message.
                    blnResult = clsXmlDevice.SaveProperties(mobjDevice, .FileName)
                    mobjLogger.WriteLog(GetPrefix(mobjDevice) + "SaveProperties: " + .FileName + " | " + CStr(blnResult))
                    If blnResult Then
                        MessageBox.Show(GetStringResource("frmMain.Message05", True), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(GetStringResource("frmMain.Message06", True), mfrmMain.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    ' As in Open, the folder is remembered for the next dialog even when saving
                    ' failed.
                    My.Settings.DefaultDirectory = Left(.FileName, Len(.FileName) - Len(gobjStrings.GetStringFromBack(.FileName, 1, "\")))
                End If
            End With

        End Sub

#End Region

#Region " event handler \ mobjParameterCopy"

        ''' <summary>
        ''' Handles each target device the copy dialog selects. A Device is built for the target
        ''' with the same templates and write texts, mobjDevice's tick marks are copied onto it, and
        ''' WriteValues writes every ticked value from the pages to it (WhenChangedOnly False,
        ''' WhenCheckedOnly True). The Device is then dropped; mfrmBusyForm is Nothing here, so no
        ''' progress is shown.
        ''' </summary>
        Private Sub mobjParameterCopy_DeviceCopyRequest(ByVal sender As Object, ByVal e As DeviceCopyRequestEventArgs) Handles mobjParameterCopy.DeviceCopyRequest

            '=================================================
            'mobjParameterCopy  >  device copy request
            '=================================================

            'copy LNS device

            mobjLogger.WriteLog(New String("-", 40))
            ' String.Format fills the target's name into the localized log text. With
            ' mblnParameterCopyLog set, mobjLogger_Log also shows this line in the copy dialog.
            mobjLogger.WriteLog(String.Format(GetStringResource("frmParameterCopy.LogText01", True), e.AppDevice.Name), True)

            mobjDeviceCopy = New Device(e.AppDevice, mobjDeviceTemplates)
            mobjDeviceCopy.ParameterWriteString = GetStringResource("frmParameterCopy.ParameterWriteString", True)
            mobjDeviceCopy.ParameterWriteErrorString = GetStringResource("frmParameterCopy.ParameterWriteErrorString", True)
            mobjDeviceCopy.NetworkVariableWriteString = GetStringResource("frmParameterCopy.NetworkVariableWriteString", True)
            mobjDeviceCopy.NetworkVariableWriteErrorString = GetStringResource("frmParameterCopy.NetworkVariableWriteErrorString", True)

            ' The copy dialog's ticks are stored on mobjDevice's objects by ParameterCheckRequest.
            ' They have to be moved to the target before the checked-only write, which honours
            ' only the target's flags.
            CopyParameterCheckedFlags(mobjDevice, mobjDeviceCopy)
            WriteValues(mobjDeviceCopy, False, True)

            mobjDeviceCopy = Nothing

        End Sub

        ''' <summary>
        ''' Copies the copy-dialog tick marks from orgDevice to newDevice: the node object, controller,
        ''' occupancy and main blocks, and the sensors, transmitters, switches, open loops, LEDs and
        ''' submenus item by item at matching indexes.
        ''' </summary>
        Private Sub CopyParameterCheckedFlags(ByRef orgDevice As Device, ByRef newDevice As Device)

            '====================================================
            'copy parameter checked flags
            '====================================================

            Dim iLLoop As Int32 = 0

            ' The four single blocks are copied without Try, so a failure here propagates to
            ' DeviceCopyRequest.
            newDevice.NodeObject.CopyParameterCheckedFlags(orgDevice.NodeObject)
            newDevice.Controller.CopyParameterCheckedFlags(orgDevice.Controller)
            newDevice.Occupancy.CopyParameterCheckedFlags(orgDevice.Occupancy)
            newDevice.Main.CopyParameterCheckedFlags(orgDevice.Main)

            ' The loops run over orgDevice's counts. If the target has fewer items, Item throws
            ' for the extra indexes and the Catch skips them; any extra items on the target keep
            ' their own flags.
            For iLLoop = 0 To orgDevice.Sensors.Count - 1

                Try
                    newDevice.Sensors.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.Sensors.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop


            For iLLoop = 0 To orgDevice.Transmitters.Count - 1

                Try
                    newDevice.Transmitters.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.Transmitters.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop


            For iLLoop = 0 To orgDevice.Switchs.Count - 1

                Try
                    newDevice.Switchs.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.Switchs.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop


            For iLLoop = 0 To orgDevice.OpenLoops.Count - 1

                Try
                    newDevice.OpenLoops.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.OpenLoops.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop


            For iLLoop = 0 To orgDevice.Leds.Count - 1

                Try
                    newDevice.Leds.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.Leds.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop


            For iLLoop = 0 To orgDevice.SubMenues.Count - 1

                Try
                    newDevice.SubMenues.Item(iLLoop).CopyParameterCheckedFlags(orgDevice.SubMenues.Item(iLLoop))
                Catch ex As Exception
                End Try

            Next iLLoop

        End Sub

        ''' <summary>
        ''' Records a tick or untick from the copy dialog on the LNS object behind the entry. The
        ''' runtime class name of the tag selects a config property or a network variable, and any
        ''' other tag is ignored. e.Valid is set True only when the object ends up checked; on
        ''' unticking it keeps the value it came with.
        ''' </summary>
        Private Sub mobjParameterCopy_ParameterCheckRequest(ByVal sender As Object, ByVal e As ParameterCheckRequestEventArgs) Handles mobjParameterCopy.ParameterCheckRequest

            '====================================================
            'mobjParameterCopy  >  parameter check request
            '====================================================

            Dim tvnNode As TreeNode = Nothing
            Dim objLnsNvProperty As LnsConfigProperty = Nothing
            Dim objLnsNetworkVariable As LnsNetworkVariable = Nothing

            If sender Is Nothing Then Exit Sub
            Try
                ' A sender that is not a TreeNode ends the handler here without any change.
                tvnNode = CType(sender, TreeNode)
            Catch ex As Exception
                Exit Sub
            End Try
            ' TypeName gives the class name without its namespace, so a subclass with another name
            ' would match neither case.
            Select Case TypeName(e.Tag)
                Case "LnsConfigProperty"
                    Try
                        objLnsNvProperty = CType(e.Tag, LnsConfigProperty)
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    ' The tick is stored on the property object itself.
                    objLnsNvProperty.Checked = e.Checked
                    If objLnsNvProperty.Checked Then e.Valid = True
                Case "LnsNetworkVariable"
                    Try
                        objLnsNetworkVariable = CType(e.Tag, LnsNetworkVariable)
                    Catch ex As Exception
                        Exit Sub
                    End Try
                    objLnsNetworkVariable.Checked = e.Checked
                    If objLnsNetworkVariable.Checked Then e.Valid = True
            End Select

        End Sub

        ''' <summary>
        ''' From here on, logged lines go only to the logger, no longer to the copy dialog.
        ''' </summary>
        Private Sub mobjParameterCopy_ParameterCopyProcessEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles mobjParameterCopy.ParameterCopyProcessEnd

            '====================================================
            'mobjParameterCopy  >  parameter copy process end 
            '====================================================

            mblnParameterCopyLog = False

        End Sub

        ''' <summary>
        ''' From here until ParameterCopyProcessEnd, every line logged through mobjLogger is also
        ''' shown in the copy dialog.
        ''' </summary>
        Private Sub mobjParameterCopy_ParameterCopyProcessStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles mobjParameterCopy.ParameterCopyProcessStart

            '====================================================
            'mobjParameterCopy  >  parameter copy process start
            '====================================================

            mblnParameterCopyLog = True

        End Sub

#End Region

#Region " event handler \ mobjLogger "

        ''' <summary>
        ''' Echoes a logged line and its warning flag to the copy dialog, but only between the
        ''' dialog's start and end events.
        ''' </summary>
        Private Sub mobjLogger_Log(ByRef sender As Object, ByRef e As LogEventArgs) Handles mobjLogger.Log

            '=================================================
            'mobjLogger  >  log
            '=================================================

            If mblnParameterCopyLog Then mobjParameterCopy.Log(e.Line, e.Warning)

        End Sub

#End Region

#Region " event handler \ mobjDevice, mobjDeviceCopy "

        ''' <summary>
        ''' Forwards the edited device's log requests to the shared logger, keeping their event and
        ''' warning flags.
        ''' </summary>
        Private Sub mobjDevice_WriteLog(ByVal sender As Object, ByVal e As WriteLogEventArgs) Handles mobjDevice.WriteLog

            '====================================================
            '...  >  writelog
            '====================================================

            mobjLogger.WriteLog(e.LoggerInfo, e.UsingEvent, e.Warning)

        End Sub

        ''' <summary>
        ''' The same forwarding for a copy target, so its write log lines appear in the copy dialog
        ''' while copying runs.
        ''' </summary>
        Private Sub mobjDeviceCopy_WriteLog(ByVal sender As Object, ByVal e As WriteLogEventArgs) Handles mobjDeviceCopy.WriteLog

            '====================================================
            '...  >  writelog
            '====================================================

            mobjLogger.WriteLog(e.LoggerInfo, e.UsingEvent, e.Warning)

        End Sub

#End Region

        ''' <summary>
        ''' Adds one step to the busy form's bar. CLng rounds to the nearest whole number, with
        ''' halves going to even, so fractions are lost: with the minimum of 8 steps, each step is
        ''' 100 / 8 = 12.5, CLng gives 12, and the bar ends at 96 rather than 100.
        ''' </summary>
        Private Sub AddProgressValueToBusyForm(ByVal progressValue As Double)

            '======================================================
            'add progress value to BusyForm
            '======================================================

            If mfrmBusyForm IsNot Nothing Then
                mfrmBusyForm.Value = mfrmBusyForm.Value + CLng(progressValue)
            End If

        End Sub

#Region " method \ constructor "

        ''' <summary>
        ''' Uses FormStartPosition.Manual when the host gives no start position.
        ''' </summary>
        Public Sub New( _
            ByRef objPlugInConfiguration As PlugInConfiguration, _
            ByRef logger As Logger)

            Me.New( _
                objPlugInConfiguration, _
                logger, _
                FormStartPosition.Manual)

        End Sub

        ''' <summary>
        ''' The steps run in a set order. The logger is set first because later steps log, the
        ''' splash screen appears before the slow work, frmMain must exist before LoadLanguage
        ''' applies texts to it, and the LCID is read from the registry key and entry named in the
        ''' configuration.
        ''' </summary>
        Public Sub New( _
            ByRef objPlugInConfiguration As PlugInConfiguration, _
            ByRef logger As Logger, _
            ByVal startPosition As FormStartPosition)

            '=================================================
            'method  >  constructor
            '=================================================

            Dim iLanguageLCID As Int32 = 0

            'logger

            mobjLogger = logger

            'app settings

            gobjStrings = New StringFunctions

            'splash screen

            ShowSplashScreen()

            'get device templates

            mobjLogger.WriteLog("getting device templates")

            ' Device templates are kept for building Device objects, in Show and during parameter
            ' copy.
            mobjDeviceTemplates = objPlugInConfiguration.DeviceTemplates

            'child forms

            mobjLogger.WriteLog("getting sensor and transmitter counts")

            ' This is a shared, process-wide switch. It turns off Windows Forms' check for
            ' controls used from a thread other than the one that created them, for every control
            ' in the process, not just this dialog's.
            Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

            ' The maximum counts of sensors, transmitters, switches, open loops, LEDs and submenus
            ' from the configuration are handed to frmMain, together with the start position.
            mfrmMain = New frmMain(objPlugInConfiguration.GetMaxSensorCount, objPlugInConfiguration.GetMaxTransmitterCount, objPlugInConfiguration.GetMaxSwitchCount, objPlugInConfiguration.GetMaxOpenLoopCount, objPlugInConfiguration.GetMaxLedCount, objPlugInConfiguration.GetMaxSubMenueCount, startPosition)

            'language data

            iLanguageLCID = objPlugInConfiguration.GetLanguageLCID(objPlugInConfiguration.WindowsRegistry.LanguageKey, objPlugInConfiguration.WindowsRegistry.LanguageEntry)

            mobjLogger.WriteLog("loading language")

            ' LoadLanguage also builds frmMain's language menu, so it has to come after the form
            ' is created.
            LoadLanguage(iLanguageLCID)

        End Sub

#End Region

    End Class

End Namespace
