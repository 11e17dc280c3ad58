Option Strict On
Option Explicit On

Imports Echelon.LNS

''' <summary>
''' Main Zugriffsklasse
''' </summary>
Public Class LnsMain

    ''' <summary>
    ''' All child wrappers below are created from this field on first read, so LonMarkObject
    ''' must be read or set before any of them. InitializeObject does that through its first
    ''' GetObject call. Replacing LonMarkObject later does not rebuild children already created.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    ''' <summary>
    ''' Each configuration-property wrapper stays Nothing until its property is first read. The
    ''' getter then builds it from whatever mlmo holds at that moment, and later reads return the
    ''' same instance.
    ''' </summary>
    Private mcprUCPTcleanTime As LnsConfigProperty = Nothing
    Private mcprSCPTminSendTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' The six numbered digital-input settings are handled identically: InitializeObject binds each
    ''' one to the template member of the same name, and CopyParameterCheckedFlags copies each one's
    ''' check flag.
    ''' </summary>
    Private mcprUCPTdiConfig0 As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig1 As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig2 As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig3 As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig4 As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig5 As LnsConfigProperty = Nothing

    ''' <summary>
    ''' Input network-variable wrappers. InitializeObject binds each one from the member of
    ''' DeviceTemplate.Main that has the same name.
    ''' </summary>
    Private mnvaNviOutTemp As LnsNetworkVariable = Nothing
    Private mnvaNviSymbols As LnsNetworkVariable = Nothing
    Private mnvaNviOccupancy As LnsNetworkVariable = Nothing
    Private mnvaNviCleaner As LnsNetworkVariable = Nothing

    ''' <summary>
    ''' Output network-variable wrappers. They are bound the same way as the inputs, and a failure
    ''' on any one of them makes InitializeObject return False.
    ''' </summary>
    Private mnvaNvoKeys As LnsNetworkVariable = Nothing
    Private mnvaNvoCleaner As LnsNetworkVariable = Nothing
    Private mnvaNvoOccupEffect As LnsNetworkVariable = Nothing
    Private mnvaNvoSubMenue As LnsNetworkVariable = Nothing
    Private mnvaNvoRoomTemp As LnsNetworkVariable = Nothing
    Private mnvaNvoRoomHum As LnsNetworkVariable = Nothing


    ''' <summary>
    ''' The getter never returns Nothing. On first read, or after Nothing was assigned, it creates
    ''' an empty LnsLonMarkObject and stores it in mlmo. Only from then on do newly built child
    ''' wrappers get a non-Nothing object.
    ''' </summary>
    Public Property LonMarkObject As LnsLonMarkObject
        Get
            If mlmo Is Nothing Then mlmo = New LnsLonMarkObject()
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            ' Assigning here changes only what children built later receive. Children that already
            ' exist keep the object they were built with.
            mlmo = value
        End Set
    End Property
    Public Property UCPTcleanTime As LnsConfigProperty
        Get
            ' Assigning Nothing through the setter only empties the field. The next read builds a
            ' fresh, unbound wrapper around the current mlmo.
            If mcprUCPTcleanTime Is Nothing Then mcprUCPTcleanTime = New LnsConfigProperty(mlmo)
            Return mcprUCPTcleanTime
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTcleanTime = value
        End Set
    End Property
    Public Property SCPTminSendTime As LnsConfigProperty
        Get
            If mcprSCPTminSendTime Is Nothing Then mcprSCPTminSendTime = New LnsConfigProperty(mlmo)
            Return mcprSCPTminSendTime
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTminSendTime = value
        End Set
    End Property
    Public Property UCPTdiConfig0 As LnsConfigProperty
        Get
            ' Each numbered getter follows the same lazy pattern, so reading UCPTdiConfig3 before
            ' InitializeObject returns an unbound wrapper rather than Nothing.
            If mcprUCPTdiConfig0 Is Nothing Then mcprUCPTdiConfig0 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig0
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig0 = value
        End Set
    End Property
    Public Property UCPTdiConfig1 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig1 Is Nothing Then mcprUCPTdiConfig1 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig1
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig1 = value
        End Set
    End Property
    Public Property UCPTdiConfig2 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig2 Is Nothing Then mcprUCPTdiConfig2 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig2
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig2 = value
        End Set
    End Property
    Public Property UCPTdiConfig3 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig3 Is Nothing Then mcprUCPTdiConfig3 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig3
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig3 = value
        End Set
    End Property

    Public Property UCPTdiConfig4 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig4 Is Nothing Then mcprUCPTdiConfig4 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig4
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig4 = value
        End Set
    End Property

    Public Property UCPTdiConfig5 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig5 Is Nothing Then mcprUCPTdiConfig5 = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig5
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig5 = value
        End Set
    End Property

    Public Property nviOutTemp() As LnsNetworkVariable
        Get
            ' Network-variable getters behave like the configuration ones: they are created on
            ' demand around mlmo and then cached.
            If mnvaNviOutTemp Is Nothing Then mnvaNviOutTemp = New LnsNetworkVariable(mlmo)
            Return mnvaNviOutTemp
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviOutTemp = value
        End Set
    End Property

    Public Property nviSymbols() As LnsNetworkVariable
        Get
            If mnvaNviSymbols Is Nothing Then mnvaNviSymbols = New LnsNetworkVariable(mlmo)
            Return mnvaNviSymbols
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviSymbols = value
        End Set
    End Property

    Public Property nviOccupancy() As LnsNetworkVariable
        Get
            If mnvaNviOccupancy Is Nothing Then mnvaNviOccupancy = New LnsNetworkVariable(mlmo)
            Return mnvaNviOccupancy
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviOccupancy = value
        End Set
    End Property
    Public Property nviCleaner() As LnsNetworkVariable
        Get
            If mnvaNviCleaner Is Nothing Then mnvaNviCleaner = New LnsNetworkVariable(mlmo)
            Return mnvaNviCleaner
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviCleaner = value
        End Set
    End Property

    Public Property nvoKeys As LnsNetworkVariable
        Get
            ' The output wrappers share the same function-block object as the inputs, because
            ' every one of them is built from the single mlmo field.
            If mnvaNvoKeys Is Nothing Then mnvaNvoKeys = New LnsNetworkVariable(mlmo)
            Return mnvaNvoKeys
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoKeys = value
        End Set
    End Property
    Public Property nvoCleaner As LnsNetworkVariable
        Get
            If mnvaNvoCleaner Is Nothing Then mnvaNvoCleaner = New LnsNetworkVariable(mlmo)
            Return mnvaNvoCleaner
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoCleaner = value
        End Set
    End Property
    Public Property nvoOccupEffect As LnsNetworkVariable
        Get
            If mnvaNvoOccupEffect Is Nothing Then mnvaNvoOccupEffect = New LnsNetworkVariable(mlmo)
            Return mnvaNvoOccupEffect
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoOccupEffect = value
        End Set
    End Property
    Public Property nvoSubMenue As LnsNetworkVariable
        Get
            If mnvaNvoSubMenue Is Nothing Then mnvaNvoSubMenue = New LnsNetworkVariable(mlmo)
            Return mnvaNvoSubMenue
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoSubMenue = value
        End Set
    End Property
    Public Property nvoRoomTemp As LnsNetworkVariable
        Get
            If mnvaNvoRoomTemp Is Nothing Then mnvaNvoRoomTemp = New LnsNetworkVariable(mlmo)
            Return mnvaNvoRoomTemp
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoRoomTemp = value
        End Set
    End Property
    Public Property nvoRoomHum As LnsNetworkVariable
        Get
            If mnvaNvoRoomHum Is Nothing Then mnvaNvoRoomHum = New LnsNetworkVariable(mlmo)
            Return mnvaNvoRoomHum
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoRoomHum = value
        End Set
    End Property

    '''<summary>
    ''' Konstruktor
    ''' </summary>
    Sub New()
    End Sub


    Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        ' This constructor does not pass on the Boolean result. A caller that needs to know
        ' whether every lookup succeeded must use the parameterless constructor and call
        ' InitializeObject itself.
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
        End If
    End Sub


    ''' <summary>
    ''' Binds the function block, then each network variable and configuration property named in
    ''' the template for this ProgramId. Each lookup is attempted regardless of earlier
    ''' failures.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        ' error_ collects failures from all lookups, so a single failure does not stop the
        ' remaining bindings.
        Dim error_ As Boolean
        Dim DeviceTemplate As DeviceTemplate = Nothing

        error_ = False

        ' AppDevice must not be Nothing here, because ProgramId is read before GetObject's own
        ' Nothing check. The returned template must also be non-Nothing, since its Main member is
        ' read next.
        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        ' This is called before the Nothing check on Main. GetObject returns False for a
        ' missing template object but still records Device.
        If Not LonMarkObject.GetObject(AppDevice, DeviceTemplate.Main, Device) Then
            ' A failed function-block lookup is only recorded. The network variables are still
            ' looked up against the template afterwards.
            error_ = True
        End If

        ' A template without Main ends here with True, and all variables and properties stay
        ' unbound.
        If DeviceTemplate.Main Is Nothing Then Return True

        'Netzwerk-Variablen übernehmen
        With DeviceTemplate.Main

            ' Each GetObject result only sets error_, so the order of these calls among themselves
            ' does not affect which lookups are attempted.
            If Not nviOutTemp.GetObject(AppDevice, .nviOutTemp) Then
                error_ = True
            End If
            If Not nviSymbols.GetObject(AppDevice, .nviSymbols) Then
                error_ = True
            End If
            If Not nviOccupancy.GetObject(AppDevice, .nviOccupancy) Then
                error_ = True
            End If
            If Not nviCleaner.GetObject(AppDevice, .nviCleaner) Then
                error_ = True
            End If

            ' The output variables are looked up after the four inputs, against the same
            ' AppDevice, with each one paired to the template member of the same name.
            If Not nvoKeys.GetObject(AppDevice, .nvoKeys) Then
                error_ = True
            End If
            If Not nvoCleaner.GetObject(AppDevice, .nvoCleaner) Then
                error_ = True
            End If
            If Not nvoOccupEffect.GetObject(AppDevice, .nvoOccupEffect) Then
                error_ = True
            End If
            If Not nvoSubMenue.GetObject(AppDevice, .nvoSubMenue) Then
                error_ = True
            End If
            If Not nvoRoomTemp.GetObject(AppDevice, .nvoRoomTemp) Then
                error_ = True
            End If
            If Not nvoRoomHum.GetObject(AppDevice, .nvoRoomHum) Then
                error_ = True
            End If

            ' Seven configuration properties are bound here: UCPTcleanTime and UCPTdiConfig0 to 5.
            ' These are the same seven whose check flags CopyParameterCheckedFlags copies.
            If Not UCPTcleanTime.GetObject(AppDevice, .UCPTcleanTime) Then
                error_ = True
            End If
            If Not UCPTdiConfig0.GetObject(AppDevice, .UCPTdiConfig0) Then
                error_ = True
            End If
            If Not UCPTdiConfig1.GetObject(AppDevice, .UCPTdiConfig1) Then
                error_ = True
            End If
            If Not UCPTdiConfig2.GetObject(AppDevice, .UCPTdiConfig2) Then
                error_ = True
            End If
            If Not UCPTdiConfig3.GetObject(AppDevice, .UCPTdiConfig3) Then
                error_ = True
            End If
            If Not UCPTdiConfig4.GetObject(AppDevice, .UCPTdiConfig4) Then
                error_ = True
            End If
            If Not UCPTdiConfig5.GetObject(AppDevice, .UCPTdiConfig5) Then
                error_ = True
            End If

        End With

        ' The result is True only if the function block and all 17 lookups above succeeded. For
        ' example, a single failed nvoRoomHum lookup gives False, even though the other 16 were
        ' still attempted.
        Return Not error_

    End Function

    ''' <summary>
    ''' Copies check flags from orgObject onto this unit for UCPTcleanTime and UCPTdiConfig0 to
    ''' 5.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsMain)
        ' Reading orgObject's properties builds any missing wrappers on orgObject around its own
        ' mlmo, so orgObject must not be Nothing. Both objects should already be initialized, or
        ' the flags are copied between unbound wrappers.
        UCPTcleanTime.CopyParameterCheckedFlag(orgObject.UCPTcleanTime)
        UCPTdiConfig0.CopyParameterCheckedFlag(orgObject.UCPTdiConfig0)
        UCPTdiConfig1.CopyParameterCheckedFlag(orgObject.UCPTdiConfig1)
        UCPTdiConfig2.CopyParameterCheckedFlag(orgObject.UCPTdiConfig2)
        UCPTdiConfig3.CopyParameterCheckedFlag(orgObject.UCPTdiConfig3)
        UCPTdiConfig4.CopyParameterCheckedFlag(orgObject.UCPTdiConfig4)
        UCPTdiConfig5.CopyParameterCheckedFlag(orgObject.UCPTdiConfig5)

    End Sub
End Class
