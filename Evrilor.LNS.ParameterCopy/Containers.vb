''' <summary>
''' Typed list of Container objects built on CollectionBase, casting each stored item back to
''' Container when read.
''' </summary>
Public Class Containers
    Inherits CollectionBase

    Public Sub Add(ByVal item As Container)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Valid indexes run from 0 to Count-1; with three items, index 3 or -1 throws here instead
        ' of reaching RemoveAt.
        If index > Count - 1 Or index < 0 Then
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As Container
        Get
            Return CType(List.Item(index), Container)
        End Get
        Set(ByVal value As Container)
            List(index) = value
        End Set
    End Property

    Public Shadows ReadOnly Property Count() As Integer
        Get
            Return List.Count()
        End Get
    End Property

End Class
