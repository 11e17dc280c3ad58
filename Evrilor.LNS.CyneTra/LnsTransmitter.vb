' Wraps the transmitters a device template describes for an LcaAppDevice. LnsTransmitter binds one
' transmitter's object, four input network variables and five configuration properties.
' XmlTransmitter keeps those five configuration values as strings so they can be serialized, and
' two collection classes hold lists of each. The LnsTransmitters constructor looks up the template
' by the device's program ID and builds one initialized LnsTransmitter per template transmitter,
' keeping all of them even when some fail. Configuration values move from a live LnsTransmitter
' into XmlTransmitter through StoreProperties and back as pending values through
' RestoreProperties, in both directions only for properties reported as available.
Imports System.String

Public Class LnsTransmitter

#Region "Member Variables"
    ''' <summary>
    ''' Every lazy getter below hands this field, not the LonMarkObject property, to its new network
    ''' variable or config property, so the object must exist before the first of those getters
    ''' runs.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    Private mnvaNviHVACTemp As LnsNetworkVariable = Nothing
    Private mnvaNviSetpoint As LnsNetworkVariable = Nothing
    Private mnvanviMultiIn_1 As LnsNetworkVariable = Nothing
    Private mnvanviMultiIn_2 As LnsNetworkVariable = Nothing
    Private mcprUCPTenoceanID As LnsConfigProperty = Nothing
    Private mcprUCPTdeviceType As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig As LnsConfigProperty = Nothing
    Private mcprSCPTminRnge As LnsConfigProperty = Nothing
    Private mcprSCPTmaxRnge As LnsConfigProperty = Nothing
#End Region

#Region "Properties"
    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            ' Lazily created; InitializeObject reads this first, which guarantees mlmo is set
            ' before the member getters use it.
            If mlmo Is Nothing Then mlmo = New LnsLonMarkObject
            Return mlmo
        End Get
        Set(ByVal Value As LnsLonMarkObject)
            mlmo = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other members, built on first read with whatever mlmo holds at that moment and kept
    ''' afterwards.
    ''' </summary>
    Public Property nviHVACTemp() As LnsNetworkVariable
        Get
            If mnvaNviHVACTemp Is Nothing Then
                mnvaNviHVACTemp = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviHVACTemp
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvaNviHVACTemp = Value
        End Set
    End Property

    Public Property nviSetpoint() As LnsNetworkVariable
        Get
            If mnvaNviSetpoint Is Nothing Then
                mnvaNviSetpoint = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSetpoint
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvaNviSetpoint = Value
        End Set
    End Property

    Public Property nviMultiIn_1() As LnsNetworkVariable
        Get
            If mnvanviMultiIn_1 Is Nothing Then
                mnvanviMultiIn_1 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvanviMultiIn_1
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvanviMultiIn_1 = Value
        End Set
    End Property

    Public Property nviMultiIn_2() As LnsNetworkVariable
        Get
            If mnvanviMultiIn_2 Is Nothing Then
                mnvanviMultiIn_2 = New LnsNetworkVariable(mlmo)
            End If
            Return mnvanviMultiIn_2
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvanviMultiIn_2 = Value
        End Set
    End Property

    Public Property UCPTenoceanID() As LnsConfigProperty
        Get
            If mcprUCPTenoceanID Is Nothing Then
                mcprUCPTenoceanID = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTenoceanID
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprUCPTenoceanID = Value
        End Set
    End Property

    Public Property UCPTdeviceType() As LnsConfigProperty
        Get
            If mcprUCPTdeviceType Is Nothing Then
                mcprUCPTdeviceType = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdeviceType
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprUCPTdeviceType = Value
        End Set
    End Property

    Public Property UCPTdiConfig() As LnsConfigProperty
        Get
            If mcprUCPTdiConfig Is Nothing Then
                mcprUCPTdiConfig = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdiConfig
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprUCPTdiConfig = Value
        End Set
    End Property

    Public Property SCPTminRnge() As LnsConfigProperty
        Get
            If mcprSCPTminRnge Is Nothing Then
                mcprSCPTminRnge = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTminRnge
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprSCPTminRnge = Value
        End Set
    End Property

    Public Property SCPTmaxRnge() As LnsConfigProperty
        Get
            If mcprSCPTmaxRnge Is Nothing Then
                mcprSCPTmaxRnge = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxRnge
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprSCPTmaxRnge = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    Sub New()
    End Sub
#End Region

