' Models a plug-in's configuration as an object graph that XmlSerializer writes to a file and
' reads back from it. PlugInConfiguration is the root. It holds a WindowsRegistry settings block
' filled from constants, plus Commands and DeviceTemplates sections. Each device template's typed
' collections (Sensors, Transmitters, Switchs, SubMenues and others) hold LonMarkObject
' subclasses, whose properties are NetworkVariable and ConfigurationProperty references.
' SaveProperties serializes the current instance, while LoadProperties deserializes into a
' separate instance and copies its three sections over only on success. The GetMax functions scan
' the templates for the largest collection size, and GetLanguageLCID reads one integer from under
' HKEY_LOCAL_MACHINE.
Imports System
Imports System.Xml.Serialization
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

''' <summary>
''' The explicit values fix the integers, so code that stores or compares these as numbers is
''' unaffected if members are reordered. Unknown is -1, the only negative member, and lies outside
''' the 0 to 2 range of the other three.
''' </summary>
Public Enum enmDataPointScope
    AppDevice = 0
    LonMarkObject = 1
    NetworkVariable = 2
    Unknown = -1
End Enum

''' <summary>
''' A plain settings bag whose public read/write properties are what XmlSerializer writes and reads.
''' Every property is a direct field accessor with no validation, so any string, including Nothing,
''' is accepted and saved as given.
''' </summary>
<System.Serializable()> _
Public Class WindowsRegistry

    ''' <summary>
    ''' These initializers run first, but the constructor then overwrites every field except
    ''' mstrLanguageKey and mstrLanguageEntry. Those two are the only fields still Nothing on a
    ''' fresh instance.
    ''' </summary>
    Private mstrComServer As String = Nothing
    Private mstrComGUID As String = Nothing
    Private mstrDescription As String = Nothing
    Private mstrLcaVersion As String = Nothing
    Private mstrManufacturerName As String = Nothing
    Private mlngMultiObject As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    Private mstrName As String = Nothing
    Private mlngPrelaunch As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    Private mstrFileRelease As String = Nothing
    Private mstrRootEntry As String = Nothing
    ''' <summary>
    ''' NetworkManagement here is replaced by LonMarkInternal from mconlngScope in the constructor,
    ''' so a new instance reports NetworkManagement only if it is set to that afterwards.
    ''' </summary>
    Private mlngScope As Echelon.LNS.Plugin.ComponentAppScope = Echelon.LNS.Plugin.ComponentAppScope.NetworkManagement
    Private mlngSingleInstance As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    Private mstrVersion As String = Nothing
    Private mstrLanguageKey As String = Nothing
    Private mstrLanguageEntry As String = Nothing

#Region "Konstanten"

    ''' <summary>
    ''' Changing one of these affects only instances built afterwards. Values already present in a
    ''' saved XML file override them on load, because XmlSerializer sets properties after the
    ''' constructor has run.
    ''' </summary>
    Private Const mconstrComServer As String = "evrilorPlugInFramework"
    Private Const mconstrComGUID As String = "evrilorPlugInFramework"
    Private Const mconstrRootEntry As String = "evrilorPlugInFramework"
    Private Const mconstrName As String = "evrilor Plug-In Framework"
    Private Const mconstrDescription As String = "Basis for an LNS Device Plug-In implemented in VB.NET using Echelon's LNS Plug-In Framework"
    Private Const mconstrLcaVersion As String = "3.20"
    Private Const mconstrManufacturerName As String = "evrilor engineering"
    Private Const mconlngScope As Echelon.LNS.Plugin.ComponentAppScope = Echelon.LNS.Plugin.ComponentAppScope.LonMarkInternal
    Private Const mconstrVersion As String = "1.1"
    Private Const mconlngMultiObject As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    Private Const mconlngSingleInstance As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    Private Const mconlngPrelaunch As Echelon.LNS.Plugin.Feature = Echelon.LNS.Plugin.Feature.NotImplemented
    ''' <summary>
    ''' FileRelease gets its own default, separate from the Version default of "1.1", so the two can
    ''' differ in a saved file.
    ''' </summary>
    Private Const mconstrFileRelease As String = "0.0"

