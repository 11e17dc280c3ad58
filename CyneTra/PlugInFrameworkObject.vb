' Implements a COM-visible LNS device plug-in that the host activates with a list of selected
' objects and that passes those objects to a dialog window. The constructor builds a file logger
' and the dialog, whose form becomes the plug-in form. The NetworkName setter applies a named
' format locale and reopens the named network and its first system. ActivatePlugin resolves the
' cached object server, network and system, passes them to the dialog, adds each matching app
' device and shows the dialog. Command registration either falls through to the base class or goes
' through an LnsFunctions helper, whose events are turned into localized message boxes.
Option Explicit On

Imports System.Runtime.InteropServices
Imports Echelon.LNS.Plugin.PluginObjectBase
Imports Echelon.LNS.Interop

Imports Evrilor.General.Basic
Imports System.Reflection
Imports Evrilor.LNS.Dialog
Imports System.Windows.Forms
Imports Evrilor


''' <summary>
''' The fixed GUID and ProgId keep the COM identity the same across builds and registrations. With
''' ClassInterfaceType.None no class interface is generated, so COM callers reach the object only
''' through the interfaces it implements.
''' </summary>
<Guid("14875626-DA61-472A-8DE5-FF8226350BC0")> _
<ProgId("Dornevia.LNS.CyneTra"), ComVisible(True)> _
<ClassInterface(ClassInterfaceType.None)> _
Public Class PlugInFrameworkObject
    Inherits Echelon.LNS.Plugin.PluginObjectBase

#Region "Member"

    Private mdatFirstStart As Date = Nothing

    ''' <summary>
    ''' Recreated in each PreRegisterPluginCommand and PreUnregisterPluginCommand call. WithEvents
    ''' binds its ComponentAppAdded, ComponentAppRemoved, CursorChange, DeviceTemplateAdded and
    ''' Dialog events to the handlers at the end of the class.
    ''' </summary>
    Private WithEvents mobjLnsFunctions As LnsFunctions
    ''' <summary>
    ''' Created in the constructor, and again in ActivatePlugin if that first attempt left it
    ''' Nothing; its Form becomes the plug-in form.
    ''' </summary>
    Private WithEvents mobjLnsDialog As ILnsDialog

    ''' <summary>
    ''' Created only in the constructor, before any step that can fail, so every later method writes
    ''' to it without a Nothing check.
    ''' </summary>
    Private mclsLogger As General.Logger

    ''' <summary>
    ''' Cached object server, network and system. InitializeLocalLnsObjects fills them lazily from
    ''' Lca, the NetworkName setter replaces the network and system, and ActivatePlugin hands them
    ''' to the dialog; any of them may still be Nothing.
    ''' </summary>
    Private mlns As Echelon.LNS.Plugin.LcaClass
    Private mnwk As LcaNetwork
    Private msys As LcaSystem

    ''' <summary>
    ''' Shared by the two Describe commands below, which use different class IDs under the same
    ''' command ID.
    ''' </summary>
    Public Const CommandId_Describe As Echelon.LNS.Plugin.EnumCommandIds = CType(10001, Echelon.LNS.Plugin.EnumCommandIds)

    ''' <summary>
    ''' Fallback description returned by PluginInfo when no server-level info is set. The version
    ''' field is the executing assembly's major.minor pair, taken from Version.ToString(2).
    ''' </summary>
    Private Shared ReadOnly _PluginInfo As Echelon.LNS.Plugin.PluginInfo = New Echelon.LNS.Plugin.PluginInfo("ACMEExampleVBPlugin", "Illustrates an LNS Device Plug-In implemented in VB.NET using Echelon's LNS Plug-In Framework", "3.23", "ACME Corporation", "ACME Example VB Device Plug-In", Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem, Assembly.GetExecutingAssembly().GetName().Version.ToString(2), CType(1, Echelon.LNS.Plugin.Feature), CType(1, Echelon.LNS.Plugin.Feature), Echelon.LNS.Plugin.Feature.NotImplemented)

    ''' <summary>
    ''' Fallback list returned by PluginCommands: one test command and two describe commands that
    ''' share CommandId_Describe. All three use the all-apps-in-system scope.
    ''' </summary>
    Private Shared ReadOnly _PluginCommands As Echelon.LNS.Plugin.PluginCommand() = New Echelon.LNS.Plugin.PluginCommand() { _
        New Echelon.LNS.Plugin.PluginCommand("evrilor (VB) Test Device", "Tests the selected device(s).", CType(33, Echelon.LNS.Plugin.EnumCommandIds), CType(7, Echelon.LNS.Plugin.EnumClassIds), False, Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem), _
        New Echelon.LNS.Plugin.PluginCommand("evrilor (VB) Describe Device", "Describes the selected device(s).", CommandId_Describe, CType(7, Echelon.LNS.Plugin.EnumClassIds), False, Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem), _
        New Echelon.LNS.Plugin.PluginCommand("evrilor (VB) Describe LonMark Object", "Describes the selected LonMark Object(s).", CommandId_Describe, CType(28, Echelon.LNS.Plugin.EnumClassIds), False, Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem)}

#End Region

#Region "New"

    ''' <summary>
    ''' Each step after the logger has its own Try block that logs the error, shows it and lets
    ''' construction continue. A failed dialog creation therefore still leaves a usable object, and
    ''' ActivatePlugin creates the dialog again.
    ''' </summary>
    Sub New()
        MyBase.New()

        mclsLogger = Nothing
        mlns = Nothing
        mnwk = Nothing
        msys = Nothing

        Dim objStringFunctions As General.Basic.StringFunctions
        objStringFunctions = New General.Basic.StringFunctions
        Dim objFileFunctions As General.Basic.FileFunctions
        objFileFunctions = New General.Basic.FileFunctions

        Dim i As Integer
        i = 0


        ' Logger

        mclsLogger = New Evrilor.General.Logger(objStringFunctions.NormPath(objFileFunctions.GetApplicationDataPath()) & "Dornevia\CyneTra\Logs\Local\", 20)
        ' Lines of 40 dashes frame each new start in the log.
        mclsLogger.WriteLog(New String("-"c, 40))
        mclsLogger.WriteLog("Log file created and plug in initially started!")
        mclsLogger.WriteLog(New String("-"c, 40))

        ' Centers the assembly name in a 40-character line: i dashes, two spaces, the name, two
        ' spaces, then 36 - i - length dashes, which always adds up to 40. With a 7-character
        ' name, 18 - 3.5 = 14.5 converts to 14 (banker's rounding), giving 14 and 15 dashes; with
        ' 8 characters both sides get 14. Both counts stay non-negative only for names of up to 36
        ' characters.
        i = CType(18 - Len(My.Application.Info.AssemblyName) / 2, Integer)
        mclsLogger.WriteLog(New String("-"c, i) & "  " & My.Application.Info.AssemblyName & "  " & New String("-"c, 36 - i - Len(My.Application.Info.AssemblyName)))
        mclsLogger.WriteLog(New String("-"c, 40))
        mclsLogger.WriteLog("creating PlugInFrameworkObject (new)")

        Try
            mclsLogger.WriteLog("creating plug-in instance (new)")
            ' The dialog is built from the global plug-in configuration and this logger. If it
            ' throws, mobjLnsDialog stays Nothing; reading its Form below then throws too, and
            ' that error is logged and shown as well.
            mobjLnsDialog = New CyneTra.LnsDialog(modPlugInFrameworkDefinitions.gobjPlugInConfiguration, mclsLogger, FormStartPosition.CenterScreen)
        Catch ex As Exception
            mclsLogger.WriteLog("creating plug-in instance failed: " & ex.Message)
            MessageBox.Show("creating plug-in instance failed: " & ex.Message)
        End Try

        If Not mobjLnsDialog Is Nothing Then mobjLnsDialog.ShowInTaskbar = True

        Try
            PluginForm = mobjLnsDialog.Form
        Catch ex As Exception
            mclsLogger.WriteLog("form assignment failed: " & ex.Message)
            MessageBox.Show("form assignment failed: " & ex.Message)
        End Try

        Try
            ' The form stays hidden here; it is not shown until ActivatePlugin calls the dialog's
            ' Show.
            PluginForm.Visible = False
        Catch ex As Exception
            mclsLogger.WriteLog("setting visible failed: " & ex.Message)
            MessageBox.Show("setting visible failed: " & ex.Message)
        End Try

        ' The LnsFunctions event handlers format every message through this global, so they rely
        ' on it being set here.
        modPlugInFrameworkDefinitions.gclsStringFunctions = New General.Basic.StringFunctions

    End Sub

