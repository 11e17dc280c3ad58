Imports System.String
Imports System.Globalization.CultureInfo
Imports System.Globalization.NumberStyles
Imports System.Globalization.DateTimeStyles

''' <summary>
''' A typed list of Value items with zero-based indices, kept in insertion order.
''' </summary>
Public Class Values
    Inherits CollectionBase

    ''' <summary>Adds a value</summary>
    ''' <param name="item">Value to be added=Value</param>
    ''' <remarks><F>Add(item);;Adds a value</F></remarks>
    Public Sub Add(ByVal item As Value)
        ' No duplicate check is made, so the same Value may be added more than once.
        List.Add(item)
    End Sub

    ''' <summary>Removes a value</summary>
    ''' <param name="index">Index of item to be removed=Integer</param>
    ''' <remarks><F>Remove(index);;Removes a value</F></remarks>
    Public Sub Remove(ByVal index As Integer)
        ' Valid indices run from 0 to Count - 1, so an empty list rejects every index.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>Gets or sets a value</summary>
    ''' <param name="index">Index of value to be get or set=Integer</param>
    ''' <value>Returned item to be got or set=Value</value>
    Default Public Property Item(ByVal index As Integer) As Value
        Get
            ' There is no bounds check here, so an index out of range throws from the inner list.
            Return CType(List.Item(index), Value)
        End Get
        Set(ByVal Value As Value)
            List.Item(index) = Value
        End Set
    End Property

    ''' <summary>Gets the number of values in list</summary>
    ''' <value>Number of values in list=Integer</value>
    ''' <remarks><F>Count();Integer;Gets the number of values in list</F></remarks>
    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class