#End Region

    Property ComServer() As String
        Get
            Return mstrComServer
        End Get
        Set(ByVal value As String)
            mstrComServer = value
        End Set
    End Property
    Property ComGUID() As String
        Get
            Return mstrComGUID
        End Get
        Set(ByVal value As String)
            mstrComGUID = value
        End Set
    End Property
    Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property
    Property LcaVersion() As String
        Get
            Return mstrLcaVersion
        End Get
        Set(ByVal value As String)
            mstrLcaVersion = value
        End Set
    End Property
    Property ManufacturerName() As String
        Get
            Return mstrManufacturerName
        End Get
        Set(ByVal value As String)
            mstrManufacturerName = value
        End Set
    End Property
    Property MultiObject() As Echelon.LNS.Plugin.Feature
        Get
            Return mlngMultiObject
        End Get
        Set(ByVal value As Echelon.LNS.Plugin.Feature)
            mlngMultiObject = value
        End Set
    End Property
    Property Name() As String
        Get
            Return mstrName
        End Get
        Set(ByVal value As String)
            mstrName = value
        End Set
    End Property
    Property Prelaunch() As Echelon.LNS.Plugin.Feature
        Get
            Return mlngPrelaunch
        End Get
        Set(ByVal value As Echelon.LNS.Plugin.Feature)
            mlngPrelaunch = value
        End Set
    End Property
    Property FileRelease() As String
        Get
            Return mstrFileRelease
        End Get
        Set(ByVal value As String)
            mstrFileRelease = value
        End Set
    End Property
    Property RootEntry() As String
        Get
            Return mstrRootEntry
        End Get
        Set(ByVal value As String)
            mstrRootEntry = value
        End Set
    End Property
    Property Scope() As Echelon.LNS.Plugin.ComponentAppScope
        Get
            Return mlngScope
        End Get
        Set(ByVal value As Echelon.LNS.Plugin.ComponentAppScope)
            mlngScope = value
        End Set
    End Property
    Property SingleInstance() As Echelon.LNS.Plugin.Feature
        Get
            Return mlngSingleInstance
        End Get
        Set(ByVal value As Echelon.LNS.Plugin.Feature)
            mlngSingleInstance = value
        End Set
    End Property
    Property Version() As String
        Get
            Return mstrVersion
        End Get
        Set(ByVal value As String)
            mstrVersion = value
        End Set
    End Property
    ''' <summary>
    ''' The constructor does not fill this, so it stays Nothing unless set in code or read from the
    ''' loaded XML. LanguageEntry below behaves the same way.
    ''' </summary>
    Property LanguageKey() As String
        Get
            Return mstrLanguageKey
        End Get
        Set(ByVal value As String)
            mstrLanguageKey = value
        End Set
    End Property
    Property LanguageEntry() As String
        Get
            Return mstrLanguageEntry
        End Get
        Set(ByVal value As String)
            mstrLanguageEntry = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer needs this public parameterless constructor and calls it before applying the
    ''' XML values. Any element missing from a file therefore keeps the constant default assigned
    ''' here; for example, a file without a Version element loads with Version = "1.1".
    ''' </summary>
    Public Sub New()
        mstrComGUID = mconstrComGUID
        mstrComServer = mconstrComServer
        mstrDescription = mconstrDescription
        mstrLcaVersion = mconstrLcaVersion
        mstrManufacturerName = mconstrManufacturerName
        mstrName = mconstrName
        mstrRootEntry = mconstrRootEntry
        mstrVersion = mconstrVersion

        ' The feature and scope settings come from constants too. All three Feature values end as
        ' NotImplemented, the same as their initializers, while Scope changes.
        mlngMultiObject = mconlngMultiObject
        mlngPrelaunch = mconlngPrelaunch
        mlngScope = mconlngScope
        mlngSingleInstance = mconlngSingleInstance

        ' Assigned last but independent of the others; the order of these assignments does not
        ' matter because none reads another field.
        mstrFileRelease = mconstrFileRelease
    End Sub

End Class


''' <summary>
''' Data holder for one sensor object, with eight NetworkVariable and eight ConfigurationProperty
''' references. Nothing in this class creates them, so each stays Nothing until a caller or the
''' deserializer assigns it, and code reading them must allow for Nothing.
''' </summary>
<System.Serializable()> _
Public Class Sensor
    Inherits LonMarkObject

    Private mclsNvoHVACTemp As NetworkVariable = Nothing
    Private mclsNvoSetpoint As NetworkVariable = Nothing
    Private mclsNvoMultiOut_1 As NetworkVariable = Nothing
    Private mclsNvoMultiOut_2 As NetworkVariable = Nothing
    Private mclsNviMultiOut_1_Fb As NetworkVariable = Nothing
    Private mclsNviMultiOut_2_Fb As NetworkVariable = Nothing
    Private mclsnvoBattReplace As NetworkVariable = Nothing
    Private mclsnvoMountError As NetworkVariable = Nothing
    Private mclsUCPTenoceanID As ConfigurationProperty = Nothing
    Private mclsUCPTdeviceType As ConfigurationProperty = Nothing
    Private mclsSCPTmaxOut As ConfigurationProperty = Nothing
    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig As ConfigurationProperty = Nothing
    Private mclsSCPTminRnge As ConfigurationProperty = Nothing
    Private mclsSCPTmaxRnge As ConfigurationProperty = Nothing
    Private mclsSCPTtempOffset As ConfigurationProperty = Nothing

    Property nvoHVACTemp() As NetworkVariable
        Get
            Return mclsNvoHVACTemp
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoHVACTemp = value
        End Set
    End Property
    Property nvoSetpoint() As NetworkVariable
        Get
            Return mclsNvoSetpoint
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoSetpoint = value
        End Set
    End Property
    Property nvoMultiOut_1() As NetworkVariable
        Get
            Return mclsNvoMultiOut_1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoMultiOut_1 = value
        End Set
    End Property
    Property nvoMultiOut_2() As NetworkVariable
        Get
            Return mclsNvoMultiOut_2
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoMultiOut_2 = value
        End Set
    End Property
    Property nviMultiOut_1_Fb() As NetworkVariable
        Get
            Return mclsNviMultiOut_1_Fb
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviMultiOut_1_Fb = value
        End Set
    End Property
    Property nviMultiOut_2_Fb() As NetworkVariable
        Get
            Return mclsNviMultiOut_2_Fb
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviMultiOut_2_Fb = value
        End Set
    End Property
    Property nvoBattReplace() As NetworkVariable
        Get
            Return mclsnvoBattReplace
        End Get
        Set(ByVal value As NetworkVariable)
            mclsnvoBattReplace = value
        End Set
    End Property
    Property nvoMountError() As NetworkVariable
        Get
            Return mclsnvoMountError
        End Get
        Set(ByVal value As NetworkVariable)
            mclsnvoMountError = value
        End Set
    End Property
    Property UCPTenoceanID() As ConfigurationProperty
        Get
            Return mclsUCPTenoceanID
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTenoceanID = value
        End Set
    End Property
    Property UCPTdeviceType() As ConfigurationProperty
        Get
            Return mclsUCPTdeviceType
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdeviceType = value
        End Set
    End Property
    Property SCPTmaxOut() As ConfigurationProperty
        Get
            Return mclsSCPTmaxOut
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxOut = value
        End Set
    End Property
    Property SCPTmaxSendTime() As ConfigurationProperty
        Get
            Return mclsSCPTmaxSendTime
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxSendTime = value
        End Set
    End Property
    Property UCPTdiConfig() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfig = value
        End Set
    End Property
    Property SCPTminRnge() As ConfigurationProperty
        Get
            Return mclsSCPTminRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTminRnge = value
        End Set
    End Property
    Property SCPTmaxRnge() As ConfigurationProperty
        Get
            Return mclsSCPTmaxRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxRnge = value
        End Set
    End Property
    Property SCPTtempOffset() As ConfigurationProperty
        Get
            Return mclsSCPTtempOffset
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTtempOffset = value
        End Set
    End Property