#End Region

#Region "IPluginObject Implementation"

    ''' <summary>
    ''' Runs each time the host activates the plug-in. It fills the LNS cache, makes sure the dialog
    ''' exists, passes it the server, network and system, and adds the selected app devices. It then
    ''' shows the dialog even when no action matched.
    ''' </summary>
    Public Overrides Sub ActivatePlugin()

        Dim objDidActions As Boolean = False

        mclsLogger.WriteLog(New String("-"c, 40))
        mclsLogger.WriteLog("Plug-In activated, initializing global objects")

        InitializeLocalLnsObjects()

        Dim objAppDevice As LcaAppDevice = Nothing

        ' A second attempt at creating the dialog, for when the constructor could not build it.
        If mobjLnsDialog Is Nothing Then
            'Initialize Dialog
            mclsLogger.WriteLog("creating plug-in instance (activate)")
            mobjLnsDialog = New CyneTra.LnsDialog(modPlugInFrameworkDefinitions.gobjPlugInConfiguration, mclsLogger, FormStartPosition.CenterScreen)
        End If

        ' Only references that are set are passed on. A missing reference is logged and that
        ' dialog property is left unassigned.
        With mobjLnsDialog
            .DialogId = 1

            If Not mlns Is Nothing Then
                .LnsObjectServer = mlns
                mclsLogger.WriteLog("remote flag:               " & .LnsObjectServer.RemoteFlag)
                ' Extra connection details are logged only when the server reports a remote
                ' session.
                If .LnsObjectServer.RemoteFlag Then
                    mclsLogger.WriteLog("lightweight client:        " & CBool(.LnsObjectServer.Flags And 16))
                    mclsLogger.WriteLog("remote interface:          " & NetworkInterfaceName)
                End If
            Else
                mclsLogger.WriteLog("LNS Object Server not set!", False, True)
            End If

            If Not mnwk Is Nothing Then
                .LnsNetwork = mnwk
            Else
                mclsLogger.WriteLog("LNS Network not set!", False, True)
            End If

            If Not msys Is Nothing Then
                .LnsSystem = msys
            Else
                mclsLogger.WriteLog("LNS System not set!", False, True)
            End If

            If Not .LnsObjectServer Is Nothing Then mclsLogger.WriteLog("CurrentFormatLocale: " & .LnsObjectServer.CurrentFormatLocale.Name, False, False)
        End With


        ' Every action from the host is logged. Only actions with command ID 13 on app-device
        ' objects reach the dialog; all others are logged and then ignored.
        For Each objPluginAction As Echelon.LNS.Plugin.PluginAction In Actions
            mclsLogger.WriteLog("command id received:       " & CStr(objPluginAction.CommandId))
            mclsLogger.WriteLog("componentclassid received: " & CStr(objPluginAction.ComponentClassId))
            mclsLogger.WriteLog("objectname received:       " & objPluginAction.ObjectName)

            Select Case objPluginAction.CommandId

                Case 13

                    Select Case objPluginAction.ComponentClassId

                        Case Interop.LnsConstClassIds.lnsClassIdAppDevice

                            ' A COM object that is not an LcaAppDevice makes the cast throw. That
                            ' action is logged and skipped, and the loop goes on with the next
                            ' one.
                            Try
                                objAppDevice = CType(objPluginAction.LcaObject, LcaAppDevice)
                            Catch ex As Exception
                                mclsLogger.WriteLog("wrong object type received!", False, True)
                                Continue For
                            End Try

                            mclsLogger.WriteLog("real objectname:           " & objAppDevice.Name)
                            mclsLogger.WriteLog("handle:                    " & CStr(objAppDevice.Handle))
                            mclsLogger.WriteLog("program id:                " & objAppDevice.ProgramId)

                            ' Each matching device is added to the same dialog, which is shown
                            ' once after the loop.
                            mobjLnsDialog.AddObject(objAppDevice)
                            objDidActions = True

                    End Select

            End Select

        Next


        mobjLnsDialog.Show()

    End Sub

#End Region

#Region "PluginObjectBase Implementation"

#Region "Properties"

    ''' <summary>
    ''' Every property from here down to Width forwards to its base member unchanged, except
    ''' NetworkName, PluginCommands and PluginInfo.
    ''' </summary>
    Public Overrides Property Height() As Integer
        Get
            Return MyBase.Height
        End Get

        Set(ByVal Height As Integer)
            MyBase.Height = Height
        End Set
    End Property

    Public Overrides ReadOnly Property LcaVersion() As String
        Get
            Return MyBase.LcaVersion
        End Get
    End Property

    Public Overrides Property Left() As Integer
        Get
            Return MyBase.Left
        End Get

        Set(ByVal Left As Integer)
            MyBase.Left = Left
        End Set
    End Property

    Public Overrides ReadOnly Property ManufacturerID() As String
        Get
            Return MyBase.ManufacturerID
        End Get
    End Property

    Public Overrides ReadOnly Property ManufacturerName() As String
        Get
            Return MyBase.ManufacturerName
        End Get
    End Property

    Public Overrides Property Minimized() As Boolean
        Get
            Return MyBase.Minimized
        End Get

        Set(ByVal Minimized As Boolean)
            MyBase.Minimized = Minimized
        End Set

    End Property

    Public Overrides ReadOnly Property Name() As String
        Get
            Return MyBase.Name
        End Get
    End Property

    Public Overrides Property NetworkInterfaceName() As String
        Get
            Return MyBase.NetworkInterfaceName
        End Get

        Set(ByVal NetworkInterface As String)
            MyBase.NetworkInterfaceName = NetworkInterface
        End Set
    End Property

    ''' <summary>
    ''' Setting a network name does more than store it. It applies a named format locale, closes the
    ''' current network (and, when local, the system), makes that locale current, and reopens the
    ''' network by the new name together with its first system. In a remote session the system is
    ''' opened in the final block instead.
    ''' </summary>
    Public Overrides Property NetworkName() As String

        Get
            Return MyBase.NetworkName
        End Get

        Set(ByVal ActiveNetworkName As String)

            ' A COMException from the base setter is swallowed, so the locale work and the
            ' reopening below still run. NetworkName read later returns whatever value the base
            ' holds.
            Try
                MyBase.NetworkName = ActiveNetworkName
            Catch ex As COMException
            End Try

            Dim objFormatLocales As LcaFormatLocales = Nothing
            Dim objCurrentFormatLocale As LcaFormatLocale = Nothing
            Dim objLca As Echelon.LNS.Plugin.LcaClass = Nothing

            Dim noFormatLocale As Boolean = False

            ' When looking up the named locale throws, the locale is treated as not present and is
            ' added.
            objLca = Lca
            objFormatLocales = objLca.FormatLocales
            Try
                objCurrentFormatLocale = objFormatLocales.Item("Dornevia")
            Catch ex1 As Exception
                Try
                    objCurrentFormatLocale = objFormatLocales.Add("Dornevia")
                Catch ex5 As Exception
                    ' noFormatLocale is True only when the locale could be neither found nor
                    ' added. In that case the block below is skipped, and no locale, network
                    ' or system is changed there.
                    noFormatLocale = True
                End Try
            End Try


            If Not noFormatLocale Then
                Try
                    ' Fixed formatting: dot date separator, dd.MM.yyyy short dates, 24-hour times
                    ' with seconds, semicolon list separator, precision of 6 for float and 15 for
                    ' double, and language code DEU. The Source and other numeric fields are set
                    ' to the values given.
                    With objCurrentFormatLocale
                        .DateFormatSeparator = "."
                        .DateFormatSeparatorSource = 2
                        .DecimalPointCharacterSource = 0
                        .DoubleFloatPrecision = 15
                        .FallbackFormat = 0
                        .FloatPrecision = 6
                        .LanguageId = "DEU"
                        .LanguageIdSource = 2
                        .ListSeparatorCharacter = ";"
                        .ListSeparatorCharacterSource = 2
                        .MeasurementUnits = 0
                        .MeasurementUnitsSource = 2
                        .ShortDateFormat = "dd.MM.yyyy"
                        .ShortDateFormatSource = 2
                        .ShortTimeFormat = "HH:mm:ss"
                        .ShortTimeFormatSource = 2
                        .TimeFormatSeparator = ":"
                        .TimeFormatSeparatorSource = 2
                    End With

                    ' The network is closed in both modes, but the system only in a local session;
                    ' a remote session keeps its system open at this point.
                    If Not Lca.RemoteFlag Then
                        Lca.System.Close()
                    End If
                    Lca.Network.Close()

                    ' The locale is assigned while the network is closed, so the network and
                    ' system opened next are opened with it already current.
                    Lca.CurrentFormatLocale = objCurrentFormatLocale

                    ' Reads the name back through the getter, which returns the base value set at
                    ' the top of this setter.
                    mnwk = Lca.Networks(NetworkName)
                    mnwk.Open()

                    If Not Lca.RemoteFlag Then
                        ' Open server connection
                        ' Index 1 is the first system in the network's Systems collection.
                        msys = mnwk.Systems(1)
                        msys.Open()
                    End If
                Catch ex As Exception
                    mclsLogger.WriteLog("setting network name failed: " & ex.Message)
                    MessageBox.Show("setting network name failed: " & ex.Message)
                End Try
            End If

            ' Remote sessions open the system here. It comes from the newly opened network when
            ' the locale step ran, or from the object server's current network when that step was
            ' skipped.
            If Lca.RemoteFlag Then
                Dim objSystems As LcaSystems = Nothing
                If Not noFormatLocale Then
                    objSystems = mnwk.Systems
                Else
                    objSystems = Lca.Network.Systems
                End If

                msys = objSystems(1)
                msys.Open()

                If CBool(Lca.Flags And 16) Then
                End If
            End If

        End Set
    End Property

    Public Overrides Property Options() As Integer
        Get
            Return MyBase.Options
        End Get

        Set(ByVal Options As Integer)
            MyBase.Options = Options
        End Set
    End Property

    Public Overrides ReadOnly Property PluginCommands() As Echelon.LNS.Plugin.PluginCommand()
        Get
            ' The server-level command list replaces the static one only when the server-level
            ' plug-in info is set; both this property and PluginInfo test gPlugInInfo.
            If PlugInFrameworkServer.gPlugInInfo Is Nothing Then
                Return _PluginCommands
            Else
                Return PlugInFrameworkServer.gPlugInCommands
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shared, so it can be read without an instance; it follows the same fallback rule as
    ''' PluginCommands.
    ''' </summary>
    Public Shared ReadOnly Property PluginInfo() As Echelon.LNS.Plugin.PluginInfo
        Get
            If PlugInFrameworkServer.gPlugInInfo Is Nothing Then
                Return _PluginInfo
            Else
                Return PlugInFrameworkServer.gPlugInInfo
            End If
        End Get
    End Property

    Public Overrides Property Remote() As Boolean
        Get
            Return MyBase.Remote
        End Get

        Set(ByVal Remote As Boolean)
            MyBase.Remote = Remote
        End Set
    End Property

    Public Overrides Property RemoteTransport() As Integer
        Get
            Return MyBase.RemoteTransport
        End Get

        Set(ByVal RemoteTransport As Integer)
            MyBase.RemoteTransport = RemoteTransport
        End Set
    End Property

    Public Overrides Property Top() As Integer
        Get
            Return MyBase.Top
        End Get

        Set(ByVal Top As Integer)
            MyBase.Top = Top
        End Set
    End Property

    Public Overrides Property UserName() As String
        Get
            Return MyBase.UserName
        End Get

        Set(ByVal UserName As String)
            MyBase.UserName = UserName
        End Set
    End Property

    Public Overrides Property UserPrivileges() As String
        Get
            Return MyBase.UserPrivileges
        End Get

        Set(ByVal UserPrivileges As String)
            MyBase.UserPrivileges = UserPrivileges
        End Set
    End Property

    Public Overrides Property UserSubsystem() As Integer
        Get
            Return MyBase.UserSubsystem
        End Get

        Set(ByVal UserSubsystem As Integer)
            MyBase.UserSubsystem = UserSubsystem
        End Set
    End Property

    Public Overrides ReadOnly Property Version() As String
        Get
            Return MyBase.Version
        End Get
    End Property

    Public Overrides Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get

        Set(ByVal Visible As Boolean)
            MyBase.Visible = Visible
        End Set
    End Property

    Public Overrides Property Width() As Integer
        Get
            Return MyBase.Width
        End Get

        Set(ByVal Width As Integer)
            MyBase.Width = Width
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Any exception from the base call is swallowed, so a command that fails reports no error to
    ''' the caller.
    ''' </summary>
    Public Overrides Sub SendCommand(ByVal commandId As Echelon.LNS.Plugin.EnumCommandIds, ByVal classId As Echelon.LNS.Plugin.EnumClassIds, ByVal objectName As String)
        Try
            MyBase.SendCommand(commandId, classId, objectName)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Registration Handling"

    ''' <summary>
    ''' Registers the Plug-in with the Windows and LNS registries
    ''' (updates existing registration)
    ''' </summary>
    ''' <param name="tClass">
    ''' The type of the Plug-in-derived class.
    ''' This parameter is passed automatically by the .NET runtime and should not be specified. 
    ''' Use Type.GetType("Namespace.ClassName") to obtain the value for this parameter.
    ''' </param>
    ''' <remarks>
    ''' This method is typically invoked by the RegAsm utility during registration of the Plug-in. 
    ''' If the installation package requires a customized registration process, this method can be
    ''' invoked directly (e.g. in a custom action) to register the assembly.
    ''' See http://msdn.microsoft.com/library/99s3xskb.aspx for more information.
    ''' </remarks>
    <ComRegisterFunction()> _
    Public Overloads Shared Sub RegisterClass(ByVal tClass As Type)
        Echelon.LNS.Plugin.PluginObjectBase.RegisterClass(tClass)
    End Sub

    ''' <summary>
    ''' Unregisters the Plug-in (and the corresponding LonMark SFPs) from the Windows and LNS registries
    ''' </summary>
    ''' <param name="tClass">
    ''' The type of the Plug-in-derived class.
    ''' This parameter is passed automatically by the .NET runtime and should not be specified.
    ''' See http://msdn.microsoft.com/library/99s3xskb.aspx for more information. 
    ''' Use Type.GetType("Namespace.ClassName") to obtain the value for this parameter.
    ''' </param>
    ''' <remarks>
    ''' This method is typically invoked by the RegAsm utility during removal of the Plug-in.  (To
    ''' remove the registration, the /u switch must be passed to RegAsm).
    ''' If the uninstall package requires a customized unregistration process, this method can be
    ''' invoked directly (e.g. in a custom action) to unregister the assembly.
    ''' See http://msdn.microsoft.com/library/99s3xskb.aspx for more information.
    ''' </remarks>
    <ComUnregisterFunction()> _
    Public Overloads Shared Sub UnregisterClass(ByVal tClass As Type)
        Echelon.LNS.Plugin.PluginObjectBase.UnregisterClass(tClass)
    End Sub

    ''' <summary>
    ''' Scopes other than the two all-apps scopes are handled here. The command's component apps
    ''' collection is looked up, and a component app is created in it using the configuration's
    ''' WindowsRegistry value. Every such path returns Nothing, whether or not it succeeded;
    ''' failures show up only through the ComponentAppAdded and DeviceTemplateAdded message boxes.
    ''' </summary>
    Protected Overrides Function PreRegisterPluginCommand(ByVal plugInCommand As Echelon.LNS.Plugin.PluginCommand) As LcaComponentApps

        Dim objComponentApps As LcaComponentApps = Nothing
        Dim objComponentApp As LcaComponentApp = Nothing

        InitializeLocalLnsObjects()
        ' A new instance is made for each call. Assigning the WithEvents field moves the event
        ' bindings to that new instance.
        mobjLnsFunctions = New LnsFunctions

        ' All apps in the object server or in the system are left to the base class. Other scopes
        ' are registered through LnsFunctions, and only when both the server and the system
        ' references are set.
        If plugInCommand.Scope = Echelon.LNS.Plugin.ComponentAppScope.AllAppsInObjectserver Or plugInCommand.Scope = Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem Then
            Return MyBase.PreRegisterPluginCommand(plugInCommand)
        End If


        ' Both references are needed. Without them nothing is looked up, objComponentApps stays
        ' Nothing, and the call ends with nothing registered.
        If Not mlns Is Nothing And Not msys Is Nothing Then

            objComponentApps = mobjLnsFunctions.GetComponentApps(mlns, msys, plugInCommand, Nothing)

        End If

        If Not objComponentApps Is Nothing Then

            objComponentApp = mobjLnsFunctions.CreateComponentApp(objComponentApps, plugInCommand, gobjPlugInConfiguration.WindowsRegistry)

        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Mirrors PreRegisterPluginCommand but calls RemoveComponentApp, and it also returns Nothing
    ''' for every scope it does not hand to the base class.
    ''' </summary>
    Protected Overrides Function PreUnregisterPluginCommand(ByVal plugInCommand As Echelon.LNS.Plugin.PluginCommand) As LcaComponentApps

        Dim objComponentApps As LcaComponentApps = Nothing
        Dim objComponentApp As LcaComponentApp = Nothing

        InitializeLocalLnsObjects()
        mobjLnsFunctions = New LnsFunctions

        ' Same split as in PreRegisterPluginCommand: all apps in the object server or in the
        ' system go to the base class, and other scopes are removed through LnsFunctions.
        If plugInCommand.Scope = Echelon.LNS.Plugin.ComponentAppScope.AllAppsInObjectserver Or plugInCommand.Scope = Echelon.LNS.Plugin.ComponentAppScope.AllAppsInSystem Then
            Return MyBase.PreUnregisterPluginCommand(plugInCommand)
        End If


        If Not mlns Is Nothing And Not msys Is Nothing Then

            objComponentApps = mobjLnsFunctions.GetComponentApps(mlns, msys, plugInCommand, Nothing)

        End If

        If Not objComponentApps Is Nothing Then

            mobjLnsFunctions.RemoveComponentApp(objComponentApps, plugInCommand, gobjPlugInConfiguration.WindowsRegistry)

        End If

        Return Nothing

    End Function

