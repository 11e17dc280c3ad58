''' <summary>
''' Holds one device template as a serializable record of three strings and eleven component
''' objects, each reached through a plain read/write property with no validation. Every field starts
''' as Nothing, so a freshly created template has no components until a caller sets them.
''' DeviceTemplates keeps a list of these and finds one by comparing ProgramId, which makes that
''' property the lookup key there. Binary serialization walks every field, so each non-null
''' component's type must also be marked serializable or serializing the template fails.
''' </summary>
<Serializable()>
Public Class DeviceTemplate

    ''' <summary>
    ''' ProgramId is the value DeviceTemplates.ItemByProgramId compares against with plain string
    ''' equality; nothing here keeps it unique across templates.
    ''' </summary>
    Private mstrProgramId As String = Nothing
    Private mstrTvwDevice As String = Nothing
    Private mstrHelp As String = Nothing

    ''' <summary>
    ''' None of the component fields is created here, so code reading them must check for Nothing
    ''' before use.
    ''' </summary>
    Private mclsNodeObject As NodeObject = Nothing
    Private mclsController As Controller = Nothing
    Private mclsSensors As Sensors = Nothing
    Private mclsOpenLoops As OpenLoops = Nothing
    Private mclsSwitchs As Switchs = Nothing
    Private mclsLeds As Leds = Nothing
    Private mclsTransmitters As Transmitters = Nothing
    Private mclsEnOceanID As EnOceanID = Nothing
    Private mclsOccupancy As Occupancy = Nothing
    Private mclsMain As Main = Nothing
    Private mclsSubMenues As SubMenues = Nothing

    Public Property ProgramId() As String
        Get
            Return mstrProgramId
        End Get
        Set(ByVal Value As String)
            ' No trimming or checking is done, so two templates can end up with the same
            ' ProgramId; a lookup then returns whichever was added first.
            mstrProgramId = Value
        End Set
    End Property

    Public Property TvwDevice() As String
        Get
            Return mstrTvwDevice
        End Get
        Set(ByVal Value As String)
            mstrTvwDevice = Value
        End Set
    End Property

    Public Property Help() As String
        Get
            Return mstrHelp
        End Get
        Set(ByVal Value As String)
            mstrHelp = Value
        End Set
    End Property

    Public Property NodeObject() As NodeObject
        Get
            Return mclsNodeObject
        End Get
        Set(ByVal Value As NodeObject)
            ' The setters store the value as given and raise no change notification, so anything
            ' holding a template sees the new component only on its next read.
            mclsNodeObject = Value
        End Set
    End Property

    Public Property Controller() As Controller
        Get
            Return mclsController
        End Get
        Set(ByVal Value As Controller)
            mclsController = Value
        End Set
    End Property

    Public Property Sensors() As Sensors
        Get
            Return mclsSensors
        End Get
        Set(ByVal Value As Sensors)
            mclsSensors = Value
        End Set
    End Property

    Public Property OpenLoops() As OpenLoops
        Get
            Return mclsOpenLoops
        End Get
        Set(ByVal Value As OpenLoops)
            mclsOpenLoops = Value
        End Set
    End Property

    Public Property Switchs() As Switchs
        Get
            Return mclsSwitchs
        End Get
        Set(ByVal Value As Switchs)
            mclsSwitchs = Value
        End Set
    End Property

    Public Property Leds() As Leds
        Get
            Return mclsLeds
        End Get
        Set(ByVal Value As Leds)
            mclsLeds = Value
        End Set
    End Property

    Public Property Transmitters() As Transmitters
        Get
            Return mclsTransmitters
        End Get
        Set(ByVal Value As Transmitters)
            mclsTransmitters = Value
        End Set
    End Property

    Public Property EnOceanID() As EnOceanID
        Get
            Return mclsEnOceanID
        End Get
        Set(ByVal Value As EnOceanID)
            mclsEnOceanID = Value
        End Set
    End Property

    Public Property Occupancy() As Occupancy
        Get
            Return mclsOccupancy
        End Get
        Set(ByVal Value As Occupancy)
            mclsOccupancy = Value
        End Set
    End Property

    Public Property Main() As Main
        Get
            Return mclsMain
        End Get
        Set(ByVal Value As Main)
            mclsMain = Value
        End Set
    End Property

    Public Property SubMenues() As SubMenues
        Get
            Return mclsSubMenues
        End Get
        Set(ByVal Value As SubMenues)
            mclsSubMenues = Value
        End Set
    End Property

End Class