#Region "InitializeObject"
    ''' <summary>
    ''' Binds this wrapper to one template transmitter. Every GetObject call is made even after an
    ''' earlier one fails, so all members are attempted; the result is False if any of the ten calls
    ''' failed. Unlike the switch wrapper, no position number is recorded.
    ''' </summary>
    Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef [Transmitter] As Transmitter, ByRef Device As Device) As Boolean
        Dim errFlag As Boolean = False ' Flag for fatal error.

        ' Must come before the With block: it creates mlmo, which the member getters pass to each
        ' new object.
        If Not LonMarkObject.GetObject(AppDevice, [Transmitter], Device) Then
            errFlag = True
        End If

        ' Each line pairs a member of this wrapper with the same-named member of the template
        ' transmitter.
        With [Transmitter]
            If Not nviHVACTemp.GetObject(AppDevice, .nviHVACTemp) Then errFlag = True
            If Not nviSetpoint.GetObject(AppDevice, .nviSetpoint) Then errFlag = True
            If Not nviMultiIn_1.GetObject(AppDevice, .nviMultiIn_1) Then errFlag = True
            If Not nviMultiIn_2.GetObject(AppDevice, .nviMultiIn_2) Then errFlag = True
            If Not UCPTenoceanID.GetObject(AppDevice, .UCPTenoceanID) Then errFlag = True
            If Not UCPTdeviceType.GetObject(AppDevice, .UCPTdeviceType) Then errFlag = True
            If Not UCPTdiConfig.GetObject(AppDevice, .UCPTdiConfig) Then errFlag = True
            If Not SCPTminRnge.GetObject(AppDevice, .SCPTminRnge) Then errFlag = True
            If Not SCPTmaxRnge.GetObject(AppDevice, .SCPTmaxRnge) Then errFlag = True

        End With

        ' Failure is reported only through the return value; members already bound stay bound.
        If errFlag Then
            InitializeObject = False
            Exit Function
        Else
            InitializeObject = True
        End If
    End Function
#End Region

#Region "Copy Checked Flags"
    ''' <summary>
    ''' Copies checked flags from orgObject for all five configuration properties and for the two
    ''' multi-input network variables; nviHVACTemp and nviSetpoint keep their own flags.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsTransmitter)
        UCPTenoceanID.CopyParameterCheckedFlag(orgObject.UCPTenoceanID)
        UCPTdeviceType.CopyParameterCheckedFlag(orgObject.UCPTdeviceType)
        UCPTdiConfig.CopyParameterCheckedFlag(orgObject.UCPTdiConfig)
        SCPTminRnge.CopyParameterCheckedFlag(orgObject.SCPTminRnge)
        SCPTmaxRnge.CopyParameterCheckedFlag(orgObject.SCPTmaxRnge)

        ' Network variables use a separate copy method from configuration properties.
        nviMultiIn_1.CopyNetworkVariableCheckedFlag(orgObject.nviMultiIn_1)
        nviMultiIn_2.CopyNetworkVariableCheckedFlag(orgObject.nviMultiIn_2)
    End Sub

#End Region

End Class

#Region "XmlTransmitter"
''' <summary>
''' Serializable snapshot of one transmitter's five configuration values as formatted strings; each
''' stays Nothing until a matching available property is stored.
''' </summary>
<Serializable()> _
Public Class XmlTransmitter

#Region "Member Variables"
    Private mstrUCPTdeviceType As String = Nothing
    Private mstrUCPTenoceanID As String = Nothing
    Private mstrSCPTminRnge As String = Nothing
    Private mstrSCPTmaxRnge As String = Nothing
    Private mstrUCPTdiConfig As String = Nothing
#End Region

#Region "Properties"
    Public Property UCPTdeviceType() As String
        Get
            Return mstrUCPTdeviceType
        End Get
        Set(ByVal Value As String)
            mstrUCPTdeviceType = Value
        End Set
    End Property

    Public Property UCPTenoceanID() As String
        Get
            Return mstrUCPTenoceanID
        End Get
        Set(ByVal Value As String)
            mstrUCPTenoceanID = Value
        End Set
    End Property

    Public Property SCPTminRnge() As String
        Get
            Return mstrSCPTminRnge
        End Get
        Set(ByVal Value As String)
            mstrSCPTminRnge = Value
        End Set
    End Property

    Public Property SCPTmaxRnge() As String
        Get
            Return mstrSCPTmaxRnge
        End Get
        Set(ByVal Value As String)
            mstrSCPTmaxRnge = Value
        End Set
    End Property

    Public Property UCPTdiConfig() As String
        Get
            Return mstrUCPTdiConfig
        End Get
        Set(ByVal Value As String)
            mstrUCPTdiConfig = Value
        End Set
    End Property
