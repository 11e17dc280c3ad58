''' <summary>
''' Builds, for one application device, the open-loop and sensor objects its device template lists,
''' and keeps serializable string snapshots of sensor settings. The Lns collections look up the
''' template by the device's program ID. They create one item per template entry and initialize it
''' against the device. Each item is added even when its initialization fails, and the collection
''' reports the overall result as a Boolean or a message box. Each LnsSensor binds a LonMark object
''' plus wrappers for its network variables and configuration properties, each created on first
''' read. XmlSensor copies the formatted values of available configuration properties out of an
''' LnsSensor and later writes them back as pending values; the Xml collections hold these snapshots
''' in insertion order.
''' </summary>
Public Class LnsOpenLoops
    Inherits CollectionBase


    ''' <summary>
    ''' Appends to the end of the list with no duplicate check, so the same open loop can be added
    ''' twice.
    ''' </summary>
    Public Sub Add(ByVal item As LnsOpenLoop)
        List.Add(item)
    End Sub
    Public Sub Remove(ByVal index As Integer)
        ' Valid indexes run from 0 to Count - 1. With three items, index 2 removes the last one,
        ' while 3 or -1 throws before the list is touched.
        If index > Count - 1 Or index < 0 Then
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        End If
        ' Later items shift down by one, so indexes held by callers after this point refer to
        ' different items.
        List.RemoveAt(index)
    End Sub
    Default Public Property Item(ByVal index As Integer) As LnsOpenLoop
        Get
            ' The underlying list stores plain objects; the result is converted to LnsOpenLoop on
            ' return.
            Return List.Item(index)
        End Get
        Set(ByVal value As LnsOpenLoop)
            List.Item(index) = value
        End Set
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            ' Remove relies on this count for its range check.
            Return List.Count
        End Get
    End Property

    ''' <summary>
    ''' Fills the collection immediately. A failure only shows a message box, and every item created
    ''' so far, including ones that failed, stays in the collection.
    ''' </summary>
    Public Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
            MessageBox.Show("FEHLER IM NODEOBJECT")
        End If
    End Sub
    ''' <summary>
    ''' Returns True only if every open loop of the matching template initialized; an empty template
    ''' list yields an empty collection and True.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim ActDeviceTemplate As DeviceTemplate = Nothing
        Dim blnError As Boolean = False
        Dim Zaehler As Integer = 0

        ' The template is chosen by the device's program ID, so devices running the same program
        ' get the same open-loop layout.
        ActDeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)
        With ActDeviceTemplate.OpenLoops
            For Zaehler = 0 To .Count - 1
                Dim NewOpenLoop As New LnsOpenLoop
                ' The loop index becomes the item's consecutive number, so a template with three
                ' open loops yields 0, 1 and 2. A failure only sets the flag and the loop
                ' continues, so Count always equals the template's open-loop count.
                If Not NewOpenLoop.InitializeObject(AppDevice, .Item(Zaehler), Zaehler, Device) Then blnError = True
                Add(NewOpenLoop)
            Next
        End With

        ' blnError is set by any single failed item; one failure out of many still makes the whole
        ' call return False.
        If blnError = True Then
            Return False
        End If

        Return True

    End Function
End Class

''' <summary>
''' Serializable holder for XmlOpenLoop snapshots with the same add, remove and index rules as
''' LnsOpenLoops; it has no code that fills itself from a device.
''' </summary>
<System.Serializable()> Public Class XmlOpenLoops
    Inherits CollectionBase

    Public Sub Add(ByVal item As XmlOpenLoop)
        List.Add(item)
    End Sub
    Public Sub Remove(ByVal index As Integer)
        If index > Count - 1 Or index < 0 Then
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        End If
        List.RemoveAt(index)
    End Sub
    Default Public Property Item(ByVal index As Integer) As XmlOpenLoop
        Get
            Return List.Item(index)
        End Get
        Set(ByVal value As XmlOpenLoop)
            List.Item(index) = value
        End Set
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class

