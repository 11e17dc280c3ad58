' Gathers, on top of LonMarkObject, references to the ConfigurationProperty and NetworkVariable
' objects one controller exposes, each behind a private field and a read/write property with no
' further logic. Other code creates those objects and assigns them here, and readers then fetch
' them by property. Every field starts as Nothing and stays so until assigned, so a reader must
' expect Nothing for any entry the filling code skipped. Setters keep the caller's reference, so
' one object may be shared between this controller and other holders, and later edits to it show
' through here.
Option Strict On

<Serializable()> Public Class Controller

    Inherits LonMarkObject

    ''' <summary>
    ''' Unset entries read as Nothing, so test Is Nothing before touching Name, Available or the
    ''' indices of the returned object.
    ''' </summary>
    Private mclsUCPTspMinValue As ConfigurationProperty = Nothing

    Private mclsUCPTspMaxValue As ConfigurationProperty = Nothing

    Private mclsUCPTfanStageLev As ConfigurationProperty = Nothing

    Private mclsUCPTfanStgMinDay As ConfigurationProperty = Nothing

    Private mclsUCPTfanTiming As ConfigurationProperty = Nothing
    Private mclsUCPTfanAccByCtr As ConfigurationProperty = Nothing
    ''' <summary>
    ''' The setter accepts any ConfigurationProperty, including Nothing, which returns the entry to
    ''' its unset state.
    ''' </summary>
    Public Property UCPTspMinValue() As ConfigurationProperty

        Get
            ' The getter has no side effect and creates nothing on demand; reading an unset entry
            ' simply yields Nothing.
            Return mclsUCPTspMinValue
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTspMinValue = value

        End Set

    End Property

    ''' <summary>
    ''' No check relates this to UCPTspMinValue: either can be set alone, and nothing keeps the
    ''' minimum below the maximum.
    ''' </summary>
    Public Property UCPTspMaxValue() As ConfigurationProperty

        Get
            Return mclsUCPTspMaxValue
        End Get

        Set(ByVal value As ConfigurationProperty)

            ' Stores the reference itself, so if the caller later changes the same object, for
            ' example setting its ConfigurationPropertyIndex to 4, reading this property shows 4
            ' too.
            mclsUCPTspMaxValue = value

        End Set

    End Property

    ''' <summary>
    ''' A stored object may have been built with the parameterless constructor. Its Name is then
    ''' Nothing, Available is False and both indices are still at their starting values, even though
    ''' the property itself is not Nothing.
    ''' </summary>
    Public Property UCPTfanStageLev() As ConfigurationProperty

        Get
            Return mclsUCPTfanStageLev
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTfanStageLev = value

        End Set

    End Property

    ''' <summary>
    ''' Nothing prevents the same ConfigurationProperty instance from being assigned here and to
    ''' another property; both then read the same object.
    ''' </summary>
    Public Property UCPTfanStgMinDay() As ConfigurationProperty

        Get
            Return mclsUCPTfanStgMinDay
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTfanStgMinDay = value

        End Set

    End Property

    Public Property UCPTfanTiming() As ConfigurationProperty

        Get
            Return mclsUCPTfanTiming
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTfanTiming = value

        End Set

    End Property

    ''' <summary>
    ''' The setter does not mark the object as belonging to this controller; its LonMarkObjectIndex
    ''' is whatever the caller gave it and is never checked against this instance.
    ''' </summary>
    Public Property UCPTfanAccByCtr() As ConfigurationProperty

        Get
            Return mclsUCPTfanAccByCtr
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTfanAccByCtr = value

        End Set

    End Property

    ''' <summary>
    ''' These fields are ordinary members of a Serializable class, so whatever they refer to is part
    ''' of the controller's serialized state.
    ''' </summary>
    Private mclsSCPTbypassTime As ConfigurationProperty = Nothing

    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing

    Private mclsSCPTminSendTime As ConfigurationProperty = Nothing
    Private mclsSCPTminDeltaTemp As ConfigurationProperty = Nothing

    Private mclsSCPTtempOffset As ConfigurationProperty = Nothing

    Public Property SCPTbypassTime() As ConfigurationProperty

        Get
            Return mclsSCPTbypassTime
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTbypassTime = value

        End Set

    End Property

    ''' <summary>
    ''' SCPTmaxSendTime and SCPTminSendTime are separate entries; no ordering or pairing rule is
    ''' enforced between them.
    ''' </summary>
    Public Property SCPTmaxSendTime() As ConfigurationProperty

        Get
            Return mclsSCPTmaxSendTime
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTmaxSendTime = value

        End Set

    End Property

    Public Property SCPTminSendTime() As ConfigurationProperty

        Get
            Return mclsSCPTminSendTime
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTminSendTime = value

        End Set

    End Property

    ''' <summary>
    ''' Reads and writes are plain field accesses with no locking: concurrent writers race, and the
    ''' last assignment wins.
    ''' </summary>
    Public Property SCPTminDeltaTemp() As ConfigurationProperty

        Get
            Return mclsSCPTminDeltaTemp
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTminDeltaTemp = value

        End Set

    End Property

    Public Property SCPTtempOffset() As ConfigurationProperty

        Get
            Return mclsSCPTtempOffset
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTtempOffset = value

        End Set

    End Property

    ''' <summary>
    ''' Three unconnected entries; assigning SCPToffsetTemp leaves SCPToffsetRH and UCPTrhSpOffsetRg
    ''' untouched.
    ''' </summary>
    Private mclsSCPToffsetTemp As ConfigurationProperty = Nothing
    Private mclsSCPToffsetRH As ConfigurationProperty = Nothing

    Private mclsUCPTrhSpOffsetRg As ConfigurationProperty = Nothing

    Public Property SCPToffsetTemp() As ConfigurationProperty

        Get
            Return mclsSCPToffsetTemp
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPToffsetTemp = value

        End Set

    End Property

    Public Property SCPToffsetRH() As ConfigurationProperty

        Get
            Return mclsSCPToffsetRH
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPToffsetRH = value

        End Set

    End Property

    ''' <summary>
    ''' Each entry holds only one ConfigurationProperty. Any element selection lives in the stored
    ''' object's ConfigurationPropertyElementIndex, which this class neither reads nor sets.
    ''' </summary>
    Public Property UCPTrhSpOffsetRg() As ConfigurationProperty

        Get
            Return mclsUCPTrhSpOffsetRg
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTrhSpOffsetRg = value

        End Set

    End Property

    ''' <summary>
    ''' NetworkVariable references follow the same rules as the configuration entries: Nothing until
    ''' assigned, stored as given, never copied or checked.
    ''' </summary>
    Private mclsNviSpaceTemp As NetworkVariable = Nothing
    Private mclsNvoSpaceTemp As NetworkVariable = Nothing
    Private mclsNvoSpaceHumidity As NetworkVariable = Nothing
    Private mclsNviOccSensor As NetworkVariable = Nothing
    Private mclsNviOccManCmd As NetworkVariable = Nothing
    Private mclsNvoOccupEffect As NetworkVariable = Nothing
    Private mclsNviSetptOffset As NetworkVariable = Nothing
    Private mclsNviSetpoint As NetworkVariable = Nothing
    Private mclsNvoSetptEffect As NetworkVariable = Nothing
    Private mclsNvoSetptOffset As NetworkVariable = Nothing

    ''' <summary>
    ''' nviSpaceTemp and nvoSpaceTemp live in separate fields, so setting one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property nviSpaceTemp() As NetworkVariable

        Get
            Return mclsNviSpaceTemp
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviSpaceTemp = value

        End Set

    End Property

    Public Property nvoSpaceTemp() As NetworkVariable

        Get
            Return mclsNvoSpaceTemp
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoSpaceTemp = value

        End Set

    End Property

    Public Property nvoSpaceHumidity() As NetworkVariable

        Get
            Return mclsNvoSpaceHumidity
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoSpaceHumidity = value

        End Set

    End Property

    Public Property nviOccSensor() As NetworkVariable

        Get
            Return mclsNviOccSensor
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviOccSensor = value

        End Set

    End Property

    ''' <summary>
    ''' Assigning a new object replaces the old reference without notifying anyone; holders of the
    ''' previous object keep it.
    ''' </summary>
    Public Property nviOccManCmd() As NetworkVariable

        Get
            Return mclsNviOccManCmd
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviOccManCmd = value

        End Set

    End Property

    Public Property nvoOccupEffect() As NetworkVariable

        Get
            Return mclsNvoOccupEffect
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoOccupEffect = value

        End Set

    End Property

    ''' <summary>
    ''' nviSetptOffset and nvoSetptOffset are distinct fields despite their similar names; code that
    ''' writes one must not expect the other to follow.
    ''' </summary>
    Public Property nviSetptOffset() As NetworkVariable

        Get
            Return mclsNviSetptOffset
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviSetptOffset = value

        End Set

    End Property

    Public Property nviSetpoint() As NetworkVariable

        Get
            Return mclsNviSetpoint
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviSetpoint = value

        End Set

    End Property

    ''' <summary>
    ''' Whatever combination the filling code sets is kept as it is. If only nvoSetptEffect is
    ''' assigned, for example, the other setpoint entries read Nothing.
    ''' </summary>
    Public Property nvoSetptEffect() As NetworkVariable

        Get
            Return mclsNvoSetptEffect
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoSetptEffect = value

        End Set

    End Property

    Public Property nvoSetptOffset() As NetworkVariable

        Get
            Return mclsNvoSetptOffset
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoSetptOffset = value

        End Set

    End Property

    ''' <summary>
    ''' Cooling entries come as three independent references; setting nvoCoolPWM does not fill
    ''' nviCoolPriSlave or nvoCoolPrimary.
    ''' </summary>
    Private mclsnvoCoolPWM As NetworkVariable = Nothing
    Public Property nvoCoolPWM() As NetworkVariable
        Get
            Return mclsnvoCoolPWM
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoCoolPWM = value

        End Set

    End Property
    Private mclsnviCoolPriSlave As NetworkVariable = Nothing
    Public Property nviCoolPriSlave() As NetworkVariable
        Get
            Return mclsnviCoolPriSlave
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviCoolPriSlave = value

        End Set

    End Property
    Private mclsnvoCoolPrimary As NetworkVariable = Nothing
    Public Property nvoCoolPrimary() As NetworkVariable
        Get
            Return mclsnvoCoolPrimary
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoCoolPrimary = value

        End Set

    End Property
    ''' <summary>
    ''' The heating entries mirror the cooling ones in shape only; no code here keeps the heating
    ''' and cooling references consistent.
    ''' </summary>
    Private mclsNvoHeatPWM As NetworkVariable = Nothing
    Public Property nvoHeatPWM() As NetworkVariable
        Get
            Return mclsNvoHeatPWM
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoHeatPWM = value

        End Set

    End Property
    Private mclsNviHeatPriSlave As NetworkVariable = Nothing
    Public Property nviHeatPriSlave() As NetworkVariable
        Get
            Return mclsNviHeatPriSlave
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNviHeatPriSlave = value

        End Set

    End Property
    Private mclsNvoHeatPrimary As NetworkVariable = Nothing
    Public Property nvoHeatPrimary() As NetworkVariable
        Get
            Return mclsNvoHeatPrimary
        End Get

        Set(ByVal value As NetworkVariable)

            mclsNvoHeatPrimary = value

        End Set

    End Property

    ''' <summary>
    ''' As with the set-point limits, the two range entries are stored independently, and either may
    ''' be set without the other.
    ''' </summary>
    Private mclsSCPTminRnge As ConfigurationProperty = Nothing
    Public Property SCPTminRnge() As ConfigurationProperty
        Get
            Return mclsSCPTminRnge
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTminRnge = value

        End Set

    End Property
    Private mclsSCPTmaxRnge As ConfigurationProperty = Nothing
    Public Property SCPTmaxRnge() As ConfigurationProperty
        Get
            Return mclsSCPTmaxRnge
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTmaxRnge = value

        End Set

    End Property
    ''' <summary>
    ''' A single reference holds SCPTsetPnts; how many values it carries depends on the stored
    ''' object, not on this class.
    ''' </summary>
    Private mclsSCPTsetPnts As ConfigurationProperty = Nothing
    Public Property SCPTsetPnts() As ConfigurationProperty
        Get
            Return mclsSCPTsetPnts
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPTsetPnts = value

        End Set

    End Property

    ''' <summary>
    ''' UCPTspAntiFreez is an independent entry; nothing ties it to SCPTsetPnts or to the set-point
    ''' limits.
    ''' </summary>
    Private mclsUCPTspAntiFreez As ConfigurationProperty = Nothing
    Public Property UCPTspAntiFreez() As ConfigurationProperty
        Get
            Return mclsUCPTspAntiFreez
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTspAntiFreez = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTheatXp, UCPTheatTn and UCPTheatMax sit in separate fields; a reader that wants all three
    ''' must check each one for Nothing.
    ''' </summary>
    Private mclsUCPTheatXp As ConfigurationProperty = Nothing
    Public Property UCPTheatXp() As ConfigurationProperty
        Get
            Return mclsUCPTheatXp
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTheatXp = value

        End Set

    End Property
    Private mclsUCPTheatTn As ConfigurationProperty = Nothing
    Public Property UCPTheatTn() As ConfigurationProperty
        Get
            Return mclsUCPTheatTn
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTheatTn = value

        End Set

    End Property
    Private mclsUCPTheatMax As ConfigurationProperty = Nothing
    Public Property UCPTheatMax() As ConfigurationProperty
        Get
            Return mclsUCPTheatMax
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTheatMax = value

        End Set

    End Property
    ''' <summary>
    ''' Day and night entries are separate; setting UCPTheatMinDay leaves UCPTheatMinNight as
    ''' Nothing unless it is assigned too.
    ''' </summary>
    Private mclsUCPTheatMinDay As ConfigurationProperty = Nothing
    Public Property UCPTheatMinDay() As ConfigurationProperty
        Get
            Return mclsUCPTheatMinDay
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTheatMinDay = value

        End Set

    End Property
    Private mclsUCPTheatMinNight As ConfigurationProperty = Nothing
    Public Property UCPTheatMinNight() As ConfigurationProperty
        Get
            Return mclsUCPTheatMinNight
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTheatMinNight = value

        End Set

    End Property
    ''' <summary>
    ''' The cooling parameter block repeats the heating one field for field, and each entry is
    ''' independent of its heating twin.
    ''' </summary>
    Private mclsUCPTcoolXp As ConfigurationProperty = Nothing
    Public Property UCPTcoolXp() As ConfigurationProperty
        Get
            Return mclsUCPTcoolXp
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTcoolXp = value

        End Set

    End Property
    Private mclsUCPTcoolTn As ConfigurationProperty = Nothing
    Public Property UCPTcoolTn() As ConfigurationProperty
        Get
            Return mclsUCPTcoolTn
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTcoolTn = value

        End Set

    End Property
    Private mclsUCPTcoolMax As ConfigurationProperty = Nothing
    Public Property UCPTcoolMax() As ConfigurationProperty
        Get
            Return mclsUCPTcoolMax
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTcoolMax = value

        End Set

    End Property
    Private mclsUCPTcoolMinDay As ConfigurationProperty = Nothing
    Public Property UCPTcoolMinDay() As ConfigurationProperty
        Get
            Return mclsUCPTcoolMinDay
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTcoolMinDay = value

        End Set

    End Property
    Private mclsUCPTcoolMinNight As ConfigurationProperty = Nothing
    Public Property UCPTcoolMinNight() As ConfigurationProperty
        Get
            Return mclsUCPTcoolMinNight
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTcoolMinNight = value

        End Set

    End Property
    ''' <summary>
    ''' Like every entry, UCPTspEditDelta can be replaced at any time after construction; the class
    ''' has no read-only or frozen state.
    ''' </summary>
    Private mclsUCPTspEditDelta As ConfigurationProperty = Nothing
    Public Property UCPTspEditDelta() As ConfigurationProperty
        Get
            Return mclsUCPTspEditDelta
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTspEditDelta = value

        End Set

    End Property
    ''' <summary>
    ''' The digits in names such as UCPTdisplConfig20 or UCPTstring40 are part of the property name
    ''' only; no numeric field or index is derived from them.
    ''' </summary>
    Private mclsUCPTdisplConfig20 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig20() As ConfigurationProperty
        Get
            Return mclsUCPTdisplConfig20

        End Get
        Set(ByVal value As ConfigurationProperty)

            mclsUCPTdisplConfig20 = value

        End Set

    End Property
    Private mclsUCPTspOffsetRng As ConfigurationProperty = Nothing
    Public Property UCPTspOffsetRng() As ConfigurationProperty
        Get
            Return mclsUCPTspOffsetRng
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTspOffsetRng = value

        End Set

    End Property
    ''' <summary>
    ''' SCPTnumValves holds an object, not a count; this class never reads a value from it.
    ''' </summary>
    Private mclsSCPTnumValves As ConfigurationProperty = Nothing
    Public Property SCPTnumValves() As ConfigurationProperty
        Get
            Return mclsSCPTnumValves

        End Get
        Set(ByVal value As ConfigurationProperty)

            mclsSCPTnumValves = value

        End Set

    End Property

    ''' <summary>
    ''' Valve service time and valve service duration are two independent entries; no code here
    ''' checks that both are set.
    ''' </summary>
    Private mclsUCPTvalveServiceTime As ConfigurationProperty = Nothing
    Public Property UCPTvalveServiceTime() As ConfigurationProperty
        Get
            Return mclsUCPTvalveServiceTime
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTvalveServiceTime = value

        End Set

    End Property
    Private mclsUCPTvalveServiceDuration As ConfigurationProperty = Nothing
    Public Property UCPTvalveServiceDuration() As ConfigurationProperty
        Get
            Return mclsUCPTvalveServiceDuration
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTvalveServiceDuration = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTreheatLevel and nvoReheat are held separately, one as a configuration property and one
    ''' as a network variable, with no link between them.
    ''' </summary>
    Private mclsUCPTreheatLevel As ConfigurationProperty = Nothing
    Public Property UCPTreheatLevel() As ConfigurationProperty
        Get
            Return mclsUCPTreheatLevel
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTreheatLevel = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTstring40 and UCPTstring41 are distinct entries; assigning the same object to both makes
    ''' them read the same instance.
    ''' </summary>
    Private mclsUCPTstring40 As ConfigurationProperty = Nothing
    Public Property UCPTstring40() As ConfigurationProperty
        Get
            Return mclsUCPTstring40
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTstring40 = value

        End Set

    End Property
    Private mclsUCPTstring41 As ConfigurationProperty = Nothing
    Public Property UCPTstring41() As ConfigurationProperty
        Get
            Return mclsUCPTstring41
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTstring41 = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTpwmCycleTime is one reference for the whole controller; the cooling and heating PWM
    ''' network variables have no link to it.
    ''' </summary>
    Private mclsUCPTpwmCycleTime As ConfigurationProperty = Nothing
    Public Property UCPTpwmCycleTime() As ConfigurationProperty
        Get
            Return mclsUCPTpwmCycleTime
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTpwmCycleTime = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTgeneralCP1 and UCPTgeneralCP2 are typed only as ConfigurationProperty, and this class
    ''' attaches no further meaning to either.
    ''' </summary>
    Private mclsUCPTgeneralCP1 As ConfigurationProperty = Nothing
    Public Property UCPTgeneralCP1() As ConfigurationProperty
        Get
            Return mclsUCPTgeneralCP1
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTgeneralCP1 = value

        End Set

    End Property
    Private mclsUCPTgeneralCP2 As ConfigurationProperty = Nothing
    Public Property UCPTgeneralCP2() As ConfigurationProperty
        Get
            Return mclsUCPTgeneralCP2
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTgeneralCP2 = value

        End Set

    End Property
    ''' <summary>
    ''' UCPTfanSpdStages stands apart from UCPTfanStageLev and UCPTfanStgMinDay declared earlier;
    ''' the three are never synchronized.
    ''' </summary>
    Private mclsUCPTfanSpdStages As ConfigurationProperty = Nothing
    Public Property UCPTfanSpdStages() As ConfigurationProperty
        Get
            Return mclsUCPTfanSpdStages
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsUCPTfanSpdStages = value

        End Set

    End Property
    ''' <summary>
    ''' SCPThvacType and SCPThvacMode are held side by side without any check between them.
    ''' </summary>
    Private mclsSCPThvacType As ConfigurationProperty = Nothing
    Public Property SCPThvacType() As ConfigurationProperty
        Get
            Return mclsSCPThvacType
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPThvacType = value

        End Set

    End Property
    Private mclsSCPThvacMode As ConfigurationProperty = Nothing
    Public Property SCPThvacMode() As ConfigurationProperty
        Get
            Return mclsSCPThvacMode
        End Get

        Set(ByVal value As ConfigurationProperty)

            mclsSCPThvacMode = value

        End Set

    End Property
    ''' <summary>
    ''' nviEnergyHoldOff and nvoEnergyHoldOff may hold different objects or the same one; nothing
    ''' here compares them.
    ''' </summary>
    Private mclsnviEnergyHoldOff As NetworkVariable = Nothing
    Public Property nviEnergyHoldOff() As NetworkVariable
        Get
            Return mclsnviEnergyHoldOff
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviEnergyHoldOff = value

        End Set

    End Property
    Private mclsnvoEnergyHoldOff As NetworkVariable = Nothing
    Public Property nvoEnergyHoldOff() As NetworkVariable
        Get
            Return mclsnvoEnergyHoldOff
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoEnergyHoldOff = value

        End Set

    End Property
    Private mclsnviDewPtSensor As NetworkVariable = Nothing
    Public Property nviDewPtSensor() As NetworkVariable
        Get
            Return mclsnviDewPtSensor
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviDewPtSensor = value

        End Set

    End Property
    Private mclsnvoDewPtSensor As NetworkVariable = Nothing
    Public Property nvoDewPtSensor() As NetworkVariable
        Get
            Return mclsnvoDewPtSensor
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoDewPtSensor = value

        End Set

    End Property
    ''' <summary>
    ''' nviApplicMode has no paired nvo entry in this class; only this one reference is kept.
    ''' </summary>
    Private mclsnviApplicMode As NetworkVariable = Nothing
    Public Property nviApplicMode() As NetworkVariable
        Get
            Return mclsnviApplicMode
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviApplicMode = value

        End Set

    End Property
    Private mclsnvoReheat As NetworkVariable = Nothing
    Public Property nvoReheat() As NetworkVariable
        Get
            Return mclsnvoReheat
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoReheat = value

        End Set

    End Property
    ''' <summary>
    ''' nvoUnitStatus, like every NetworkVariable entry, is returned exactly as last assigned, with
    ''' no refresh or lookup on read.
    ''' </summary>
    Private mclsnvoUnitStatus As NetworkVariable = Nothing
    Public Property nvoUnitStatus() As NetworkVariable
        Get
            Return mclsnvoUnitStatus
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoUnitStatus = value

        End Set

    End Property
    ''' <summary>
    ''' The four fan-speed entries (Cmd and Ctrl, each in nvi and nvo form) are independent fields;
    ''' setting one leaves the others as they were.
    ''' </summary>
    Private mclsnviFanSpeedCmd As NetworkVariable = Nothing
    Public Property nviFanSpeedCmd() As NetworkVariable
        Get
            Return mclsnviFanSpeedCmd
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviFanSpeedCmd = value

        End Set

    End Property
    Private mclsnviFanSpeedCtrl As NetworkVariable = Nothing
    Public Property nviFanSpeedCtrl() As NetworkVariable
        Get
            Return mclsnviFanSpeedCtrl
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnviFanSpeedCtrl = value

        End Set

    End Property
    Private mclsnvoFanSpeedCmd As NetworkVariable = Nothing
    Public Property nvoFanSpeedCmd() As NetworkVariable
        Get
            Return mclsnvoFanSpeedCmd
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoFanSpeedCmd = value

        End Set

    End Property
    ''' <summary>
    ''' No collection lists the entries of this class, so a new entry needs both its own private
    ''' field and its own property.
    ''' </summary>
    Private mclsnvoFanSpeedCtrl As NetworkVariable = Nothing
    Public Property nvoFanSpeedCtrl() As NetworkVariable
        Get
            Return mclsnvoFanSpeedCtrl
        End Get

        Set(ByVal value As NetworkVariable)

            mclsnvoFanSpeedCtrl = value

        End Set

    End Property

End Class
