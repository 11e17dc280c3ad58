' Wraps the LEDs of a device for LNS access and for saving their settings. LnsLeds looks up the
' device template by program ID and creates one LnsLed per LED in that template, each bound to its
' LonMark object, two input network variables and a configuration property. XmlLed holds the
' configuration's formatted value as a string so it can be serialized: StoreProperties copies it
' out, and RestoreProperties writes it back as a pending value. XmlLeds is the serializable list
' of such snapshots.
Option Strict On
Option Explicit On

Imports Echelon.LNS

''' <summary>
''' Led Zugriffsklasse
''' </summary>
Public Class LnsLed

    Private mlmo As LnsLonMarkObject = Nothing
    Private mnvaNviLed_sw As LnsNetworkVariable = Nothing
    Private mnvaNviLed_occ As LnsNetworkVariable = Nothing
    Private mcprUCPTledConfig As LnsConfigProperty = Nothing

    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            If mlmo Is Nothing Then mlmo = New LnsLonMarkObject()
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other wrapper getters, this one hands over mlmo as it is at first access, so
    ''' LonMarkObject has to be touched first, as InitializeObject does.
    ''' </summary>
    Public Property nviLED_sw() As LnsNetworkVariable
        Get
            If mnvaNviLed_sw Is Nothing Then mnvaNviLed_sw = New LnsNetworkVariable(mlmo)
            Return mnvaNviLed_sw
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviLed_sw = value
        End Set
    End Property
    Public Property nviLED_occ() As LnsNetworkVariable
        Get
            If mnvaNviLed_occ Is Nothing Then mnvaNviLed_occ = New LnsNetworkVariable(mlmo)
            Return mnvaNviLed_occ
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviLed_occ = value
        End Set
    End Property

    Public Property UCPTledConfig() As LnsConfigProperty
        Get
            If mcprUCPTledConfig Is Nothing Then mcprUCPTledConfig = New LnsConfigProperty(mlmo)
            Return mcprUCPTledConfig
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTledConfig = value
        End Set
    End Property

    '<summary>
    ' Konstruktor
    ' </summary>
    Sub New()
    End Sub


    ''' <summary>
    ''' Binds the LonMark object first, then its members from the template LED; every step is
    ''' attempted, and any failure makes the result False.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef Led As Evrilor.LNS.Led, ByVal ConsecutiveNumber As Integer, ByRef Device As Device) As Boolean
        Dim error_ As Boolean

        error_ = False

        If Not LonMarkObject.GetObject(AppDevice, Led, Device) Then
            error_ = True
        End If

        ' Set even when binding fails, so each wrapper keeps its position in the template's LED
        ' list.
        LonMarkObject.ConsecutiveNumber = ConsecutiveNumber


        With Led

            If Not nviLED_sw.GetObject(AppDevice, .nviLED_sw) Then
                error_ = True
            End If

            If Not nviLED_occ.GetObject(AppDevice, .nviLED_occ) Then
                error_ = True
            End If

            If Not UCPTledConfig.GetObject(AppDevice, .UCPTledConfig) Then
                error_ = True
            End If

        End With

        If error_ = True Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies the checked flag of the configuration property alone; the network variables are left
    ''' as they are.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsLed)
        UCPTledConfig.CopyParameterCheckedFlag(orgObject.UCPTledConfig)
    End Sub
End Class

<Serializable()> _
Public Class XmlLed

    ''' <summary>
    ''' Stays Nothing unless StoreProperties found the configuration property available.
    ''' </summary>
    Private mstrUCPTledConfig As String = Nothing
    Public Property UCPTledConfig() As String
        Get
            Return mstrUCPTledConfig
        End Get
        Set(ByVal value As String)
            mstrUCPTledConfig = value
        End Set
    End Property

    Friend Sub StoreProperties(ByVal led As LnsLed)
        With led
            If .UCPTledConfig.Available Then UCPTledConfig = .UCPTledConfig.FormattedValue
        End With
    End Sub

    Friend Sub RestoreProperties(ByVal led As LnsLed)
        With led
            ' Writes to the pending value, not the current one, and only when the property is
            ' available on this device.
            If .UCPTledConfig.Available Then .UCPTledConfig.FormattedValuePending = UCPTledConfig
        End With
    End Sub

End Class

''' <summary>
''' Collection für LnsLeds
''' </summary>
Public Class LnsLeds
    Inherits System.Collections.CollectionBase


    Public Sub Add(ByVal item As LnsLed)
        Me.List.Add(item)
    End Sub
    Public Sub Remove(ByVal index As Integer)
        ' Valid indexes run from 0 to Count - 1: with three items, index 3 or -1 throws instead of
        ' reaching RemoveAt.
        If index > (Me.Count - 1) Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else : Me.List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As LnsLed
        Get
            Return CType(Me.List.Item(index), LnsLed)
        End Get
        Set(ByVal value As LnsLed)
            Me.List.Item(index) = value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.List.Count
        End Get
    End Property

    ''' <summary>
    ''' Konstruktor mit Objektinitialisierung
    ''' </summary>
    Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        ' Failure is shown to the user but does not stop construction; the collection keeps every
        ' LED created, bound or not.
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
            MessageBox.Show("FEHLER IM NODEOBJECT")
        End If
    End Sub


    ''' <summary>
    ''' Initialisiert alle Leds-Objekte einer DeviceTemplate
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim error_ As Boolean
        Dim DeviceTemplate As DeviceTemplate = Nothing
        Dim cnt As Integer = 0

        error_ = False

        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        With DeviceTemplate.Leds

            ' The loop counter becomes the LED's ConsecutiveNumber, so the third template LED gets
            ' 2. An empty Leds list leaves the collection empty and returns True.
            For cnt = 0 To .Count - 1
                Dim NewLed As New LnsLed()
                If Not NewLed.InitializeObject(AppDevice, .Item(cnt), cnt, Device) Then error_ = True
                ' Added even when binding failed, so the collection's indexes always match the
                ' template's.
                Me.Add(NewLed)
            Next cnt


        End With

        If error_ = True Then
            Return False
        End If

        Return True

    End Function

End Class

''' <summary>
''' Collection für Leds für xml Serialisierung
''' </summary>
<Serializable()> _
Public Class XmlLeds
    Inherits System.Collections.CollectionBase


    Public Sub Add(ByVal item As XmlLed)
        Me.List.Add(item)
    End Sub
    Public Sub Remove(ByVal index As Integer)
        ' Same bounds rule as LnsLeds.Remove.
        If index > (Me.Count - 1) Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else : Me.List.RemoveAt(index)
        End If
    End Sub

    Default Public Property Item(ByVal index As Integer) As XmlLed
        Get
            Return CType(Me.List.Item(index), XmlLed)
        End Get
        Set(ByVal value As XmlLed)
            Me.List.Item(index) = value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.List.Count
        End Get
    End Property
End Class