#End Region

#Region "Store/Restore Properties"
#Region "Store Properties"
    Friend Sub StoreProperties(ByVal [transmitter] As LnsTransmitter)
        With [transmitter]
            ' Each value is copied only when the property reports itself available; otherwise the
            ' earlier string, or Nothing, stays in place.
            If .UCPTdeviceType.Available Then UCPTdeviceType = .UCPTdeviceType.FormattedValue
            If .UCPTenoceanID.Available Then UCPTenoceanID = .UCPTenoceanID.FormattedValue
            If .SCPTminRnge.Available Then SCPTminRnge = .SCPTminRnge.FormattedValue
            If .SCPTmaxRnge.Available Then SCPTmaxRnge = .SCPTmaxRnge.FormattedValue
            If .UCPTdiConfig.Available Then UCPTdiConfig = .UCPTdiConfig.FormattedValue

        End With
    End Sub
#End Region

#Region "Restore Properties"
    Friend Sub RestoreProperties(ByVal [transmitter] As LnsTransmitter)
        With [transmitter]
            ' Values are staged in FormattedValuePending, not written to FormattedValue; a Nothing
            ' string is passed on unchanged to an available property.
            If .UCPTdeviceType.Available Then .UCPTdeviceType.FormattedValuePending = UCPTdeviceType
            If .UCPTenoceanID.Available Then .UCPTenoceanID.FormattedValuePending = UCPTenoceanID
            If .SCPTminRnge.Available Then .SCPTminRnge.FormattedValuePending = SCPTminRnge
            If .SCPTmaxRnge.Available Then .SCPTmaxRnge.FormattedValuePending = SCPTmaxRnge
            If .UCPTdiConfig.Available Then .UCPTdiConfig.FormattedValuePending = UCPTdiConfig

        End With
    End Sub
#End Region

#End Region

End Class
#End Region

#Region "LnsTransmitters"
''' <summary>
''' Typed list of LnsTransmitter built from a device's template.
''' </summary>
Public Class LnsTransmitters

    Inherits System.Collections.CollectionBase

#Region "Methods and Properties"
    Public Sub Add(ByVal item As LnsTransmitter)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Valid indexes run from 0 to Count - 1; for example with two items, index 2 or -1 throws
        ' before RemoveAt is called.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' The getter casts the stored item back to LnsTransmitter.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As LnsTransmitter
        Get
            Return CType(List(index), LnsTransmitter)
        End Get
        Set(ByVal Value As LnsTransmitter)
            List(index) = Value
        End Set
    End Property


    Public ReadOnly Property Count() As Integer
        Get
            Count = List.Count()
        End Get
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' When initialization fails the constructor only shows a message box; the collection still
    ''' holds every transmitter that was built, including the ones that failed.
    ''' </summary>
    Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
            System.Windows.Forms.MessageBox.Show("FEHLER IM NODEOBJECT")
        End If
    End Sub
#End Region

#Region "InitializeObject"
    Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim DeviceTemplate As DeviceTemplate = Nothing
        Dim errFlag As Boolean = False
        Dim Index As Integer = 0


        ' The device's program ID selects the template, and its Transmitters list decides how many
        ' wrappers are created.
        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)
        With DeviceTemplate.Transmitters
            For Index = 0 To .Count - 1
                Dim NewTransmitter As LnsTransmitter = New LnsTransmitter()
                ' A failing transmitter is still added: with three template transmitters where the
                ' first fails, the collection ends with three items and InitializeObject returns
                ' False.
                If Not NewTransmitter.InitializeObject(AppDevice, .Item(Index), Device) Then errFlag = True
                Me.Add(NewTransmitter)
            Next
        End With

        If errFlag Then
            InitializeObject = False
            Exit Function
        Else
            InitializeObject = True
        End If
    End Function
#End Region
End Class
#End Region

#Region "XmlTransmitters"
''' <summary>
''' Serializable list of XmlTransmitter snapshots.
''' </summary>
<Serializable()> _
Public Class XmlTransmitters
    Inherits System.Collections.CollectionBase

#Region "Methods and Properties"
    Public Sub Add(ByVal item As XmlTransmitter)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Same bounds rule as LnsTransmitters.Remove: index must lie in 0 through Count - 1.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' The getter casts the stored item back to XmlTransmitter.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As XmlTransmitter
        Get
            Return CType(List(index), XmlTransmitter)
        End Get
        Set(ByVal Value As XmlTransmitter)
            List(index) = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Count = List.Count()
        End Get
    End Property
#End Region

End Class
#End Region
