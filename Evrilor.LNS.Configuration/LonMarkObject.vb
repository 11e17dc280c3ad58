''' <summary>
''' Pairs a name with an integer index that starts at -1. Available turns True once a name is set,
''' and the one-argument constructor sets only the name, leaving the index at -1.
''' </summary>
<Serializable()>
Public Class LonMarkObject

    Private mstrName As String = Nothing
    Private mintLonMarkObjectIndex As Integer = -1

    Public Property Name() As String
        Get
            Return mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property LonMarkObjectIndex() As Integer
        Get
            Return mintLonMarkObjectIndex
        End Get
        Set(ByVal Value As Integer)
            mintLonMarkObjectIndex = Value
        End Set
    End Property

    Public ReadOnly Property Available() As Boolean
        Get
            ' VB string equality treats Nothing and an empty string as equal, so a name set to an
            ' empty string still leaves Available False.
            Return Not (mstrName = Nothing)
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

End Class
