' Keeps an indexed, serializable list of Command objects on top of CollectionBase, with typed add,
' remove-by-index, item access and count.
Option Strict On
<Serializable()> Public Class Commands
    Inherits CollectionBase

    Public Sub Add(ByVal item As Command)

        List.Add(item)

    End Sub

    Public Sub Remove(ByVal index As Integer)


        ' With Count 3, index 3 or -1 fails here before RemoveAt is reached.
        If index > Count - 1 Or index < 0 Then

            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")

        End If

        List.RemoveAt(index)

    End Sub

    Default Public Property Item(ByVal index As Integer) As Command

        Get
            ' The cast succeeds for items entered through Add or the Item setter, since both
            ' accept only Command.
            Return CType(List(index), Command)
        End Get

        Set(ByVal Value As Command)
            List(index) = Value
        End Set

    End Property

    Public ReadOnly Property Count() As Integer

        Get
            Return List.Count
        End Get

    End Property

End Class
