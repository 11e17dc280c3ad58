''' <summary>
''' Model of one controller block on a device. It holds one wrapper for each config property and
''' network variable. Each wrapper is created on first read and tied to the LonMark object held in
''' mlmo at that moment.
''' </summary>
Public Class LnsController
    Implements ILNSData
  ''' <summary>
  ''' This field is written only through the LonMarkObject property. Every other getter reads it
  ''' directly.
  ''' </summary>
  Private mlmo As LnsLonMarkObject = Nothing
  ''' <summary>
  ''' The 44 config property wrappers below start as Nothing and are created by their getters. Every
  ''' wrapper built while mlmo holds a given LnsLonMarkObject keeps that same object. WriteValue on
  ''' a wrapper logs through that object's Device, so all wrappers built from one object report
  ''' through whatever Device it holds at the time of the write.
  ''' </summary>
  Private mcprSCPTlocation As LnsConfigProperty = Nothing
  Private mcprSCPTsetPnts As LnsConfigProperty = Nothing
  Private mcprUCPTspAntiFreez As LnsConfigProperty = Nothing
  Private mcprSCPTminRnge As LnsConfigProperty = Nothing
  Private mcprSCPTmaxRnge As LnsConfigProperty = Nothing
  Private mcprUCPTheatXp As LnsConfigProperty = Nothing
  Private mcprUCPTheatTn As LnsConfigProperty = Nothing
  Private mcprUCPTheatMax As LnsConfigProperty = Nothing
  Private mcprUCPTheatMinDay As LnsConfigProperty = Nothing
  Private mcprUCPTheatMinNight As LnsConfigProperty = Nothing
  Private mcprUCPTcoolXp As LnsConfigProperty = Nothing
  Private mcprUCPTcoolTn As LnsConfigProperty = Nothing
  Private mcprUCPTcoolMax As LnsConfigProperty = Nothing
  Private mcprUCPTcoolMinDay As LnsConfigProperty = Nothing
  Private mcprUCPTcoolMinNight As LnsConfigProperty = Nothing
  Private mcprUCPTspMinValue As LnsConfigProperty = Nothing
  Private mcprUCPTspMaxValue As LnsConfigProperty = Nothing
  Private mcprUCPTspEditDelta As LnsConfigProperty = Nothing
  Private mcprUCPTfanSpdStages As LnsConfigProperty = Nothing
  Private mcprUCPTfanStageLev As LnsConfigProperty = Nothing
  Private mcprUCPTfanTiming As LnsConfigProperty = Nothing
  Private mcprUCPTfanStgMinDay As LnsConfigProperty = Nothing
  Private mcprUCPTfanAccByCtr As LnsConfigProperty = Nothing
  Private mcprUCPTpwmCycleTime As LnsConfigProperty = Nothing
  Private mcprUCPTgeneralCP1 As LnsConfigProperty = Nothing
  Private mcprUCPTgeneralCP2 As LnsConfigProperty = Nothing
  Private mcprSCPThvacMode As LnsConfigProperty = Nothing
  Private mcprSCPTnumValves As LnsConfigProperty = Nothing
  Private mcprUCPTvalveServiceTime As LnsConfigProperty = Nothing
  Private mcprUCPTreheatLevel As LnsConfigProperty = Nothing
  Private mcprUCPTvalveServiceDuration As LnsConfigProperty = Nothing
  Private mcprSCPThvacType As LnsConfigProperty = Nothing
  Private mcprSCPTbypassTime As LnsConfigProperty = Nothing
  Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
  Private mcprSCPTminSendTime As LnsConfigProperty = Nothing
  Private mcprSCPTminDeltaTemp As LnsConfigProperty = Nothing
  Private mcprSCPTtempOffset As LnsConfigProperty = Nothing
  Private mcprSCPToffsetTemp As LnsConfigProperty = Nothing
  Private mcprSCPToffsetRH As LnsConfigProperty = Nothing
  Private mcprUCPTrhSpOffsetRg As LnsConfigProperty = Nothing
  Private mcprUCPTspOffsetRng As LnsConfigProperty = Nothing
  Private mcprUCPTdisplConfig20 As LnsConfigProperty = Nothing
  Private mcprUCPTstring40 As LnsConfigProperty = Nothing
  Private mcprUCPTstring41 As LnsConfigProperty = Nothing
  ''' <summary>
  ''' The 27 network variable wrappers below are created the same way. InitializeObject binds every
  ''' one of them, while three of the config properties above get no binding in this class.
  ''' </summary>
  Private mnvaNviSpaceTemp As LnsNetworkVariable = Nothing
  Private mnvaNvoSpaceTemp As LnsNetworkVariable = Nothing
  Private mnvaNvoSpaceHumidity As LnsNetworkVariable = Nothing
  Private mnvaNviHeatPriSlave As LnsNetworkVariable = Nothing
  Private mnvaNvoHeatPWM As LnsNetworkVariable = Nothing
  Private mnvaNvoHeatPrimary As LnsNetworkVariable = Nothing
  Private mnvanviCoolPriSlave As LnsNetworkVariable = Nothing
  Private mnvanvoCoolPWM As LnsNetworkVariable = Nothing
  Private mnvanvoCoolPrimary As LnsNetworkVariable = Nothing
  Private mnvaNvoSetptEffect As LnsNetworkVariable = Nothing
  Private mnvaNvoSetptOffset As LnsNetworkVariable = Nothing
  Private mnvaNviSetpoint As LnsNetworkVariable = Nothing
  Private mnvaNviSetptOffset As LnsNetworkVariable = Nothing
  Private mnvaNviOccSensor As LnsNetworkVariable = Nothing
  Private mnvaNviOccManCmd As LnsNetworkVariable = Nothing
  Private mnvaNvoOccupEffect As LnsNetworkVariable = Nothing
  Private mnvaNviEnergyHoldOff As LnsNetworkVariable = Nothing
  Private mnvaNvoEnergyHoldOff As LnsNetworkVariable = Nothing
  Private mnvaNviDewPtSensor As LnsNetworkVariable = Nothing
  Private mnvaNvoDewPtSensor As LnsNetworkVariable = Nothing
  Private mnvaNviFanSpeedCmd As LnsNetworkVariable = Nothing
  Private mnvaNvoFanSpeedCmd As LnsNetworkVariable = Nothing
  Private mnvaNviFanSpeedCtrl As LnsNetworkVariable = Nothing
  Private mnvaNvoFanSpeedCtrl As LnsNetworkVariable = Nothing
  Private mnvaNvoUnitStatus As LnsNetworkVariable = Nothing
  Private mnvaNviApplicMode As LnsNetworkVariable = Nothing
  Private mnvaNvoReheat As LnsNetworkVariable = Nothing

  Public Property LonMarkObject() As LnsLonMarkObject
    Get
      ' The object is created empty on first read, so this property never returns Nothing. Setting
      ' it to Nothing makes the next read create a fresh object that GetObject has not yet filled.
      If (mlmo Is Nothing) Then
        ' This getter only creates the object. Binding it to a device is left to the GetObject
        ' call that InitializeObject makes on it.
        mlmo = New LnsLonMarkObject()
      End If
      Return mlmo
    End Get
    Set(ByVal value As LnsLonMarkObject)
      ' Replacing the LonMark object does not rebind wrappers that already exist; they keep the
      ' object they were built with. Only wrappers created after this assignment see the new one,
      ' including those whose own setter was given Nothing.
      mlmo = value
    End Set
  End Property

  ''' <summary>
  ''' SCPTlocation gets no binding and no flag copy in this class, so the wrapper returned here
  ''' keeps Available False unless a caller binds it through GetObject. Until then its ReadValue and
  ''' WriteValue do nothing, and CopyParameterCheckedFlag on it never changes Checked, so its check
  ''' mark changes only through its own Checked setter.
  ''' </summary>
  Public Property SCPTlocation() As LnsConfigProperty
    Get
      If (mcprSCPTlocation Is Nothing) Then
        ' The wrapper is built from the mlmo field, not from the LonMarkObject property, so this
        ' getter never creates the LonMark object itself. If it is read before LonMarkObject has
        ' been read or set, it passes Nothing and keeps that wrapper from then on. The same holds
        ' for every config property and network variable getter in this class.
        mcprSCPTlocation = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTlocation
    End Get
    Set(ByVal value As LnsConfigProperty)
      ' Setting Nothing is allowed; the next read then builds a fresh wrapper from the current
      ' mlmo. The same applies to every config property and network variable setter below.
      mcprSCPTlocation = value
    End Set
  End Property

  Public Property SCPTsetPnts() As LnsConfigProperty
    Get
      If (mcprSCPTsetPnts Is Nothing) Then
        mcprSCPTsetPnts = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTsetPnts
    End Get
    Set(ByVal value As LnsConfigProperty)
      ' LnsConfigProperty is a class, so assigning a wrapper taken from another controller stores
      ' that same object here, not a copy. Both controllers then share one Checked flag, one
      ' pending value and one binding.
      mcprSCPTsetPnts = value
    End Set
  End Property

  Public Property UCPTspAntiFreez() As LnsConfigProperty
    Get
      If (mcprUCPTspAntiFreez Is Nothing) Then
        mcprUCPTspAntiFreez = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTspAntiFreez
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTspAntiFreez = value
    End Set
  End Property

  ''' <summary>
  ''' SCPTminRnge and SCPTmaxRnge are separate wrappers, and nothing in this class compares their
  ''' values. A pending minimum above the pending maximum is therefore written to the device as
  ''' given.
  ''' </summary>
  Public Property SCPTminRnge() As LnsConfigProperty
    Get
      If (mcprSCPTminRnge Is Nothing) Then
        mcprSCPTminRnge = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTminRnge
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTminRnge = value
    End Set
  End Property

  Public Property SCPTmaxRnge() As LnsConfigProperty
    Get
      If (mcprSCPTmaxRnge Is Nothing) Then
        mcprSCPTmaxRnge = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTmaxRnge
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTmaxRnge = value
    End Set
  End Property

  ''' <summary>
  ''' The heat group here and the cool group below each hold five wrappers with matching suffixes:
  ''' Xp, Tn, Max, MinDay and MinNight. The class gives every one of them the same handling and
  ''' keeps no link between a heat member and its cool counterpart.
  ''' </summary>
  Public Property UCPTheatXp() As LnsConfigProperty
    Get
      If (mcprUCPTheatXp Is Nothing) Then
        mcprUCPTheatXp = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTheatXp
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTheatXp = value
    End Set
  End Property

  Public Property UCPTheatTn() As LnsConfigProperty
    Get
      If (mcprUCPTheatTn Is Nothing) Then
        mcprUCPTheatTn = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTheatTn
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTheatTn = value
    End Set
  End Property

  Public Property UCPTheatMax() As LnsConfigProperty
    Get
      If (mcprUCPTheatMax Is Nothing) Then
        mcprUCPTheatMax = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTheatMax
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTheatMax = value
    End Set
  End Property

  Public Property UCPTheatMinDay() As LnsConfigProperty
    Get
      If (mcprUCPTheatMinDay Is Nothing) Then
        mcprUCPTheatMinDay = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTheatMinDay
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTheatMinDay = value
    End Set
  End Property

  Public Property UCPTheatMinNight() As LnsConfigProperty
    Get
      If (mcprUCPTheatMinNight Is Nothing) Then
        mcprUCPTheatMinNight = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTheatMinNight
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTheatMinNight = value
    End Set
  End Property

  Public Property UCPTcoolXp() As LnsConfigProperty
    Get
      If (mcprUCPTcoolXp Is Nothing) Then
        mcprUCPTcoolXp = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTcoolXp
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTcoolXp = value
    End Set
  End Property

  Public Property UCPTcoolTn() As LnsConfigProperty
    Get
      If (mcprUCPTcoolTn Is Nothing) Then
        mcprUCPTcoolTn = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTcoolTn
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTcoolTn = value
    End Set
  End Property

  Public Property UCPTcoolMax() As LnsConfigProperty
    Get
      If (mcprUCPTcoolMax Is Nothing) Then
        mcprUCPTcoolMax = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTcoolMax
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTcoolMax = value
    End Set
  End Property

  Public Property UCPTcoolMinDay() As LnsConfigProperty
    Get
      If (mcprUCPTcoolMinDay Is Nothing) Then
        mcprUCPTcoolMinDay = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTcoolMinDay
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTcoolMinDay = value
    End Set
  End Property

  Public Property UCPTcoolMinNight() As LnsConfigProperty
    Get
      If (mcprUCPTcoolMinNight Is Nothing) Then
        mcprUCPTcoolMinNight = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTcoolMinNight
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTcoolMinNight = value
    End Set
  End Property

  ''' <summary>
  ''' Like SCPTlocation, UCPTspMinValue and UCPTspMaxValue below get no binding or flag copy here.
  ''' The wrappers these two getters return stay unavailable unless a caller binds them through
  ''' GetObject.
  ''' </summary>
  Public Property UCPTspMinValue() As LnsConfigProperty
    Get
      If (mcprUCPTspMinValue Is Nothing) Then
        mcprUCPTspMinValue = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTspMinValue
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTspMinValue = value
    End Set
  End Property

  Public Property UCPTspMaxValue() As LnsConfigProperty
    Get
      If (mcprUCPTspMaxValue Is Nothing) Then
        mcprUCPTspMaxValue = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTspMaxValue
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTspMaxValue = value
    End Set
  End Property

  Public Property UCPTspEditDelta() As LnsConfigProperty
    Get
      If (mcprUCPTspEditDelta Is Nothing) Then
        mcprUCPTspEditDelta = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTspEditDelta
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTspEditDelta = value
    End Set
  End Property

  ''' <summary>
  ''' UCPTfanSpdStages, UCPTfanStageLev, UCPTfanTiming and UCPTfanAccByCtr are bound as a block and
  ''' copied as a block. UCPTfanStgMinDay, declared among them, comes last in both the binding list
  ''' and the copy list.
  ''' </summary>
  Public Property UCPTfanSpdStages() As LnsConfigProperty
    Get
      If (mcprUCPTfanSpdStages Is Nothing) Then
        mcprUCPTfanSpdStages = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTfanSpdStages
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTfanSpdStages = value
    End Set
  End Property

  Public Property UCPTfanStageLev() As LnsConfigProperty
    Get
      If (mcprUCPTfanStageLev Is Nothing) Then
        mcprUCPTfanStageLev = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTfanStageLev
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTfanStageLev = value
    End Set
  End Property

  Public Property UCPTfanTiming() As LnsConfigProperty
    Get
      If (mcprUCPTfanTiming Is Nothing) Then
        mcprUCPTfanTiming = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTfanTiming
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTfanTiming = value
    End Set
  End Property

  Public Property UCPTfanStgMinDay() As LnsConfigProperty
    Get
      If (mcprUCPTfanStgMinDay Is Nothing) Then
        mcprUCPTfanStgMinDay = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTfanStgMinDay
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTfanStgMinDay = value
    End Set
  End Property

  Public Property UCPTfanAccByCtr() As LnsConfigProperty
    Get
      If (mcprUCPTfanAccByCtr Is Nothing) Then
        mcprUCPTfanAccByCtr = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTfanAccByCtr
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTfanAccByCtr = value
    End Set
  End Property

  Public Property UCPTpwmCycleTime() As LnsConfigProperty
    Get
      If (mcprUCPTpwmCycleTime Is Nothing) Then
        mcprUCPTpwmCycleTime = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTpwmCycleTime
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTpwmCycleTime = value
    End Set
  End Property

  ''' <summary>
  ''' UCPTgeneralCP1 and UCPTgeneralCP2 are plain wrappers like the rest. What they address on the
  ''' device comes only from the template entries of the same names that InitializeObject passes to
  ''' their GetObject calls.
  ''' </summary>
  Public Property UCPTgeneralCP1() As LnsConfigProperty
    Get
      If (mcprUCPTgeneralCP1 Is Nothing) Then
        mcprUCPTgeneralCP1 = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTgeneralCP1
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTgeneralCP1 = value
    End Set
  End Property

  Public Property UCPTgeneralCP2() As LnsConfigProperty
    Get
      If (mcprUCPTgeneralCP2 Is Nothing) Then
        mcprUCPTgeneralCP2 = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTgeneralCP2
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTgeneralCP2 = value
    End Set
  End Property

  Public Property SCPThvacMode() As LnsConfigProperty
    Get
      If (mcprSCPThvacMode Is Nothing) Then
        mcprSCPThvacMode = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPThvacMode
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPThvacMode = value
    End Set
  End Property

  Public Property SCPTnumValves() As LnsConfigProperty
    Get
      If (mcprSCPTnumValves Is Nothing) Then
        mcprSCPTnumValves = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTnumValves
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTnumValves = value
    End Set
  End Property

  Public Property UCPTvalveServiceTime() As LnsConfigProperty
    Get
      If (mcprUCPTvalveServiceTime Is Nothing) Then
        mcprUCPTvalveServiceTime = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTvalveServiceTime
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTvalveServiceTime = value
    End Set
  End Property

  Public Property UCPTreheatLevel() As LnsConfigProperty
    Get
      If (mcprUCPTreheatLevel Is Nothing) Then
        mcprUCPTreheatLevel = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTreheatLevel
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTreheatLevel = value
    End Set
  End Property

  Public Property UCPTvalveServiceDuration() As LnsConfigProperty
    Get
      If (mcprUCPTvalveServiceDuration Is Nothing) Then
        mcprUCPTvalveServiceDuration = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTvalveServiceDuration
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTvalveServiceDuration = value
    End Set
  End Property

  Public Property SCPThvacType() As LnsConfigProperty
    Get
      If (mcprSCPThvacType Is Nothing) Then
        mcprSCPThvacType = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPThvacType
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPThvacType = value
    End Set
  End Property

  Public Property SCPTbypassTime() As LnsConfigProperty
    Get
      If (mcprSCPTbypassTime Is Nothing) Then
        mcprSCPTbypassTime = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTbypassTime
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTbypassTime = value
    End Set
  End Property

  Public Property SCPTmaxSendTime() As LnsConfigProperty
    Get
      If (mcprSCPTmaxSendTime Is Nothing) Then
        mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTmaxSendTime
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTmaxSendTime = value
    End Set
  End Property

  Public Property SCPTminSendTime() As LnsConfigProperty
    Get
      If (mcprSCPTminSendTime Is Nothing) Then
        mcprSCPTminSendTime = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTminSendTime
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTminSendTime = value
    End Set
  End Property

  Public Property SCPTminDeltaTemp() As LnsConfigProperty
    Get
      If (mcprSCPTminDeltaTemp Is Nothing) Then
        mcprSCPTminDeltaTemp = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTminDeltaTemp
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTminDeltaTemp = value
    End Set
  End Property

  ''' <summary>
  ''' SCPTtempOffset and SCPToffsetTemp are distinct members with distinct fields and template
  ''' entries, despite the similar names. Each is bound and flag-copied from its own counterpart
  ''' only.
  ''' </summary>
  Public Property SCPTtempOffset() As LnsConfigProperty
    Get
      If (mcprSCPTtempOffset Is Nothing) Then
        mcprSCPTtempOffset = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPTtempOffset
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPTtempOffset = value
    End Set
  End Property

  Public Property SCPToffsetTemp() As LnsConfigProperty
    Get
      If (mcprSCPToffsetTemp Is Nothing) Then
        mcprSCPToffsetTemp = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPToffsetTemp
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPToffsetTemp = value
    End Set
  End Property

  Public Property SCPToffsetRH() As LnsConfigProperty
    Get
      If (mcprSCPToffsetRH Is Nothing) Then
        mcprSCPToffsetRH = New LnsConfigProperty(mlmo)
      End If
      Return mcprSCPToffsetRH
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprSCPToffsetRH = value
    End Set
  End Property

  Public Property UCPTrhSpOffsetRg() As LnsConfigProperty
    Get
      If (mcprUCPTrhSpOffsetRg Is Nothing) Then
        mcprUCPTrhSpOffsetRg = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTrhSpOffsetRg
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTrhSpOffsetRg = value
    End Set
  End Property

  Public Property UCPTspOffsetRng() As LnsConfigProperty
    Get
      If (mcprUCPTspOffsetRng Is Nothing) Then
        mcprUCPTspOffsetRng = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTspOffsetRng
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTspOffsetRng = value
    End Set
  End Property

  Public Property UCPTdisplConfig20() As LnsConfigProperty
    Get
      If (mcprUCPTdisplConfig20 Is Nothing) Then
        mcprUCPTdisplConfig20 = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTdisplConfig20
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTdisplConfig20 = value
    End Set
  End Property

  ''' <summary>
  ''' UCPTstring40 and UCPTstring41 need no special handling. FormattedValue and
  ''' FormattedValuePending are strings for every config property, so this class converts no value
  ''' in either direction.
  ''' </summary>
  Public Property UCPTstring40() As LnsConfigProperty
    Get
      If (mcprUCPTstring40 Is Nothing) Then
        mcprUCPTstring40 = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTstring40
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTstring40 = value
    End Set
  End Property

  Public Property UCPTstring41() As LnsConfigProperty
    Get
      If (mcprUCPTstring41 Is Nothing) Then
        mcprUCPTstring41 = New LnsConfigProperty(mlmo)
      End If
      Return mcprUCPTstring41
    End Get
    Set(ByVal value As LnsConfigProperty)
      mcprUCPTstring41 = value
    End Set
  End Property


  ''' <summary>
  ''' Network variables use the same lazy pattern as the config properties above and depend on mlmo
  ''' in the same way.
  ''' </summary>
  Public Property nviSpaceTemp() As LnsNetworkVariable
    Get
      ' Input and output variables of the same quantity, such as nviSpaceTemp and nvoSpaceTemp,
      ' live in separate fields. Reading one getter never creates or binds the other.
      If (mnvaNviSpaceTemp Is Nothing) Then
        mnvaNviSpaceTemp = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviSpaceTemp
    End Get
    Set(ByVal value As LnsNetworkVariable)
      ' As with the config properties, LnsNetworkVariable is a class, so assigning a wrapper from
      ' another controller shares that object rather than copying it.
      mnvaNviSpaceTemp = value
    End Set
  End Property

  Public Property nvoSpaceTemp() As LnsNetworkVariable
    Get
      If (mnvaNvoSpaceTemp Is Nothing) Then
        mnvaNvoSpaceTemp = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoSpaceTemp
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoSpaceTemp = value
    End Set
  End Property

  Public Property nvoSpaceHumidity() As LnsNetworkVariable
    Get
      If (mnvaNvoSpaceHumidity Is Nothing) Then
        mnvaNvoSpaceHumidity = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoSpaceHumidity
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoSpaceHumidity = value
    End Set
  End Property


  Public Property nviHeatPriSlave() As LnsNetworkVariable
    Get
      If (mnvaNviHeatPriSlave Is Nothing) Then
        mnvaNviHeatPriSlave = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviHeatPriSlave
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviHeatPriSlave = value
    End Set
  End Property

  Public Property nvoHeatPWM() As LnsNetworkVariable
    Get
      If (mnvaNvoHeatPWM Is Nothing) Then
        mnvaNvoHeatPWM = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoHeatPWM
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoHeatPWM = value
    End Set
  End Property

  Public Property nvoHeatPrimary() As LnsNetworkVariable
    Get
      If (mnvaNvoHeatPrimary Is Nothing) Then
        mnvaNvoHeatPrimary = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoHeatPrimary
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoHeatPrimary = value
    End Set
  End Property

  ''' <summary>
  ''' The three cooling variables use fields spelled mnvanvi and mnvanvo, in lower case unlike the
  ''' rest. VB identifiers are not case-sensitive, so the spelling has no effect on behavior.
  ''' </summary>
  Public Property nviCoolPriSlave() As LnsNetworkVariable
    Get
      If (mnvanviCoolPriSlave Is Nothing) Then
        mnvanviCoolPriSlave = New LnsNetworkVariable(mlmo)
      End If
      Return mnvanviCoolPriSlave
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvanviCoolPriSlave = value
    End Set
  End Property

  Public Property nvoCoolPWM() As LnsNetworkVariable
    Get
      If (mnvanvoCoolPWM Is Nothing) Then
        mnvanvoCoolPWM = New LnsNetworkVariable(mlmo)
      End If
      Return mnvanvoCoolPWM
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvanvoCoolPWM = value
    End Set
  End Property

  Public Property nvoCoolPrimary() As LnsNetworkVariable
    Get
      If (mnvanvoCoolPrimary Is Nothing) Then
        mnvanvoCoolPrimary = New LnsNetworkVariable(mlmo)
      End If
      Return mnvanvoCoolPrimary
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvanvoCoolPrimary = value
    End Set
  End Property

  Public Property nvoSetptEffect() As LnsNetworkVariable
    Get
      If (mnvaNvoSetptEffect Is Nothing) Then
        mnvaNvoSetptEffect = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoSetptEffect
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoSetptEffect = value
    End Set
  End Property

  Public Property nvoSetptOffset() As LnsNetworkVariable
    Get
      If (mnvaNvoSetptOffset Is Nothing) Then
        mnvaNvoSetptOffset = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoSetptOffset
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoSetptOffset = value
    End Set
  End Property

  Public Property nviSetpoint() As LnsNetworkVariable
    Get
      If (mnvaNviSetpoint Is Nothing) Then
        mnvaNviSetpoint = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviSetpoint
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviSetpoint = value
    End Set
  End Property

  Public Property nviSetptOffset() As LnsNetworkVariable
    Get
      If (mnvaNviSetptOffset Is Nothing) Then
        mnvaNviSetptOffset = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviSetptOffset
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviSetptOffset = value
    End Set
  End Property

  Public Property nviOccSensor() As LnsNetworkVariable
    Get
      If (mnvaNviOccSensor Is Nothing) Then
        mnvaNviOccSensor = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviOccSensor
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviOccSensor = value
    End Set
  End Property

  Public Property nviOccManCmd() As LnsNetworkVariable
    Get
      If (mnvaNviOccManCmd Is Nothing) Then
        mnvaNviOccManCmd = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviOccManCmd
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviOccManCmd = value
    End Set
  End Property

  Public Property nvoOccupEffect() As LnsNetworkVariable
    Get
      If (mnvaNvoOccupEffect Is Nothing) Then
        mnvaNvoOccupEffect = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoOccupEffect
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoOccupEffect = value
    End Set
  End Property


  Public Property nviEnergyHoldOff() As LnsNetworkVariable
    Get
      If (mnvaNviEnergyHoldOff Is Nothing) Then
        mnvaNviEnergyHoldOff = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviEnergyHoldOff
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviEnergyHoldOff = value
    End Set
  End Property

  Public Property nvoEnergyHoldOff() As LnsNetworkVariable
    Get
      If (mnvaNvoEnergyHoldOff Is Nothing) Then
        mnvaNvoEnergyHoldOff = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoEnergyHoldOff
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoEnergyHoldOff = value
    End Set
  End Property

  Public Property nviDewPtSensor() As LnsNetworkVariable
    Get
      If (mnvaNviDewPtSensor Is Nothing) Then
        mnvaNviDewPtSensor = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviDewPtSensor
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviDewPtSensor = value
    End Set
  End Property

  Public Property nvoDewPtSensor() As LnsNetworkVariable
    Get
      If (mnvaNvoDewPtSensor Is Nothing) Then
        mnvaNvoDewPtSensor = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoDewPtSensor
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoDewPtSensor = value
    End Set
  End Property


  Public Property nviFanSpeedCmd() As LnsNetworkVariable
    Get
      If (mnvaNviFanSpeedCmd Is Nothing) Then
        mnvaNviFanSpeedCmd = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviFanSpeedCmd
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviFanSpeedCmd = value
    End Set
  End Property

  Public Property nvoFanSpeedCmd() As LnsNetworkVariable
    Get
      If (mnvaNvoFanSpeedCmd Is Nothing) Then
        mnvaNvoFanSpeedCmd = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoFanSpeedCmd
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoFanSpeedCmd = value
    End Set
  End Property

  Public Property nviFanSpeedCtrl() As LnsNetworkVariable
    Get
      If (mnvaNviFanSpeedCtrl Is Nothing) Then
        mnvaNviFanSpeedCtrl = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviFanSpeedCtrl
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviFanSpeedCtrl = value
    End Set
  End Property

  Public Property nvoFanSpeedCtrl() As LnsNetworkVariable
    Get
      If (mnvaNvoFanSpeedCtrl Is Nothing) Then
        mnvaNvoFanSpeedCtrl = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoFanSpeedCtrl
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoFanSpeedCtrl = value
    End Set
  End Property


  Public Property nvoUnitStatus() As LnsNetworkVariable
    Get
      If (mnvaNvoUnitStatus Is Nothing) Then
        mnvaNvoUnitStatus = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoUnitStatus
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoUnitStatus = value
    End Set
  End Property

  Public Property nviApplicMode() As LnsNetworkVariable
    Get
      If (mnvaNviApplicMode Is Nothing) Then
        mnvaNviApplicMode = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNviApplicMode
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNviApplicMode = value
    End Set
  End Property


  Public Property nvoReheat() As LnsNetworkVariable
    Get
      If (mnvaNvoReheat Is Nothing) Then
        mnvaNvoReheat = New LnsNetworkVariable(mlmo)
      End If
      Return mnvaNvoReheat
    End Get
    Set(ByVal value As LnsNetworkVariable)
      mnvaNvoReheat = value
    End Set
  End Property


  ''' <summary>
  ''' Leaves every field Nothing. Wrappers appear only as properties are read, so an instance made
  ''' this way still works as either side of CopyParameterCheckedFlags.
  ''' </summary>
  Public Sub New()
  End Sub

