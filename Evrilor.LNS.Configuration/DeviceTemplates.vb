''' <summary>
''' Keeps DeviceTemplate objects in insertion order in a typed list built on CollectionBase, adding
''' an index-checked Remove and a linear search by ProgramId. Add appends without checking for
''' duplicate ProgramIds.
''' </summary>
<Serializable()>
Public Class DeviceTemplates : Inherits CollectionBase

    Public Sub Add(ByVal item As DeviceTemplate)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Valid indices run from 0 to Count-1; on an empty list Count-1 is -1, so every index is
        ' rejected.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As DeviceTemplate
        Get
            Return CType(List(index), DeviceTemplate)
        End Get
        Set(ByVal Value As DeviceTemplate)
            List(index) = Value
        End Set
    End Property

    Public Function ItemByProgramId(ByVal programId As String) As DeviceTemplate

        Dim booFound As Boolean
        Dim clsLocalDeviceTemplate As DeviceTemplate = Nothing

        Dim intCounter As Integer = 0

        booFound = False

        ' The scan starts at index 0 and stops at the first match; with templates A, B and C where
        ' B and C share an id, B is returned.
        For intCounter = 0 To Count - 1
            clsLocalDeviceTemplate = CType(List(intCounter), DeviceTemplate)
            If clsLocalDeviceTemplate.ProgramId = programId Then
                booFound = True
                Exit For
            End If
        Next intCounter

        ' The flag is needed because after a full scan without a match the local variable still
        ' holds the last item checked.
        If booFound Then
            Return clsLocalDeviceTemplate
        Else
            Return Nothing
        End If

    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class
