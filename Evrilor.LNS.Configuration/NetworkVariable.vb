''' <summary>
''' Adds no state or behavior of its own; both constructors pass their arguments unchanged to
''' DataPoint, giving a serializable DataPoint under its own type name.
''' </summary>
<Serializable()>
Public Class NetworkVariable : Inherits DataPoint

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Name As String, ByVal LonMarkObjectIndex As Integer, ByVal NetworkVariableIndex As Integer, ByVal DataPointScope As enmDataPointScope)
        MyBase.New(Name, LonMarkObjectIndex, NetworkVariableIndex, DataPointScope)
    End Sub

End Class
