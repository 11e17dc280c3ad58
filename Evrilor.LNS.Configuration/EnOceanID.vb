''' <summary>
''' EnOceanID object with two output network variables. Either may remain Nothing.
''' </summary>
<Serializable()>
Public Class EnOceanID : Inherits LonMarkObject

    ''' <summary>
    ''' Backing field of nvoStcEnOceanID; the class is Serializable, so a value stored here is
    ''' serialized with the object and must be of a serializable type.
    ''' </summary>
    Private mclsNvoStcEnOceanID As NetworkVariable = Nothing
    Private mclsNvoLearnID As NetworkVariable = Nothing

    Public Property nvoStcEnOceanID() As NetworkVariable
        Get
            Return mclsNvoStcEnOceanID
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoStcEnOceanID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores any value unchecked, Nothing included, which clears the slot.
    ''' </summary>
    Public Property nvoLearnID() As NetworkVariable
        Get
            Return mclsNvoLearnID
        End Get
        Set(ByVal Value As NetworkVariable)
            mclsNvoLearnID = Value
        End Set
    End Property

End Class
