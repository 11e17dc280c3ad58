' Serializable base record for a named data point: a name, two integer indices and a scope value,
' with Available deciding presence from the name alone. Subclasses such as ConfigurationProperty
' pass these four values up through the second constructor.
Option Strict On
<Serializable()> Public Class DataPoint

    Private mstrName As String = Nothing

    Public Property Name() As String

        Get
            Return mstrName
        End Get

        Set(ByVal value As String)

            mstrName = value
        End Set

    End Property

    ''' <summary>
    ''' Both indices start at -1 and the scope at Unknown under the parameterless constructor.
    ''' </summary>
    Private mintLonMarkObjectIndex As Integer = -1

    Public Property LonMarkObjectIndex() As Integer

        Get
            Return mintLonMarkObjectIndex
        End Get

        Set(ByVal value As Integer)

            mintLonMarkObjectIndex = value

        End Set

    End Property

    Private mintNetworkVariableIndex As Integer = -1

    Public Property NetworkVariableIndex() As Integer

        Get
            Return mintNetworkVariableIndex
        End Get

        Set(ByVal value As Integer)

            mintNetworkVariableIndex = value

        End Set

    End Property

    Private mintDataPointScope As enmDataPointScope = enmDataPointScope.Unknown

    Public Property DataPointScope() As enmDataPointScope

        Get
            Return mintDataPointScope
        End Get

        Set(ByVal value As enmDataPointScope)

            mintDataPointScope = value

        End Set

    End Property

    Public ReadOnly Property Available() As Boolean

        Get
            ' VB compares a string with Nothing as if it were empty text, so Available is False
            ' for both a Nothing and an empty name, and True for any name with at least one
            ' character; the indices and scope play no part.
            Return mstrName <> Nothing
        End Get

    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal Name As String, ByVal LonMarkObjectIndex As Integer, ByVal NetworkVariableIndex As Integer, ByVal DataPointScope As enmDataPointScope)

        Me.Name = Name
        Me.LonMarkObjectIndex = LonMarkObjectIndex
        Me.NetworkVariableIndex = NetworkVariableIndex
        Me.DataPointScope = DataPointScope

    End Sub

End Class
