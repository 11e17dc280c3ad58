''' <summary>
''' One LED object: two input network variables and one configuration property. Any of them may
''' remain Nothing.
''' </summary>
<Serializable()>
Public Class Led : Inherits LonMarkObject

    ''' <summary>
    ''' Backing field of nviLED_sw; the class is Serializable, so any value stored here is
    ''' serialized with the Led and must be of a serializable type.
    ''' </summary>
    Private mclsNviLed_sw As NetworkVariable = Nothing
    Private mclsNviLed_occ As NetworkVariable = Nothing
    Private mclsUCPTledConfig As ConfigurationProperty = Nothing

    ''' <summary>
    ''' Property names spell LED in capitals while the fields use Led; outside code sees only the
    ''' property spelling.
    ''' </summary>
    Public Property nviLED_sw() As NetworkVariable
        Get
            Return mclsNviLed_sw
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviLed_sw = Value
        End Set
    End Property
    Public Property nviLED_occ() As NetworkVariable
        Get
            Return mclsNviLed_occ
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNviLed_occ = Value
        End Set
    End Property
    Public Property UCPTledConfig() As ConfigurationProperty
        Get
            Return mclsUCPTledConfig
        End Get
        Set(ByVal Value As ConfigurationProperty)
            mclsUCPTledConfig = Value
        End Set
    End Property

End Class
