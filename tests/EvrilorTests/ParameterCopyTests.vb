Imports Evrilor.LNS
Imports Xunit

''' <summary>
''' The parameter-copy entries the device pages build: the index checks of their lists.
''' </summary>
Public Class ParameterCopyTests

    <Fact>
    Public Sub ParametersRemoveRejectsIndexOutsideList()
        Dim list As New Parameters
        list.Add(New Parameter("a", "a", False, Nothing))
        list.Add(New Parameter("b", "b", False, Nothing))

        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() list.Remove(2))
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() list.Remove(-1))
        Assert.Equal(2, list.Count)

        list.Remove(0)
        Assert.Equal("b", list(0).Name)
    End Sub

    <Fact>
    Public Sub ContainersRemoveRejectsAnyIndexWhenEmpty()
        Dim list As New Containers

        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() list.Remove(0))
        list.Add(New Container("a", "a", False, Nothing, ContainerType.Device))
        list.Remove(0)
        Assert.Equal(0, list.Count)
    End Sub

End Class