#End Region

#End Region

#Region "Private methods"

    ''' <summary>
    ''' Fills the cache only on a call that finds mlns Nothing. Once mlns holds a server, later
    ''' calls change nothing, even if that server was closed when it was cached. The network is
    ''' taken only from an open server and the system only from an open network, and fields already
    ''' set are kept.
    ''' </summary>
    Private Sub InitializeLocalLnsObjects()

        If mlns Is Nothing Then
            mlns = Lca
            If Not mlns Is Nothing AndAlso mlns.IsOpen Then
                If mnwk Is Nothing Then mnwk = mlns.Network
                If Not mnwk Is Nothing AndAlso mnwk.IsOpen AndAlso msys Is Nothing Then msys = mlns.System
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shown only when the component app was not added. Both the message and the title are
    ''' localized texts with the command name filled in.
    ''' </summary>
    Private Sub mobjLnsFunctions_ComponentAppAdded(ByVal sender As Object, ByVal e As LnsComponentAppAddedEventArgs) Handles mobjLnsFunctions.ComponentAppAdded
        If Not e.Added Then
            MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_ComponentAppAdded.Message").FormattedText, e.PlugInCommand.Name), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_ComponentAppAdded.Title").FormattedText, e.PlugInCommand.Name), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for removal, shown only when e.Removed is False.
    ''' </summary>
    Private Sub mobjLnsFunctions_ComponentAppRemoved(ByVal sender As Object, ByVal e As LnsComponentAppRemovedEventArgs) Handles mobjLnsFunctions.ComponentAppRemoved
        If Not e.Removed Then
            MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_ComponentAppRemoved.Message").FormattedText, e.PlugInCommand.Name), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_ComponentAppRemoved.Title").FormattedText, e.PlugInCommand.Name), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Switches the plug-in form between the wait cursor and the default cursor. Any status other
    ''' than busy restores the default.
    ''' </summary>
    Private Sub mobjLnsFunctions_CursorChange(ByVal sender As Object, ByVal e As General.Basic.CursorEventArgs) Handles mobjLnsFunctions.CursorChange

        If e.CursorStatus = General.Basic.CursorEventArgs.enmCursorStatus.CursorStatusBusy Then
            Me.PluginForm.Cursor = Cursors.WaitCursor
        Else
            Me.PluginForm.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Both texts are filled with the command's device template name, not its command name.
    ''' </summary>
    Private Sub mobjLnsFunctions_DeviceTemplateAdded(ByVal sender As Object, ByVal e As LnsDeviceTemplateAddedEventArgs) Handles mobjLnsFunctions.DeviceTemplateAdded

        If Not e.Added Then
            MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_DeviceTemplateAdded.Message").FormattedText, e.PlugInCommand.DeviceTemplateName), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_DeviceTemplateAdded.Title").FormattedText, e.PlugInCommand.DeviceTemplateName), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' e is passed ByRef, and the search case writes into it, so the raiser reads the user's answer
    ''' and the new arguments from the same object. Every case that shows a box puts
    ''' StringArguments(0) in the title, while the message takes other indices depending on the
    ''' type; a general error, for example, fills its placeholders from indices 2, 0, 3 and 4 in
    ''' that order.
    ''' </summary>
    Private Sub mobjLnsFunctions_Dialog(ByVal sender As Object, ByRef e As LnsMessageBoxEventArgs) Handles mobjLnsFunctions.Dialog

        Select Case e.LnsMessageBoxType
            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxSearchXIF
                If MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxSearchXIF.Message").FormattedText, e.StringArguments(0), e.StringArguments(1)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    e.MessageBoxDialogResult = DialogResult.Yes
                    ' On Yes the arguments are replaced by three strings: the OpenFilter text, the
                    ' system's import directory and the OpenTitle text. msys is read here without
                    ' a Nothing check.
                    e.StringArguments = New String() {gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxSearchXIF.OpenFilter").FormattedText, msys.ImportDirectory, gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxSearchXIF.OpenTitle").FormattedText}

                Else
                    e.MessageBoxDialogResult = DialogResult.No
                End If

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrBadOrMissingXIF
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrBadOrMissingXif.Message").FormattedText, e.StringArguments(2)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrBadOrMissingXFB
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrBadOrMissingXfb.Message").FormattedText, e.StringArguments(2)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrDevTemplateWithThisProgramExists
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrDevTemplateWithThisProgramExists.Message").FormattedText, e.StringArguments(1)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrNsInvalidSidata
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrNsInvalidSidata.Message").FormattedText, e.StringArguments(2)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrNsCapacityLimit
                ' The capacity-limit message has no placeholders filled, so its text is shown as
                ' it is.
                MessageBox.Show(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrNsCapacityLimit.Message").FormattedText, gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrObjectNotFound
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrObjectNotFound.Message").FormattedText, e.StringArguments(2)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrGeneral
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrGeneral.Message").FormattedText, e.StringArguments(2), e.StringArguments(0), e.StringArguments(3), e.StringArguments(4)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' No box is shown for this type, and e is left as received.
            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxXmlNotReadable

            Case LnsMessageBoxEventArgs.enmLnsMessageBoxType.LnsMessageBoxErrWrongXifFile
                MessageBox.Show(gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.LnsMessageBoxErrWrongXifFile.Message").FormattedText, e.StringArguments(2), e.StringArguments(1)), gclsStringFunctions.PlaceHolder(gclsLanguage.Strings("CyneTra.LnsFunctions_Dialog.Title").FormattedText, e.StringArguments(0)), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Select

    End Sub

#End Region

End Class
