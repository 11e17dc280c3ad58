''' <summary>
''' Main panel object. It holds eight configuration properties and ten network variables, four
''' inputs (nvi) and six outputs (nvo). Available, which it inherits, depends only on Name, so a
''' Main without a Name reports False even when these members are set. Every member starts as
''' Nothing.
''' </summary>
<Serializable()>
Public Class Main : Inherits LonMarkObject

    ''' <summary>
    ''' Backing fields hold whatever the setters were last given; as the class is Serializable, each
    ''' value stored is serialized with the Main, so its type must be serializable.
    ''' </summary>
    Private mclsUCPTcleanTime As ConfigurationProperty = Nothing
    ''' <summary>
    ''' Like every field here, it is read and written only through its own property; no other member
    ''' of the class touches it.
    ''' </summary>
    Private mclsSCPTminSendTime As ConfigurationProperty = Nothing
    ''' <summary>
    ''' Six numbered slots, 0 through 5, each its own field and property rather than an array. Code
    ''' that handles all of them must list each one, and a seventh slot needs a new field and
    ''' property pair.
    ''' </summary>
    Private mclsUCPTdiConfig0 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig1 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig2 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig3 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig4 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig5 As ConfigurationProperty = Nothing

    ''' <summary>
    ''' Input network variables (nvi prefix).
    ''' </summary>
    Private mclsNviOutTemp As NetworkVariable = Nothing
    Private mclsNviSymbols As NetworkVariable = Nothing
    Private mclsNviOccupancy As NetworkVariable = Nothing
    Private mclsNviCleaner As NetworkVariable = Nothing

    ''' <summary>
    ''' Output network variables (nvo prefix).
    ''' </summary>
    Private mclsNvoKeys As NetworkVariable = Nothing
    Private mclsNvoCleaner As NetworkVariable = Nothing
    Private mclsNvoOccupEffect As NetworkVariable = Nothing
    Private mclsNvoSubMenue As NetworkVariable = Nothing
    Private mclsNvoRoomTemp As NetworkVariable = Nothing
    Private mclsNvoRoomHum As NetworkVariable = Nothing

    ''' <summary>
    ''' The getter returns the field as stored and the setter assigns without checks, so Nothing
    ''' clears the slot and a later get returns Nothing; the same holds for every property below.
    ''' </summary>
    Public Property UCPTcleanTime() As ConfigurationProperty
        Get
            Return mclsUCPTcleanTime
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTcleanTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property raises no event and flags no change, so code that must react to a new
    ''' value has to be told separately.
    ''' </summary>
    Public Property SCPTminSendTime() As ConfigurationProperty
        Get
            Return mclsSCPTminSendTime
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsSCPTminSendTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 0 has no link to the others in code: setting it leaves UCPTdiConfig1 through
    ''' UCPTdiConfig5 as they were.
    ''' </summary>
    Public Property UCPTdiConfig0() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig0
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig0 = Value
        End Set
    End Property

    Public Property UCPTdiConfig1() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig1
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig1 = Value
        End Set
    End Property

    Public Property UCPTdiConfig2() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig2
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig2 = Value
        End Set
    End Property

    Public Property UCPTdiConfig3() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig3
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig3 = Value
        End Set
    End Property

    Public Property UCPTdiConfig4() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig4
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig4 = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 5 ends the set; a caller walking the slots must stop here, as no UCPTdiConfig6 exists.
    ''' </summary>
    Public Property UCPTdiConfig5() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig5
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTdiConfig5 = Value
        End Set
    End Property

    ''' <summary>
    ''' First of the four inputs; no setter checks whether an nvi value is really an input variable,
    ''' so the prefix is a naming rule only.
    ''' </summary>
    Public Property nviOutTemp() As NetworkVariable
        Get
            Return mclsNviOutTemp
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviOutTemp = Value
        End Set
    End Property

    Public Property nviSymbols() As NetworkVariable
        Get
            Return mclsNviSymbols
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviSymbols = Value
        End Set
    End Property

    Public Property nviOccupancy() As NetworkVariable
        Get
            Return mclsNviOccupancy
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviOccupancy = Value
        End Set
    End Property

    ''' <summary>
    ''' nviCleaner and nvoCleaner are separate fields: assigning one does not fill or clear the
    ''' other.
    ''' </summary>
    Public Property nviCleaner() As NetworkVariable
        Get
            Return mclsNviCleaner
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviCleaner = Value
        End Set
    End Property

    ''' <summary>
    ''' First of the six outputs; like the inputs, the nvo prefix is not checked against the stored
    ''' value's direction.
    ''' </summary>
    Public Property nvoKeys() As NetworkVariable
        Get
            Return mclsNvoKeys
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoKeys = Value
        End Set
    End Property

    Public Property nvoCleaner() As NetworkVariable
        Get
            Return mclsNvoCleaner
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoCleaner = Value
        End Set
    End Property

    ''' <summary>
    ''' The class keeps no link between this output and nviOccupancy, so setting either leaves the
    ''' other unchanged.
    ''' </summary>
    Public Property nvoOccupEffect() As NetworkVariable
        Get
            Return mclsNvoOccupEffect
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoOccupEffect = Value
        End Set
    End Property

    ''' <summary>
    ''' nvoSubMenue is the public member name as spelled; code or data that refers to it by name
    ''' must use that spelling.
    ''' </summary>
    Public Property nvoSubMenue() As NetworkVariable
        Get
            Return mclsNvoSubMenue
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoSubMenue = Value
        End Set
    End Property

    Public Property nvoRoomTemp() As NetworkVariable
        Get
            Return mclsNvoRoomTemp
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoRoomTemp = Value
        End Set
    End Property

    ''' <summary>
    ''' Last member; adding another means a new field and property pair placed like these, and
    ''' anything that lists members one by one must be updated too.
    ''' </summary>
    Public Property nvoRoomHum() As NetworkVariable
        Get
            Return mclsNvoRoomHum
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoRoomHum = Value
        End Set
    End Property

End Class
