' Saves and loads a device's configuration as an XML file through XmlSerializer, using this class
' as the serializable snapshot. SaveProperties copies the live Device into a fresh set of Xml*
' objects through StoreProperties and then serializes the whole instance. LoadProperties
' deserializes a file, adopts the parsed objects as its own state, and hands them to
' RestoreProperties to write back into the Device. Lists are matched to the device's parts by
' position, and nothing is written back unless the file's ProgramId equals the device's. Each
' child property creates an empty object on first read, so its getter never returns Nothing.
Imports System.Xml
<System.Serializable()> Public Class XmlDevice

    ''' <summary>
    ''' Backing fields for the serialized properties. They stay Nothing until first read through a
    ''' property getter, or until LoadProperties or StoreProperties fills them.
    ''' </summary>
    Private mstrProgramId As String = Nothing
    Private mlmoNodeObject As XmlNodeObject = Nothing
    Private mlmoController As XmlController = Nothing
    Private mclsOpenLoops As XmlOpenLoops = Nothing
    Private mclsSensors As XmlSensors = Nothing
    Private mclsTransmitters As XmlTransmitters = Nothing
    Private mclsSwitchs As XmlSwitchs = Nothing
    Private mclsLeds As XmlLeds = Nothing
    Private mlmoOccupancy As XmlOccupancy = Nothing
    Private mlmoMain As XmlMain = Nothing
    Private mclsSubMenues As XmlSubMenues = Nothing

    ''' <summary>
    ''' Holds the id copied from device.AppDevice.ProgramId when storing. RestoreProperties applies
    ''' the snapshot only when this matches the target device's id.
    ''' </summary>
    Public Property ProgramId() As String
        Get
            Return mstrProgramId
        End Get
        Set(ByVal Value As String)
            mstrProgramId = Value
        End Set
    End Property

    Public Property XmlNodeObject() As XmlNodeObject
        Get
            ' Lazy creation means an element absent from the XML file, or a field cleared by
            ' StoreProperties, yields a new empty object here instead of Nothing. Every child
            ' property below follows the same pattern.
            If mlmoNodeObject Is Nothing Then
                mlmoNodeObject = New XmlNodeObject
            End If
            Return mlmoNodeObject
        End Get
        Set(ByVal Value As XmlNodeObject)
            mlmoNodeObject = Value
        End Set
    End Property

    Public Property XmlController() As XmlController
        Get
            If mlmoController Is Nothing Then
                mlmoController = New XmlController
            End If
            Return mlmoController
        End Get
        Set(ByVal Value As XmlController)
            mlmoController = Value
        End Set
    End Property

    Public Property XmlOpenLoops() As XmlOpenLoops
        Get
            If mclsOpenLoops Is Nothing Then
                mclsOpenLoops = New XmlOpenLoops
            End If
            Return mclsOpenLoops
        End Get
        Set(ByVal Value As XmlOpenLoops)
            mclsOpenLoops = Value
        End Set
    End Property

    Public Property XmlSensors() As XmlSensors
        Get
            If mclsSensors Is Nothing Then
                mclsSensors = New XmlSensors
            End If
            Return mclsSensors
        End Get
        Set(ByVal Value As XmlSensors)
            mclsSensors = Value
        End Set
    End Property

    Public Property XmlTransmitters() As XmlTransmitters
        Get
            If mclsTransmitters Is Nothing Then
                mclsTransmitters = New XmlTransmitters
            End If
            Return mclsTransmitters
        End Get
        Set(ByVal Value As XmlTransmitters)
            mclsTransmitters = Value
        End Set
    End Property

    Public Property XmlSwitchs() As XmlSwitchs
        Get
            If mclsSwitchs Is Nothing Then
                mclsSwitchs = New XmlSwitchs
            End If
            Return mclsSwitchs
        End Get
        Set(ByVal Value As XmlSwitchs)
            mclsSwitchs = Value
        End Set
    End Property

    Public Property XmlLeds() As XmlLeds
        Get
            If mclsLeds Is Nothing Then
                mclsLeds = New XmlLeds
            End If
            Return mclsLeds
        End Get
        Set(ByVal Value As XmlLeds)
            mclsLeds = Value
        End Set
    End Property

    Public Property XmlOccupancy() As XmlOccupancy
        Get
            If mlmoOccupancy Is Nothing Then
                mlmoOccupancy = New XmlOccupancy
            End If
            Return mlmoOccupancy
        End Get
        Set(ByVal Value As XmlOccupancy)
            mlmoOccupancy = Value
        End Set
    End Property

    Public Property XmlMain() As XmlMain
        Get
            If mlmoMain Is Nothing Then
                mlmoMain = New XmlMain
            End If
            Return mlmoMain
        End Get
        Set(ByVal Value As XmlMain)
            mlmoMain = Value
        End Set
    End Property

    Public Property XmlSubMenues() As XmlSubMenues
        Get
            If mclsSubMenues Is Nothing Then
                mclsSubMenues = New XmlSubMenues
            End If
            Return mclsSubMenues
        End Get
        Set(ByVal Value As XmlSubMenues)
            mclsSubMenues = Value
        End Set
    End Property

    ''' <summary>
    ''' These are the outcomes of LoadProperties. DeserializingFailed means the file could not be
    ''' opened or parsed, WrongProgramId means the file belongs to another program, and OK means the
    ''' device was updated.
    ''' </summary>
    Public Enum LoadPropertiesResult As Integer
        OK = 0
        DeserializingFailed = 1
        WrongProgramId = 2
    End Enum

    ''' <summary>
    ''' programIdExpected and programIdReceived are outputs only. They are assigned after a
    ''' successful parse, so on DeserializingFailed the caller's variables keep their previous
    ''' values.
    ''' </summary>
    Public Function LoadProperties(ByRef device As Device, ByVal File As String, ByRef programIdExpected As String, ByRef programIdReceived As String) As LoadPropertiesResult

        Dim xml As System.Xml.Serialization.XmlSerializer = Nothing
        Dim reader As System.IO.StreamReader = Nothing
        Dim XmlDevice As XmlDevice = Nothing

        ' The serializer works from the public read/write properties of this type, which is why
        ' each list and child object is exposed as a settable property.
        xml = New System.Xml.Serialization.XmlSerializer(GetType(XmlDevice))

        Try
            reader = New System.IO.StreamReader(File)
            ' Any failure here, such as a missing file, an unreadable stream or malformed XML, is
            ' reported as DeserializingFailed. The Finally block still closes the reader.
            XmlDevice = CType(xml.Deserialize(reader), XmlDevice)
        Catch ex As Exception
            Return LoadPropertiesResult.DeserializingFailed
        Finally
            If reader IsNot Nothing Then
                reader.Close()
            End If
        End Try

        ' The parsed snapshot becomes this instance's state before the program ids are compared,
        ' so even on WrongProgramId this object holds the file's contents afterwards. Reading
        ' through the properties means elements missing from the file arrive as empty objects.
        Me.mstrProgramId = XmlDevice.ProgramId
        Me.mlmoController = XmlDevice.XmlController
        Me.mlmoNodeObject = XmlDevice.XmlNodeObject
        Me.mclsSensors = XmlDevice.XmlSensors
        Me.mclsTransmitters = XmlDevice.XmlTransmitters
        Me.mclsSwitchs = XmlDevice.XmlSwitchs
        Me.mclsOpenLoops = XmlDevice.XmlOpenLoops
        Me.mclsLeds = XmlDevice.XmlLeds
        Me.mlmoOccupancy = XmlDevice.XmlOccupancy
        Me.mlmoMain = XmlDevice.XmlMain
        Me.mclsSubMenues = XmlDevice.XmlSubMenues

        programIdReceived = Me.mstrProgramId
        ' The expected id is taken from the device so the caller can report both ids when
        ' RestoreProperties rejects the file.
        programIdExpected = device.AppDevice.ProgramId

        Return RestoreProperties(device)

    End Function

    Public Function SaveProperties(ByVal device As Device, ByVal file As String) As Boolean

        Dim xml As System.Xml.Serialization.XmlSerializer = Nothing
        Dim writer As System.IO.StreamWriter = Nothing

        ' The snapshot is rebuilt from the device first, so the file reflects the device's current
        ' values and not whatever an earlier load or save left in this instance.
        Me.StoreProperties(device)

        xml = New System.Xml.Serialization.XmlSerializer(GetType(XmlDevice))

        Try
            writer = New System.IO.StreamWriter(file)
            ' This serializes the snapshot just built. Errors while creating or writing the file
            ' return False, and the writer is closed either way.
            xml.Serialize(writer, Me)
            writer.Flush()
        Catch ex As Exception
            Return False
        Finally
            If writer IsNot Nothing Then
                writer.Close()
            End If
        End Try

        Return True

    End Function

    Private Sub StoreProperties(ByVal device As Device)

        Dim intCount As Integer = 0
        Dim objLnsOpenLoop As LnsOpenLoop = Nothing
        Dim objXmlOpenLoop As XmlOpenLoop = Nothing
        Dim objLnsSwitch As LnsSwitch = Nothing
        Dim objXmlSwitch As XmlSwitch = Nothing
        Dim objLnsSensor As LnsSensor = Nothing
        Dim objXmlSensor As XmlSensor = Nothing
        Dim objLnsTransmitter As LnsTransmitter = Nothing
        Dim objXmlTransmitter As XmlTransmitter = Nothing
        Dim objLnsLed As LnsLed = Nothing
        Dim objXmlLed As XmlLed = Nothing
        Dim objLnsSubMenue As LnsSubMenue = Nothing
        Dim objXmlSubMenue As XmlSubMenue = Nothing

        ' Every field is cleared so the lazy getters below hand out new, empty collections.
        ' Without this, a second save on the same instance would append the device's parts to
        ' lists left over from the previous call.
        Me.mlmoController = Nothing
        Me.mlmoNodeObject = Nothing
        Me.mclsSensors = Nothing
        Me.mclsTransmitters = Nothing
        Me.mclsSwitchs = Nothing
        Me.mclsOpenLoops = Nothing
        Me.mstrProgramId = Nothing
        Me.mclsLeds = Nothing
        Me.mlmoOccupancy = Nothing
        Me.mlmoMain = Nothing
        Me.mclsSubMenues = Nothing

        ' If the device's program id cannot be read, the error is swallowed and ProgramId stays
        ' Nothing from the reset above. The rest of the snapshot is still stored.
        Try
            mstrProgramId = device.AppDevice.ProgramId
        Catch ex As Exception
            ' Ignoriere Fehler
        End Try

        Me.XmlNodeObject.StoreProperties(device.NodeObject)
        Me.XmlController.StoreProperties(device.Controller)
        ' Each list is stored in the device's own order. RestoreProperties relies on this by
        ' pairing item i of each Xml list with item i of the matching device list.
        For intCount = 0 To device.OpenLoops.Count - 1
            objLnsOpenLoop = device.OpenLoops(intCount)
            objXmlOpenLoop = New XmlOpenLoop
            objXmlOpenLoop.StoreProperties(objLnsOpenLoop)
            Me.XmlOpenLoops.Add(objXmlOpenLoop)
        Next
        For intCount = 0 To device.Sensors.Count - 1
            objLnsSensor = device.Sensors(intCount)
            objXmlSensor = New XmlSensor
            objXmlSensor.StoreProperties(objLnsSensor)
            Me.XmlSensors.Add(objXmlSensor)
        Next
        For intCount = 0 To device.Transmitters.Count - 1
            objLnsTransmitter = device.Transmitters(intCount)
            objXmlTransmitter = New XmlTransmitter
            objXmlTransmitter.StoreProperties(objLnsTransmitter)
            Me.XmlTransmitters.Add(objXmlTransmitter)
        Next
        For intCount = 0 To device.Switchs.Count - 1
            objLnsSwitch = device.Switchs(intCount)
            objXmlSwitch = New XmlSwitch
            objXmlSwitch.StoreProperties(objLnsSwitch)
            Me.XmlSwitchs.Add(objXmlSwitch)
        Next
        For intCount = 0 To device.Leds.Count - 1
            objLnsLed = device.Leds(intCount)
            objXmlLed = New XmlLed
            objXmlLed.StoreProperties(objLnsLed)
            Me.XmlLeds.Add(objXmlLed)
        Next
        Me.XmlOccupancy.StoreProperties(device.Occupancy)
        Me.XmlMain.StoreProperties(device.Main)
        For intCount = 0 To device.SubMenues.Count - 1
            objLnsSubMenue = device.SubMenues(intCount)
            objXmlSubMenue = New XmlSubMenue
            objXmlSubMenue.StoreProperties(objLnsSubMenue)
            Me.XmlSubMenues.Add(objXmlSubMenue)
        Next

    End Sub

    Private Function RestoreProperties(ByRef device As Device) As LoadPropertiesResult

        Dim intCount As Integer = 0
        Dim objLnsOpenLoop As LnsOpenLoop = Nothing
        Dim objXmlOpenLoop As XmlOpenLoop = Nothing
        Dim objLnsSwitch As LnsSwitch = Nothing
        Dim objXmlSwitch As XmlSwitch = Nothing
        Dim objLnsSensor As LnsSensor = Nothing
        Dim objXmlSensor As XmlSensor = Nothing
        Dim objLnsTransmitter As LnsTransmitter = Nothing
        Dim objXmlTransmitter As XmlTransmitter = Nothing
        Dim objLnsLed As LnsLed = Nothing
        Dim objXmlLed As XmlLed = Nothing
        Dim objLnsSubMenue As LnsSubMenue = Nothing
        Dim objXmlSubMenue As XmlSubMenue = Nothing

        ' The program id check comes before any write, so a file from another program leaves the
        ' device unchanged and only WrongProgramId is returned.
        If device.AppDevice.ProgramId = Me.ProgramId Then
            Me.XmlNodeObject.RestoreProperties(device.NodeObject)
            Me.XmlController.RestoreProperties(device.Controller)
            ' Each loop runs over the device's own count. The stored element at the same index is
            ' restored onto each device part, for example stored OpenLoop 2 goes to
            ' device.OpenLoops(2).
            For intCount = 0 To device.OpenLoops.Count - 1
                objLnsOpenLoop = device.OpenLoops(intCount)
                Me.XmlOpenLoops.Item(intCount).RestoreProperties(objLnsOpenLoop)
            Next
            For intCount = 0 To device.Sensors.Count - 1
                objLnsSensor = device.Sensors(intCount)
                Me.XmlSensors.Item(intCount).RestoreProperties(objLnsSensor)
            Next
            For intCount = 0 To device.Transmitters.Count - 1
                objLnsTransmitter = device.Transmitters(intCount)
                Me.XmlTransmitters.Item(intCount).RestoreProperties(objLnsTransmitter)
            Next
            For intCount = 0 To device.Switchs.Count - 1
                objLnsSwitch = device.Switchs(intCount)
                Me.XmlSwitchs.Item(intCount).RestoreProperties(objLnsSwitch)
            Next
            For intCount = 0 To device.Leds.Count - 1
                objLnsLed = device.Leds(intCount)
                Me.XmlLeds.Item(intCount).RestoreProperties(objLnsLed)
            Next
            Me.XmlOccupancy.RestoreProperties(device.Occupancy)
            Me.XmlMain.RestoreProperties(device.Main)
            For intCount = 0 To device.SubMenues.Count - 1
                objLnsSubMenue = device.SubMenues(intCount)
                Me.XmlSubMenues.Item(intCount).RestoreProperties(objLnsSubMenue)
            Next
        Else
            Return LoadPropertiesResult.WrongProgramId
        End If

        Return LoadPropertiesResult.OK

    End Function

    Public Sub New()
        ' WICHTIG: Die Klasse MUSS einen Standardkonstruktor haben, um
        ' die Serialisierung/Deserialisierung zu ermöglichen
    End Sub

End Class
