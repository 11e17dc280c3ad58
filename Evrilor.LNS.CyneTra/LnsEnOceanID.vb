' Binds an EnOcean ID object of a device to its live LNS counterparts: the LonMark object plus two
' output network variables. InitializeObject finds the device template by the app device's program
' ID, binds the LonMark object from the template's EnOceanID entry, then binds both network
' variables from that same entry. The getters create empty wrappers on first access, and each
' network variable wrapper is built around the shared LonMark wrapper held in mlmo.
Option Strict On
Option Explicit On

Imports Echelon.LNS

''' <summary>
''' EnOceanID Zugriffsklasse
''' </summary>
Public Class LnsEnOceanID

    Private mlmo As LnsLonMarkObject = Nothing
    Private mnvaNvoStcEnOceanID As LnsNetworkVariable = Nothing
    Private mnvaNvoLearnID As LnsNetworkVariable = Nothing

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
    ''' Passes the field mlmo, not the LonMarkObject property, so this wrapper receives the LonMark
    ''' wrapper only if LonMarkObject was read or set before this getter's first call.
    ''' </summary>
    Public Property nvoStcEnOceanID() As LnsNetworkVariable
        Get
            If mnvaNvoStcEnOceanID Is Nothing Then mnvaNvoStcEnOceanID = New LnsNetworkVariable(mlmo)
            Return mnvaNvoStcEnOceanID
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoStcEnOceanID = value
        End Set
    End Property

    Public Property nvoLearnID() As LnsNetworkVariable
        Get
            If mnvaNvoLearnID Is Nothing Then mnvaNvoLearnID = New LnsNetworkVariable(mlmo)
            Return mnvaNvoLearnID
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoLearnID = value
        End Set
    End Property


    '''<summary>
    ''' Konstruktor
    ''' </summary>
    Sub New()
    End Sub


    Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
        End If
    End Sub


    ''' <summary>
    ''' Tries every binding even after one fails, so a False result can leave some members bound and
    ''' others not.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim error_ As Boolean
        Dim DeviceTemplate As DeviceTemplate = Nothing

        error_ = False

        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        ' Must come before the network variable getters below, because reading LonMarkObject here
        ' creates the mlmo they pass on.
        If Not LonMarkObject.GetObject(AppDevice, DeviceTemplate.EnOceanID, Device) Then
            error_ = True
        End If

        'Netzwerk-Variablen übernehmen
        With DeviceTemplate.EnOceanID

            If Not nvoStcEnOceanID.GetObject(AppDevice, .nvoStcEnOceanID) Then
                error_ = True
            End If

            If Not nvoLearnID.GetObject(AppDevice, .nvoLearnID) Then
                error_ = True
            End If

        End With

        If error_ = True Then
            Return False
        End If

        Return True

    End Function


End Class
