' Defines three event-argument types that carry the result of an LNS change to whoever handles the
' event: a component app added, a component app removed, and a device template added. Each one
' pairs the affected item with a Plugin.PluginCommand and a Boolean outcome flag, all fixed by the
' constructor. Every property also has a public setter, so a handler can change the values after
' the event is raised.
Option Strict On
Option Explicit On

Imports Echelon.LNS

''' <summary>
''' Holds the added LcaComponentApp, the command passed with it, and whether the add succeeded.
''' </summary>
Public Class LnsComponentAppAddedEventArgs
    Inherits EventArgs
    Private mcap As Echelon.LNS.Interop.LcaComponentApp
    Private mobjPlugInCommand As Plugin.PluginCommand
    Private mblnAdded As Boolean

    Public Property ComponentApp() As Echelon.LNS.Interop.LcaComponentApp
        Get
            Return mcap
        End Get
        Set(ByVal Value As Echelon.LNS.Interop.LcaComponentApp)
            mcap = Value
        End Set
    End Property


    Public Property PlugInCommand() As Plugin.PluginCommand
        Get
            Return mobjPlugInCommand
        End Get
        Set(ByVal Value As Plugin.PluginCommand)
            mobjPlugInCommand = Value
        End Set
    End Property


    Public Property Added() As Boolean
        Get
            Return mblnAdded
        End Get

        Set(ByVal Value As Boolean)
            mblnAdded = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the three arguments as given. Nothing is checked, so Nothing is accepted for the app
    ''' or the command, and the Added flag need not match the state of componentApp.
    ''' </summary>
    Public Sub New(ByVal componentApp As Echelon.LNS.Interop.LcaComponentApp, _
                   ByVal plugInCommand As Plugin.PluginCommand, _
                   ByVal added As Boolean)
        MyBase.New()
        mcap = componentApp
        mobjPlugInCommand = plugInCommand
        mblnAdded = added
    End Sub

End Class

''' <summary>
''' Unlike the two "added" types, this one carries only the removed app's name as a String, not an
''' LcaComponentApp object.
''' </summary>
Public Class LnsComponentAppRemovedEventArgs
    Inherits EventArgs
    Private mstrName As String
    Private mobjPlugInCommand As Plugin.PluginCommand
    Private mblnRemoved As Boolean

    Public Property Name() As String
        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property PlugInCommand() As Plugin.PluginCommand
        Get
            Return mobjPlugInCommand
        End Get
        Set(ByVal Value As Plugin.PluginCommand)
            mobjPlugInCommand = Value
        End Set
    End Property


    Public Property Removed() As Boolean
        Get
            Return mblnRemoved
        End Get

        Set(ByVal Value As Boolean)
            mblnRemoved = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the name, command and outcome into the fields without any validation. An empty or
    ''' Nothing name is stored as it is.
    ''' </summary>
    Public Sub New(ByVal name As String, _
                   ByVal plugInCommand As Plugin.PluginCommand, _
                   ByVal removed As Boolean)

        MyBase.New()
        mstrName = name
        mobjPlugInCommand = plugInCommand
        mblnRemoved = removed
    End Sub

End Class

''' <summary>
''' Same shape as LnsComponentAppAddedEventArgs, but the payload is an LcaDeviceTemplate instead of
''' a component app.
''' </summary>
Public Class LnsDeviceTemplateAddedEventArgs
    Inherits EventArgs
    Private mdvt As Echelon.LNS.Interop.LcaDeviceTemplate
    Private mobjPlugInCommand As Plugin.PluginCommand
    Private mblnAdded As Boolean

    Public Property DeviceTemplate() As Echelon.LNS.Interop.LcaDeviceTemplate
        Get
            Return mdvt
        End Get
        Set(ByVal Value As Echelon.LNS.Interop.LcaDeviceTemplate)
            mdvt = Value
        End Set
    End Property


    Public Property PlugInCommand() As Plugin.PluginCommand
        Get
            Return mobjPlugInCommand
        End Get
        Set(ByVal Value As Plugin.PluginCommand)
            mobjPlugInCommand = Value
        End Set
    End Property


    Public Property Added() As Boolean
        Get
            Return mblnAdded
        End Get

        Set(ByVal Value As Boolean)
            mblnAdded = Value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the references it is given and does not check them, so handlers should allow for a
    ''' Nothing template or command.
    ''' </summary>
    Public Sub New(ByVal deviceTemplate As Echelon.LNS.Interop.LcaDeviceTemplate, _
                   ByVal plugInCommand As Plugin.PluginCommand, _
                   ByVal added As Boolean)

        MyBase.New()
        mdvt = deviceTemplate
        mobjPlugInCommand = plugInCommand
        mblnAdded = added
    End Sub

End Class