End Class

''' <summary>
''' Typed wrapper over CollectionBase's inner list. XmlSerializer treats it as a collection, using
''' the Integer indexer to write items and Add to rebuild them, so both must keep their Sensor
''' signatures for files to round-trip.
''' </summary>
<System.Serializable()> _
Public Class Sensors
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' There is no duplicate check here, so adding the same Sensor twice stores two entries that
    ''' refer to it.
    ''' </summary>
    Public Sub Add(ByVal item As Sensor)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' The range is checked here so the exception comes from this method rather than from the
        ' inner list. With Count = 3, indexes 0 to 2 remove an item, while 3 or -1 throw. Or
        ' evaluates both sides, which has no effect here because neither side changes anything.
        If (index > Count - 1 Or index < 0) Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' The index is not checked in this property. Out-of-range values reach the inner list, which
    ''' throws ArgumentOutOfRangeException. The setter replaces an item in place through List, so
    ''' CollectionBase's validation hooks run.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As Sensor
        Get
            ' CType converts back from Object. It cannot fail for items stored through Add or the
            ' setter, which accept only Sensor.
            Return CType(List.Item(index), Sensor)
        End Get
        Set(ByVal Value As Sensor)
            List.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the inner list's count; Remove's bounds check depends on this value.
    ''' </summary>
    ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class


