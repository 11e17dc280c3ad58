Imports Evrilor.LNS
Imports Xunit

''' <summary>
''' The parameter-copy entries the device pages build (009): the tree of containers and the
''' parameters it carries to the copy dialog, and the index checks of both lists.
''' </summary>
Public Class ParameterCopyTests

    <Fact>
    Public Sub ContainerTreeCarriesParametersWithCheckStateAndTag()
        Dim cpChecked As New Object
        Dim cpUnchecked As New Object
        Dim root As New Container("Device1", "Device1, Program-ID: 9000", False, Nothing, ContainerType.Device)
        Dim page As New Container("General", "General", False, Nothing, ContainerType.LonMarkObject)

        root.Containers.Add(page)
        page.Parameters.Add(New Parameter("UCPTa", "A 1 [UCPTa]", True, cpChecked))
        page.Parameters.Add(New Parameter("UCPTb", "B 2 [UCPTb]", False, cpUnchecked))

        With root.Containers(0)
            Assert.Equal(ContainerType.LonMarkObject, .Type)
            Assert.Equal(2, .Parameters.Count)
            Assert.True(.Parameters(0).Checked)
            Assert.Same(cpChecked, .Parameters(0).Tag)
            Assert.Equal("A 1 [UCPTa]", .Parameters(0).Text)
            Assert.False(.Parameters(1).Checked)
            Assert.Same(cpUnchecked, .Parameters(1).Tag)
        End With
    End Sub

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
