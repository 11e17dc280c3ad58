' Binds the submenu section of a LON device to LNS network objects and moves its configuration
' values to and from a serializable form. LnsSubMenues looks up the device template by the
' application device's program ID and builds one LnsSubMenue per template submenu. Each
' LnsSubMenue binds its LonMark object, twelve network variables and eleven configuration
' properties through their GetObject calls. XmlSubMenue copies the formatted text of the available
' configuration properties out of an LnsSubMenue and can later stage that text back as pending
' values. XmlSubMenues holds those snapshots in a typed list. Binding failures are collected
' rather than stopping the sequence, so every member is attempted and only the returned Boolean
' reports trouble.
Imports System.Windows.Forms
Imports Evrilor.Logger

Imports Evrilor.LNS.Support
Imports Echelon.LNS.Plugin.Framework
Imports Echelon.LNS.Interop

''' <summary>
''' Live wrapper for one submenu of a device: one LonMark object plus the network variables and
''' configuration properties bound to it. Members are created lazily and are only connected to the
''' network once InitializeObject has run.
''' </summary>
Public Class LnsSubMenue

    ''' <summary>
    ''' Created on first read of LonMarkObject. The lazy getters below pass this field, not the
    ''' property, to their constructors, so the LonMark object must exist before any of them is
    ''' first read. InitializeObject guarantees this by reading LonMarkObject before any other
    ''' member.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    ''' <summary>
    ''' Setting Nothing makes the next read create a fresh object. Members created earlier were
    ''' constructed with the earlier object and are not rebuilt by this setter.
    ''' </summary>
    Property LonMarkObject() As LnsLonMarkObject
        Get
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject
            End If
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property

    Private mnvaNviFanSpeed As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Every network-variable and config-property member below follows the same pattern. On first
    ''' read it is created around the current mlmo and then kept. The setter replaces it, and
    ''' setting Nothing makes the next read create a new one.
    ''' </summary>
    Property nviFanSpeed() As LnsNetworkVariable
        Get
            If mnvaNviFanSpeed Is Nothing Then
                mnvaNviFanSpeed = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviFanSpeed
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviFanSpeed = value
        End Set
    End Property

    Private mnvaNviSetptOffset As LnsNetworkVariable = Nothing
    Property nviSetptOffset() As LnsNetworkVariable
        Get
            If mnvaNviSetptOffset Is Nothing Then
                mnvaNviSetptOffset = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSetptOffset
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviSetptOffset = value
        End Set
    End Property


    Private mnvaNviSetptBase As LnsNetworkVariable = Nothing
    Property nviSetptBase() As LnsNetworkVariable
        Get
            If mnvaNviSetptBase Is Nothing Then
                mnvaNviSetptBase = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSetptBase
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviSetptBase = value
        End Set
    End Property


    Private mnvaNviLight1 As LnsNetworkVariable = Nothing
    Property nviLight1() As LnsNetworkVariable
        Get
            If mnvaNviLight1 Is Nothing Then
                mnvaNviLight1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviLight1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviLight1 = value
        End Set
    End Property

    Private mnvaNviUniversal1 As LnsNetworkVariable = Nothing
    Property nviUniversal1() As LnsNetworkVariable
        Get
            If mnvaNviUniversal1 Is Nothing Then
                mnvaNviUniversal1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviUniversal1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviUniversal1 = value
        End Set
    End Property

    Private mnvaNviSymbolsSub As LnsNetworkVariable = Nothing
    Property nviSymbolsSub() As LnsNetworkVariable
        Get
            If mnvaNviSymbolsSub Is Nothing Then
                mnvaNviSymbolsSub = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSymbolsSub
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNviSymbolsSub = value
        End Set
    End Property

    ''' <summary>
    ''' The six output variables are bound exactly like the six inputs above. They too are never
    ''' stored in XmlSubMenue and never touched by CopyParameterCheckedFlags.
    ''' </summary>
    Private mnvaNvoFanSpeed As LnsNetworkVariable = Nothing
    Property nvoFanSpeed() As LnsNetworkVariable
        Get
            If mnvaNvoFanSpeed Is Nothing Then
                mnvaNvoFanSpeed = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoFanSpeed
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoFanSpeed = value
        End Set
    End Property

    Private mnvaNvoSetptEffect As LnsNetworkVariable = Nothing
    Property nvoSetptEffect() As LnsNetworkVariable
        Get
            If mnvaNvoSetptEffect Is Nothing Then
                mnvaNvoSetptEffect = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSetptEffect
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoSetptEffect = value
        End Set
    End Property

    Private mnvaNvoSetptOffset As LnsNetworkVariable = Nothing
    Property nvoSetptOffset() As LnsNetworkVariable
        Get
            If mnvaNvoSetptOffset Is Nothing Then
                mnvaNvoSetptOffset = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSetptOffset
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoSetptOffset = value
        End Set
    End Property

    Private mnvaNvoLight1 As LnsNetworkVariable = Nothing
    Property nvoLight1() As LnsNetworkVariable
        Get
            If mnvaNvoLight1 Is Nothing Then
                mnvaNvoLight1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoLight1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoLight1 = value
        End Set
    End Property

    Private mnvaNvoBlind1 As LnsNetworkVariable = Nothing
    Property nvoBlind1() As LnsNetworkVariable
        Get
            If mnvaNvoBlind1 Is Nothing Then
                mnvaNvoBlind1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoBlind1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoBlind1 = value
        End Set
    End Property

    Private mnvaNvoUniversal1 As LnsNetworkVariable = Nothing
    Property nvoUniversal1() As LnsNetworkVariable
        Get
            If mnvaNvoUniversal1 Is Nothing Then
                mnvaNvoUniversal1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoUniversal1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            Me.mnvaNvoUniversal1 = value
        End Set
    End Property

    ''' <summary>
    ''' The eleven configuration properties from here on are the only members copied by
    ''' CopyParameterCheckedFlags and the only ones mirrored in XmlSubMenue.
    ''' </summary>
    Private mcprUCPTfanSpdStages As LnsConfigProperty = Nothing
    Property UCPTfanSpdStages() As LnsConfigProperty
        Get
            If mcprUCPTfanSpdStages Is Nothing Then
                mcprUCPTfanSpdStages = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTfanSpdStages
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTfanSpdStages = value
        End Set
    End Property

    Private mcprSCPTsetpoint As LnsConfigProperty = Nothing
    Property SCPTsetpoint() As LnsConfigProperty
        Get
            If mcprSCPTsetpoint Is Nothing Then
                mcprSCPTsetpoint = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTsetpoint
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprSCPTsetpoint = value
        End Set
    End Property

    Private mcprSCPTminRnge As LnsConfigProperty = Nothing
    Property SCPTminRnge() As LnsConfigProperty
        Get
            If mcprSCPTminRnge Is Nothing Then
                mcprSCPTminRnge = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTminRnge
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprSCPTminRnge = value
        End Set
    End Property

    Private mcprSCPTmaxRnge As LnsConfigProperty = Nothing
    Property SCPTmaxRnge() As LnsConfigProperty
        Get
            If mcprSCPTmaxRnge Is Nothing Then
                mcprSCPTmaxRnge = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxRnge
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprSCPTmaxRnge = value
        End Set
    End Property

    Private mcprSCPTvalueDefinition As LnsConfigProperty = Nothing
    Property SCPTvalueDefinition() As LnsConfigProperty
        Get
            If mcprSCPTvalueDefinition Is Nothing Then
                mcprSCPTvalueDefinition = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTvalueDefinition
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprSCPTvalueDefinition = value
        End Set
    End Property

    Private mcprUCPTstring40 As LnsConfigProperty = Nothing
    Property UCPTstring40() As LnsConfigProperty
        Get
            If mcprUCPTstring40 Is Nothing Then
                mcprUCPTstring40 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring40
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTstring40 = value
        End Set
    End Property
    Private mcprUCPTstring41 As LnsConfigProperty = Nothing
    Property UCPTstring41() As LnsConfigProperty
        Get
            If mcprUCPTstring41 Is Nothing Then
                mcprUCPTstring41 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring41
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTstring41 = value
        End Set
    End Property

    Private mcprUCPTdiConfigKey0 As LnsConfigProperty = Nothing
    Property UCPTdiConfigKey0() As LnsConfigProperty
        Get
            If mcprUCPTdiConfigKey0 Is Nothing Then
                mcprUCPTdiConfigKey0 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdiConfigKey0
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTdiConfigKey0 = value
        End Set
    End Property

    Private mcprUCPTdiConfigKey1 As LnsConfigProperty = Nothing
    Property UCPTdiConfigKey1() As LnsConfigProperty
        Get
            If mcprUCPTdiConfigKey1 Is Nothing Then
                mcprUCPTdiConfigKey1 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdiConfigKey1
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTdiConfigKey1 = value
        End Set
    End Property

    Private mcprUCPTdiConfigKey2 As LnsConfigProperty = Nothing
    Property UCPTdiConfigKey2() As LnsConfigProperty
        Get
            If mcprUCPTdiConfigKey2 Is Nothing Then
                mcprUCPTdiConfigKey2 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdiConfigKey2
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTdiConfigKey2 = value
        End Set
    End Property
    Private mcprUCPTdiConfigKey3 As LnsConfigProperty = Nothing
    Property UCPTdiConfigKey3() As LnsConfigProperty
        Get
            If mcprUCPTdiConfigKey3 Is Nothing Then
                mcprUCPTdiConfigKey3 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdiConfigKey3
        End Get
        Set(ByVal value As LnsConfigProperty)
            Me.mcprUCPTdiConfigKey3 = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing. Every member appears on first access and is connected to the device only by
    ''' InitializeObject.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Binds this wrapper to one submenu of the device template. The LonMark object is bound first.
    ''' Then each network variable and config property receives the AppDevice and the SubMenue entry
    ''' of the same name. Each GetObject result is checked, but none stops the sequence, so a single
    ''' failure still leaves every other member bound and only turns the return value to False.
    ''' </summary>
    Public Function InitializeObject( _
                        ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, _
                        ByRef SubMenue As SubMenue, _
                        ByVal ConsecutiveNumber As Integer, _
                        ByRef Device As Device _
                                    ) As Boolean

        Dim ErrorOccured As Boolean = False

        ' Only the LonMark object gets the whole SubMenue and the Device. The members below each
        ' get just their own template entry.
        If Me.LonMarkObject.GetObject(AppDevice, SubMenue, Device) = False Then ErrorOccured = True
        ' Recorded even when GetObject failed, so the position in the template is always kept.
        Me.LonMarkObject.ConsecutiveNumber = ConsecutiveNumber

        With SubMenue
            If nviFanSpeed.GetObject(AppDevice, .nviFanSpeed) = False Then ErrorOccured = True
            If nviSetptOffset.GetObject(AppDevice, .nviSetptOffset) = False Then ErrorOccured = True
            If nviSetptBase.GetObject(AppDevice, .nviSetptBase) = False Then ErrorOccured = True
            If nviLight1.GetObject(AppDevice, .nviLight1) = False Then ErrorOccured = True
            If nviUniversal1.GetObject(AppDevice, .nviUniversal1) = False Then ErrorOccured = True
            If nviSymbolsSub.GetObject(AppDevice, .nviSymbolsSub) = False Then ErrorOccured = True

            If nvoFanSpeed.GetObject(AppDevice, .nvoFanSpeed) = False Then ErrorOccured = True
            If nvoSetptEffect.GetObject(AppDevice, .nvoSetptEffect) = False Then ErrorOccured = True
            If nvoSetptOffset.GetObject(AppDevice, .nvoSetptOffset) = False Then ErrorOccured = True
            If nvoLight1.GetObject(AppDevice, .nvoLight1) = False Then ErrorOccured = True
            If nvoBlind1.GetObject(AppDevice, .nvoBlind1) = False Then ErrorOccured = True
            If nvoUniversal1.GetObject(AppDevice, .nvoUniversal1) = False Then ErrorOccured = True

            ' A config property added to the class needs a line here, in
            ' CopyParameterCheckedFlags, in XmlSubMenue (field, property, StoreProperties and
            ' RestoreProperties). Otherwise it stays unbound or unsaved.
            If UCPTfanSpdStages.GetObject(AppDevice, .UCPTfanSpdStages) = False Then ErrorOccured = True
            If SCPTsetpoint.GetObject(AppDevice, .SCPTsetpoint) = False Then ErrorOccured = True
            If SCPTminRnge.GetObject(AppDevice, .SCPTminRnge) = False Then ErrorOccured = True
            If SCPTmaxRnge.GetObject(AppDevice, .SCPTmaxRnge) = False Then ErrorOccured = True
            If SCPTvalueDefinition.GetObject(AppDevice, .SCPTvalueDefinition) = False Then ErrorOccured = True
            If UCPTstring40.GetObject(AppDevice, .UCPTstring40) = False Then ErrorOccured = True
            If UCPTstring41.GetObject(AppDevice, .UCPTstring41) = False Then ErrorOccured = True
            If UCPTdiConfigKey0.GetObject(AppDevice, .UCPTdiConfigKey0) = False Then ErrorOccured = True
            If UCPTdiConfigKey1.GetObject(AppDevice, .UCPTdiConfigKey1) = False Then ErrorOccured = True
            If UCPTdiConfigKey2.GetObject(AppDevice, .UCPTdiConfigKey2) = False Then ErrorOccured = True
            If UCPTdiConfigKey3.GetObject(AppDevice, .UCPTdiConfigKey3) = False Then ErrorOccured = True

        End With
        ' True only when all twenty-four GetObject calls succeeded: the LonMark object, twelve
        ' network variables and eleven config properties.
        If ErrorOccured Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Carries the per-parameter checked flag from another LnsSubMenue into this one, pairing
    ''' config properties by name. Network variables are not involved. orgObject is only read
    ''' despite ByRef, but reading its properties can create missing members on it through the lazy
    ''' getters.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsSubMenue)

        UCPTfanSpdStages.CopyParameterCheckedFlag(orgObject.UCPTfanSpdStages)
        SCPTsetpoint.CopyParameterCheckedFlag(orgObject.SCPTsetpoint)
        SCPTminRnge.CopyParameterCheckedFlag(orgObject.SCPTminRnge)
        SCPTmaxRnge.CopyParameterCheckedFlag(orgObject.SCPTmaxRnge)
        SCPTvalueDefinition.CopyParameterCheckedFlag(orgObject.SCPTvalueDefinition)
        UCPTstring40.CopyParameterCheckedFlag(orgObject.UCPTstring40)
        UCPTstring41.CopyParameterCheckedFlag(orgObject.UCPTstring41)
        UCPTdiConfigKey0.CopyParameterCheckedFlag(orgObject.UCPTdiConfigKey0)
        UCPTdiConfigKey1.CopyParameterCheckedFlag(orgObject.UCPTdiConfigKey1)
        UCPTdiConfigKey2.CopyParameterCheckedFlag(orgObject.UCPTdiConfigKey2)
        UCPTdiConfigKey3.CopyParameterCheckedFlag(orgObject.UCPTdiConfigKey3)
    End Sub

End Class


''' <summary>
''' Serializable string snapshot of the eleven config properties of one LnsSubMenue, each held as
''' the property's formatted text. Every field starts as Nothing and stays so until StoreProperties
''' finds that property available.
''' </summary>
<Serializable()> _
Public Class XmlSubMenue

    ''' <summary>
    ''' One field per config property of LnsSubMenue, with matching names; StoreProperties and
    ''' RestoreProperties rely on this one-to-one pairing.
    ''' </summary>
    Private mstrUCPTfanSpdStages As String = Nothing
    Private mstrSCPTsetpoint As String = Nothing
    Private mstrSCPTminRnge As String = Nothing
    Private mstrSCPTmaxRnge As String = Nothing
    Private mstrSCPTvalueDefinition As String = Nothing
    Private mstrUCPTstring40 As String = Nothing
    Private mstrUCPTstring41 As String = Nothing
    Private mstrUCPTdiConfigKey0 As String = Nothing
    Private mstrUCPTdiConfigKey1 As String = Nothing
    Private mstrUCPTdiConfigKey2 As String = Nothing
    Private mstrUCPTdiConfigKey3 As String = Nothing

    Property UCPTfanSpdStages() As String
        Get
            Return mstrUCPTfanSpdStages
        End Get
        Set(ByVal value As String)
            mstrUCPTfanSpdStages = value
        End Set
    End Property

    Property SCPTsetpoint() As String
        Get
            Return mstrSCPTsetpoint
        End Get
        Set(ByVal value As String)
            mstrSCPTsetpoint = value
        End Set
    End Property

    Property SCPTminRnge() As String
        Get
            Return mstrSCPTminRnge
        End Get
        Set(ByVal value As String)
            mstrSCPTminRnge = value
        End Set
    End Property

    Property SCPTmaxRnge() As String
        Get
            Return mstrSCPTmaxRnge
        End Get
        Set(ByVal value As String)
            mstrSCPTmaxRnge = value
        End Set
    End Property

    Property SCPTvalueDefinition() As String
        Get
            Return mstrSCPTvalueDefinition
        End Get
        Set(ByVal value As String)
            mstrSCPTvalueDefinition = value
        End Set
    End Property

    Property UCPTstring40() As String
        Get
            Return mstrUCPTstring40
        End Get
        Set(ByVal value As String)
            mstrUCPTstring40 = value
        End Set
    End Property

    Property UCPTstring41() As String
        Get
            Return mstrUCPTstring41
        End Get
        Set(ByVal value As String)
            mstrUCPTstring41 = value
        End Set
    End Property

    Property UCPTdiConfigKey0() As String
        Get
            Return mstrUCPTdiConfigKey0
        End Get
        Set(ByVal value As String)
            mstrUCPTdiConfigKey0 = value
        End Set
    End Property

    Property UCPTdiConfigKey1() As String
        Get
            Return mstrUCPTdiConfigKey1
        End Get
        Set(ByVal value As String)
            mstrUCPTdiConfigKey1 = value
        End Set
    End Property

    Property UCPTdiConfigKey2() As String
        Get
            Return mstrUCPTdiConfigKey2
        End Get
        Set(ByVal value As String)
            mstrUCPTdiConfigKey2 = value
        End Set
    End Property

    Property UCPTdiConfigKey3() As String
        Get
            Return mstrUCPTdiConfigKey3
        End Get
        Set(ByVal value As String)
            mstrUCPTdiConfigKey3 = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the FormattedValue of each available config property into this snapshot. An
    ''' unavailable property leaves its field unchanged, so on a fresh snapshot it stays Nothing and
    ''' on a reused one it keeps the earlier text. For example, if only UCPTstring41 is unavailable,
    ''' ten fields are overwritten and that one keeps its old value.
    ''' </summary>
    Friend Sub StoreProperties( _
                                    ByVal subMenue As LnsSubMenue _
                                                        )
        With subMenue
            ' The Available test guards the read of FormattedValue, so a property the device does
            ' not have is never queried.
            If .UCPTfanSpdStages.Available Then Me.UCPTfanSpdStages = .UCPTfanSpdStages.FormattedValue
            If .SCPTsetpoint.Available Then Me.SCPTsetpoint = .SCPTsetpoint.FormattedValue
            If .SCPTminRnge.Available Then Me.SCPTminRnge = .SCPTminRnge.FormattedValue
            If .SCPTmaxRnge.Available Then Me.SCPTmaxRnge = .SCPTmaxRnge.FormattedValue
            If .SCPTvalueDefinition.Available Then Me.SCPTvalueDefinition = .SCPTvalueDefinition.FormattedValue
            If .UCPTstring40.Available Then Me.UCPTstring40 = .UCPTstring40.FormattedValue
            If .UCPTstring41.Available Then Me.UCPTstring41 = .UCPTstring41.FormattedValue
            If .UCPTdiConfigKey0.Available Then Me.UCPTdiConfigKey0 = .UCPTdiConfigKey0.FormattedValue
            If .UCPTdiConfigKey1.Available Then Me.UCPTdiConfigKey1 = .UCPTdiConfigKey1.FormattedValue
            If .UCPTdiConfigKey2.Available Then Me.UCPTdiConfigKey2 = .UCPTdiConfigKey2.FormattedValue
            If .UCPTdiConfigKey3.Available Then Me.UCPTdiConfigKey3 = .UCPTdiConfigKey3.FormattedValue

        End With
    End Sub

    ''' <summary>
    ''' Writes the stored texts back as FormattedValuePending rather than FormattedValue, so the
    ''' values are staged on the live properties and not applied here. The same Available test is
    ''' used as in StoreProperties. A property that is available now but was not at store time
    ''' receives Nothing as its pending value.
    ''' </summary>
    Friend Sub RestoreProperties( _
                                        ByRef subMenue As LnsSubMenue _
                                                            )
        With subMenue
            ' subMenue is ByRef, but only its members are changed; the reference itself is never
            ' reassigned.
            If .UCPTfanSpdStages.Available Then .UCPTfanSpdStages.FormattedValuePending = Me.UCPTfanSpdStages
            If .SCPTsetpoint.Available Then .SCPTsetpoint.FormattedValuePending = Me.SCPTsetpoint
            If .SCPTminRnge.Available Then .SCPTminRnge.FormattedValuePending = Me.SCPTminRnge
            If .SCPTmaxRnge.Available Then .SCPTmaxRnge.FormattedValuePending = Me.SCPTmaxRnge
            If .SCPTvalueDefinition.Available Then .SCPTvalueDefinition.FormattedValuePending = Me.SCPTvalueDefinition
            If .UCPTstring40.Available Then .UCPTstring40.FormattedValuePending = Me.UCPTstring40
            If .UCPTstring41.Available Then .UCPTstring41.FormattedValuePending = Me.UCPTstring41
            If .UCPTdiConfigKey0.Available Then .UCPTdiConfigKey0.FormattedValuePending = Me.UCPTdiConfigKey0
            If .UCPTdiConfigKey1.Available Then .UCPTdiConfigKey1.FormattedValuePending = Me.UCPTdiConfigKey1
            If .UCPTdiConfigKey2.Available Then .UCPTdiConfigKey2.FormattedValuePending = Me.UCPTdiConfigKey2
            If .UCPTdiConfigKey3.Available Then .UCPTdiConfigKey3.FormattedValuePending = Me.UCPTdiConfigKey3

        End With
    End Sub

