' Wraps the switches a device template describes for an LcaAppDevice. LnsSwitch binds one switch's
' object, its three network variables and two configuration properties. XmlSwitch keeps the two
' configuration values as strings for serialization, and the two collection classes hold lists of
' each. The LnsSwitchs constructor drives setup: it looks up the template by the device's program
' ID and builds and initializes one LnsSwitch per template switch. XmlSwitch.StoreProperties reads
' formatted values out of an initialized LnsSwitch, and RestoreProperties writes them back as
' pending values, each only for properties reported as available.
Imports System
Imports System.String

Public Class LnsSwitch

#Region "Member Variables"
    ''' <summary>
    ''' Shared by the lazy getters below: each passes this field, not the LonMarkObject property, to
    ''' the new network variable or config property, so LonMarkObject must be read first or they are
    ''' built with Nothing.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    Private mnvaNvoSwitch As LnsNetworkVariable = Nothing
    Private mnvaNvoSetting As LnsNetworkVariable = Nothing
    Private mnvaNviSwitchFb As LnsNetworkVariable = Nothing
    Private mcprSCPTmaxOut As LnsConfigProperty = Nothing
    Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
#End Region

#Region "Properties"
    ''' <summary>
    ''' Created on first read, so callers never get Nothing unless Nothing was assigned through the
    ''' setter.
    ''' </summary>
    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject
            End If
            Return mlmo
        End Get
        Set(ByVal Value As LnsLonMarkObject)
            mlmo = Value
        End Set
    End Property

    Public Property nvoSwitch() As LnsNetworkVariable
        Get
            If mnvaNvoSwitch Is Nothing Then
                mnvaNvoSwitch = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSwitch
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvaNvoSwitch = Value
        End Set
    End Property

    Public Property nvoSetting() As LnsNetworkVariable
        Get
            If mnvaNvoSetting Is Nothing Then
                mnvaNvoSetting = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSetting
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvaNvoSetting = Value
        End Set
    End Property

    Public Property nviSwitchFb() As LnsNetworkVariable
        Get
            If mnvaNviSwitchFb Is Nothing Then
                mnvaNviSwitchFb = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSwitchFb
        End Get
        Set(ByVal Value As LnsNetworkVariable)
            mnvaNviSwitchFb = Value
        End Set
    End Property

    Public Property SCPTmaxOut() As LnsConfigProperty
        Get
            If mcprSCPTmaxOut Is Nothing Then
                mcprSCPTmaxOut = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxOut
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprSCPTmaxOut = Value
        End Set
    End Property

    Public Property SCPTmaxSendTime() As LnsConfigProperty
        Get
            If mcprSCPTmaxSendTime Is Nothing Then
                mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxSendTime
        End Get
        Set(ByVal Value As LnsConfigProperty)
            mcprSCPTmaxSendTime = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    Sub New()
    End Sub
#End Region

