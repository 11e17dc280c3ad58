Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin
Imports Evrilor.LNS
Imports Xunit

Public Class LnsFunctionsTests

    Private Const ProgramId As String = "9FFFFF0500040401"

    ''' <summary>A small database of the LNS stand-in in a new folder, opened on its first network and system.</summary>
    Private Shared Function OpenDatabase(ByRef folder As String, ByVal systemContent As String) As LcaClass
        folder = Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim strDatabase As String = Path.Combine(folder, "lns.xml")
        File.WriteAllText(strDatabase, "<LnsDatabase><Network Name=""Net""><System Name=""Sys"">" & systemContent & "</System></Network></LnsDatabase>")
        Dim objLca As New LcaClass(strDatabase)
        objLca.Open()
        objLca.Networks(1).Open()
        objLca.Networks(1).Systems(1).Open()
        Return objLca
    End Function

    Private Shared Sub WriteXif(ByVal file As String, ByVal programIdLine As String)
        IO.File.WriteAllLines(file, {"File: dev.xif", "Generated", "", "*", programIdLine, "VAR nviTemp 0 0 0 0"})
    End Sub

    <Fact>
    Public Sub CreateObjectName_NumbersTheFirstFreeName()
        Dim strFolder As String = Nothing
        Dim objLca As LcaClass = OpenDatabase(strFolder, "<ComponentApp Name=""Cmd"" RegisteredServer=""x"" ComponentClassId=""7""/><ComponentApp Name=""Cmd(1)"" RegisteredServer=""x"" ComponentClassId=""7""/>")
        Dim objFunctions As New LnsFunctions
        Dim objApps As Object = objLca.System.ComponentApps

        Assert.Equal("Cmd(2)", objFunctions.CreateObjectName("Cmd", objApps, "(", ")"))
        Assert.Equal("Other", objFunctions.CreateObjectName("Other", objApps, "(", ")"))
    End Sub

    ''' <summary>A template of another program id that holds the name already: the new one is imported under the next free name.</summary>
    <Fact>
    Public Sub GetComponentApps_ImportsTheTemplateUnderAFreeName()
        Dim strFolder As String = Nothing
        Dim objLca As LcaClass = OpenDatabase(strFolder, "<DeviceTemplate Name=""dev"" ProgramId=""9FFFFF0500040402""/>")
        WriteXif(Path.Combine(strFolder, "dev.xif"), "9F:FF:FF:05:00:04:04:01:0C:2D")
        File.WriteAllText(Path.Combine(strFolder, "dev.xfb"), "<Xfb ProgramId=""" & ProgramId & """><Interface/></Xfb>")
        Dim objCommand As New PluginCommand("Cmd", "Cmd", EnumCommandIds.Configure, EnumClassIds.AppDevice, True, ComponentAppScope.AppsInTemplate, ProgramId, "dev")

        Assert.NotNull(New LnsFunctions().GetComponentApps(objLca, objLca.System, objCommand, strFolder))
        Assert.Equal(ProgramId, objLca.System.TemplateLibrary.DeviceTemplates("dev1").ProgramId)
    End Sub

    <Fact>
    Public Sub XifFileHasProgramId_ReadsTheFifthLine()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N") & ".xif")
        Dim objFunctions As New LnsFunctions
        WriteXif(strFile, "9F:FF:FF:05:00:04:04:01:0C:2D")

        Assert.True(objFunctions.XifFileHasProgramId(strFile, ProgramId))
        Assert.False(objFunctions.XifFileHasProgramId(strFile, "9FFFFF0500040402"))
        IO.File.WriteAllLines(strFile, {"File: dev.xif", "", ""})
        Assert.False(objFunctions.XifFileHasProgramId(strFile, ProgramId))
        Assert.False(objFunctions.XifFileHasProgramId(strFile & ".missing", ProgramId))
    End Sub

End Class
