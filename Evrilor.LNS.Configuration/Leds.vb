''' <summary>
''' Keeps Led objects in insertion order in a typed list built on CollectionBase. Remove rejects
''' indices outside 0 to Count-1 with ArgumentOutOfRangeException, while Item relies on the
''' underlying list's own range check.
''' </summary>
<Serializable()>
Public Class Leds : Inherits CollectionBase

    Public Sub Add(ByVal item As Led)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As Led
        Get
            Return CType(List(index), Led)
        End Get
        Set(ByVal Value As Led)
            List(index) = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class