''' <summary>
''' One sensor function block of a device: a LonMark object and, bound to it, eight network
''' variables and eight configuration properties, filled by InitializeObject from one template
''' entry.
''' </summary>
Public Class LnsSensor

    ''' <summary>
    ''' Owner object handed to every network variable and configuration property wrapper at the
    ''' moment that wrapper is first created.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    Private mnvaNvoHVACTemp As LnsNetworkVariable = Nothing
    Private mnvaNvoSetpoint As LnsNetworkVariable = Nothing
    Private mnvaNvoMultiOut_1 As LnsNetworkVariable = Nothing
    Private mnvaNvoMultiOut_2 As LnsNetworkVariable = Nothing
    Private mnvaNviMultiOut_1_Fb As LnsNetworkVariable = Nothing
    Private mnvaNviMultiOut_2_Fb As LnsNetworkVariable = Nothing
    Private mnvanvoBattReplace As LnsNetworkVariable = Nothing
    Private mnvanvoMountError As LnsNetworkVariable = Nothing
    Private mcprUCPTenoceanID As LnsConfigProperty = Nothing
    Private mcprUCPTdeviceType As LnsConfigProperty = Nothing
    Private mcprSCPTmaxOut As LnsConfigProperty = Nothing
    Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
    Private mcprUCPTdiConfig As LnsConfigProperty = Nothing
    Private mcprSCPTminRnge As LnsConfigProperty = Nothing
    Private mcprSCPTmaxRnge As LnsConfigProperty = Nothing
    Private mcprSCPTtempOffset As LnsConfigProperty = Nothing

    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            ' Creates an empty LonMark object on first read. Assigning a new one later does not
            ' rebind wrappers already created, which keep the object they were given.
            If mlmo Is Nothing Then mlmo = New LnsLonMarkObject
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property
    Public Property nvoHVACTemp() As LnsNetworkVariable
        Get
            ' Each network variable getter creates its wrapper on first read with mlmo as it
            ' stands then. LonMarkObject must already have been read or set for the wrapper to
            ' receive an owner.
            If mnvaNvoHVACTemp Is Nothing Then mnvaNvoHVACTemp = New LnsNetworkVariable(mlmo)
            Return mnvaNvoHVACTemp
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoHVACTemp = value
        End Set
    End Property
    Public Property nvoSetpoint() As LnsNetworkVariable
        Get
            If mnvaNvoSetpoint Is Nothing Then mnvaNvoSetpoint = New LnsNetworkVariable(mlmo)
            Return mnvaNvoSetpoint
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoSetpoint = value
        End Set
    End Property
    Public Property nvoMultiOut_1() As LnsNetworkVariable
        Get
            If mnvaNvoMultiOut_1 Is Nothing Then mnvaNvoMultiOut_1 = New LnsNetworkVariable(mlmo)
            Return mnvaNvoMultiOut_1
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoMultiOut_1 = value
        End Set
    End Property
    Public Property nvoMultiOut_2() As LnsNetworkVariable
        Get
            If mnvaNvoMultiOut_2 Is Nothing Then mnvaNvoMultiOut_2 = New LnsNetworkVariable(mlmo)
            Return mnvaNvoMultiOut_2
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoMultiOut_2 = value
        End Set
    End Property
    Public Property nviMultiOut_1_Fb() As LnsNetworkVariable
        Get
            If mnvaNviMultiOut_1_Fb Is Nothing Then mnvaNviMultiOut_1_Fb = New LnsNetworkVariable(mlmo)
            Return mnvaNviMultiOut_1_Fb
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviMultiOut_1_Fb = value
        End Set
    End Property
    Public Property nviMultiOut_2_Fb() As LnsNetworkVariable
        Get
            If mnvaNviMultiOut_2_Fb Is Nothing Then mnvaNviMultiOut_2_Fb = New LnsNetworkVariable(mlmo)
            Return mnvaNviMultiOut_2_Fb
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviMultiOut_2_Fb = value
        End Set
    End Property
    Public Property nvoBattReplace() As LnsNetworkVariable
        Get
            If mnvanvoBattReplace Is Nothing Then mnvanvoBattReplace = New LnsNetworkVariable(mlmo)
            Return mnvanvoBattReplace
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvanvoBattReplace = value
        End Set
    End Property
    Public Property nvoMountError() As LnsNetworkVariable
        Get
            If mnvanvoMountError Is Nothing Then mnvanvoMountError = New LnsNetworkVariable(mlmo)
            Return mnvanvoMountError
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvanvoMountError = value
        End Set
    End Property
    Public Property UCPTenoceanID() As LnsConfigProperty
        Get
            ' The configuration property getters follow the same lazy pattern, so the same
            ' ordering with LonMarkObject applies.
            If mcprUCPTenoceanID Is Nothing Then mcprUCPTenoceanID = New LnsConfigProperty(mlmo)
            Return mcprUCPTenoceanID
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTenoceanID = value
        End Set
    End Property
    Public Property UCPTdeviceType() As LnsConfigProperty
        Get
            If mcprUCPTdeviceType Is Nothing Then mcprUCPTdeviceType = New LnsConfigProperty(mlmo)
            Return mcprUCPTdeviceType
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdeviceType = value
        End Set
    End Property
    Public Property SCPTmaxOut() As LnsConfigProperty
        Get
            If mcprSCPTmaxOut Is Nothing Then mcprSCPTmaxOut = New LnsConfigProperty(mlmo)
            Return mcprSCPTmaxOut
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxOut = value
        End Set
    End Property
    Public Property SCPTmaxSendTime() As LnsConfigProperty
        Get
            If mcprSCPTmaxSendTime Is Nothing Then mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo)
            Return mcprSCPTmaxSendTime
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxSendTime = value
        End Set
    End Property
    Public Property UCPTdiConfig() As LnsConfigProperty
        Get
            If mcprUCPTdiConfig Is Nothing Then mcprUCPTdiConfig = New LnsConfigProperty(mlmo)
            Return mcprUCPTdiConfig
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdiConfig = value
        End Set
    End Property
    Public Property SCPTminRnge() As LnsConfigProperty
        Get
            If mcprSCPTminRnge Is Nothing Then mcprSCPTminRnge = New LnsConfigProperty(mlmo)
            Return mcprSCPTminRnge
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTminRnge = value
        End Set
    End Property
    Public Property SCPTmaxRnge() As LnsConfigProperty
        Get
            If mcprSCPTmaxRnge Is Nothing Then mcprSCPTmaxRnge = New LnsConfigProperty(mlmo)
            Return mcprSCPTmaxRnge
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxRnge = value
        End Set
    End Property
    Public Property SCPTtempOffset() As LnsConfigProperty
        Get
            If mcprSCPTtempOffset Is Nothing Then mcprSCPTtempOffset = New LnsConfigProperty(mlmo)
            Return mcprSCPTtempOffset
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTtempOffset = value
        End Set
    End Property
    ' Standardkonstruktor
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Binds this sensor to the device using one sensor entry of the template. ConsecutiveNumber is
    ''' the entry's position in the template list.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef Sensor As Sensor, ByVal ConsecutiveNumber As Integer, ByRef Device As Device) As Boolean
        Dim blnError As Boolean = False
        ' LonMarkObject is read first so mlmo exists before the property getters below pass it to
        ' their new wrappers.
        If Not Me.LonMarkObject.GetObject(AppDevice, Sensor, Device) Then
            blnError = True
        End If
        ' The number is stored even if locating the LonMark object failed.
        Me.LonMarkObject.ConsecutiveNumber = ConsecutiveNumber

        ' Every one of the sixteen bindings is attempted regardless of earlier failures. Each
        ' wrapper receives the template entry's member of the same name.
        With Sensor
            If Not nvoHVACTemp.GetObject(AppDevice, .nvoHVACTemp) Then blnError = True
            If Not nvoSetpoint.GetObject(AppDevice, .nvoSetpoint) Then blnError = True
            If Not nvoMultiOut_1.GetObject(AppDevice, .nvoMultiOut_1) Then blnError = True
            If Not nvoMultiOut_2.GetObject(AppDevice, .nvoMultiOut_2) Then blnError = True
            If Not nviMultiOut_1_Fb.GetObject(AppDevice, .nviMultiOut_1_Fb) Then blnError = True
            If Not nviMultiOut_2_Fb.GetObject(AppDevice, .nviMultiOut_2_Fb) Then blnError = True
            If Not nvoBattReplace.GetObject(AppDevice, .nvoBattReplace) Then blnError = True
            If Not nvoMountError.GetObject(AppDevice, .nvoMountError) Then blnError = True
            If Not UCPTenoceanID.GetObject(AppDevice, .UCPTenoceanID) Then blnError = True
            If Not UCPTdeviceType.GetObject(AppDevice, .UCPTdeviceType) Then blnError = True
            If Not SCPTmaxOut.GetObject(AppDevice, .SCPTmaxOut) Then blnError = True
            If Not SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) Then blnError = True
            If Not UCPTdiConfig.GetObject(AppDevice, .UCPTdiConfig) Then blnError = True
            If Not SCPTminRnge.GetObject(AppDevice, .SCPTminRnge) Then blnError = True
            If Not SCPTmaxRnge.GetObject(AppDevice, .SCPTmaxRnge) Then blnError = True
            If Not SCPTtempOffset.GetObject(AppDevice, .SCPTtempOffset) Then blnError = True
        End With
        ' False if any of the seventeen GetObject calls, the LonMark object included, reported
        ' failure.
        If blnError Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Passes each of orgObject's eight configuration properties and its two nvoMultiOut variables
    ''' to the copy method of this sensor's same-named member. The remaining network variables and
    ''' the LonMark object are left as they are.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsSensor)
        With orgObject
            UCPTenoceanID.CopyParameterCheckedFlag(.UCPTenoceanID)
            UCPTdeviceType.CopyParameterCheckedFlag(.UCPTdeviceType)
            SCPTmaxOut.CopyParameterCheckedFlag(.SCPTmaxOut)
            SCPTmaxSendTime.CopyParameterCheckedFlag(.SCPTmaxSendTime)
            UCPTdiConfig.CopyParameterCheckedFlag(.UCPTdiConfig)
            SCPTminRnge.CopyParameterCheckedFlag(.SCPTminRnge)
            SCPTmaxRnge.CopyParameterCheckedFlag(.SCPTmaxRnge)
            SCPTtempOffset.CopyParameterCheckedFlag(.SCPTtempOffset)
            nvoMultiOut_1.CopyNetworkVariableCheckedFlag(.nvoMultiOut_1)
            nvoMultiOut_2.CopyNetworkVariableCheckedFlag(.nvoMultiOut_2)

        End With
    End Sub

End Class

''' <summary>
''' Serializable snapshot holding only the eight configuration properties as formatted strings;
''' network variable values are not kept.
''' </summary>
<System.Serializable()> Public Class XmlSensor
    ''' <summary>
    ''' Each field stays Nothing until StoreProperties finds the matching property available, and it
    ''' keeps its previous value when a later store finds it unavailable.
    ''' </summary>
    Private mstrUCPTdeviceType As String = Nothing
    Private mstrUCPTenoceanID As String = Nothing
    Private mstrSCPTmaxSendTime As String = Nothing
    Private mstrSCPTmaxOut As String = Nothing
    Private mstrSCPTminRnge As String = Nothing
    Private mstrSCPTmaxRnge As String = Nothing
    Private mstrSCPTtempOffset As String = Nothing
    Private mstrUCPTdiConfig As String = Nothing

    Public Sub New()

    End Sub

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

    Public Property SCPTtempOffset() As String
        Get
            Return mstrSCPTtempOffset
        End Get
        Set(ByVal Value As String)
            mstrSCPTtempOffset = Value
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


    ''' <summary>
    ''' Copies the formatted value of each available configuration property into the matching
    ''' string. For example, if only UCPTdeviceType and SCPTmaxOut are available, only those two
    ''' fields change.
    ''' </summary>
    Friend Sub StoreProperties(ByVal sensor As LnsSensor)
        With sensor
            If .UCPTdeviceType.Available Then
                UCPTdeviceType = .UCPTdeviceType.FormattedValue
            End If
            If .UCPTenoceanID.Available Then
                UCPTenoceanID = .UCPTenoceanID.FormattedValue
            End If
            If .SCPTmaxSendTime.Available Then
                SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue
            End If
            If .SCPTmaxOut.Available Then
                SCPTmaxOut = .SCPTmaxOut.FormattedValue
            End If
            If .SCPTminRnge.Available Then
                SCPTminRnge = .SCPTminRnge.FormattedValue
            End If
            If .SCPTmaxRnge.Available Then
                SCPTmaxRnge = .SCPTmaxRnge.FormattedValue
            End If
            If .SCPTtempOffset.Available Then
                SCPTtempOffset = .SCPTtempOffset.FormattedValue
            End If
            If .UCPTdiConfig.Available Then
                UCPTdiConfig = .UCPTdiConfig.FormattedValue
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the stored strings into FormattedValuePending rather than the current value, only for
    ''' properties available on the target sensor. A property unavailable at store time but
    ''' available now receives whatever the field holds, which is Nothing if it was never stored.
    ''' </summary>
    Friend Sub RestoreProperties(ByVal sensor As LnsSensor)
        With sensor
            If .UCPTdeviceType.Available Then
                .UCPTdeviceType.FormattedValuePending = UCPTdeviceType
            End If
            If .UCPTenoceanID.Available Then
                .UCPTenoceanID.FormattedValuePending = UCPTenoceanID
            End If
            If .SCPTmaxSendTime.Available Then
                .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            End If
            If .SCPTmaxOut.Available Then
                .SCPTmaxOut.FormattedValuePending = SCPTmaxOut
            End If
            If .SCPTminRnge.Available Then
                .SCPTminRnge.FormattedValuePending = SCPTminRnge
            End If
            If .SCPTmaxRnge.Available Then
                .SCPTmaxRnge.FormattedValuePending = SCPTmaxRnge
            End If
            If .SCPTtempOffset.Available Then
                .SCPTtempOffset.FormattedValuePending = SCPTtempOffset
            End If
            If .UCPTdiConfig.Available Then
                .UCPTdiConfig.FormattedValuePending = UCPTdiConfig
            End If

        End With
    End Sub

End Class

''' <summary>
''' Typed collection of LnsSensor built from the Sensors list of the device's template, one item per
''' entry in template order.
''' </summary>
Public Class LnsSensors
    Inherits CollectionBase

    ''' <summary>
    ''' Appends to the end of the list with no duplicate check.
    ''' </summary>
    Public Sub Add(ByVal item As LnsSensor)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Same bounds rule as the other collections: only indexes 0 to Count - 1 are accepted.
        If index > Count - 1 Or index < 0 Then
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        End If
        List.RemoveAt(index)
    End Sub

    Default Public Property Item(ByVal index As Integer) As LnsSensor
        Get
            Return List.Item(index)
        End Get
        Set(ByVal value As LnsSensor)
            List.Item(index) = value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property


    ''' <summary>
    ''' Populates at construction. On failure a message box is shown, but the collection still holds
    ''' every sensor created, including those that failed.
    ''' </summary>
    Public Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        If Not InitializeObject(AppDevice, DeviceTemplates, Device) Then
            MessageBox.Show("FEHLER IM NODEOBJECT")
        End If
    End Sub

    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim ActDeviceTemplate As DeviceTemplate = Nothing
        Dim blnError As Boolean = False
        Dim Zaehler As Integer = 0

        ' Sensors are taken from the template matching the device's program ID, not from the
        ' device itself.
        ActDeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)
        With ActDeviceTemplate.Sensors
            For Zaehler = 0 To .Count - 1
                Dim NewSensor As New LnsSensor
                ' The position in the template list is the sensor's consecutive number, so the
                ' second template sensor gets 1. A failed sensor is still added, keeping Count
                ' equal to the template's sensor count.
                If Not NewSensor.InitializeObject(AppDevice, .Item(Zaehler), Zaehler, Device) Then blnError = True
                Add(NewSensor)
            Next
        End With

        ' One failed sensor is enough to make the whole initialization return False.
        If blnError = True Then
            Return False
        End If

        Return True
    End Function

End Class

''' <summary>
''' Serializable holder for XmlSensor snapshots in insertion order; pairing each entry with an
''' LnsSensor depends on the callers keeping both lists in the same order.
''' </summary>
<System.Serializable()> Public Class XmlSensors
    Inherits CollectionBase

    Public Sub Add(ByVal item As XmlSensor)
        List.Add(item)
    End Sub

    Public Sub Remove(ByVal index As Integer)
        ' Indexes outside 0 to Count - 1 throw before the list is changed.
        If index > Count - 1 Or index < 0 Then
            Throw New ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        End If
        List.RemoveAt(index)
    End Sub

    Default Public Property Item(ByVal index As Integer) As XmlSensor
        Get
            Return List.Item(index)
        End Get
        Set(ByVal value As XmlSensor)
            List.Item(index) = value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

End Class