''' <summary>
''' Data holder with twelve NetworkVariable and eleven ConfigurationProperty references, all Nothing
''' until assigned or deserialized. The numbered key settings run from 0 to 3, so a fifth one would
''' need a new field and property.
''' </summary>
<System.Serializable()> _
Public Class SubMenue
    Inherits LonMarkObject

    Private mclsNviFanSpeed As NetworkVariable = Nothing
    Private mclsNviSetptOffset As NetworkVariable = Nothing
    Private mclsNviSetptBase As NetworkVariable = Nothing
    Private mclsNviLight1 As NetworkVariable = Nothing
    Private mclsNviUniversal1 As NetworkVariable = Nothing
    Private mclsNviSymbolsSub As NetworkVariable = Nothing
    Private mclsNvoFanSpeed As NetworkVariable = Nothing
    Private mclsNvoSetptEffect As NetworkVariable = Nothing
    Private mclsNvoSetptOffset As NetworkVariable = Nothing
    Private mclsNvoLight1 As NetworkVariable = Nothing
    Private mclsNvoBlind1 As NetworkVariable = Nothing
    Private mclsNvoUniversal1 As NetworkVariable = Nothing
    Private mclsUCPTfanSpdStages As ConfigurationProperty = Nothing
    Private mclsSCPTsetpoint As ConfigurationProperty = Nothing
    Private mclsSCPTminRnge As ConfigurationProperty = Nothing
    Private mclsSCPTmaxRnge As ConfigurationProperty = Nothing
    Private mclsSCPTvalueDefinition As ConfigurationProperty = Nothing
    Private mclsUCPTstring40 As ConfigurationProperty = Nothing
    Private mclsUCPTstring41 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfigKey0 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfigKey1 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfigKey2 As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfigKey3 As ConfigurationProperty = Nothing

    Property nviFanSpeed() As NetworkVariable
        Get
            Return mclsNviFanSpeed
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviFanSpeed = value
        End Set
    End Property
    Property nviSetptOffset() As NetworkVariable
        Get
            Return mclsNviSetptOffset
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviSetptOffset = value
        End Set
    End Property
    Property nviSetptBase() As NetworkVariable
        Get
            Return mclsNviSetptBase
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviSetptBase = value
        End Set
    End Property
    Property nviLight1() As NetworkVariable
        Get
            Return mclsNviLight1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviLight1 = value
        End Set
    End Property
    Property nviUniversal1() As NetworkVariable
        Get
            Return mclsNviUniversal1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviUniversal1 = value
        End Set
    End Property
    Property nviSymbolsSub() As NetworkVariable
        Get
            Return mclsNviSymbolsSub
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviSymbolsSub = value
        End Set
    End Property
    Property nvoFanSpeed() As NetworkVariable
        Get
            Return mclsNvoFanSpeed
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoFanSpeed = value
        End Set
    End Property
    Property nvoSetptEffect() As NetworkVariable
        Get
            Return mclsNvoSetptEffect
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoSetptEffect = value
        End Set
    End Property
    Property nvoSetptOffset() As NetworkVariable
        Get
            Return mclsNvoSetptOffset
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoSetptOffset = value
        End Set
    End Property
    Property nvoLight1() As NetworkVariable
        Get
            Return mclsNvoLight1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoLight1 = value
        End Set
    End Property
    Property nvoBlind1() As NetworkVariable
        Get
            Return mclsNvoBlind1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoBlind1 = value
        End Set
    End Property
    Property nvoUniversal1() As NetworkVariable
        Get
            Return mclsNvoUniversal1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoUniversal1 = value
        End Set
    End Property
    Property UCPTfanSpdStages() As ConfigurationProperty
        Get
            Return mclsUCPTfanSpdStages
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTfanSpdStages = value
        End Set
    End Property
    Property SCPTsetpoint() As ConfigurationProperty
        Get
            Return mclsSCPTsetpoint
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTsetpoint = value
        End Set
    End Property
    Property SCPTminRnge() As ConfigurationProperty
        Get
            Return mclsSCPTminRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTminRnge = value
        End Set
    End Property
    Property SCPTmaxRnge() As ConfigurationProperty
        Get
            Return mclsSCPTmaxRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxRnge = value
        End Set
    End Property
    Property SCPTvalueDefinition() As ConfigurationProperty
        Get
            Return mclsSCPTvalueDefinition
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTvalueDefinition = value
        End Set
    End Property
    Property UCPTstring40() As ConfigurationProperty
        Get
            Return mclsUCPTstring40
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTstring40 = value
        End Set
    End Property
    Property UCPTstring41() As ConfigurationProperty
        Get
            Return mclsUCPTstring41
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTstring41 = value
        End Set
    End Property
    Property UCPTdiConfigKey0() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfigKey0
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfigKey0 = value
        End Set
    End Property
    Property UCPTdiConfigKey1() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfigKey1
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfigKey1 = value
        End Set
    End Property
    Property UCPTdiConfigKey2() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfigKey2
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfigKey2 = value
        End Set
    End Property
    Property UCPTdiConfigKey3() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfigKey3
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfigKey3 = value
        End Set
    End Property

End Class

''' <summary>
''' Same typed-collection pattern as Sensors, for SubMenue items; XmlSerializer relies on Add and
''' the Integer indexer to round-trip it.
''' </summary>
<System.Serializable()> _
Public Class SubMenues
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal item As SubMenue)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Rejects indexes outside 0 to Count - 1 before touching the list; with an empty
        ' collection, every index throws.
        If (index > Count - 1 Or index < 0) Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As SubMenue
        Get
            Return CType(List.Item(index), SubMenue)
        End Get
        Set(ByVal Value As SubMenue)
            ' Replaces the entry at the index without changing Count; an index equal to Count is
            ' not appended and throws from the inner list.
            List.Item(index) = Value
        End Set
    End Property

    ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class


''' <summary>
''' Data holder with three NetworkVariable and two ConfigurationProperty references, each Nothing
''' until assigned or read from XML.
''' </summary>
<System.Serializable()> _
Public Class Switch
    Inherits LonMarkObject

    Private mclsNviSwitchFb As NetworkVariable = Nothing
    Private mclsNvoSwitch As NetworkVariable = Nothing
    Private mclsNvoSetting As NetworkVariable = Nothing
    Private mclsSCPTmaxOut As ConfigurationProperty = Nothing
    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing

    Property nviSwitchFb() As NetworkVariable
        Get
            Return mclsNviSwitchFb
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviSwitchFb = value
        End Set
    End Property
    Property nvoSwitch() As NetworkVariable
        Get
            Return mclsNvoSwitch
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoSwitch = value
        End Set
    End Property
    Property nvoSetting() As NetworkVariable
        Get
            Return mclsNvoSetting
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNvoSetting = value
        End Set
    End Property
    Property SCPTmaxOut() As ConfigurationProperty
        Get
            Return mclsSCPTmaxOut
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxOut = value
        End Set
    End Property
    Property SCPTmaxSendTime() As ConfigurationProperty
        Get
            Return mclsSCPTmaxSendTime
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxSendTime = value
        End Set
    End Property

End Class

''' <summary>
''' Typed collection of Switch items, built the same way as Sensors and SubMenues.
''' </summary>
<System.Serializable()> _
Public Class Switchs
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal item As Switch)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Same bounds rule as the other collections: for Count = 2, only 0 and 1 are accepted.
        If (index > Count - 1 Or index < 0) Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As Switch
        Get
            Return CType(List.Item(index), Switch)
        End Get
        Set(ByVal Value As Switch)
            List.Item(index) = Value
        End Set
    End Property

    ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class


