Imports System.Runtime.InteropServices
Imports Evrilor.LNS.PlugInRegistrationForm

<ComVisible(False)> _
Public Class PlugInFrameworkServer
    Inherits Echelon.LNS.Plugin.PluginServerBase

    'The plugin server must log all errors using a trace source and 
    'also write errors to the Windows event log file.

    'Echelon.LNS.Plugin.PluginServerBase.PlugInTrace is provided for use by the server.

    'PluginServerBase implements ServiceBase abstract class.

#Region " Module level declarations "

    'This trace source can be set-up using the PlugInFrameworkServer.exe.config file.
    'Depending on the configuration of the PlugInFrameworkServer.exe.config file, traces
    'are Displayed in the DebugView.exe tool, stored in a trace.log listner file or only temporarily Displayed
    'in the PlugInFrameworkServer console window.

    'Info
    Friend Shared PlugInTrace As New System.Diagnostics.TraceSource(My.Application.Info.AssemblyName)
    ''' <summary>
    ''' Set in Main from the configuration before the server is started.
    ''' </summary>
    Friend Shared gPlugInInfo As Echelon.LNS.Plugin.PluginInfo = Nothing
    Friend Shared gPlugInCommands() As Echelon.LNS.Plugin.PluginCommand = Nothing

    ''' <summary>
    ''' WithEvents lets the Handles clause of mobjRegistrationForm_Registration receive the form's
    ''' Registration event once the form is assigned in RunStandalone.
    ''' </summary>
    Private WithEvents mobjRegistrationForm As PlugInRegistrationForm.Registration

#End Region

#Region " Main Method "

    ' -----------------------------------------------------------------
    ' Name: Main
    ' Usage: This is the main entry point for the Plug-In server process.
    ' Inputs: args (an array of arguments containing runConsole and the 
    '              names of the Plug-In DLLs to be loaded).
    ' Outputs:None
    ' Comments: For PnP MUI support, the Prelaunch flag in the Plug-In installation screens 
    ' needs to be checked and will mean that the PlugInFrameworkServer Plug-In executable will 
    ' load at the Windows startup after a system reboot. I.e. it will run as a Windows Service 
    ' which can be administred (in the Services control panel).
    ' This MUST be implemented as a COM object.
    '------------------------------------------------------------------

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        Dim objFile As Evrilor.General.Basic.FileFunctions
        Dim objString As New Evrilor.General.Basic.StringFunctions
        Dim objLanguage As Evrilor.General.Language
        Dim objAllLanguages As Evrilor.General.Languages
        Dim objEnumerator As IDictionaryEnumerator
        Dim objItem As Object
        Dim objPlugInServer As PlugInFrameworkServer

        Dim bytLanguageLCID As Int32

        Dim blnLanguage As Boolean
        Dim blnFatalError As Boolean

        Dim lngCounter As Int64

        Dim initializers() As Type

        Dim strXmlFilePath As String

        Dim keyRegistry As Microsoft.Win32.RegistryKey = Nothing
        Dim strRegistryPath As String = Nothing

        Dim lngLoggerTitleOffset As Int32

        objFile = New Evrilor.General.Basic.FileFunctions

        blnFatalError = False
        strXmlFilePath = Nothing

        lngLoggerTitleOffset = 0

        'create instance of the logger object
        gclsLogger = New Evrilor.General.Logger(objString.NormPath(objFile.GetApplicationDataPath) & _
                                                "Dornevia\CyneTra\Logs\Global\", 10)

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        'Write the initial log file entry
        gclsLogger.WriteLog("Log file created and plug in initially started!")

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        ' Centers the assembly name in a 40-character title line. Len / 2 is a Double, and
        ' assigning it to an Int32 rounds to the nearest even whole number. For a 21-character
        ' name, 18 - 10.5 = 7.5 becomes 8, and the right side gets 36 - 8 - 21 = 7 dashes, giving
        ' 8 + 2 + 21 + 2 + 7 = 40. Both dash counts stay non-negative only for names of at most 36
        ' characters.
        lngLoggerTitleOffset = (18 - Len(My.Application.Info.AssemblyName) / 2)

        'Create the usual info entry
        gclsLogger.WriteLog(New String("-"c, lngLoggerTitleOffset) & "  " & My.Application.Info.AssemblyName & "  " & New String("-"c, 36 - lngLoggerTitleOffset - _
                                                                                                                                   Len(My.Application.Info.AssemblyName)))

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        ' Must run before the first window or message box is created. That is why it comes before
        ' the configuration load and its error dialog.
        Windows.Forms.Application.EnableVisualStyles()

        ' Configuration and language folders are found relative to the executable's folder, not
        ' the working directory.
        strXmlFilePath = objString.NormPath(My.Application.Info.DirectoryPath) & "config\PlugInConfiguration.xml"
        gobjPlugInConfiguration = New PlugInConfiguration

        gclsLogger.WriteLog("Loading configuration file: " & strXmlFilePath)

        ' A failed load does not end Main. The steps below still build the plug-in info, commands
        ' and language list from whatever the configuration object holds. blnFatalError only keeps
        ' the server from starting at the end.
        If gobjPlugInConfiguration.LoadProperties(strXmlFilePath) = False Then

            blnFatalError = True

            MessageBox.Show("During configuration data load for this software a fatal error" & _
                            " has occured. Please re-install the software to fix this problem." & _
                            " If this problem persists please contact the technical support. The software" & _
                            " will be terminated.", My.Application.Info.ProductName, MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)

            gclsLogger.WriteLog("ERROR: During configuration data load for this software a fatal error" & _
                                " has occured. Please re-install the software to fix this problem." & _
                                " If this problem persists please contact the technical support. The software" & _
                                " will be terminated.")
        End If

        If (Not gobjPlugInConfiguration Is Nothing) Then

            With gobjPlugInConfiguration.WindowsRegistry
                'Make some space in the log file
                gclsLogger.WriteLog(New String("-"c, 40))

                gclsLogger.WriteLog("Plug-In information:")
                gclsLogger.WriteLog(New String("-"c, 40))

                gclsLogger.WriteLog("    pluginName:       " & .RootEntry)
                gclsLogger.WriteLog("    Name:             " & .Name)
                gclsLogger.WriteLog("    Description:      " & .Description)
                gclsLogger.WriteLog("    LcaVersion:       " & .LcaVersion)
                gclsLogger.WriteLog("    ManufacturerName: " & .ManufacturerName)
                gclsLogger.WriteLog("    scope:            " & CInt(.Scope))
                gclsLogger.WriteLog("    Version:          " & .Version)
                gclsLogger.WriteLog("    multiObject:      " & CInt(.MultiObject))
                gclsLogger.WriteLog("    singleInstance:   " & CInt(.SingleInstance))
                gclsLogger.WriteLog("    Prelaunch:        " & CInt(.Prelaunch))
                gclsLogger.WriteLog("    LanguageKey:      " & .LanguageKey)
                gclsLogger.WriteLog("    LanguageEntry:    " & .LanguageEntry)

                gPlugInInfo = New Echelon.LNS.Plugin.PluginInfo(.RootEntry, _
                                                                .Description, _
                                                                .LcaVersion, _
                                                                .ManufacturerName, _
                                                                .Name, _
                                                                .Scope, _
                                                                .Version, _
                                                                .MultiObject, _
                                                                .SingleInstance, _
                                                                .Prelaunch)
            End With

            ' One slot per configured command, in configuration order, so gPlugInCommands(n)
            ' matches Commands(n). With no commands the upper bound is -1, which gives an empty
            ' array, and the loop below does not run.
            ReDim Preserve gPlugInCommands(gobjPlugInConfiguration.Commands.Count - 1) ' Resize Maximum plugInCommands

            lngCounter = 0

            Dim objCommand As Command

            For lngCounter = 0 To gobjPlugInConfiguration.Commands.Count - 1

                objCommand = gobjPlugInConfiguration.Commands(lngCounter)

                ' Scope is passed as ComponentAppScope, so the scope values in the configuration
                ' must correspond to members of that enum.
                gPlugInCommands(lngCounter) = New Echelon.LNS.Plugin.PluginCommand(objCommand.Name, _
                                           objCommand.Description, _
                                           objCommand.CommandId, _
                                           objCommand.ComponentClassId, _
                                           objCommand.DefaultAppFlag, _
                                           CType(objCommand.Scope, Echelon.LNS.Plugin.ComponentAppScope), _
                                           objCommand.ProgramId, _
                                           objCommand.DeviceTemplateName)

                'Make some space in the log file
                gclsLogger.WriteLog(New String("-"c, 40))

                gclsLogger.WriteLog("Plug-In Command:        " & lngCounter)
                gclsLogger.WriteLog(New String("-"c, 40))

                gclsLogger.WriteLog("    Name:               " & objCommand.Name)
                gclsLogger.WriteLog("    description:        " & objCommand.Description)
                gclsLogger.WriteLog("    commandId:          " & objCommand.CommandId)
                gclsLogger.WriteLog("    componentClassId:   " & CInt(objCommand.ComponentClassId))
                gclsLogger.WriteLog("    defaultAppFlag:     " & objCommand.DefaultAppFlag)
                gclsLogger.WriteLog("    scope:              " & objCommand.Scope)
                gclsLogger.WriteLog("    deviceTemplateName: " & objCommand.DeviceTemplateName)
                gclsLogger.WriteLog("    programId:          " & objCommand.ProgramId)
            Next

        End If


        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        gclsLogger.WriteLog("Loading language files...")

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        bytLanguageLCID = 0

        ' The registry key and value that hold the LCID are themselves named in the configuration
        ' file. This needs WindowsRegistry to be filled even when the load above failed.
        bytLanguageLCID = gobjPlugInConfiguration.GetLanguageLCID(gobjPlugInConfiguration.WindowsRegistry.LanguageKey, gobjPlugInConfiguration.WindowsRegistry.LanguageEntry)

        gclsLogger.WriteLog("    LCID:          " & bytLanguageLCID)

        objLanguage = Nothing
        objAllLanguages = New Evrilor.General.Languages
        With objAllLanguages
            .FolderPath = objString.NormPath(My.Application.Info.DirectoryPath) & "language"
            .FileExtension = "mlrf"
            .GUID = gobjPlugInConfiguration.WindowsRegistry.ComGUID
            .MajorRevision = 1
            .MinorRevision = 0

            gclsLogger.WriteLog("    FolderPath:    " & .FolderPath)
            gclsLogger.WriteLog("    FileExtension: " & .FileExtension)
            gclsLogger.WriteLog("    GUID:          " & .GUID)
            gclsLogger.WriteLog("    MajorRevision: " & .MajorRevision)
            gclsLogger.WriteLog("    MinorRevision: " & .MinorRevision)
        End With

        blnLanguage = False

        Dim blnLanguagesLoaded As Boolean = objAllLanguages.LoadLanguages
        If blnLanguagesLoaded Then

            ' First of four passes over the same list. The search order is the LCID read from the
            ' registry, then the file flagged as default, then 1033, then the first entry. Each
            ' later pass runs only if the earlier ones found nothing.
            objEnumerator = objAllLanguages.GetEnumerator
            While objEnumerator.MoveNext
                ' Current is a DictionaryEntry boxed as Object. Its Value is read late-bound, so
                ' this code depends on Option Strict Off.
                objItem = objEnumerator.Current
                objLanguage = objItem.Value

                If objLanguage.LCID = bytLanguageLCID Then 'If load language from registry entry
                    gclsLanguage = objLanguage
                    blnLanguage = True
                    Exit While
                End If
            End While

            If blnLanguage = False Then
                objEnumerator = objAllLanguages.GetEnumerator
                While objEnumerator.MoveNext
                    objItem = objEnumerator.Current
                    objLanguage = objItem.Value
                    If objLanguage.DefaultFlag Then ' If load default language from the language files
                        gclsLanguage = objLanguage
                        blnLanguage = True
                        Exit While
                    End If
                End While
            End If
            If blnLanguage = False Then
                objEnumerator = objAllLanguages.GetEnumerator
                While objEnumerator.MoveNext
                    objItem = objEnumerator.Current
                    objLanguage = objItem.Value
                    If objLanguage.LCID = 1033 Then ' If load language en-US from the language files
                        gclsLanguage = objLanguage
                        blnLanguage = True
                        Exit While
                    End If
                End While
            End If
            ' Takes whatever entry the enumerator yields first; no property of the language
            ' decides it.
            If blnLanguage = False Then
                objEnumerator = objAllLanguages.GetEnumerator
                While objEnumerator.MoveNext
                    objItem = objEnumerator.Current
                    objLanguage = objItem.Value
                    gclsLanguage = objLanguage 'load the first available
                    blnLanguage = True
                    Exit While
                End While
            End If
        Else
            blnFatalError = True
            'Make some space in the log file
            gclsLogger.WriteLog(New String("#"c, 40))

            gclsLogger.WriteLog("Loading language files failed!")
            gclsLogger.WriteLog("During language data load for this software a fatal error" & _
                                " has occured. Please re-install the software to fix this problem." & _
                                " If this problem persists please contact the technical support. The software" & _
                                " will be terminated.")

            'Make some space in the log file
            gclsLogger.WriteLog(New String("#"c, 40))

            MessageBox.Show("During language data load for this software a fatal error" & _
                            " has occured. Please re-install the software to fix this problem." & _
                            " If this problem persists please contact the technical support. The software" & _
                            " will be terminated.", My.Application.Info.ProductName, MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If


        ' Covers a language list that loaded but held no entries, so none of the four searches
        ' found one. It does not run after LoadLanguages returned False, because that path has
        ' already reported the error.
        If blnLanguagesLoaded AndAlso blnLanguage = False Then

            blnFatalError = True
            'Make some space in the log file
            gclsLogger.WriteLog(New String("#"c, 40))

            gclsLogger.WriteLog("Loading language files failed!")
            gclsLogger.WriteLog("During language data load for this software a fatal error" & _
                                " has occured. Please re-install the software to fix this problem." & _
                                " If this problem persists please contact the technical support. The software" & _
                                " will be terminated.")

            'Make some space in the log file
            gclsLogger.WriteLog(New String("#"c, 40))

            MessageBox.Show("During language data load for this software a fatal error" & _
                            " has occured. Please re-install the software to fix this problem." & _
                            " If this problem persists please contact the technical support. The software" & _
                            " will be terminated.", My.Application.Info.ProductName, MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If

        ' Every path that leaves gclsLanguage unset also sets blnFatalError. So gclsLanguage is
        ' always set from here on, and RunStandalone and the registration handler depend on that.
        ' On a fatal error Main returns without starting the server.
        If Not blnFatalError Then

            'Make some space in the log file
            gclsLogger.WriteLog(New String("-"c, 40))

            gclsLogger.WriteLog("Loading language files succeeded!")

            'Make some space in the log file
            gclsLogger.WriteLog(New String("-"c, 40))

            gclsLogger.WriteLog("    Language no.:  " & gclsLanguage.LCID)
            gclsLogger.WriteLog("    Language name: " & gclsLanguage.Name)

            'Create an array of one type to initialize the plug-ins for this server
            initializers = New Type() {GetType(PlugInFrameworkObject)}

            'Instantiate a Plug-In server object and start it.
            objPlugInServer = New PlugInFrameworkServer()
            ' args reach the base class unchanged. PlugInFrameworkObject is the only type given to
            ' it to initialize.
            objPlugInServer.StartPluginServer(args, initializers)
        End If
    End Sub 'Main
#End Region

    Protected Overrides Sub RunStandalone()

        ' Plug-In server is an application. Start it as Windows Vista standalone application.

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        gclsLogger.WriteLog("Starting stand-alone")

        'Make some space in the log file
        gclsLogger.WriteLog(New String("-"c, 40))

        mobjRegistrationForm = New PlugInRegistrationForm.Registration
        ' Applied before Display so the window opens in the language chosen in Main.
        gclsLanguage.LoadLanguageToForm(mobjRegistrationForm.RegistrationForm, My.Application.Info.AssemblyName, mobjRegistrationForm.ToolTipControl)
        mobjRegistrationForm.RegistrationForm.Icon = My.Resources.high_frequency_config_32

        gclsLogger.WriteLog("Showing registration window...")

        mobjRegistrationForm.Display()

        gclsLogger.WriteLog("Registration window closed!")
    End Sub

    ''' <summary>
    ''' The Com calls return a Boolean. The Server calls return a count, and zero is treated as
    ''' failure. Message01 to Message08 cover each pair of type and action with success or failure.
    ''' Any other type or action falls through with no log entry and no message.
    ''' </summary>
    Private Sub mobjRegistrationForm_Registration(ByVal sender As Object, ByVal e As RegistrationEventArgs) Handles mobjRegistrationForm.Registration
        Dim strMessage As String = Nothing
        Dim strHeader As String = Nothing

        ' The loaded language file must contain this key and Message01 to Message08, because every
        ' outcome below reads one of them.
        strHeader = gclsLanguage.Strings("CyneTra.RegistrationForm.Text").Text

        Select Case e.RegistrationType
            Case RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationCOM
                Select Case e.RegistrationAction
                    Case RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionRegister
                        If RegisterCOM() = True Then
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message01").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message02").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Case RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionUnregister
                        If UnregisterCOM() = True Then
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message03").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message04").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                End Select
            Case RegistrationEventArgs.enmLnsPlugInRegistrationType.LnsPlugInRegistrationLNS
                Select Case e.RegistrationAction
                    Case RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionRegister
                        If RegisterPlugIns() > 0 Then
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message05").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message06").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Case RegistrationEventArgs.enmLnsPlugInRegistrationAction.LnsPlugInRegistrationActionUnregister
                        If UnregisterPlugIns() > 0 Then
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message07").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            strMessage = gclsLanguage.Strings("CyneTra.RegistrationForm.Message08").Text
                            gclsLogger.WriteLog(strHeader & " | " & strMessage)
                            MessageBox.Show(strMessage, strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                End Select
        End Select

    End Sub

End Class