#Region "InitializeObject"
    ''' <summary>
    ''' Binds this wrapper to one template switch and reads every member even after one fails, so
    ''' all are attempted; returns False if any GetObject call failed. ConsecutiveNumber is the
    ''' switch's zero-based position in the template's list.
    ''' </summary>
    Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef [Switch] As Switch, ByVal ConsecutiveNumber As Integer, ByRef Device As Device) As Boolean
        Dim errFlag As Boolean = False ' Flag for fatal error.

        ' Reading LonMarkObject here creates mlmo before the member getters below run, so each of
        ' them receives this object.
        If Not LonMarkObject.GetObject(AppDevice, [Switch], Device) Then
            errFlag = True
        End If
        ' Set even when GetObject above failed.
        LonMarkObject.ConsecutiveNumber = ConsecutiveNumber

        With [Switch]
            If Not nvoSwitch.GetObject(AppDevice, .nvoSwitch) Then errFlag = True
            If Not nvoSetting.GetObject(AppDevice, .nvoSetting) Then errFlag = True
            If Not nviSwitchFb.GetObject(AppDevice, .nviSwitchFb) Then errFlag = True
            If Not SCPTmaxOut.GetObject(AppDevice, .SCPTmaxOut) Then errFlag = True
            If Not SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) Then errFlag = True

        End With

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
    ''' Copies only the checked flags of the two configuration properties from orgObject; the
    ''' network variables keep their own flags.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsSwitch)
        SCPTmaxOut.CopyParameterCheckedFlag(orgObject.SCPTmaxOut)
        SCPTmaxSendTime.CopyParameterCheckedFlag(orgObject.SCPTmaxSendTime)
    End Sub

#End Region

End Class

#Region "XmlSwitch"
''' <summary>
''' Serializable snapshot of one switch's configuration values as formatted strings; a field stays
''' Nothing until StoreProperties finds the matching property available.
''' </summary>
<Serializable()> _
Public Class XmlSwitch

#Region "Member Variables"
    Private mstrSCPTmaxSendTime As String = Nothing
    Private mstrSCPTmaxOut As String = Nothing
#End Region

#Region "Properties"
    Public Property SCPTmaxSendTime() As String
        Get
            Return mstrSCPTmaxSendTime
        End Get
        Set(ByVal Value As String)
            mstrSCPTmaxSendTime = Value
        End Set
    End Property

    Public Property SCPTmaxOut() As String
        Get
            Return mstrSCPTmaxOut
        End Get
        Set(ByVal Value As String)
            mstrSCPTmaxOut = Value
        End Set
    End Property
#End Region

#Region "Store/Restore Properties"
#Region "Store Properties"
    Friend Sub StoreProperties(ByVal [switch] As LnsSwitch)
        With [switch]
            ' An unavailable property leaves the stored string unchanged, so an earlier value or
            ' Nothing remains.
            If .SCPTmaxSendTime.Available Then SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue
            If .SCPTmaxOut.Available Then SCPTmaxOut = .SCPTmaxOut.FormattedValue

        End With
    End Sub
#End Region

#Region "Restore Properties"
    Friend Sub RestoreProperties(ByVal [switch] As LnsSwitch)
        With [switch]
            ' Values go to FormattedValuePending, not FormattedValue; a Nothing string is passed
            ' through as it is.
            If .SCPTmaxSendTime.Available Then .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            If .SCPTmaxOut.Available Then .SCPTmaxOut.FormattedValuePending = SCPTmaxOut
        End With
    End Sub
#End Region
#End Region

End Class
#End Region

#Region "LnsSwitches"
Public Class LnsSwitchs
    Inherits System.Collections.CollectionBase

#Region "Methods and Properties"
    Public Sub Add(ByVal item As LnsSwitch)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Valid indexes are 0 through Count - 1; with three items, index 3 or -1 throws before
        ' RemoveAt is reached.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As LnsSwitch
        Get
            Return CType(List(index), LnsSwitch)
        End Get
        Set(ByVal Value As LnsSwitch)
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
    ''' A failed initialization only shows a message box; the collection still keeps every switch
    ''' that was built.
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

        ' The template is chosen by the device's program ID, and its Switchs list decides how many
        ' wrappers are made.
        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)
        With DeviceTemplate.Switchs
            For Index = 0 To .Count - 1
                Dim NewSwitch As New LnsSwitch()
                ' Example: a template with three switches gives ConsecutiveNumber 0, 1 and 2; if
                ' the second fails, all three are still added and the result is False.
                If Not NewSwitch.InitializeObject(AppDevice, .Item(Index), Index, Device) Then errFlag = True
                Me.Add(NewSwitch)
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

#Region "XmlSwitchs"
''' <summary>
''' Serializable list of XmlSwitch snapshots, with the same bounds rule on Remove as LnsSwitchs.
''' </summary>
<Serializable()> _
Public Class XmlSwitchs
    Inherits System.Collections.CollectionBase

#Region "Methods and Properties"
    Public Sub Add(ByVal item As XmlSwitch)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As XmlSwitch
        Get
            Return CType(List(index), XmlSwitch)
        End Get
        Set(ByVal Value As XmlSwitch)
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
