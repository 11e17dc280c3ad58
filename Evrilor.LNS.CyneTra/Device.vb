Imports Evrilor.LNS.CDefinitions
''' <summary>
''' Wraps one LNS application device and creates its functional blocks on first access.
''' </summary>
Public Class Device
    ''' <summary>
    ''' Raised by Log. With no handler attached, RaiseEvent does nothing.
    ''' </summary>
    Public Event WriteLog(ByVal sender As Object, ByVal e As WriteLogEventArgs)
    '------------------------------------------------------------------------------------------
    Private mdev As Echelon.LNS.Interop.LcaAppDevice = Nothing
    ''' <summary>
    ''' mclsDeviceTemplates is read only when a block is first built, where it is passed together
    ''' with mdev to that block's constructor.
    ''' </summary>
    Private mclsDeviceTemplates As DeviceTemplates = Nothing

    ''' <summary>
    ''' TvwDevice and Help are plain storage; nothing else in this class reads or changes them.
    ''' </summary>
    Private mstrTvwDevice As String = Nothing
    Private mstrHelp As String = Nothing

    ''' <summary>
    ''' Each block field below stays Nothing until its property getter is first read. The getter
    ''' then builds the block from mdev, mclsDeviceTemplates and this Device, and keeps that
    ''' instance for later reads.
    ''' </summary>
    Private mlmoController As LnsController = Nothing
    Private mlmoNodeObject As LnsNodeObject = Nothing
    Private mlmosSensors As LnsSensors = Nothing
    Private mlmosOpenLoops As LnsOpenLoops = Nothing
    Private mlmosTransmitters As LnsTransmitters = Nothing
    Private mlmosSwitchs As LnsSwitchs = Nothing
    Private mlmosLeds As LnsLeds = Nothing
    Private mlmoEnOceanID As LnsEnOceanID = Nothing
    Private mlmoOccupancy As LnsOccupancy = Nothing
    Private mlmoMain As LnsMain = Nothing
    Private mlmosSubMenues As LnsSubMenues = Nothing

    ''' <summary>
    ''' Nothing in this class reads these four strings; only the matching properties get and set
    ''' them.
    ''' </summary>
    Private mstrParameterWriteString As String
    Private mstrParameterWriteErrorString As String
    Private mstrNetworkVariableWriteString As String
    Private mstrNetworkVariableWriteErrorString As String


    '#####################################################################################################
    Public Property AppDevice() As Echelon.LNS.Interop.LcaAppDevice
        Get
            Return Me.mdev
        End Get
        Set(ByVal Value As Echelon.LNS.Interop.LcaAppDevice)
            ' Set this before any block is read, because a block built while mdev is Nothing
            ' receives Nothing as its device.
            Me.mdev = Value
        End Set
    End Property

    Public Property DeviceTemplates() As DeviceTemplates
        Get
            Return Me.mclsDeviceTemplates
        End Get
        Set(ByVal Value As DeviceTemplates)
            ' As with AppDevice, only blocks built after this assignment receive the new
            ' templates.
            Me.mclsDeviceTemplates = Value
        End Set
    End Property

    Public Property TvwDevice() As String
        Get
            Return Me.mstrTvwDevice
        End Get
        Set(ByVal Value As String)
            Me.mstrTvwDevice = Value
        End Set
    End Property


    Public Property Help() As String
        Get
            Return Me.mstrHelp
        End Get
        Set(ByVal Value As String)
            Me.mstrHelp = Value
        End Set
    End Property

    '#####################################################################################################
    Public Property Controller() As LnsController
        Get
            ' After a block exists, changing AppDevice or DeviceTemplates does not rebuild it.
            ' Setting the property to Nothing makes the next read build a new one.
            If Me.mlmoController Is Nothing Then
                ' The third argument is this Device itself, so every block created here holds a
                ' reference back to the Device that owns it.
                Me.mlmoController = New LnsController(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            ' Later reads return this same instance, so any state kept inside the controller block
            ' lasts for as long as this Device keeps the field.
            Return Me.mlmoController
        End Get
        Set(ByVal Value As LnsController)
            ' A block may be injected or replaced here, and the getter then returns it unchanged.
            Me.mlmoController = Value
        End Set
    End Property
    Public Property NodeObject() As LnsNodeObject
        Get
            If Me.mlmoNodeObject Is Nothing Then
                ' NodeObject gets the same device and templates as Controller, but it is a
                ' separate object built on its own first read.
                Me.mlmoNodeObject = New LnsNodeObject(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmoNodeObject
        End Get
        Set(ByVal Value As LnsNodeObject)
            Me.mlmoNodeObject = Value
        End Set
    End Property


    ''' <summary>
    ''' Sensors is created lazily like the other blocks.
    ''' </summary>
    Public Property Sensors() As LnsSensors
        Get
            If Me.mlmosSensors Is Nothing Then
                Me.mlmosSensors = New LnsSensors(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosSensors
        End Get
        Set(ByVal Value As LnsSensors)
            ' If Nothing is assigned here, the current Sensors instance is dropped, and the next
            ' read builds a new one from the values current at that time.
            Me.mlmosSensors = Value
        End Set
    End Property

    ''' <summary>
    ''' OpenLoops is also created on first read, from mdev and mclsDeviceTemplates as they stand
    ''' then.
    ''' </summary>
    Public Property OpenLoops() As LnsOpenLoops
        Get
            If Me.mlmosOpenLoops Is Nothing Then
                Me.mlmosOpenLoops = New LnsOpenLoops(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosOpenLoops
        End Get
        Set(ByVal Value As LnsOpenLoops)
            Me.mlmosOpenLoops = Value
        End Set
    End Property


    Public Property Transmitters() As LnsTransmitters
        Get
            If Me.mlmosTransmitters Is Nothing Then
                ' For example, if AppDevice is given a new device after New but before
                ' Transmitters is first read, the new device is used. If Transmitters had already
                ' been read, it keeps the device from New.
                Me.mlmosTransmitters = New LnsTransmitters(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosTransmitters
        End Get
        Set(ByVal Value As LnsTransmitters)
            Me.mlmosTransmitters = Value
        End Set
    End Property

    Public Property Switchs() As LnsSwitchs
        Get
            If Me.mlmosSwitchs Is Nothing Then
                ' Switchs follows the same check-then-create rule. Reading it never replaces an
                ' existing instance.
                Me.mlmosSwitchs = New LnsSwitchs(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosSwitchs
        End Get
        Set(ByVal Value As LnsSwitchs)
            Me.mlmosSwitchs = Value
        End Set
    End Property


    Public Property Leds() As LnsLeds
        Get
            If Me.mlmosLeds Is Nothing Then
                ' Leds is built on first read from the device and templates that are current at
                ' that time.
                Me.mlmosLeds = New LnsLeds(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosLeds
        End Get
        Set(ByVal Value As LnsLeds)
            Me.mlmosLeds = Value
        End Set
    End Property
    Public Property EnOceanID() As LnsEnOceanID
        Get
            If Me.mlmoEnOceanID Is Nothing Then
                ' EnOceanID is created from the same three arguments as the other blocks.
                Me.mlmoEnOceanID = New LnsEnOceanID(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmoEnOceanID
        End Get
        Set(ByVal Value As LnsEnOceanID)
            Me.mlmoEnOceanID = Value
        End Set
    End Property

    Public Property Occupancy() As LnsOccupancy
        Get
            If Me.mlmoOccupancy Is Nothing Then
                ' Occupancy is built in the same way when it is first read.
                Me.mlmoOccupancy = New LnsOccupancy(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmoOccupancy
        End Get
        Set(ByVal Value As LnsOccupancy)
            Me.mlmoOccupancy = Value
        End Set
    End Property
    ''' <summary>
    ''' Main follows the same lazy rule.
    ''' </summary>
    Public Property Main() As LnsMain
        Get
            If Me.mlmoMain Is Nothing Then
                Me.mlmoMain = New LnsMain(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmoMain
        End Get
        Set(ByVal Value As LnsMain)
            Me.mlmoMain = Value
        End Set
    End Property

    Public Property SubMenues() As LnsSubMenues
        Get
            If Me.mlmosSubMenues Is Nothing Then
                ' SubMenues is the last lazily built block. Once created, it is only replaced
                ' through its setter.
                Me.mlmosSubMenues = New LnsSubMenues(Me.mdev, Me.mclsDeviceTemplates, Me)
            End If

            Return Me.mlmosSubMenues
        End Get
        Set(ByVal Value As LnsSubMenues)
            Me.mlmosSubMenues = Value
        End Set
    End Property

    ''' <summary>
    ''' The four write-string properties below are plain storage with no default; they stay Nothing
    ''' until assigned.
    ''' </summary>
    Public Property ParameterWriteString() As String
        Get
            ' Returns the last value assigned, or Nothing if no value was ever assigned.
            Return mstrParameterWriteString
        End Get
        Set(ByVal Value As String)
            mstrParameterWriteString = Value
        End Set
    End Property

    Public Property ParameterWriteErrorString() As String
        Get
            Return mstrParameterWriteErrorString
        End Get
        Set(ByVal Value As String)
            ' The value is stored as given. Nothing and empty strings are accepted without any
            ' check.
            mstrParameterWriteErrorString = Value
        End Set
    End Property

    Public Property NetworkVariableWriteString() As String
        Get
            Return mstrNetworkVariableWriteString
        End Get
        Set(ByVal Value As String)
            mstrNetworkVariableWriteString = Value
        End Set
    End Property
    Public Property NetworkVariableWriteErrorString() As String
        Get
            ' Returns the stored value unchanged. No other member of this class writes to this
            ' field.
            Return mstrNetworkVariableWriteErrorString
        End Get
        Set(ByVal Value As String)
            mstrNetworkVariableWriteErrorString = Value
        End Set
    End Property

    ''' <summary>
    ''' Wraps its arguments in WriteLogEventArgs and raises WriteLog with this device as sender.
    ''' </summary>
    Public Sub Log(ByVal loggerInfo As String, ByVal usingEvent As Boolean, ByVal warning As Boolean)
        ' The event is raised synchronously, so Log returns only after every attached handler has
        ' run. An exception thrown in a handler passes to the caller of Log.
        RaiseEvent WriteLog(Me, New WriteLogEventArgs(loggerInfo, usingEvent, warning))
    End Sub

    ''' <summary>
    ''' Both values go through the property setters before any block is read, so blocks created
    ''' later see them.
    ''' </summary>
    Public Sub New(ByVal AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByVal DeviceTemplates As DeviceTemplates)
        ' The arguments are stored as given, with no check for Nothing. A missing device only
        ' reaches a block when that block is first read.
        Me.AppDevice = AppDevice
        ' No block is created in the constructor. Every block waits for the first read of its
        ' property.
        Me.DeviceTemplates = DeviceTemplates
    End Sub
End Class
