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

    <Fact>
    Public Sub ComponentApp_OfATemplateImportedFromItsXif_IsCreatedAndRemoved()
        Dim strFolder As String = Nothing
        Dim objLca As LcaClass = OpenDatabase(strFolder, "")
        WriteXif(Path.Combine(strFolder, "other.xif"), "9F:FF:FF:05:00:04:04:09")
        WriteXif(Path.Combine(strFolder, "dev.xif"), "9F:FF:FF:05:00:04:04:01")
        File.WriteAllText(Path.Combine(strFolder, "dev.xfb"), "<Xfb ProgramId=""" & ProgramId & """><Interface><NetworkVariable Name=""nviTemp"" Index=""0""/></Interface></Xfb>")
        Dim objCommand As New PluginCommand("Configure", "Configures the device", CType(13, EnumCommandIds), CType(7, EnumClassIds), True, ComponentAppScope.AppsInTemplate, ProgramId, "SXCA")
        Dim objRegistry As New WindowsRegistry With {.ComServer = "Dornevia.LNS.CyneTra", .Version = "1.1"}
        Dim objFunctions As New LnsFunctions
        Dim blnAdded As Boolean = False
        AddHandler objFunctions.DeviceTemplateAdded, Sub(sender As Object, e As LnsDeviceTemplateAddedEventArgs) blnAdded = e.Added

        Dim objApps As LcaComponentApps = objFunctions.GetComponentApps(objLca, objLca.System, objCommand, strFolder)
        Assert.True(blnAdded)
        Dim objApp As LcaComponentApp = objFunctions.CreateComponentApp(objApps, objCommand, objRegistry)
        Assert.Equal("Configure", objApp.Name)
        Assert.Equal("FFFFF", objApp.ManufacturerId)
        Assert.True(objApp.DefaultAppFlag)

        ' A second run finds the template and its component app in the saved database.
        Dim objReopened As New LcaClass(Path.Combine(strFolder, "lns.xml"))
        objReopened.Open()
        Dim objSystem As LcaSystem = objReopened.Networks(1).Systems(1)
        Assert.Equal("nviTemp", objSystem.TemplateLibrary.DeviceTemplates.ItemByProgramId(ProgramId).Interface.NetworkVariables.ItemByIndex(0).Name)
        objApps = objFunctions.GetComponentApps(objReopened, objSystem, objCommand, Nothing)
        Assert.Same(objApps(1), objFunctions.CreateComponentApp(objApps, objCommand, objRegistry))
        Assert.Equal(1, objApps.Count)

        objFunctions.RemoveComponentApp(objApps, objCommand, objRegistry)
        Assert.Equal(0, objApps.Count)
    End Sub

End Class
