Public Class Parameters
    Inherits CollectionBase

    Public Overloads Sub Add(ByVal item As Parameter)
        Me.List.Add(item)
    End Sub

    ''' <summary>
    ''' Valid indexes run from 0 to Count - 1. On an empty list every index throws, and nothing is
    ''' removed.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        ' Check to see if there is an element at the supplied index.
        If (index > Count - 1) Or (index < 0) Then
            ' If no element exists, an exception is thrown and the operation
            ' is cancelled.
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' Items can only be put in through Add or this setter, both typed as Parameter, so the cast in
    ''' the getter is expected to succeed.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As Parameter
        Get
            ' The appropriate item is retrieved from the List object and
            ' explicitly cast to the Parameter type.
            Return CType(List.Item(index), Parameter)
        End Get
        Set(ByVal Value As Parameter)
            ' The appropriate item is set in the List object.
            List.Item(index) = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.List.Count
        End Get
    End Property
End Class
