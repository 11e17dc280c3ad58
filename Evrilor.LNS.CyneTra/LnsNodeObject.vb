' Holds one node object as a lazily built set of network-variable and configuration-property
' wrappers, each constructed with the shared mlmo LonMark object. InitializeObject picks a device
' template by the application device's program ID. It binds the LonMark object first, then binds
' each wrapper to its same-named member on the template's node object, and finally writes the help
' file name and tree image index onto the Device. The getters pass mlmo as it stands at first
' read, so the LonMark object must exist before any wrapper is first read.
' CopyParameterCheckedFlags transfers configuration-property checked flags from another instance.
Imports Echelon.LNS.Parameters
Imports Evrilor.LNS.Controls


''' <summary>
''' An instance is built either empty by New() and filled later by InitializeObject, or filled at
''' construction by the three-argument New. Every backing field starts as Nothing and is filled only
''' by its getter or setter, so the fields of members nobody reads stay Nothing.
''' </summary>
Public Class LnsNodeObject

    'Lonmark Object
    Private mlmo As LnsLonMarkObject = Nothing
    ''' <summary>
    ''' This getter is the only place mlmo is created. The wrapper getters below read the field
    ''' directly, so this property must be read or set before any wrapper is first read; otherwise
    ''' that wrapper's constructor receives Nothing.
    ''' </summary>
    Public Property LonMarkObject As LnsLonMarkObject
        Get
            ' A Nothing field, whether never assigned or cleared through the setter, is replaced
            ' here by a new LnsLonMarkObject, so each read returns a constructed object.
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject
            End If
            Return mlmo
        End Get
        Set(value As LnsLonMarkObject)
            ' Only the field changes. Wrappers already created are not rebuilt, so they were
            ' constructed with the earlier value, and only wrappers first read after this
            ' assignment get the new one.
            mlmo = value
        End Set
    End Property



    'Network Variables
    Private mnvaNviRequest As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Every wrapper property below follows this pattern: the getter builds on first read, the
    ''' setter stores any value, and a stored Nothing makes the next read build a fresh wrapper with
    ''' the current mlmo. InitializeObject binds this one to the template's nviRequest.
    ''' </summary>
    Public Property nviRequest As LnsNetworkVariable
        Get
            ' mlmo is read as a field, not through LonMarkObject, so on an instance where
            ' LonMarkObject has never been read this passes Nothing. InitializeObject reads
            ' LonMarkObject first, which sets mlmo before this line runs there.
            If mnvaNviRequest Is Nothing Then
                mnvaNviRequest = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviRequest
        End Get
        Set(value As LnsNetworkVariable)
            ' An assigned wrapper skips the constructor call above, so this instance's mlmo is
            ' never passed to it. It stays in use until replaced, and InitializeObject calls
            ' GetObject on whatever is stored.
            mnvaNviRequest = value
        End Set
    End Property


    Private mnvaNviLearnSensor As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Bound in InitializeObject to the template's nviLearnSensor. Like the other network variables
    ''' it has no line in CopyParameterCheckedFlags, so nothing about it is copied between
    ''' instances.
    ''' </summary>
    Public Property nviLearnSensor As LnsNetworkVariable
        Get
            If mnvaNviLearnSensor Is Nothing Then
                mnvaNviLearnSensor = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviLearnSensor
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviLearnSensor = value
        End Set
    End Property

    Private mnvaNviLearnTrans As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Related to nviLearnSensor by name only: the two are separate fields, each constructed with
    ''' mlmo and bound on its own to the template member of the same name.
    ''' </summary>
    Public Property nviLearnTrans As LnsNetworkVariable
        Get
            If mnvaNviLearnTrans Is Nothing Then
                mnvaNviLearnTrans = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviLearnTrans
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviLearnTrans = value
        End Set
    End Property

    Private mnvaNviTimeSet As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Bound to the template's nviTimeSet. A value given to the setter replaces the lazily built
    ''' wrapper outright and is not merged with it.
    ''' </summary>
    Public Property nviTimeSet As LnsNetworkVariable
        Get
            If mnvaNviTimeSet Is Nothing Then
                mnvaNviTimeSet = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviTimeSet
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviTimeSet = value
        End Set
    End Property

    Private mnvaNviAlarm As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Input wrapper bound to the template's nviAlarm. It is distinct from the output
    ''' nvoAlarmSensor below, which has its own field and its own GetObject call in the output
    ''' block.
    ''' </summary>
    Public Property nviAlarm As LnsNetworkVariable
        Get
            If mnvaNviAlarm Is Nothing Then
                mnvaNviAlarm = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviAlarm
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviAlarm = value
        End Set
    End Property

    Private mnvaNviMessage1 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' First of eight message inputs numbered 1 to 8. Each has its own field and getter, and
    ''' InitializeObject binds them in ascending order to the template members with the same number.
    ''' </summary>
    Public Property nviMessage1 As LnsNetworkVariable
        Get
            If mnvaNviMessage1 Is Nothing Then
                mnvaNviMessage1 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage1
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage1 = value
        End Set
    End Property


    Private mnvaNviMessage2 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 2, bound to the template's nviMessage2 right after nviMessage1; its failure
    ''' goes into the same InitFailed flag.
    ''' </summary>
    Public Property nviMessage2 As LnsNetworkVariable
        Get
            If mnvaNviMessage2 Is Nothing Then
                mnvaNviMessage2 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage2
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage2 = value
        End Set
    End Property


    Private mnvaNviMessage3 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 3. Its getter builds a separate wrapper, so reading nviMessage3 never creates
    ''' or touches the other message wrappers.
    ''' </summary>
    Public Property nviMessage3 As LnsNetworkVariable
        Get
            If mnvaNviMessage3 Is Nothing Then
                mnvaNviMessage3 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage3
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage3 = value
        End Set
    End Property


    Private mnvaNviMessage4 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 4. Reading it on an instance made with New() and not yet initialized builds a
    ''' wrapper on which GetObject has not yet been called.
    ''' </summary>
    Public Property nviMessage4 As LnsNetworkVariable
        Get
            If mnvaNviMessage4 Is Nothing Then
                mnvaNviMessage4 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage4
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage4 = value
        End Set
    End Property


    Private mnvaNviMessage5 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 5. Assigning Nothing here raises no error; the next read simply builds a new
    ''' wrapper with mlmo.
    ''' </summary>
    Public Property nviMessage5 As LnsNetworkVariable
        Get
            If mnvaNviMessage5 Is Nothing Then
                mnvaNviMessage5 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage5
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage5 = value
        End Set
    End Property


    Private mnvaNviMessage6 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 6. It is matched to the template by identical member name, so renaming either
    ''' side needs the same change on the other for InitializeObject to compile.
    ''' </summary>
    Public Property nviMessage6 As LnsNetworkVariable
        Get
            If mnvaNviMessage6 Is Nothing Then
                mnvaNviMessage6 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage6
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage6 = value
        End Set
    End Property


    Private mnvaNviMessage7 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Message input 7. InitializeObject reads it through the getter, so on a fresh instance that
    ''' call is where the wrapper is created.
    ''' </summary>
    Public Property nviMessage7 As LnsNetworkVariable
        Get
            If mnvaNviMessage7 Is Nothing Then
                mnvaNviMessage7 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage7
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage7 = value
        End Set
    End Property


    Private mnvaNviMessage8 As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Last message input. After it, InitializeObject binds nviWriteConfig and then moves to the
    ''' output variables.
    ''' </summary>
    Public Property nviMessage8 As LnsNetworkVariable
        Get
            If mnvaNviMessage8 Is Nothing Then
                mnvaNviMessage8 = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviMessage8
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviMessage8 = value
        End Set
    End Property


    Private mnvaNviWriteConfig As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Last input variable bound by InitializeObject. It is a network-variable wrapper, not one of
    ''' the configuration properties, so it has no entry in CopyParameterCheckedFlags.
    ''' </summary>
    Public Property nviWriteConfig As LnsNetworkVariable
        Get
            If mnvaNviWriteConfig Is Nothing Then
                mnvaNviWriteConfig = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNviWriteConfig
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNviWriteConfig = value
        End Set
    End Property

    Private mnvaNvoStatus As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' First output variable, bound after all inputs to the template's nvoStatus.
    ''' </summary>
    Public Property nvoStatus As LnsNetworkVariable
        Get
            If mnvaNvoStatus Is Nothing Then
                mnvaNvoStatus = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNvoStatus
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNvoStatus = value
        End Set
    End Property

    Private mnvaNvoFileDirectory As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Output variable bound to the template's nvoFileDirectory. It is built with mlmo like the
    ''' inputs, so when built after the same mlmo it receives the same LonMark object they did.
    ''' </summary>
    Public Property nvoFileDirectory As LnsNetworkVariable
        Get
            If mnvaNvoFileDirectory Is Nothing Then
                mnvaNvoFileDirectory = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNvoFileDirectory
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNvoFileDirectory = value
        End Set
    End Property

    Private mnvaNvoAlarmSensor As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Last network variable. After it, InitializeObject turns to the configuration properties,
    ''' which use LnsConfigProperty instead of LnsNetworkVariable but follow the same lazy pattern.
    ''' </summary>
    Public Property nvoAlarmSensor As LnsNetworkVariable
        Get
            If mnvaNvoAlarmSensor Is Nothing Then
                mnvaNvoAlarmSensor = New LnsNetworkVariable(mlmo) 'Pass lmo object to registerd it's network variable
            End If
            Return mnvaNvoAlarmSensor
        End Get
        Set(value As LnsNetworkVariable)
            mnvaNvoAlarmSensor = value
        End Set
    End Property

    'Network Variable Configuration Properties
    Private mcprSCPTlocation As LnsConfigProperty = Nothing
    ''' <summary>
    ''' First configuration property. Unlike the network variables, each of these is both bound in
    ''' InitializeObject and flag-copied in CopyParameterCheckedFlags, in declaration order except
    ''' that UCPTdisplayTime comes before UCPTtimeConfig.
    ''' </summary>
    Public Property SCPTlocation As LnsConfigProperty
        Get
            ' As with the variables, mlmo here is the field as it is at the moment of first read;
            ' a later change to LonMarkObject does not reach a property that is already built.
            If mcprSCPTlocation Is Nothing Then
                mcprSCPTlocation = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTlocation
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTlocation = value
        End Set
    End Property

    Private mcprUCPTspMinValue As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound separately from UCPTspMaxValue. Nothing in this class compares the two values, so any
    ''' relation between them is left to the wrappers or their callers.
    ''' </summary>
    Public Property UCPTspMinValue As LnsConfigProperty
        Get
            If mcprUCPTspMinValue Is Nothing Then
                mcprUCPTspMinValue = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTspMinValue
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTspMinValue = value
        End Set
    End Property

    Private mcprUCPTspMaxValue As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Counterpart of UCPTspMinValue, bound to the template's UCPTspMaxValue right after it; the
    ''' two getters build independent wrappers.
    ''' </summary>
    Public Property UCPTspMaxValue As LnsConfigProperty
        Get
            If mcprUCPTspMaxValue Is Nothing Then
                mcprUCPTspMaxValue = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTspMaxValue
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTspMaxValue = value
        End Set
    End Property

    Private mcprUCPTfanSpdStages As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTfanSpdStages; its checked flag is the fourth one copied in
    ''' CopyParameterCheckedFlags.
    ''' </summary>
    Public Property UCPTfanSpdStages As LnsConfigProperty
        Get
            If mcprUCPTfanSpdStages Is Nothing Then
                mcprUCPTfanSpdStages = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTfanSpdStages
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTfanSpdStages = value
        End Set
    End Property

    Private mcprSCPTbypassTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's SCPTbypassTime. As with every configuration property here, a failed
    ''' bind only sets InitFailed and does not skip the binds that follow.
    ''' </summary>
    Public Property SCPTbypassTime As LnsConfigProperty
        Get
            If mcprSCPTbypassTime Is Nothing Then
                mcprSCPTbypassTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTbypassTime
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTbypassTime = value
        End Set
    End Property

    Private mcprUCPTenoceanRcvTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTenoceanRcvTime. The getter passes mlmo, so reading this before
    ''' LonMarkObject hands the constructor Nothing, exactly as for the network variables.
    ''' </summary>
    Public Property UCPTenoceanRcvTime As LnsConfigProperty
        Get
            If mcprUCPTenoceanRcvTime Is Nothing Then
                mcprUCPTenoceanRcvTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTenoceanRcvTime
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTenoceanRcvTime = value
        End Set
    End Property

    Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's SCPTmaxSendTime. It shares a name pattern with SCPTminSendTime
    ''' further down, but the two are separate wrappers and neither is checked against the other
    ''' here.
    ''' </summary>
    Public Property SCPTmaxSendTime As LnsConfigProperty
        Get
            If mcprSCPTmaxSendTime Is Nothing Then
                mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTmaxSendTime
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTmaxSendTime = value
        End Set
    End Property

    Private mcprUCPTlongPressTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' The property is UCPTlongPressTime2 while its field is mcprUCPTlongPressTime.
    ''' InitializeObject and CopyParameterCheckedFlags both use the property name, so a search for
    ''' the field name alone misses those call sites.
    ''' </summary>
    Public Property UCPTlongPressTime2 As LnsConfigProperty
        Get
            If mcprUCPTlongPressTime Is Nothing Then
                mcprUCPTlongPressTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTlongPressTime
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTlongPressTime = value
        End Set
    End Property

    Private mcprSCPTminSendTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's SCPTminSendTime, two calls after SCPTmaxSendTime, with
    ''' UCPTlongPressTime2 in between.
    ''' </summary>
    Public Property SCPTminSendTime As LnsConfigProperty
        Get
            If mcprSCPTminSendTime Is Nothing Then
                mcprSCPTminSendTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTminSendTime
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTminSendTime = value
        End Set
    End Property

    Private mcprSCPTstepValue As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's SCPTstepValue. If Nothing is assigned, the next read starts from a
    ''' newly constructed wrapper instead of the earlier one.
    ''' </summary>
    Public Property SCPTstepValue As LnsConfigProperty
        Get
            If mcprSCPTstepValue Is Nothing Then
                mcprSCPTstepValue = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTstepValue
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTstepValue = value
        End Set
    End Property

    Private mcprUCPTreverseDelay As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTreverseDelay; its place in CopyParameterCheckedFlags matches its
    ''' place among the binds.
    ''' </summary>
    Public Property UCPTreverseDelay As LnsConfigProperty
        Get
            If mcprUCPTreverseDelay Is Nothing Then
                mcprUCPTreverseDelay = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTreverseDelay
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTreverseDelay = value
        End Set
    End Property

    Private mcprUCPTgeneralCP1 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTgeneralCP1. It is the only numbered property of its name in this
    ''' class.
    ''' </summary>
    Public Property UCPTgeneralCP1 As LnsConfigProperty
        Get
            If mcprUCPTgeneralCP1 Is Nothing Then
                mcprUCPTgeneralCP1 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTgeneralCP1
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTgeneralCP1 = value
        End Set
    End Property

    Private mcprUCPTsunblindDOWN As LnsConfigProperty = Nothing
    ''' <summary>
    ''' First of four sunblind properties, DOWN, UP, STOP and IDLE. They are declared, bound and
    ''' flag-copied in that order, each with its own wrapper.
    ''' </summary>
    Public Property UCPTsunblindDOWN As LnsConfigProperty
        Get
            If mcprUCPTsunblindDOWN Is Nothing Then
                mcprUCPTsunblindDOWN = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTsunblindDOWN
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTsunblindDOWN = value
        End Set
    End Property


    Private mcprUCPTsunblindUP As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Second sunblind property, bound to the template's UCPTsunblindUP directly after
    ''' UCPTsunblindDOWN.
    ''' </summary>
    Public Property UCPTsunblindUP As LnsConfigProperty
        Get
            If mcprUCPTsunblindUP Is Nothing Then
                mcprUCPTsunblindUP = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTsunblindUP
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTsunblindUP = value
        End Set
    End Property

    Private mcprUCPTsunblindSTOP As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Third sunblind property. It is built only when first read, so on a fresh instance the bind
    ''' in InitializeObject is what creates it.
    ''' </summary>
    Public Property UCPTsunblindSTOP As LnsConfigProperty
        Get
            If mcprUCPTsunblindSTOP Is Nothing Then
                mcprUCPTsunblindSTOP = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTsunblindSTOP
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTsunblindSTOP = value
        End Set
    End Property

    Private mcprUCPTsunblindIDLE As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Last sunblind property; InitializeObject binds SCPTdriveTime after it.
    ''' </summary>
    Public Property UCPTsunblindIDLE As LnsConfigProperty
        Get
            If mcprUCPTsunblindIDLE Is Nothing Then
                mcprUCPTsunblindIDLE = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTsunblindIDLE
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTsunblindIDLE = value
        End Set
    End Property

    Private mcprSCPTdriveTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's SCPTdriveTime. The remaining properties, down to UCPTkeyVolume,
    ''' follow the same lazy getter and plain setter.
    ''' </summary>
    Public Property SCPTdriveTime As LnsConfigProperty
        Get
            If mcprSCPTdriveTime Is Nothing Then
                mcprSCPTdriveTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprSCPTdriveTime
        End Get
        Set(value As LnsConfigProperty)
            mcprSCPTdriveTime = value
        End Set
    End Property

    Private mcprUCPTbacklightMax As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Backlight properties come as two Max and Min pairs, the second pair suffixed 1. All four are
    ''' independent wrappers, bound and flag-copied in declaration order.
    ''' </summary>
    Public Property UCPTbacklightMax As LnsConfigProperty
        Get
            If mcprUCPTbacklightMax Is Nothing Then
                mcprUCPTbacklightMax = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTbacklightMax
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTbacklightMax = value
        End Set
    End Property

    Private mcprUCPTbacklightMin As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Min of the first pair, bound to the template's UCPTbacklightMin; no check here ties it to
    ''' UCPTbacklightMax.
    ''' </summary>
    Public Property UCPTbacklightMin As LnsConfigProperty
        Get
            If mcprUCPTbacklightMin Is Nothing Then
                mcprUCPTbacklightMin = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTbacklightMin
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTbacklightMin = value
        End Set
    End Property

    Private mcprUCPTbacklightMax1 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Max of the second pair. The suffix 1 only tells the members apart, and it is bound to the
    ''' template member with the same suffixed name.
    ''' </summary>
    Public Property UCPTbacklightMax1 As LnsConfigProperty
        Get
            If mcprUCPTbacklightMax1 Is Nothing Then
                mcprUCPTbacklightMax1 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTbacklightMax1
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTbacklightMax1 = value
        End Set
    End Property

    Private mcprUCPTbacklightMin1 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Min of the second pair and last of the four, bound to the template's UCPTbacklightMin1.
    ''' </summary>
    Public Property UCPTbacklightMin1 As LnsConfigProperty
        Get
            If mcprUCPTbacklightMin1 Is Nothing Then
                mcprUCPTbacklightMin1 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTbacklightMin1
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTbacklightMin1 = value
        End Set
    End Property

    Private mcprUCPTtimeConfig As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Declared before UCPTdisplayTime but bound and flag-copied after it. The call order changes
    ''' only which GetObject runs first, not which template member each wrapper is paired with.
    ''' </summary>
    Public Property UCPTtimeConfig As LnsConfigProperty
        Get
            If mcprUCPTtimeConfig Is Nothing Then
                mcprUCPTtimeConfig = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTtimeConfig
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTtimeConfig = value
        End Set
    End Property

    Private mcprUCPTdisplayTime As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTdisplayTime, ahead of UCPTtimeConfig in both InitializeObject
    ''' and CopyParameterCheckedFlags.
    ''' </summary>
    Public Property UCPTdisplayTime As LnsConfigProperty
        Get
            If mcprUCPTdisplayTime Is Nothing Then
                mcprUCPTdisplayTime = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdisplayTime
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdisplayTime = value
        End Set
    End Property

    Private mcprUCPTdisplConfig0 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' First of four UCPTdisplConfig properties numbered 0 to 3, each bound to the template member
    ''' with the same number.
    ''' </summary>
    Public Property UCPTdisplConfig0 As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig0 Is Nothing Then
                mcprUCPTdisplConfig0 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdisplConfig0
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdisplConfig0 = value
        End Set
    End Property

    Private mcprUCPTdisplConfig1 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTdisplConfig index 1. It has its own field, so reading it does not build the other three.
    ''' </summary>
    Public Property UCPTdisplConfig1 As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig1 Is Nothing Then
                mcprUCPTdisplConfig1 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdisplConfig1
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdisplConfig1 = value
        End Set
    End Property
    
    Private mcprUCPTdisplConfig2 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTdisplConfig index 2. InitializeObject uses a wrapper assigned through the setter as it
    ''' is and calls GetObject on it.
    ''' </summary>
    Public Property UCPTdisplConfig2 As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig2 Is Nothing Then
                mcprUCPTdisplConfig2 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdisplConfig2
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdisplConfig2 = value
        End Set
    End Property
    
    Private mcprUCPTdisplConfig3 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Last UCPTdisplConfig, index 3; InitializeObject starts the UCPTdiConfig run after it.
    ''' </summary>
    Public Property UCPTdisplConfig3 As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig3 Is Nothing Then
                mcprUCPTdisplConfig3 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdisplConfig3
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdisplConfig3 = value
        End Set
    End Property

    Private mcprUCPTdiConfig0 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' First of 28 UCPTdiConfig properties, indices 0 through 27 with no gaps. Each index pairs
    ''' with the template member of the same index in both InitializeObject and
    ''' CopyParameterCheckedFlags.
    ''' </summary>
    Public Property UCPTdiConfig0 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig0 Is Nothing Then
                mcprUCPTdiConfig0 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig0
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig0 = value
        End Set
    End Property

    Private mcprUCPTdiConfig1 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTdiConfig index 1. An index added to or removed from this run must change in all three
    ''' places, the declaration, the bind and the flag copy, to keep the run aligned.
    ''' </summary>
    Public Property UCPTdiConfig1 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig1 Is Nothing Then
                mcprUCPTdiConfig1 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig1
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig1 = value
        End Set
    End Property

    Private mcprUCPTdiConfig2 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig2 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig2 Is Nothing Then
                mcprUCPTdiConfig2 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig2
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig2 = value
        End Set
    End Property

    Private mcprUCPTdiConfig3 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig3 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig3 Is Nothing Then
                mcprUCPTdiConfig3 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig3
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig3 = value
        End Set
    End Property

    Private mcprUCPTdiConfig4 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig4 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig4 Is Nothing Then
                mcprUCPTdiConfig4 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig4
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig4 = value
        End Set
    End Property

    Private mcprUCPTdiConfig5 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig5 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig5 Is Nothing Then
                mcprUCPTdiConfig5 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig5
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig5 = value
        End Set
    End Property

    Private mcprUCPTdiConfig6 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig6 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig6 Is Nothing Then
                mcprUCPTdiConfig6 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig6
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig6 = value
        End Set
    End Property

    Private mcprUCPTdiConfig7 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig7 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig7 Is Nothing Then
                mcprUCPTdiConfig7 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig7
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig7 = value
        End Set
    End Property

    Private mcprUCPTdiConfig8 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig8 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig8 Is Nothing Then
                mcprUCPTdiConfig8 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig8
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig8 = value
        End Set
    End Property

    Private mcprUCPTdiConfig9 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig9 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig9 Is Nothing Then
                mcprUCPTdiConfig9 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig9
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig9 = value
        End Set
    End Property

    Private mcprUCPTdiConfig10 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig10 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig10 Is Nothing Then
                mcprUCPTdiConfig10 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig10
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig10 = value
        End Set
    End Property

    Private mcprUCPTdiConfig11 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig11 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig11 Is Nothing Then
                mcprUCPTdiConfig11 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig11
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig11 = value
        End Set
    End Property

    Private mcprUCPTdiConfig12 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig12 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig12 Is Nothing Then
                mcprUCPTdiConfig12 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig12
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig12 = value
        End Set
    End Property

    Private mcprUCPTdiConfig13 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTdiConfig index 13. The binds are straight-line code, so a failure at any index still
    ''' lets every later index be bound.
    ''' </summary>
    Public Property UCPTdiConfig13 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig13 Is Nothing Then
                mcprUCPTdiConfig13 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig13
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig13 = value
        End Set
    End Property

    Private mcprUCPTdiConfig14 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig14 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig14 Is Nothing Then
                mcprUCPTdiConfig14 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig14
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig14 = value
        End Set
    End Property

    Private mcprUCPTdiConfig15 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig15 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig15 Is Nothing Then
                mcprUCPTdiConfig15 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig15
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig15 = value
        End Set
    End Property

    Private mcprUCPTdiConfig16 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig16 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig16 Is Nothing Then
                mcprUCPTdiConfig16 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig16
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig16 = value
        End Set
    End Property

    Private mcprUCPTdiConfig17 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig17 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig17 Is Nothing Then
                mcprUCPTdiConfig17 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig17
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig17 = value
        End Set
    End Property

    Private mcprUCPTdiConfig18 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig18 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig18 Is Nothing Then
                mcprUCPTdiConfig18 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig18
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig18 = value
        End Set
    End Property

    Private mcprUCPTdiConfig19 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig19 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig19 Is Nothing Then
                mcprUCPTdiConfig19 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig19
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig19 = value
        End Set
    End Property

    Private mcprUCPTdiConfig20 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig20 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig20 Is Nothing Then
                mcprUCPTdiConfig20 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig20
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig20 = value
        End Set
    End Property

    Private mcprUCPTdiConfig21 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig21 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig21 Is Nothing Then
                mcprUCPTdiConfig21 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig21
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig21 = value
        End Set
    End Property

    Private mcprUCPTdiConfig22 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig22 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig22 Is Nothing Then
                mcprUCPTdiConfig22 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig22
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig22 = value
        End Set
    End Property

    Private mcprUCPTdiConfig23 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig23 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig23 Is Nothing Then
                mcprUCPTdiConfig23 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig23
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig23 = value
        End Set
    End Property

    Private mcprUCPTdiConfig24 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig24 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig24 Is Nothing Then
                mcprUCPTdiConfig24 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig24
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig24 = value
        End Set
    End Property

    Private mcprUCPTdiConfig25 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig25 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig25 Is Nothing Then
                mcprUCPTdiConfig25 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig25
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig25 = value
        End Set
    End Property

    Private mcprUCPTdiConfig26 As LnsConfigProperty = Nothing
    Public Property UCPTdiConfig26 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig26 Is Nothing Then
                mcprUCPTdiConfig26 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig26
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig26 = value
        End Set
    End Property

    Private mcprUCPTdiConfig27 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Last UCPTdiConfig, index 27; the next bind and flag copy after it is
    ''' UCPTshowSubMenuDuration.
    ''' </summary>
    Public Property UCPTdiConfig27 As LnsConfigProperty
        Get
            If mcprUCPTdiConfig27 Is Nothing Then
                mcprUCPTdiConfig27 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTdiConfig27
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTdiConfig27 = value
        End Set
    End Property

    Private mcprUCPTshowSubMenuDuration As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTshowSubMenuDuration. It sits next to UCPTnrOfSubMenus, but each
    ''' wrapper is built and bound on its own.
    ''' </summary>
    Public Property UCPTshowSubMenuDuration As LnsConfigProperty
        Get
            If mcprUCPTshowSubMenuDuration Is Nothing Then
                mcprUCPTshowSubMenuDuration = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTshowSubMenuDuration
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTshowSubMenuDuration = value
        End Set
    End Property

    Private mcprUCPTnrOfSubMenus As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Bound to the template's UCPTnrOfSubMenus. This class never reads its value, so nothing here
    ''' depends on the number it holds.
    ''' </summary>
    Public Property UCPTnrOfSubMenus As LnsConfigProperty
        Get
            If mcprUCPTnrOfSubMenus Is Nothing Then
                mcprUCPTnrOfSubMenus = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTnrOfSubMenus
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTnrOfSubMenus = value
        End Set
    End Property

    Private mcprUCPTstring30 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' First of eight UCPTstring properties numbered 30 to 37. They are matched to the template by
    ''' identical names, numbering included.
    ''' </summary>
    Public Property UCPTstring30 As LnsConfigProperty
        Get
            If mcprUCPTstring30 Is Nothing Then
                mcprUCPTstring30 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring30
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring30 = value
        End Set
    End Property

    Private mcprUCPTstring31 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTstring index 31, with its own field and getter, independent of the rest of the run.
    ''' </summary>
    Public Property UCPTstring31 As LnsConfigProperty
        Get
            If mcprUCPTstring31 Is Nothing Then
                mcprUCPTstring31 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring31
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring31 = value
        End Set
    End Property

    Private mcprUCPTstring32 As LnsConfigProperty = Nothing
    Public Property UCPTstring32 As LnsConfigProperty
        Get
            If mcprUCPTstring32 Is Nothing Then
                mcprUCPTstring32 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring32
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring32 = value
        End Set
    End Property

    Private mcprUCPTstring33 As LnsConfigProperty = Nothing
    Public Property UCPTstring33 As LnsConfigProperty
        Get
            If mcprUCPTstring33 Is Nothing Then
                mcprUCPTstring33 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring33
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring33 = value
        End Set
    End Property


    Private mcprUCPTstring34 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' UCPTstring index 34, bound fifth in the string run.
    ''' </summary>
    Public Property UCPTstring34 As LnsConfigProperty
        Get
            If mcprUCPTstring34 Is Nothing Then
                mcprUCPTstring34 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring34
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring34 = value
        End Set
    End Property


    Private mcprUCPTstring35 As LnsConfigProperty = Nothing
    Public Property UCPTstring35 As LnsConfigProperty
        Get
            If mcprUCPTstring35 Is Nothing Then
                mcprUCPTstring35 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring35
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring35 = value
        End Set
    End Property

    Private mcprUCPTstring36 As LnsConfigProperty = Nothing
    Public Property UCPTstring36 As LnsConfigProperty
        Get
            If mcprUCPTstring36 Is Nothing Then
                mcprUCPTstring36 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring36
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring36 = value
        End Set
    End Property

    Private mcprUCPTstring37 As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Last UCPTstring, index 37; UCPTkeyVolume follows it in declaration, bind and flag-copy
    ''' order.
    ''' </summary>
    Public Property UCPTstring37 As LnsConfigProperty
        Get
            If mcprUCPTstring37 Is Nothing Then
                mcprUCPTstring37 = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTstring37
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTstring37 = value
        End Set
    End Property

    Private mcprUCPTkeyVolume  As LnsConfigProperty = Nothing
    ''' <summary>
    ''' Last configuration property in declaration, bind and flag-copy order; anything added after
    ''' it must be added to all three.
    ''' </summary>
    Public Property UCPTkeyVolume As LnsConfigProperty
        Get
            If mcprUCPTkeyVolume Is Nothing Then
                mcprUCPTkeyVolume = New LnsConfigProperty(mlmo) 'Pass lmo object to register it's network varibale configuration property
            End If
            Return mcprUCPTkeyVolume
        End Get
        Set(value As LnsConfigProperty)
            mcprUCPTkeyVolume = value
        End Set
    End Property



    ''' <summary>
    ''' Leaves every wrapper Nothing. Call InitializeObject, or at least read LonMarkObject, before
    ''' the wrapper getters so the wrappers are built with a LonMark object.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Initializes at construction but discards the Boolean from InitializeObject, so a caller of
    ''' this constructor cannot tell whether any bind failed. Use New() followed by InitializeObject
    ''' when the result matters.
    ''' </summary>
    Public Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        InitializeObject(AppDevice, DeviceTemplates, Device)
    End Sub

    ''' <summary>
    ''' After binding, Device.Help is built from the template's Help value, an underscore, the
    ''' language LCID and .pdf; for a template Help of manual and an LCID of 1043 it becomes
    ''' manual_1043.pdf. Device.TvwDevice then takes the template's image index. Both assignments
    ''' run even when a bind failed, and they overwrite what the Device held.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        ' Collects failures across all binds. It starts False, is only ever set to True below, and
        ' its negation is returned, so one failed bind anywhere makes the whole result False even
        ' when everything else succeeded.
        Dim InitFailed As Boolean
        Dim DeviceTemplate As DeviceTemplate = Nothing
        'Development remark:
        'Only Initialize Lonmark or NodeObject, do not try set a value on both!
        'Setting a value on both can result in a stack overflow ERROR!
        InitFailed = False 'Reset failure flag; it is set when an item initialization fails. Fail is reported to client through the result.
        ' The template is chosen only by the application device's program ID. Nothing checks the
        ' result, so a lookup that yields Nothing makes the first DeviceTemplate.NodeObject access
        ' throw before any wrapper is bound.
        DeviceTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        ' Inside the inner With, a leading dot means the template's node object and a bare name
        ' means this instance's property. Each GetObject call therefore pairs a local wrapper with
        ' the same-named template member.
        With Me
            'Initialize Lonmark Object
            If LonMarkObject.GetObject(AppDevice, DeviceTemplate.NodeObject, Device) = False Then
                ' The LonMark object receives the whole template node object and the Device, while
                ' each wrapper receives only AppDevice and one template member. Reading
                ' LonMarkObject here also creates mlmo before any wrapper getter runs.
                InitFailed = True
            End If

            'NodeObject
            With DeviceTemplate.NodeObject
                'Input network variables
                If nviRequest.GetObject(AppDevice, .nviRequest) = False Then
                    ' On a fresh instance, nviRequest is first read here, so its getter constructs
                    ' the wrapper with the mlmo created just above; the same holds for each
                    ' wrapper below.
                    InitFailed = True
                End If
                ' Each wrapper gets a plain If with no ElseIf or Exit, so the calls keep running
                ' after a failure and InitFailed only ever moves from False to True.
                If nviLearnSensor.GetObject(AppDevice, .nviLearnSensor) = False Then
                    InitFailed = True
                End If
                ' Every GetObject receives the same AppDevice whose program ID chose the template,
                ' so all wrappers bind against one device.
                If nviLearnTrans.GetObject(AppDevice, .nviLearnTrans) = False Then
                    InitFailed = True
                End If
                If nviTimeSet.GetObject(AppDevice, .nviTimeSet) = False Then
                    InitFailed = True
                End If
                If nviAlarm.GetObject(AppDevice, .nviAlarm) = False Then
                    InitFailed = True
                End If
                If nviMessage1.GetObject(AppDevice, .nviMessage1) = False Then
                    InitFailed = True
                End If
                If nviMessage2.GetObject(AppDevice, .nviMessage2) = False Then
                    InitFailed = True
                End If
                If nviMessage3.GetObject(AppDevice, .nviMessage3) = False Then
                    InitFailed = True
                End If
                If nviMessage4.GetObject(AppDevice, .nviMessage4) = False Then
                    InitFailed = True
                End If
                If nviMessage5.GetObject(AppDevice, .nviMessage5) = False Then
                    InitFailed = True
                End If
                If nviMessage6.GetObject(AppDevice, .nviMessage6) = False Then
                    InitFailed = True
                End If
                If nviMessage7.GetObject(AppDevice, .nviMessage7) = False Then
                    InitFailed = True
                End If
                If nviMessage8.GetObject(AppDevice, .nviMessage8) = False Then
                    InitFailed = True
                End If
                If nviWriteConfig.GetObject(AppDevice, .nviWriteConfig) = False Then
                    InitFailed = True
                End If

                'Output network variables
                If nvoStatus.GetObject(AppDevice, .nvoStatus) = False Then
                    ' nvoStatus begins the output block; only the grouping comment separates it
                    ' from the inputs, and the call form is the same.
                    InitFailed = True
                End If
                If nvoFileDirectory.GetObject(AppDevice, .nvoFileDirectory) = False Then
                    InitFailed = True
                End If
                If nvoAlarmSensor.GetObject(AppDevice, .nvoAlarmSensor) = False Then
                    InitFailed = True
                End If
                'Network variable configuration parameters
                If SCPTlocation.GetObject(AppDevice, .SCPTlocation) = False Then
                    InitFailed = True
                End If
                ' Configuration properties bind the same way as the variables: GetObject with
                ' AppDevice and the same-named template member, with the result added to
                ' InitFailed.
                If UCPTspMinValue.GetObject(AppDevice, .UCPTspMinValue) = False Then
                    InitFailed = True
                End If
                If UCPTspMaxValue.GetObject(AppDevice, .UCPTspMaxValue) = False Then
                    InitFailed = True
                End If
                If UCPTfanSpdStages.GetObject(AppDevice, .UCPTfanSpdStages) = False Then
                    InitFailed = True
                End If
                If SCPTbypassTime.GetObject(AppDevice, .SCPTbypassTime) = False Then
                    InitFailed = True
                End If
                If UCPTenoceanRcvTime.GetObject(AppDevice, .UCPTenoceanRcvTime) = False Then
                    InitFailed = True
                End If
                If SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) = False Then
                    InitFailed = True
                End If
                ' The template member read here is UCPTlongPressTime2, matching the property name,
                ' not the backing field mcprUCPTlongPressTime.
                If UCPTlongPressTime2.GetObject(AppDevice, .UCPTlongPressTime2) = False Then
                    InitFailed = True
                End If
                If SCPTminSendTime.GetObject(AppDevice, .SCPTminSendTime) = False Then
                    InitFailed = True
                End If
                If SCPTstepValue.GetObject(AppDevice, .SCPTstepValue) = False Then
                    InitFailed = True
                End If
                If UCPTreverseDelay.GetObject(AppDevice, .UCPTreverseDelay) = False Then
                    InitFailed = True
                End If
                If UCPTgeneralCP1.GetObject(AppDevice, .UCPTgeneralCP1) = False Then
                    InitFailed = True
                End If
                If UCPTsunblindDOWN.GetObject(AppDevice, .UCPTsunblindDOWN) = False Then
                    InitFailed = True
                End If
                If UCPTsunblindUP.GetObject(AppDevice, .UCPTsunblindUP) = False Then
                    InitFailed = True
                End If
                If UCPTsunblindSTOP.GetObject(AppDevice, .UCPTsunblindSTOP) = False Then
                    InitFailed = True
                End If
                If UCPTsunblindIDLE.GetObject(AppDevice, .UCPTsunblindIDLE) = False Then
                    InitFailed = True
                End If
                If SCPTdriveTime.GetObject(AppDevice, .SCPTdriveTime) = False Then
                    InitFailed = True
                End If
                ' The four backlight binds keep declaration order: Max before Min, and the
                ' unsuffixed pair before the suffixed one.
                If UCPTbacklightMax.GetObject(AppDevice, .UCPTbacklightMax) = False Then
                    InitFailed = True
                End If
                If UCPTbacklightMin.GetObject(AppDevice, .UCPTbacklightMin) = False Then
                    InitFailed = True
                End If
                If UCPTbacklightMax1.GetObject(AppDevice, .UCPTbacklightMax1) = False Then
                    InitFailed = True
                End If
                If UCPTbacklightMin1.GetObject(AppDevice, .UCPTbacklightMin1) = False Then
                    InitFailed = True
                End If
                If UCPTdisplayTime.GetObject(AppDevice, .UCPTdisplayTime) = False Then
                    InitFailed = True
                End If
                ' UCPTtimeConfig is bound after UCPTdisplayTime, the reverse of their declaration
                ' order, and CopyParameterCheckedFlags uses the same order.
                If UCPTtimeConfig.GetObject(AppDevice, .UCPTtimeConfig) = False Then
                    InitFailed = True
                End If
                If UCPTdisplConfig0.GetObject(AppDevice, .UCPTdisplConfig0) = False Then
                    InitFailed = True
                End If
                If UCPTdisplConfig1.GetObject(AppDevice, .UCPTdisplConfig1) = False Then
                    InitFailed = True
                End If
                If UCPTdisplConfig2.GetObject(AppDevice, .UCPTdisplConfig2) = False Then
                    InitFailed = True
                End If
                If UCPTdisplConfig3.GetObject(AppDevice, .UCPTdisplConfig3) = False Then
                    InitFailed = True
                End If
                ' The 28 UCPTdiConfig binds run from index 0 to 27 in ascending order, each to the
                ' template member with the same index.
                If UCPTdiConfig0.GetObject(AppDevice, .UCPTdiConfig0) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig1.GetObject(AppDevice, .UCPTdiConfig1) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig2.GetObject(AppDevice, .UCPTdiConfig2) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig3.GetObject(AppDevice, .UCPTdiConfig3) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig4.GetObject(AppDevice, .UCPTdiConfig4) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig5.GetObject(AppDevice, .UCPTdiConfig5) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig6.GetObject(AppDevice, .UCPTdiConfig6) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig7.GetObject(AppDevice, .UCPTdiConfig7) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig8.GetObject(AppDevice, .UCPTdiConfig8) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig9.GetObject(AppDevice, .UCPTdiConfig9) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig10.GetObject(AppDevice, .UCPTdiConfig10) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig11.GetObject(AppDevice, .UCPTdiConfig11) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig12.GetObject(AppDevice, .UCPTdiConfig12) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig13.GetObject(AppDevice, .UCPTdiConfig13) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig14.GetObject(AppDevice, .UCPTdiConfig14) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig15.GetObject(AppDevice, .UCPTdiConfig15) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig16.GetObject(AppDevice, .UCPTdiConfig16) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig17.GetObject(AppDevice, .UCPTdiConfig17) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig18.GetObject(AppDevice, .UCPTdiConfig18) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig19.GetObject(AppDevice, .UCPTdiConfig19) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig20.GetObject(AppDevice, .UCPTdiConfig20) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig21.GetObject(AppDevice, .UCPTdiConfig21) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig22.GetObject(AppDevice, .UCPTdiConfig22) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig23.GetObject(AppDevice, .UCPTdiConfig23) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig24.GetObject(AppDevice, .UCPTdiConfig24) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig25.GetObject(AppDevice, .UCPTdiConfig25) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig26.GetObject(AppDevice, .UCPTdiConfig26) = False Then
                    InitFailed = True
                End If
                If UCPTdiConfig27.GetObject(AppDevice, .UCPTdiConfig27) = False Then
                    InitFailed = True
                End If
                ' After the UCPTdiConfig run come the two submenu-named properties and then the
                ' UCPTstring run, in declaration order.
                If UCPTshowSubMenuDuration.GetObject(AppDevice, .UCPTshowSubMenuDuration) = False Then
                    InitFailed = True
                End If
                If UCPTnrOfSubMenus.GetObject(AppDevice, .UCPTnrOfSubMenus) = False Then
                    InitFailed = True
                End If
                ' The eight UCPTstring binds run from 30 to 37; each one's failure is recorded
                ' independently.
                If UCPTstring30.GetObject(AppDevice, .UCPTstring30) = False Then
                    InitFailed = True
                End If
                If UCPTstring31.GetObject(AppDevice, .UCPTstring31) = False Then
                    InitFailed = True
                End If
                If UCPTstring32.GetObject(AppDevice, .UCPTstring32) = False Then
                    InitFailed = True
                End If
                If UCPTstring33.GetObject(AppDevice, .UCPTstring33) = False Then
                    InitFailed = True
                End If
                If UCPTstring34.GetObject(AppDevice, .UCPTstring34) = False Then
                    InitFailed = True
                End If
                If UCPTstring35.GetObject(AppDevice, .UCPTstring35) = False Then
                    InitFailed = True
                End If
                If UCPTstring36.GetObject(AppDevice, .UCPTstring36) = False Then
                    InitFailed = True
                End If
                If UCPTstring37.GetObject(AppDevice, .UCPTstring37) = False Then
                    InitFailed = True
                End If
                ' Last bind; once the inner With ends, the Device assignments run whatever
                ' InitFailed holds.
                If UCPTkeyVolume.GetObject(AppDevice, .UCPTkeyVolume) = False Then
                    InitFailed = True
                End If

            End With

            'Copy correct Help File location to Device object 
            'Filename contains the langauge type (in both XML and PDF file)
            Device.Help = DeviceTemplate.Help & "_" & gclsLanguage.LCID & ".pdf"

            'Copy treeview node image index from device template.
            Device.TvwDevice = DeviceTemplate.TvwDevice

        End With
        ' Callers receive False when one or more GetObject calls returned False.
        Return Not InitFailed
    End Function

    ''' <summary>
    ''' For each of the 66 configuration properties, copies the checked flag from orgObject's
    ''' same-named property onto this instance's; network variables and the LonMark object are not
    ''' touched. Reading orgObject's properties runs its getters, so any property orgObject had not
    ''' yet created is built there, with orgObject's mlmo, before its flag is read.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsNodeObject)
        ' If orgObject is Nothing, this first line throws before any flag is copied; a throw from
        ' a later line leaves the earlier flags already copied.
        SCPTlocation.CopyParameterCheckedFlag(orgObject.SCPTlocation)
        UCPTspMinValue.CopyParameterCheckedFlag(orgObject.UCPTspMinValue)
        UCPTspMaxValue.CopyParameterCheckedFlag(orgObject.UCPTspMaxValue)
        UCPTfanSpdStages.CopyParameterCheckedFlag(orgObject.UCPTfanSpdStages)
        SCPTbypassTime.CopyParameterCheckedFlag(orgObject.SCPTbypassTime)
        UCPTenoceanRcvTime.CopyParameterCheckedFlag(orgObject.UCPTenoceanRcvTime)
        SCPTmaxSendTime.CopyParameterCheckedFlag(orgObject.SCPTmaxSendTime)
        UCPTlongPressTime2.CopyParameterCheckedFlag(orgObject.UCPTlongPressTime2)
        SCPTminSendTime.CopyParameterCheckedFlag(orgObject.SCPTminSendTime)
        SCPTstepValue.CopyParameterCheckedFlag(orgObject.SCPTstepValue)
        UCPTreverseDelay.CopyParameterCheckedFlag(orgObject.UCPTreverseDelay)
        UCPTgeneralCP1.CopyParameterCheckedFlag(orgObject.UCPTgeneralCP1)
        UCPTsunblindDOWN.CopyParameterCheckedFlag(orgObject.UCPTsunblindDOWN)
        UCPTsunblindUP.CopyParameterCheckedFlag(orgObject.UCPTsunblindUP)
        UCPTsunblindSTOP.CopyParameterCheckedFlag(orgObject.UCPTsunblindSTOP)
        UCPTsunblindIDLE.CopyParameterCheckedFlag(orgObject.UCPTsunblindIDLE)
        SCPTdriveTime.CopyParameterCheckedFlag(orgObject.SCPTdriveTime)
        UCPTbacklightMax.CopyParameterCheckedFlag(orgObject.UCPTbacklightMax)
        UCPTbacklightMin.CopyParameterCheckedFlag(orgObject.UCPTbacklightMin)
        UCPTbacklightMax1.CopyParameterCheckedFlag(orgObject.UCPTbacklightMax1)
        UCPTbacklightMin1.CopyParameterCheckedFlag(orgObject.UCPTbacklightMin1)
        ' UCPTdisplayTime comes before UCPTtimeConfig here, as in InitializeObject and not as
        ' declared.
        UCPTdisplayTime.CopyParameterCheckedFlag(orgObject.UCPTdisplayTime)
        UCPTtimeConfig.CopyParameterCheckedFlag(orgObject.UCPTtimeConfig)
        UCPTdisplConfig0.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig0)
        UCPTdisplConfig1.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig1)
        UCPTdisplConfig2.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig2)
        UCPTdisplConfig3.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig3)
        ' UCPTdiConfig flags are copied for indices 0 through 27 in order. A new index needs a
        ' line here, or its flag stays as this instance had it.
        UCPTdiConfig0.CopyParameterCheckedFlag(orgObject.UCPTdiConfig0)
        UCPTdiConfig1.CopyParameterCheckedFlag(orgObject.UCPTdiConfig1)
        UCPTdiConfig2.CopyParameterCheckedFlag(orgObject.UCPTdiConfig2)
        UCPTdiConfig3.CopyParameterCheckedFlag(orgObject.UCPTdiConfig3)
        UCPTdiConfig4.CopyParameterCheckedFlag(orgObject.UCPTdiConfig4)
        UCPTdiConfig5.CopyParameterCheckedFlag(orgObject.UCPTdiConfig5)
        UCPTdiConfig6.CopyParameterCheckedFlag(orgObject.UCPTdiConfig6)
        UCPTdiConfig7.CopyParameterCheckedFlag(orgObject.UCPTdiConfig7)
        UCPTdiConfig8.CopyParameterCheckedFlag(orgObject.UCPTdiConfig8)
        UCPTdiConfig9.CopyParameterCheckedFlag(orgObject.UCPTdiConfig9)
        UCPTdiConfig10.CopyParameterCheckedFlag(orgObject.UCPTdiConfig10)
        UCPTdiConfig11.CopyParameterCheckedFlag(orgObject.UCPTdiConfig11)
        UCPTdiConfig12.CopyParameterCheckedFlag(orgObject.UCPTdiConfig12)
        UCPTdiConfig13.CopyParameterCheckedFlag(orgObject.UCPTdiConfig13)
        UCPTdiConfig14.CopyParameterCheckedFlag(orgObject.UCPTdiConfig14)
        UCPTdiConfig15.CopyParameterCheckedFlag(orgObject.UCPTdiConfig15)
        UCPTdiConfig16.CopyParameterCheckedFlag(orgObject.UCPTdiConfig16)
        UCPTdiConfig17.CopyParameterCheckedFlag(orgObject.UCPTdiConfig17)
        UCPTdiConfig18.CopyParameterCheckedFlag(orgObject.UCPTdiConfig18)
        UCPTdiConfig19.CopyParameterCheckedFlag(orgObject.UCPTdiConfig19)
        UCPTdiConfig20.CopyParameterCheckedFlag(orgObject.UCPTdiConfig20)
        UCPTdiConfig21.CopyParameterCheckedFlag(orgObject.UCPTdiConfig21)
        UCPTdiConfig22.CopyParameterCheckedFlag(orgObject.UCPTdiConfig22)
        UCPTdiConfig23.CopyParameterCheckedFlag(orgObject.UCPTdiConfig23)
        UCPTdiConfig24.CopyParameterCheckedFlag(orgObject.UCPTdiConfig24)
        UCPTdiConfig25.CopyParameterCheckedFlag(orgObject.UCPTdiConfig25)
        UCPTdiConfig26.CopyParameterCheckedFlag(orgObject.UCPTdiConfig26)
        UCPTdiConfig27.CopyParameterCheckedFlag(orgObject.UCPTdiConfig27)
        UCPTshowSubMenuDuration.CopyParameterCheckedFlag(orgObject.UCPTshowSubMenuDuration)
        UCPTnrOfSubMenus.CopyParameterCheckedFlag(orgObject.UCPTnrOfSubMenus)
        UCPTstring30.CopyParameterCheckedFlag(orgObject.UCPTstring30)
        UCPTstring31.CopyParameterCheckedFlag(orgObject.UCPTstring31)
        UCPTstring32.CopyParameterCheckedFlag(orgObject.UCPTstring32)
        UCPTstring33.CopyParameterCheckedFlag(orgObject.UCPTstring33)
        UCPTstring34.CopyParameterCheckedFlag(orgObject.UCPTstring34)
        UCPTstring35.CopyParameterCheckedFlag(orgObject.UCPTstring35)
        UCPTstring36.CopyParameterCheckedFlag(orgObject.UCPTstring36)
        UCPTstring37.CopyParameterCheckedFlag(orgObject.UCPTstring37)
        ' UCPTkeyVolume is copied last. A new configuration property needs a field, a lazy
        ' property, a GetObject call in InitializeObject and a line here, or its flag is not
        ' carried over.
        UCPTkeyVolume.CopyParameterCheckedFlag(orgObject.UCPTkeyVolume)
    End Sub
End Class