''' <summary>
''' Builds the controller and binds it in one step. The Boolean from InitializeObject is dropped
''' here.
''' </summary>
Public Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As Evrilor.LNS.DeviceTemplates, ByRef Device As Evrilor.LNS.Device)
    ' InitializeObject itself has no Try block, so an exception from the template lookup or any
    ' other member access there passes out of this constructor. Callers that need the Boolean
    ' result use New() and then call InitializeObject themselves.
    InitializeObject(AppDevice, DeviceTemplates, Device)
End Sub

''' <summary>
''' Looks up the device template by the device's program ID and binds the LonMark object. It then
''' binds every network variable and config property listed under the template's Controller entry.
''' Finally it sets the help file name and tree-view entry on Device.
''' </summary>
Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As Evrilor.LNS.DeviceTemplates, ByRef Device As Evrilor.LNS.Device) As Boolean
  ' The template stays in this local variable and is not stored on the controller. Only its
  ' Controller, Help and TvwDevice members are read.
  Dim ControllerTemplate As DeviceTemplate = Nothing
  ' The function-name variable serves as a failure flag, the reverse of the result. It starts
  ' False, any step that fails sets it True, and the last line returns its negation. For example,
  ' one failed call out of the 69 made here sets it True, and the method returns False.
  InitializeObject = False

  ' The template is chosen by program ID alone. Every device that shares a program ID therefore
  ' gets the same bindings, help file base name and tree-view entry.
  ControllerTemplate = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

  ' This call must stay ahead of every other member access in this method. Reading LonMarkObject
  ' here creates mlmo if it is still Nothing. Every config property and network variable getter
  ' below builds its wrapper from mlmo as it stands at that moment. Moving any GetObject call
  ' above this line would give that wrapper a Nothing LonMark object.
  If (LonMarkObject.GetObject(AppDevice, ControllerTemplate.Controller, Device) = False) Then
    ' A failed LonMark object binding is only recorded here. The wrappers below are still bound,
    ' and Help and TvwDevice are still set. ControllerTemplate.Controller reaches this call before
    ' the Nothing check further down, so this call may receive Nothing.
    InitializeObject = True
  End If

  ' When the template has no Controller entry, no network variable or config property is bound.
  ' The help file name and tree-view entry below are still set in that case.
  If (ControllerTemplate.Controller Is Nothing = False) Then
    ' With evaluates ControllerTemplate.Controller once for the whole block.
    With ControllerTemplate.Controller
      ' Each call binds the member to the template entry of the same name on the template's
      ' Controller, so the names on both sides must stay in step. A False from one call does not
      ' end the method; every remaining member is still bound.
      If (nviSpaceTemp.GetObject(AppDevice, .nviSpaceTemp) = False) Then InitializeObject = True
      ' Each network variable is bound by LnsNetworkVariable.GetObject with the AppDevice and the
      ' template entry of the same name. Its False result sets the same flag as a config
      ' property's.
      If (nvoSpaceTemp.GetObject(AppDevice, .nvoSpaceTemp) = False) Then InitializeObject = True
      If (nvoSpaceHumidity.GetObject(AppDevice, .nvoSpaceHumidity) = False) Then InitializeObject = True

      ' A True flag is never reset by a later success. One failed binding anywhere makes the
      ' method return False, while every other member stays bound.
      If (nviSetpoint.GetObject(AppDevice, .nviSetpoint) = False) Then InitializeObject = True
      If (nviSetptOffset.GetObject(AppDevice, .nviSetptOffset) = False) Then InitializeObject = True
      If (nvoSetptEffect.GetObject(AppDevice, .nvoSetptEffect) = False) Then InitializeObject = True
      If (nvoSetptOffset.GetObject(AppDevice, .nvoSetptOffset) = False) Then InitializeObject = True
      If (nviOccManCmd.GetObject(AppDevice, .nviOccManCmd) = False) Then InitializeObject = True
      If (nviOccSensor.GetObject(AppDevice, .nviOccSensor) = False) Then InitializeObject = True
      If (nvoOccupEffect.GetObject(AppDevice, .nvoOccupEffect) = False) Then InitializeObject = True
      If (nviHeatPriSlave.GetObject(AppDevice, .nviHeatPriSlave) = False) Then InitializeObject = True
      If (nvoHeatPrimary.GetObject(AppDevice, .nvoHeatPrimary) = False) Then InitializeObject = True
      If (nvoHeatPWM.GetObject(AppDevice, .nvoHeatPWM) = False) Then InitializeObject = True
      If (nviCoolPriSlave.GetObject(AppDevice, .nviCoolPriSlave) = False) Then InitializeObject = True
      If (nvoCoolPrimary.GetObject(AppDevice, .nvoCoolPrimary) = False) Then InitializeObject = True
      If (nvoCoolPWM.GetObject(AppDevice, .nvoCoolPWM) = False) Then InitializeObject = True
      If (nvoUnitStatus.GetObject(AppDevice, .nvoUnitStatus) = False) Then InitializeObject = True


      ' Input and output variables with the same name stem are separate wrappers bound from
      ' separate template entries. One of a pair can bind while its partner fails.
      If (nvoEnergyHoldOff.GetObject(AppDevice, .nvoEnergyHoldOff) = False) Then InitializeObject = True
      If (nviEnergyHoldOff.GetObject(AppDevice, .nviEnergyHoldOff) = False) Then InitializeObject = True
      If (nvoDewPtSensor.GetObject(AppDevice, .nvoDewPtSensor) = False) Then InitializeObject = True
      If (nviDewPtSensor.GetObject(AppDevice, .nviDewPtSensor) = False) Then InitializeObject = True
      If (nvoFanSpeedCmd.GetObject(AppDevice, .nvoFanSpeedCmd) = False) Then InitializeObject = True
      If (nviFanSpeedCmd.GetObject(AppDevice, .nviFanSpeedCmd) = False) Then InitializeObject = True
      If (nviFanSpeedCtrl.GetObject(AppDevice, .nviFanSpeedCtrl) = False) Then InitializeObject = True
      If (nvoFanSpeedCtrl.GetObject(AppDevice, .nvoFanSpeedCtrl) = False) Then InitializeObject = True
      If (nviApplicMode.GetObject(AppDevice, .nviApplicMode) = False) Then InitializeObject = True

      If (nvoReheat.GetObject(AppDevice, .nvoReheat) = False) Then InitializeObject = True

      ' Config properties are bound after the network variables. SCPTlocation, UCPTspMinValue and
      ' UCPTspMaxValue are not bound in this method, and their getters still hand out wrappers
      ' built from mlmo.
      If (SCPTminSendTime.GetObject(AppDevice, .SCPTminSendTime) = False) Then InitializeObject = True
      ' For a config property, GetObject returns False when the template entry is Nothing, when
      ' the entry is not Available, or when any lookup on the device throws, and each case sets
      ' the flag here. GetObject takes the entry ByRef. For a property argument, VB passes a
      ' temporary and writes it back through a setter if the property has one. GetObject never
      ' reassigns it.
      If (SCPTminDeltaTemp.GetObject(AppDevice, .SCPTminDeltaTemp) = False) Then InitializeObject = True

      If (SCPTtempOffset.GetObject(AppDevice, .SCPTtempOffset) = False) Then InitializeObject = True

      ' On a second InitializeObject call these getters return the wrappers already built, and
      ' GetObject rebinds them in place. A full lookup replaces the config property, the data
      ' point and both values. A lookup that fails before mcpr is assigned keeps the earlier
      ' binding. Checked is never touched, so check marks survive rebinding.
      If (SCPTminRnge.GetObject(AppDevice, .SCPTminRnge) = False) Then InitializeObject = True
      If (SCPTmaxRnge.GetObject(AppDevice, .SCPTmaxRnge) = False) Then InitializeObject = True

      If (UCPTspEditDelta.GetObject(AppDevice, .UCPTspEditDelta) = False) Then InitializeObject = True

      If (UCPTstring40.GetObject(AppDevice, .UCPTstring40) = False) Then InitializeObject = True
      If (UCPTstring41.GetObject(AppDevice, .UCPTstring41) = False) Then InitializeObject = True

      If (SCPTbypassTime.GetObject(AppDevice, .SCPTbypassTime) = False) Then InitializeObject = True
      If (SCPTnumValves.GetObject(AppDevice, .SCPTnumValves) = False) Then InitializeObject = True

      ' The heat group is bound in the order Max, MinDay, MinNight, Xp, Tn, not in declaration
      ' order. Each call reads and writes only its own wrapper, so the order changes no result.
      If (UCPTheatMax.GetObject(AppDevice, .UCPTheatMax) = False) Then InitializeObject = True
      If (UCPTheatMinDay.GetObject(AppDevice, .UCPTheatMinDay) = False) Then InitializeObject = True
      If (UCPTheatMinNight.GetObject(AppDevice, .UCPTheatMinNight) = False) Then InitializeObject = True
      If (UCPTheatXp.GetObject(AppDevice, .UCPTheatXp) = False) Then InitializeObject = True
      If (UCPTheatTn.GetObject(AppDevice, .UCPTheatTn) = False) Then InitializeObject = True

      ' The cool group follows the heat group's order call for call, and its calls are just as
      ' independent of each other.
      If (UCPTcoolMax.GetObject(AppDevice, .UCPTcoolMax) = False) Then InitializeObject = True
      If (UCPTcoolMinDay.GetObject(AppDevice, .UCPTcoolMinDay) = False) Then InitializeObject = True
      If (UCPTcoolMinNight.GetObject(AppDevice, .UCPTcoolMinNight) = False) Then InitializeObject = True
      If (UCPTcoolXp.GetObject(AppDevice, .UCPTcoolXp) = False) Then InitializeObject = True
      If (UCPTcoolTn.GetObject(AppDevice, .UCPTcoolTn) = False) Then InitializeObject = True

      If (SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) = False) Then InitializeObject = True
      If (SCPTsetPnts.GetObject(AppDevice, .SCPTsetPnts) = False) Then InitializeObject = True

      If (UCPTspAntiFreez.GetObject(AppDevice, .UCPTspAntiFreez) = False) Then InitializeObject = True

      If (UCPTgeneralCP1.GetObject(AppDevice, .UCPTgeneralCP1) = False) Then InitializeObject = True
      If (UCPTgeneralCP2.GetObject(AppDevice, .UCPTgeneralCP2) = False) Then InitializeObject = True

      If (SCPThvacMode.GetObject(AppDevice, .SCPThvacMode) = False) Then InitializeObject = True
      If (SCPThvacType.GetObject(AppDevice, .SCPThvacType) = False) Then InitializeObject = True
      ' UCPTpwmCycleTime sits among the HVAC mode and type calls here but next to UCPTspAntiFreez
      ' in CopyParameterCheckedFlags. The two lists need not share an order, only the same
      ' members.
      If (UCPTpwmCycleTime.GetObject(AppDevice, .UCPTpwmCycleTime) = False) Then InitializeObject = True
      If (SCPToffsetRH.GetObject(AppDevice, .SCPToffsetRH) = False) Then InitializeObject = True

      If (UCPTrhSpOffsetRg.GetObject(AppDevice, .UCPTrhSpOffsetRg) = False) Then InitializeObject = True
      If (UCPTfanSpdStages.GetObject(AppDevice, .UCPTfanSpdStages) = False) Then InitializeObject = True
      If (UCPTfanTiming.GetObject(AppDevice, .UCPTfanTiming) = False) Then InitializeObject = True
      If (UCPTfanStageLev.GetObject(AppDevice, .UCPTfanStageLev) = False) Then InitializeObject = True
      If (UCPTfanAccByCtr.GetObject(AppDevice, .UCPTfanAccByCtr) = False) Then InitializeObject = True
      If (UCPTdisplConfig20.GetObject(AppDevice, .UCPTdisplConfig20) = False) Then InitializeObject = True
      If (UCPTspOffsetRng.GetObject(AppDevice, .UCPTspOffsetRng) = False) Then InitializeObject = True

      If (SCPToffsetTemp.GetObject(AppDevice, .SCPToffsetTemp) = False) Then InitializeObject = True
      If (UCPTvalveServiceTime.GetObject(AppDevice, .UCPTvalveServiceTime) = False) Then InitializeObject = True
      If (UCPTvalveServiceDuration.GetObject(AppDevice, .UCPTvalveServiceDuration) = False) Then InitializeObject = True
      If (UCPTreheatLevel.GetObject(AppDevice, .UCPTreheatLevel) = False) Then InitializeObject = True

      ' UCPTfanStgMinDay is bound last, apart from the other fan properties. It is also the last
      ' pair in CopyParameterCheckedFlags. A new config property needs a line in both lists to be
      ' bound and to have its check mark copied.
      If (UCPTfanStgMinDay.GetObject(AppDevice, .UCPTfanStgMinDay) = False) Then InitializeObject = True
    End With
  End If

  ' The help file name joins the template's base name, an underscore, the current language's LCID
  ' and ".pdf". For example, a base name of "Ctrl" with LCID 1031 gives "Ctrl_1031.pdf", so each
  ' language maps to its own file name.
  Device.Help = ControllerTemplate.Help & "_" & gclsLanguage.LCID & ".pdf"
  ' The tree-view entry is copied from the template like Help, whether or not any binding above
  ' succeeded.
  Device.TvwDevice = ControllerTemplate.TvwDevice
  ' This returns True only when the LonMark object call and every member call reported success.
  ' When the template has no Controller entry, the result rests on the LonMark object call alone.
  Return Not InitializeObject

End Function

''' <summary>
''' Copies each config property's checked flag from orgObject onto the matching property of this
''' controller, so orgObject is the source and Me the target. Every access goes through the lazy
''' getters, so a wrapper missing on either side is created first, from that side's own mlmo.
''' orgObject must not be Nothing, or the first line raises a NullReferenceException.
''' </summary>
Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsController)

  ' Only config properties are copied here; no network variable takes part. The list covers the
  ' same 41 config properties that InitializeObject binds. SCPTlocation, UCPTspMinValue and
  ' UCPTspMaxValue are left as they are. A config property added to the class takes part here only
  ' if it is added to this list.
  Me.SCPTmaxSendTime.CopyParameterCheckedFlag(orgObject.SCPTmaxSendTime)
  ' A wrapper that either getter creates here has no config property or data point yet. Its
  ' Available is False, so CopyParameterCheckedFlag leaves the target's Checked as it was. Only
  ' pairs bound on both controllers copy a flag.
  Me.SCPTminSendTime.CopyParameterCheckedFlag(orgObject.SCPTminSendTime)
  ' CopyParameterCheckedFlag takes its argument ByRef. Passing orgObject's property makes VB read
  ' it into a temporary and, after the call, write it back through orgObject's setter. The method
  ' never reassigns it, so the same wrapper is stored back.
  Me.SCPTminDeltaTemp.CopyParameterCheckedFlag(orgObject.SCPTminDeltaTemp)
  Me.SCPTtempOffset.CopyParameterCheckedFlag(orgObject.SCPTtempOffset)
  Me.SCPToffsetRH.CopyParameterCheckedFlag(orgObject.SCPToffsetRH)
  Me.UCPTrhSpOffsetRg.CopyParameterCheckedFlag(orgObject.UCPTrhSpOffsetRg)
  Me.UCPTstring40.CopyParameterCheckedFlag(orgObject.UCPTstring40)
  Me.UCPTstring41.CopyParameterCheckedFlag(orgObject.UCPTstring41)

  ' Each copy overwrites the target's flag with the source's, whether True or False, and leaves
  ' the source unchanged. A later call in the other direction would copy the flags back over the
  ' source.
  Me.SCPTminRnge.CopyParameterCheckedFlag(orgObject.SCPTminRnge)
  Me.SCPTmaxRnge.CopyParameterCheckedFlag(orgObject.SCPTmaxRnge)

  Me.UCPTspEditDelta.CopyParameterCheckedFlag(orgObject.UCPTspEditDelta)

  Me.SCPTsetPnts.CopyParameterCheckedFlag(orgObject.SCPTsetPnts)

  Me.UCPTspAntiFreez.CopyParameterCheckedFlag(orgObject.UCPTspAntiFreez)
  Me.UCPTpwmCycleTime.CopyParameterCheckedFlag(orgObject.UCPTpwmCycleTime)

  ' Only Available on both sides is tested. The two devices' FormattedValue or pending values are
  ' never compared, so the check mark is copied whatever values they hold.
  Me.SCPTnumValves.CopyParameterCheckedFlag(orgObject.SCPTnumValves)
  Me.UCPTgeneralCP1.CopyParameterCheckedFlag(orgObject.UCPTgeneralCP1)
  Me.UCPTgeneralCP2.CopyParameterCheckedFlag(orgObject.UCPTgeneralCP2)

  Me.UCPTfanSpdStages.CopyParameterCheckedFlag(orgObject.UCPTfanSpdStages)
  Me.UCPTfanStageLev.CopyParameterCheckedFlag(orgObject.UCPTfanStageLev)
  Me.UCPTfanTiming.CopyParameterCheckedFlag(orgObject.UCPTfanTiming)
  Me.UCPTfanAccByCtr.CopyParameterCheckedFlag(orgObject.UCPTfanAccByCtr)

  Me.SCPTbypassTime.CopyParameterCheckedFlag(orgObject.SCPTbypassTime)

  ' If orgObject is Me, each line copies a flag onto itself. The only effect is then the ByRef
  ' write-back through Me's own setters.
  Me.SCPThvacMode.CopyParameterCheckedFlag(orgObject.SCPThvacMode)
  Me.SCPThvacType.CopyParameterCheckedFlag(orgObject.SCPThvacType)
  Me.UCPTheatXp.CopyParameterCheckedFlag(orgObject.UCPTheatXp)
  Me.UCPTheatTn.CopyParameterCheckedFlag(orgObject.UCPTheatTn)
  Me.UCPTheatMax.CopyParameterCheckedFlag(orgObject.UCPTheatMax)
  Me.UCPTheatMinDay.CopyParameterCheckedFlag(orgObject.UCPTheatMinDay)
  Me.UCPTheatMinNight.CopyParameterCheckedFlag(orgObject.UCPTheatMinNight)
  Me.UCPTcoolXp.CopyParameterCheckedFlag(orgObject.UCPTcoolXp)
  Me.UCPTcoolTn.CopyParameterCheckedFlag(orgObject.UCPTcoolTn)
  Me.UCPTcoolMax.CopyParameterCheckedFlag(orgObject.UCPTcoolMax)
  Me.UCPTcoolMinDay.CopyParameterCheckedFlag(orgObject.UCPTcoolMinDay)
  Me.UCPTcoolMinNight.CopyParameterCheckedFlag(orgObject.UCPTcoolMinNight)
  Me.UCPTdisplConfig20.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig20)
  Me.UCPTspOffsetRng.CopyParameterCheckedFlag(orgObject.UCPTspOffsetRng)

  Me.SCPToffsetTemp.CopyParameterCheckedFlag(orgObject.SCPToffsetTemp)

  Me.UCPTvalveServiceDuration.CopyParameterCheckedFlag(orgObject.UCPTvalveServiceDuration)
  ' The valve service pair is copied in the reverse of its binding order. As with every line here,
  ' each pair is independent, so the order has no effect.
  Me.UCPTvalveServiceTime.CopyParameterCheckedFlag(orgObject.UCPTvalveServiceTime)
  Me.UCPTreheatLevel.CopyParameterCheckedFlag(orgObject.UCPTreheatLevel)

  Me.UCPTfanStgMinDay.CopyParameterCheckedFlag(orgObject.UCPTfanStgMinDay)
End Sub
End Class
