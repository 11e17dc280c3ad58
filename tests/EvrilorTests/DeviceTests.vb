Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin
Imports Evrilor.General
Imports Evrilor.LNS
Imports Xunit

''' <summary>
''' xUnit builds a new instance for each test and disposes it afterwards, so the global language set
''' in OpenDevices is cleared after every test.
''' </summary>
Public Class DeviceTests
    Implements IDisposable

    ''' <summary>The program loads its own language when the window opens.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        modDefinitions.gclsLanguage = Nothing
    End Sub

    ''' <summary>
    ''' The two ids differ only in the last digit, and each device gets a template for its own id.
    ''' </summary>
    Private Const ProgramId As String = "9FFFFF0500040401"
    Private Const OtherProgramId As String = "9FFFFF0500040402"

    ''' <summary>A device whose second LonMark object (index 1) holds two configuration properties.</summary>
    Private Shared Function DeviceXml(ByVal name As String, ByVal programId As String) As String
        ' Both LonMark objects start with SCPTlocation, so SCPTsetPnts is the second property of
        ' object 1, where the template binds it.
        Return "<AppDevice Name=""" & name & """ ProgramId=""" & programId & """><Interface>" &
            "<LonMarkObject Name=""Node"" Index=""0""><ConfigProperty Name=""SCPTlocation"" Value=""node""/></LonMarkObject>" &
            "<LonMarkObject Name=""Controller"" Index=""1""><ConfigProperty Name=""SCPTlocation"" Value=""room""/>" &
            "<ConfigProperty Name=""SCPTsetPnts"" Value=""21.0""/></LonMarkObject></Interface></AppDevice>"
    End Function

    ''' <summary>A template binding the controller's SCPTsetPnts to the second property of LonMark object 1.</summary>
    Private Shared Function NewTemplate(ByVal programId As String) As DeviceTemplate
        Dim objController As New Controller With {.Name = "Controller", .LonMarkObjectIndex = 1}
        objController.SCPTsetPnts = New ConfigurationProperty("SCPTsetPnts", 1, -1, 1, enmDataPointScope.LonMarkObject)
        ' The other members get empty collections, leaving the controller's SCPTsetPnts as the
        ' only property this template supplies.
        Return New DeviceTemplate With {.ProgramId = programId, .TvwDevice = "sxca", .NodeObject = New NodeObject, .Controller = objController,
            .Sensors = New Sensors, .OpenLoops = New OpenLoops, .Switchs = New Switchs, .Leds = New Leds, .Transmitters = New Transmitters, .SubMenues = New SubMenues}
    End Function

    ''' <summary>The devices of a new database file, each built as LnsDialog builds its Device.</summary>
    Private Shared Function OpenDevices(ByRef database As String) As Device()
        ' Returned through database so the test can read the file back after writing.
        database = Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N") & ".xml")
        File.WriteAllText(database, "<LnsDatabase><Network Name=""Net""><System Name=""Sys""><Subsystem Name=""Room"">" &
            DeviceXml("Dev1", ProgramId) & DeviceXml("Dev2", OtherProgramId) & "</Subsystem></System></Network></LnsDatabase>")
        Dim objLca As New LcaClass(database)
        objLca.Open()
        ' These collections are indexed from 1, so devices 1 and 2 (Dev1 and Dev2) become array
        ' entries 0 and 1.
        Dim objDevices As LcaAppDevices = objLca.Networks(1).Systems(1).Subsystems(1).AppDevices
        Dim objTemplates As New DeviceTemplates
        objTemplates.Add(NewTemplate(ProgramId))
        objTemplates.Add(NewTemplate(OtherProgramId))
        ' The parts name the help file by the language LnsDialog loads before it builds a Device.
        modDefinitions.gclsLanguage = New Language With {.LCID = 1033}
        Dim objResult(1) As Device
        For intN As Integer = 0 To 1
            objResult(intN) = New Device(objDevices(intN + 1), objTemplates)
            objResult(intN).ParameterWriteString = "{0} = {1}"
            objResult(intN).ParameterWriteErrorString = "{0} failed"
        Next
        Return objResult
    End Function

    ''' <summary>
    ''' Reloads the file on every call, so it sees what was persisted. First throws if the device,
    ''' object or property is absent.
    ''' </summary>
    Private Shared Function StoredValue(ByVal database As String, ByVal deviceName As String) As String
        Return XDocument.Load(database).Descendants("AppDevice").First(Function(d) d.@Name = deviceName) _
            .Descendants("LonMarkObject").First(Function(l) l.@Index = "1").Elements("ConfigProperty").First(Function(c) c.@Name = "SCPTsetPnts").@Value
    End Function

    <Fact>
    Public Sub Device_BindsByTemplateIndexes_ReadsAndWritesConfigProperty()
        Dim strDatabase As String = Nothing
        Dim objDevice As Device = OpenDevices(strDatabase)(0)
        Dim objCp As LnsConfigProperty = objDevice.Controller.SCPTsetPnts

        Assert.Equal("SCPTsetPnts", objCp.ConfigProperty.Name)
        Assert.Equal("Controller", objDevice.Controller.LonMarkObject.LonMarkObject.Name)
        Assert.Equal("21.0", objCp.FormattedValue)
        Assert.Equal("sxca", objDevice.TvwDevice)

        ' ReadValue takes the data point's value into FormattedValuePending, as 22.5 appearing
        ' there shows.
        objCp.DataPoint.FormattedValue = "22.5"
        objCp.ReadValue()
        Assert.Equal("22.5", objCp.FormattedValuePending)

        ' Setting a new pending value makes UpdateRequired True, and WriteValue resets it.
        objCp.FormattedValuePending = "19.0"
        Assert.True(objCp.UpdateRequired)
        objCp.WriteValue(True, False)
        Assert.False(objCp.UpdateRequired)
        ' The new value reaches the data point and Dev1's stored property, while Dev2, built the
        ' same way, keeps 21.0.
        Assert.Equal("19.0", objCp.ConfigProperty.GetDataPoint(0, 0).FormattedValue)
        Assert.Equal("19.0", StoredValue(strDatabase, "Dev1"))
        Assert.Equal("21.0", StoredValue(strDatabase, "Dev2"))
    End Sub

End Class
