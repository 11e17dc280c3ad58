Imports Evrilor.LNS
Imports Xunit

''' <summary>
''' Checks that PlugInConfiguration survives saving and loading, refuses broken or missing files,
''' and finds templates by program id.
''' </summary>
Public Class ConfigurationTests

    ''' <summary>
    ''' Each call gives a new path with a 32-digit GUID in it, so no two tests share a file. The
    ''' files are not deleted afterwards.
    ''' </summary>
    Private Shared Function TempFile() As String
        Return Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N") & ".xml")
    End Function

    ''' <summary>
    ''' A sensorCount of 0 yields an empty but non-Nothing Sensors collection.
    ''' </summary>
    Private Shared Function NewTemplate(ByVal programId As String, ByVal sensorCount As Integer) As DeviceTemplate
        Dim objTemplate As New DeviceTemplate
        objTemplate.ProgramId = programId
        objTemplate.TvwDevice = "sxca"
        objTemplate.Sensors = New Sensors
        For intN As Integer = 1 To sensorCount
            objTemplate.Sensors.Add(New Sensor)
        Next
        Return objTemplate
    End Function

    <Fact>
    Public Sub SaveAndLoadProperties_RoundTrip()
        Dim strFile As String = TempFile()
        Dim objSaved As New PlugInConfiguration
        objSaved.WindowsRegistry.ComServer = "Dornevia.LNS.CyneTra"
        ' CommandId 13 and Scope 3 are read back below to show that numeric fields survive the XML
        ' round trip.
        objSaved.Commands.Add(New Command With {.Name = "Configure", .CommandId = 13, .ComponentClassId = 7, .Scope = 3, .ProgramId = "9FFFFF0500040401"})
        objSaved.DeviceTemplates.Add(NewTemplate("9FFFFF0500040401", 2))
        Assert.True(objSaved.SaveProperties(strFile))

        Dim objLoaded As New PlugInConfiguration
        Assert.True(objLoaded.LoadProperties(strFile))
        Assert.Equal("Dornevia.LNS.CyneTra", objLoaded.WindowsRegistry.ComServer)
        Assert.Equal(13, objLoaded.Commands(0).CommandId)
        Assert.Equal(3, objLoaded.Commands(0).Scope)
        Assert.Equal(2, objLoaded.DeviceTemplates.ItemByProgramId("9FFFFF0500040401").Sensors.Count)
    End Sub

    <Fact>
    Public Sub LoadProperties_RefusesBrokenFile_AndKeepsConfiguration()
        Dim strFile As String = TempFile()
        ' The root and Commands elements are never closed, so the file is not well-formed XML.
        File.WriteAllText(strFile, "<PlugInConfiguration><Commands>")
        Dim objConfiguration As New PlugInConfiguration
        objConfiguration.Commands.Add(New Command With {.Name = "kept"})

        Assert.False(objConfiguration.LoadProperties(strFile))
        ' A fresh TempFile path never exists, so this checks the missing-file case.
        Assert.False(objConfiguration.LoadProperties(TempFile()))
        ' Neither failed load has replaced the command added before them.
        Assert.Equal("kept", objConfiguration.Commands(0).Name)
    End Sub

    <Fact>
    Public Sub GetMaxSensorCount_IsMinusOneWithoutTemplates_ElseTheLargest()
        Dim objConfiguration As New PlugInConfiguration
        ' No templates gives -1, not 0. With templates of 2, 0 and 3 sensors, the largest, 3,
        ' wins.
        Assert.Equal(-1, objConfiguration.GetMaxSensorCount())

        objConfiguration.DeviceTemplates.Add(NewTemplate("A", 2))
        objConfiguration.DeviceTemplates.Add(NewTemplate("B", 0))
        objConfiguration.DeviceTemplates.Add(NewTemplate("C", 3))
        Assert.Equal(3, objConfiguration.GetMaxSensorCount())
    End Sub

    <Fact>
    Public Sub DeviceTemplates_ItemByProgramId_FindsTemplateOrNothing()
        Dim objTemplates As New DeviceTemplates
        ' A lookup on an empty collection returns Nothing rather than throwing.
        Assert.Null(objTemplates.ItemByProgramId("A"))
        objTemplates.Add(NewTemplate("A", 1))
        objTemplates.Add(NewTemplate("B", 2))

        Assert.Equal(2, objTemplates.ItemByProgramId("B").Sensors.Count)
        Assert.Null(objTemplates.ItemByProgramId("C"))
    End Sub

End Class