End Class


''' <summary>
''' Typed list of LnsSubMenue for one application device. The constructor fills it at once from the
''' matching device template.
''' </summary>
Public Class LnsSubMenues
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal item As LnsSubMenue)
        List.Add(item)
    End Sub

    ''' <summary>
    ''' Valid indexes run from 0 to Count - 1, so an empty list rejects every index. For example,
    ''' with Count 3, index 3 or -1 throws, and 0 to 2 removes the item and shifts later items down
    ''' by one.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        ' Check to see if there is an Object at the supplied index.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' The getter casts back from Object. Items enter only through Add and this setter, both typed
    ''' as LnsSubMenue, so the cast holds. An index outside the list is rejected by the underlying
    ''' list.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As LnsSubMenue
        Get
            Return CType(List.Item(index), LnsSubMenue)
        End Get
        Set(ByVal Value As LnsSubMenue)
            List.Item(index) = Value
        End Set
    End Property


    ''' <summary>
    ''' Same number as the inner list. Remove uses it for its range check.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property


    ''' <summary>
    ''' Builds the collection immediately from the template. On failure a message box is shown, but
    ''' the object is still created with every submenu that was added. The constructor itself gives
    ''' callers no other sign of the error.
    ''' </summary>
    Public Sub New( _
                        ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, _
                        ByRef DeviceTemplates As DeviceTemplates, _
                        ByRef Device As Device _
                                    )
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then MessageBox.Show("FEHLER IM Submenue - OBJECT")

    End Sub

    ''' <summary>
    ''' Looks up the device template by the device's program ID and creates one LnsSubMenue per
    ''' template submenu, in template order. Items are appended to whatever the list already holds,
    ''' so a second call adds a second full set of entries.
    ''' </summary>
    Public Function InitializeObject( _
                        ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, _
                        ByRef DeviceTemplates As DeviceTemplates, _
                        ByRef Device As Device _
                                    ) As Boolean

        Dim ErrorOccured As Boolean = False
        Dim dtemp As DeviceTemplate = Nothing

        Dim iSM As Integer = 0

        ' The template is chosen by ProgramId alone. The Device argument is only passed down to
        ' each submenu and plays no part in this lookup.
        dtemp = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        With dtemp.SubMenues
            For iSM = 0 To .Count - 1
                ' ConsecutiveNumber is the zero-based position in the template. For example, a
                ' template with three submenus yields 0, 1 and 2. A failure inside a single
                ' submenu makes this method return False.
                Dim NewSubMenue As New LnsSubMenue()
                ' A failure is remembered, but the loop goes on, so later submenus are still
                ' created and bound.
                If Not NewSubMenue.InitializeObject(AppDevice, .Item(iSM), iSM, Device) Then ErrorOccured = True
                ' Added even when its initialization failed. On an initially empty list, Count
                ' therefore equals the template's submenu count, and each list index equals the
                ' submenu's ConsecutiveNumber.
                Me.Add(NewSubMenue)
            Next
        End With

        ' False if any submenu reported a failure. A template with no submenus leaves the list
        ' unchanged and gives True.
        If ErrorOccured Then
            Return False
        Else
            Return True
        End If
    End Function
End Class


''' <summary>
''' Serializable typed list of XmlSubMenue snapshots. It mirrors LnsSubMenues in Add, Remove, Item
''' and Count, but has no template-driven filling, so callers add and order the entries themselves.
''' </summary>
<Serializable()> _
Public Class XmlSubMenues
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' No check for Nothing or duplicates here; the same snapshot can be added more than once.
    ''' </summary>
    Public Sub Add(ByVal item As XmlSubMenue)
        List.Add(item)
    End Sub

    ''' <summary>
    ''' Same range rule as LnsSubMenues.Remove: only 0 to Count - 1 is accepted.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        ' Check to see if there is an Object at the supplied index.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' The cast holds because only XmlSubMenue instances enter through Add and this setter.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As XmlSubMenue
        Get
            Return CType(List.Item(index), XmlSubMenue)
        End Get
        Set(ByVal Value As XmlSubMenue)
            List.Item(index) = Value
        End Set
    End Property


    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property


    ''' <summary>
    ''' Starts empty; all entries come from Add or the Item setter.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