''' <summary>
''' Data holder with four NetworkVariable and five ConfigurationProperty references, each Nothing
''' until assigned or deserialized.
''' </summary>
<System.Serializable()> _
Public Class Transmitter
    Inherits LonMarkObject

    Private mclsNviHVACTemp As NetworkVariable = Nothing
    Private mclsNviSetpoint As NetworkVariable = Nothing
    Private mclsnviMultiIn_1 As NetworkVariable = Nothing
    Private mclsnviMultiIn_2 As NetworkVariable = Nothing
    Private mclsUCPTenoceanID As ConfigurationProperty = Nothing
    Private mclsUCPTdeviceType As ConfigurationProperty = Nothing
    Private mclsUCPTdiConfig As ConfigurationProperty = Nothing
    Private mclsSCPTminRnge As ConfigurationProperty = Nothing
    Private mclsSCPTmaxRnge As ConfigurationProperty = Nothing

    Property nviHVACTemp() As NetworkVariable
        Get
            Return mclsNviHVACTemp
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviHVACTemp = value
        End Set
    End Property
    Property nviSetpoint() As NetworkVariable
        Get
            Return mclsNviSetpoint
        End Get
        Set(ByVal value As NetworkVariable)
            mclsNviSetpoint = value
        End Set
    End Property
    Property nviMultiIn_1() As NetworkVariable
        Get
            Return mclsnviMultiIn_1
        End Get
        Set(ByVal value As NetworkVariable)
            mclsnviMultiIn_1 = value
        End Set
    End Property
    Property nviMultiIn_2() As NetworkVariable
        Get
            Return mclsnviMultiIn_2
        End Get
        Set(ByVal value As NetworkVariable)
            mclsnviMultiIn_2 = value
        End Set
    End Property
    Property UCPTenoceanID() As ConfigurationProperty
        Get
            Return mclsUCPTenoceanID
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTenoceanID = value
        End Set
    End Property
    Property UCPTdeviceType() As ConfigurationProperty
        Get
            Return mclsUCPTdeviceType
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdeviceType = value
        End Set
    End Property
    Property UCPTdiConfig() As ConfigurationProperty
        Get
            Return mclsUCPTdiConfig
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsUCPTdiConfig = value
        End Set
    End Property
    Property SCPTminRnge() As ConfigurationProperty
        Get
            Return mclsSCPTminRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTminRnge = value
        End Set
    End Property
    Property SCPTmaxRnge() As ConfigurationProperty
        Get
            Return mclsSCPTmaxRnge
        End Get
        Set(ByVal value As ConfigurationProperty)
            mclsSCPTmaxRnge = value
        End Set
    End Property

End Class

''' <summary>
''' Typed collection of Transmitter items, following the same Add, Remove, indexer and Count
''' pattern.
''' </summary>
<System.Serializable()> _
Public Class Transmitters
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal item As Transmitter)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Throws for negative indexes and for any index at or past Count; valid indexes shift
        ' later items down by one.
        If (index > Count - 1 Or index < 0) Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As Transmitter
        Get
            Return CType(List.Item(index), Transmitter)
        End Get
        Set(ByVal Value As Transmitter)
            List.Item(index) = Value
        End Set
    End Property

    ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class


''' <summary>
''' Root of the XML document. The serializer in LoadProperties and SaveProperties is built for this
''' type, and its three public properties become the top-level sections.
''' </summary>
<System.Serializable()> _
Public Class PlugInConfiguration

    ''' <summary>
    ''' These stay Nothing until a getter, a setter or LoadProperties fills them. The GetMax
    ''' functions read these fields directly rather than through the properties.
    ''' </summary>
    Private mclsWindowsRegistry As WindowsRegistry
    Private mclsCommands As Commands
    Private mclsDeviceTemplates As DeviceTemplates

    ''' <summary>
    ''' Creates a default instance on first read, so the getter never returns Nothing, even after
    ''' the setter was given Nothing. Serializing reads these getters, so a save writes all three
    ''' sections, including empty ones.
    ''' </summary>
    Property WindowsRegistry() As WindowsRegistry
        Get
            If (mclsWindowsRegistry Is Nothing) Then
                mclsWindowsRegistry = New WindowsRegistry
            End If
            Return mclsWindowsRegistry
        End Get
        Set(ByVal value As WindowsRegistry)
            mclsWindowsRegistry = value
        End Set
    End Property
    ''' <summary>
    ''' Same lazy creation as WindowsRegistry: an empty Commands object is made the first time it is
    ''' read.
    ''' </summary>
    Property Commands() As Commands
        Get
            If (mclsCommands Is Nothing) Then
                mclsCommands = New Commands
            End If
            Return mclsCommands
        End Get
        Set(ByVal value As Commands)
            mclsCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Lazily creates an empty DeviceTemplates. The GetMax functions bypass this getter, so calling
    ''' them never triggers that creation.
    ''' </summary>
    Property DeviceTemplates() As DeviceTemplates
        Get
            If (mclsDeviceTemplates Is Nothing) Then
                mclsDeviceTemplates = New DeviceTemplates
            End If
            Return mclsDeviceTemplates
        End Get
        Set(ByVal value As DeviceTemplates)
            mclsDeviceTemplates = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the largest Sensors.Count across all device templates, or -1 when there are no
    ''' templates. For example, templates with 2, 5 and 3 sensors give 5, while a single template
    ''' with no sensors gives 0, not -1.
    ''' </summary>
    Function GetMaxSensorCount() As Integer
        Dim intN As Integer = 0
        ' Starting at -1 makes any real count, including 0, win the first comparison. The -1
        ' survives only when the loop body never runs, meaning the field is Nothing or holds zero
        ' templates.
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                ' A strict less-than keeps the earlier value on ties; only the number is returned,
                ' so the tie rule does not change the result.
                If intMax < mclsDeviceTemplates.Item(intN).Sensors.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).Sensors.Count
                End If
            Next intN
        End If
        GetMaxSensorCount = intMax
    End Function

    ''' <summary>
    ''' Same scan as GetMaxSensorCount, over each template's Transmitters. It returns -1 when there
    ''' are no templates.
    ''' </summary>
    Function GetMaxTransmitterCount() As Integer
        Dim intN As Integer = 0
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                If intMax < mclsDeviceTemplates.Item(intN).Transmitters.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).Transmitters.Count
                End If
            Next intN
        End If
        GetMaxTransmitterCount = intMax
    End Function

    ''' <summary>
    ''' Largest Switchs count over all templates, with the same -1 result when there are none.
    ''' </summary>
    Function GetMaxSwitchCount() As Integer
        Dim intN As Integer = 0
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                If intMax < mclsDeviceTemplates.Item(intN).Switchs.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).Switchs.Count
                End If
            Next intN
        End If
        GetMaxSwitchCount = intMax
    End Function
    ''' <summary>
    ''' Largest OpenLoops count over all templates, computed the same way as the other GetMax
    ''' functions.
    ''' </summary>
    Function GetMaxOpenLoopCount() As Integer
        Dim intN As Integer = 0
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                If intMax < mclsDeviceTemplates.Item(intN).OpenLoops.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).OpenLoops.Count
                End If
            Next intN
        End If
        GetMaxOpenLoopCount = intMax
    End Function


    ''' <summary>
    ''' Largest Leds count over all templates, or -1 if the DeviceTemplates field is Nothing or
    ''' empty.
    ''' </summary>
    Function GetMaxLedCount() As Integer
        Dim intN As Integer = 0
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                If intMax < mclsDeviceTemplates.Item(intN).Leds.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).Leds.Count
                End If
            Next intN
        End If
        GetMaxLedCount = intMax
    End Function

    ''' <summary>
    ''' Largest SubMenues count over all templates; a result of -1 means there were no templates to
    ''' scan.
    ''' </summary>
    Function GetMaxSubMenueCount() As Integer
        Dim intN As Integer = 0
        Dim intMax As Integer = -1
        If (Not mclsDeviceTemplates Is Nothing) Then
            For intN = 0 To mclsDeviceTemplates.Count - 1
                If intMax < mclsDeviceTemplates.Item(intN).SubMenues.Count Then
                    intMax = mclsDeviceTemplates.Item(intN).SubMenues.Count
                End If
            Next intN
        End If
        GetMaxSubMenueCount = intMax
    End Function

    ''' <summary>
    ''' On success, returns True and replaces all three sections. On any exception while opening or
    ''' deserializing, such as a missing file or malformed XML, it returns False and leaves this
    ''' instance untouched, because deserialization targets a separate object.
    ''' </summary>
    Function LoadProperties(ByVal file As String) As Boolean

        Dim mySerializer As XmlSerializer = Nothing
        Dim mrdr As StreamReader = Nothing

        Dim clsPrivatePlugInConfiguration As PlugInConfiguration = Nothing
        ' The serializer is built before the Try, so an exception while constructing it is not
        ' caught here and reaches the caller.
        mySerializer = New XmlSerializer(GetType(PlugInConfiguration))

        Try
            ' To read the XML document, create a StreamReader.
            mrdr = New StreamReader(file)
            ' Call the Deserialize method and cast to the object type.
            clsPrivatePlugInConfiguration = CType(mySerializer.Deserialize(mrdr), PlugInConfiguration)
        Catch myException As Exception
            LoadProperties = False
            Exit Function
        Finally
            ' Also runs on the Exit Function path from the Catch, so the file handle is released
            ' whether or not deserialization succeeded.
            If mrdr IsNot Nothing Then mrdr.Close()
        End Try

        ' Read through the loaded copy's properties, whose getters create empty sections for any
        ' the XML lacked. After a successful load, none of the three fields is Nothing.
        mclsWindowsRegistry = clsPrivatePlugInConfiguration.WindowsRegistry
        mclsCommands = clsPrivatePlugInConfiguration.Commands
        mclsDeviceTemplates = clsPrivatePlugInConfiguration.DeviceTemplates

        LoadProperties = True

    End Function

    ''' <summary>
    ''' Writes this instance as XML to the given path, creating or overwriting the file. It returns
    ''' False on any exception instead of throwing. Because the StreamWriter opens the file before
    ''' serializing, a failure inside Serialize can leave the file truncated or partly written.
    ''' </summary>
    Function SaveProperties(ByVal file As String) As Boolean

        Dim mySerializer As XmlSerializer = Nothing
        Dim mywrtr As StreamWriter = Nothing
        ' Constructed outside the Try, as in LoadProperties, so a failure here propagates instead
        ' of producing False.
        mySerializer = New XmlSerializer(GetType(PlugInConfiguration))

        Try
            mywrtr = New StreamWriter(file)
            ' Serialize this instance of the PlugInConfiguration class to the XML file.
            mySerializer.Serialize(mywrtr, Me)
            ' Flush and Close run on the success path. The Finally block closes again in every
            ' case, and closing an already closed StreamWriter does nothing, so the writer is
            ' released whether Serialize throws or not.
            mywrtr.Flush()
            mywrtr.Close()
        Catch myException As Exception
            SaveProperties = False
            Exit Function
        Finally
            If mywrtr IsNot Nothing Then mywrtr.Close()
        End Try

        SaveProperties = True

    End Function

    ' Now retrieve languages from WINNT/currentversion/languages
    Function GetLanguageLCID(ByVal languageKey As String, ByVal languageEntry As String) As Integer

        ' Preset so that every failure path returns 0. A missing subkey makes OpenSubKey return
        ' Nothing and the following call throw, a Nothing key path throws ArgumentNullException,
        ' and a non-numeric text value makes CInt throw; the empty Catch swallows each of these. A
        ' caller cannot tell these cases from a stored 0.
        GetLanguageLCID = 0

        Dim regKey As RegistryKey = Nothing
        Try
            ' Opens the subkey read-only under HKEY_LOCAL_MACHINE; languageKey is a path relative
            ' to that hive.
            regKey = My.Computer.Registry.LocalMachine.OpenSubKey(languageKey)
            ' A missing value yields Nothing, which CInt turns into 0. A DWORD value comes back as
            ' an Integer, and a numeric string such as "42" converts to 42.
            GetLanguageLCID = CInt(regKey.GetValue(languageEntry, Nothing))
        Catch ex As Exception
        Finally
            ' Closes the key on every path. regKey is still Nothing when the subkey was absent,
            ' which is why it is checked first.
            If regKey IsNot Nothing Then regKey.Close()
        End Try

    End Function

End Class
