' Declares serializable holders for device data. NodeObject, OpenLoop and Occupancy each derive
' from LonMarkObject and expose named slots for NetworkVariable and ConfigurationProperty objects,
' and OpenLoops is a list typed to OpenLoop. Every slot starts as Nothing and is filled only
' through its property setter. The getters return the stored reference unchanged, with no checks,
' defaults or links between slots. No call order is required, and no state is shared between
' instances, even where two classes expose properties with the same name. Because all four classes
' carry the Serializable attribute, the objects they reference are serialized along with them.
Imports System
Imports System.Collections
Imports System.Configuration


''' <summary>
''' The Serializable attribute is not inherited, so each class here declares it itself. Binary
''' serialization of an instance also needs LonMarkObject and the type of every slot that is not
''' Nothing to be serializable. An object referenced from two slots is written once and still shared
''' by both after deserialization.
''' </summary>
<System.Serializable()> _
Public Class NodeObject
    Inherits LonMarkObject

    ''' <summary>
    ''' Each private field backs the property declared right after it, and that property only reads
    ''' or writes the field. Assigning Nothing clears the slot, and reading a slot that was never
    ''' set returns Nothing, so callers must test for Nothing before using the returned
    ''' NetworkVariable.
    ''' </summary>
    Private mclsNviRequest As NetworkVariable = Nothing
    Public Property nviRequest() As NetworkVariable
        Get
            Return (Me.mclsNviRequest)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviRequest = Value
        End Set
    End Property
    ''' <summary>
    ''' nviLearnSensor and nviLearnTrans are two independent slots. Setting one leaves the other
    ''' untouched, and neither has to be set before the other.
    ''' </summary>
    Private mclsNviLearnSensor As NetworkVariable = Nothing
    Public Property nviLearnSensor() As NetworkVariable
        Get
            Return (Me.mclsNviLearnSensor)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviLearnSensor = Value
        End Set
    End Property
    Private mclsNviLearnTrans As NetworkVariable = Nothing
    Public Property nviLearnTrans() As NetworkVariable
        Get
            Return (Me.mclsNviLearnTrans)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviLearnTrans = Value
        End Set
    End Property
    Private mclsNviTimeSet As NetworkVariable = Nothing
    Public Property nviTimeSet() As NetworkVariable
        Get
            Return (Me.mclsNviTimeSet)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviTimeSet = Value
        End Set
    End Property
    Private mclsNviAlarm As NetworkVariable = Nothing
    Public Property nviAlarm() As NetworkVariable
        Get
            Return (Me.mclsNviAlarm)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviAlarm = Value
        End Set
    End Property
    ''' <summary>
    ''' nviMessage1 through nviMessage8 are eight separate fields, not an array. Code that walks
    ''' them must name each property or find them by reflection. Adding another one means declaring
    ''' both a field and a matching property in the same pattern.
    ''' </summary>
    Private mclsNviMessage1 As NetworkVariable = Nothing
    Public Property nviMessage1() As NetworkVariable
        Get
            Return (Me.mclsNviMessage1)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage1 = Value
        End Set
    End Property
    Private mclsNviMessage2 As NetworkVariable = Nothing
    Public Property nviMessage2() As NetworkVariable
        Get
            Return (Me.mclsNviMessage2)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage2 = Value
        End Set
    End Property
    Private mclsNviMessage3 As NetworkVariable = Nothing
    Public Property nviMessage3() As NetworkVariable
        Get
            Return (Me.mclsNviMessage3)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage3 = Value
        End Set
    End Property
    Private mclsNviMessage4 As NetworkVariable = Nothing
    Public Property nviMessage4() As NetworkVariable
        Get
            Return (Me.mclsNviMessage4)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage4 = Value
        End Set
    End Property
    Private mclsNviMessage5 As NetworkVariable = Nothing
    Public Property nviMessage5() As NetworkVariable
        Get
            Return (Me.mclsNviMessage5)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage5 = Value
        End Set
    End Property
    Private mclsNviMessage6 As NetworkVariable = Nothing
    Public Property nviMessage6() As NetworkVariable
        Get
            Return (Me.mclsNviMessage6)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage6 = Value
        End Set
    End Property
    Private mclsNviMessage7 As NetworkVariable = Nothing
    Public Property nviMessage7() As NetworkVariable
        Get
            Return (Me.mclsNviMessage7)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage7 = Value
        End Set
    End Property
    Private mclsNviMessage8 As NetworkVariable = Nothing
    Public Property nviMessage8() As NetworkVariable
        Get
            Return (Me.mclsNviMessage8)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMessage8 = Value
        End Set
    End Property
    ''' <summary>
    ''' Despite its name, this slot is typed NetworkVariable and is unrelated to the
    ''' ConfigurationProperty slots declared further down.
    ''' </summary>
    Private mclsNviWriteConfig As NetworkVariable = Nothing
    Public Property nviWriteConfig() As NetworkVariable
        Get
            Return (Me.mclsNviWriteConfig)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviWriteConfig = Value
        End Set
    End Property
    ''' <summary>
    ''' The nvo-prefixed slots are handled exactly like the nvi-prefixed ones above. This class
    ''' enforces no difference between the prefixes and applies no rule that depends on them.
    ''' </summary>
    Private mclsNvoStatus As NetworkVariable = Nothing
    Public Property nvoStatus() As NetworkVariable
        Get
            Return (Me.mclsNvoStatus)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoStatus = Value
        End Set
    End Property
    Private mclsNvoFileDirectory As NetworkVariable = Nothing
    Public Property nvoFileDirectory() As NetworkVariable
        Get
            Return (Me.mclsNvoFileDirectory)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoFileDirectory = Value
        End Set
    End Property
    Private mclsNvoAlarmSensor As NetworkVariable = Nothing
    Public Property nvoAlarmSensor() As NetworkVariable
        Get
            Return (Me.mclsNvoAlarmSensor)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoAlarmSensor = Value
        End Set
    End Property

    ''' <summary>
    ''' From here to the end of NodeObject, every slot holds a ConfigurationProperty. The SCPT and
    ''' UCPT prefixes are only part of the names and get no separate treatment in this class.
    ''' </summary>
    Private mclsSCPTlocation As ConfigurationProperty = Nothing
    Public Property SCPTlocation() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTlocation)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTlocation = Value
        End Set
    End Property
    ''' <summary>
    ''' No code ties UCPTspMinValue to UCPTspMaxValue. Either can be Nothing, and nothing stops a
    ''' minimum larger than the maximum, so any range check belongs to the code that reads the pair.
    ''' </summary>
    Private mclsUCPTspMinValue As ConfigurationProperty = Nothing
    Public Property UCPTspMinValue() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTspMinValue)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTspMinValue = Value
        End Set
    End Property
    Private mclsUCPTspMaxValue As ConfigurationProperty = Nothing
    Public Property UCPTspMaxValue() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTspMaxValue)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTspMaxValue = Value
        End Set
    End Property
    Private mclsUCPTfanSpdStages As ConfigurationProperty = Nothing
    Public Property UCPTfanSpdStages() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTfanSpdStages)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTfanSpdStages = Value
        End Set
    End Property
    ''' <summary>
    ''' Occupancy has its own SCPTbypassTime slot. Assigning one object's slot leaves the other
    ''' class's field untouched unless a caller sets both to the same reference.
    ''' </summary>
    Private mclsSCPTbypassTime As ConfigurationProperty = Nothing
    Public Property SCPTbypassTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTbypassTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTbypassTime = Value
        End Set
    End Property
    Private mclsUCPTenoceanRcvTime As ConfigurationProperty = Nothing
    Public Property UCPTenoceanRcvTime() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTenoceanRcvTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTenoceanRcvTime = Value
        End Set
    End Property
    ''' <summary>
    ''' SCPTmaxSendTime is also declared on OpenLoop and Occupancy, each with its own field. Here it
    ''' is paired with SCPTminSendTime further down, and the two values are never compared or
    ''' ordered by this class.
    ''' </summary>
    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing
    Public Property SCPTmaxSendTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTmaxSendTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTmaxSendTime = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name ends in 2 but the field name does not. Code that locates this slot by
    ''' name, through reflection or serialized property names, must use UCPTlongPressTime2. The
    ''' field name matters only inside the class and in field-based serialization.
    ''' </summary>
    Private mclsUCPTlongPressTime As ConfigurationProperty = Nothing
    Public Property UCPTlongPressTime2() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTlongPressTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTlongPressTime = Value
        End Set
    End Property
    ''' <summary>
    ''' SCPTminSendTime is independent of SCPTmaxSendTime above. Setting it to Nothing or to any
    ''' object does not affect the other slot.
    ''' </summary>
    Private mclsSCPTminSendTime As ConfigurationProperty = Nothing
    Public Property SCPTminSendTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTminSendTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTminSendTime = Value
        End Set
    End Property
    Private mclsSCPTstepValue As ConfigurationProperty = Nothing
    Public Property SCPTstepValue() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTstepValue)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTstepValue = Value
        End Set
    End Property
    Private mclsUCPTreverseDelay As ConfigurationProperty = Nothing
    Public Property UCPTreverseDelay() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTreverseDelay)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTreverseDelay = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTgeneralCP1 has no numbered siblings in this class, despite its trailing digit.
    ''' </summary>
    Private mclsUCPTgeneralCP1 As ConfigurationProperty = Nothing
    Public Property UCPTgeneralCP1() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTgeneralCP1)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTgeneralCP1 = Value
        End Set
    End Property
    ''' <summary>
    ''' The four sunblind slots, DOWN, UP, STOP and IDLE, are independent fields. Any of them may
    ''' stay Nothing while the others are set, and no code here keeps them consistent with
    ''' SCPTdriveTime or UCPTreverseDelay.
    ''' </summary>
    Private mclsUCPTsunblindDOWN As ConfigurationProperty = Nothing
    Public Property UCPTsunblindDOWN() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTsunblindDOWN)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTsunblindDOWN = Value
        End Set
    End Property
    Private mclsUCPTsunblindUP As ConfigurationProperty = Nothing
    Public Property UCPTsunblindUP() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTsunblindUP)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTsunblindUP = Value
        End Set
    End Property
    Private mclsUCPTsunblindSTOP As ConfigurationProperty = Nothing
    Public Property UCPTsunblindSTOP() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTsunblindSTOP)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTsunblindSTOP = Value
        End Set
    End Property
    Private mclsUCPTsunblindIDLE As ConfigurationProperty = Nothing
    Public Property UCPTsunblindIDLE() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTsunblindIDLE)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTsunblindIDLE = Value
        End Set
    End Property
    Private mclsSCPTdriveTime As ConfigurationProperty = Nothing
    Public Property SCPTdriveTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTdriveTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTdriveTime = Value
        End Set
    End Property
    ''' <summary>
    ''' The backlight slots come in two pairs, Max and Min, then Max1 and Min1. Neither pair is
    ''' validated, and the unsuffixed pair has no link to the suffixed one.
    ''' </summary>
    Private mclsUCPTbacklightMax As ConfigurationProperty = Nothing
    Public Property UCPTbacklightMax() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTbacklightMax)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTbacklightMax = Value
        End Set
    End Property
    Private mclsUCPTbacklightMin As ConfigurationProperty = Nothing
    Public Property UCPTbacklightMin() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTbacklightMin)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTbacklightMin = Value
        End Set
    End Property
    Private mclsUCPTbacklightMax1 As ConfigurationProperty = Nothing
    Public Property UCPTbacklightMax1() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTbacklightMax1)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTbacklightMax1 = Value
        End Set
    End Property
    Private mclsUCPTbacklightMin1 As ConfigurationProperty = Nothing
    Public Property UCPTbacklightMin1() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTbacklightMin1)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTbacklightMin1 = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTtimeConfig and UCPTdisplayTime are separate ConfigurationProperty slots. Neither is tied
    ''' to the nviTimeSet network variable declared above.
    ''' </summary>
    Private mclsUCPTtimeConfig As ConfigurationProperty = Nothing
    Public Property UCPTtimeConfig() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTtimeConfig)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTtimeConfig = Value
        End Set
    End Property
    Private mclsUCPTdisplayTime As ConfigurationProperty = Nothing
    Public Property UCPTdisplayTime() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplayTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplayTime = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTdisplConfig0 through UCPTdisplConfig3 are four slots on NodeObject. The similarly named
    ''' UCPTdisplConfig10, 20 and 30 on OpenLoop are different fields on a different class, so
    ''' changes here never appear there.
    ''' </summary>
    Private mclsUCPTdisplConfig0 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig0() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig0)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig0 = Value
        End Set
    End Property
    Private mclsUCPTdisplConfig1 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig1() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig1)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig1 = Value
        End Set
    End Property
    Private mclsUCPTdisplConfig2 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig2() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig2)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig2 = Value
        End Set
    End Property
    Private mclsUCPTdisplConfig3 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig3() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig3)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig3 = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTdiConfig0 through UCPTdiConfig27 form 28 individually declared slots numbered from zero.
    ''' A caller that maps an index to a slot must treat 0 as the first and 27 as the last, because
    ''' no indexer exists.
    ''' </summary>
    Private mclsUCPTdiConfig0 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig0() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig0)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig0 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig1 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig1() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig1)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig1 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig2 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig2() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig2)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig2 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig3 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig3() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig3)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig3 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig4 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig4() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig4)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig4 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig5 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig5() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig5)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig5 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig6 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig6() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig6)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig6 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig7 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig7() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig7)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig7 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig8 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig8() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig8)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig8 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig9 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig9() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig9)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig9 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig10 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig10() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig10)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig10 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig11 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig11() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig11)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig11 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig12 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig12() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig12)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig12 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig13 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig13() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig13)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig13 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig14 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig14() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig14)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig14 = Value
        End Set
    End Property
    ''' <summary>
    ''' This and the remaining diConfig slots follow the same plain pattern. A setter stores exactly
    ''' the reference it is given, so two slots assigned the same object share it.
    ''' </summary>
    Private mclsUCPTdiConfig15 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig15() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig15)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig15 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig16 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig16() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig16)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig16 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig17 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig17() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig17)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig17 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig18 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig18() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig18)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig18 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig19 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig19() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig19)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig19 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig20 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig20() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig20)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig20 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig21 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig21() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig21)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig21 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig22 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig22() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig22)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig22 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig23 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig23() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig23)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig23 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig24 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig24() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig24)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig24 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig25 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig25() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig25)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig25 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig26 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig26() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig26)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig26 = Value
        End Set
    End Property
    Private mclsUCPTdiConfig27 As ConfigurationProperty = Nothing
    Public Property UCPTdiConfig27() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdiConfig27)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdiConfig27 = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTshowSubMenuDuration and UCPTnrOfSubMenus are not checked against each other, and the
    ''' class never reads either value.
    ''' </summary>
    Private mclsUCPTshowSubMenuDuration As ConfigurationProperty = Nothing
    Public Property UCPTshowSubMenuDuration() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTshowSubMenuDuration)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTshowSubMenuDuration = Value
        End Set
    End Property
    Private mclsUCPTnrOfSubMenus As ConfigurationProperty = Nothing
    Public Property UCPTnrOfSubMenus() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTnrOfSubMenus)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTnrOfSubMenus = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTstring30 through UCPTstring37 are eight independent slots. OpenLoop's UCPTstring10, 11,
    ''' 20 and 21 are separate fields on another class.
    ''' </summary>
    Private mclsUCPTstring30 As ConfigurationProperty = Nothing
    Public Property UCPTstring30() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring30)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring30 = Value
        End Set
    End Property
    Private mclsUCPTstring31 As ConfigurationProperty = Nothing
    Public Property UCPTstring31() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring31)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring31 = Value
        End Set
    End Property
    Private mclsUCPTstring32 As ConfigurationProperty = Nothing
    Public Property UCPTstring32() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring32)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring32 = Value
        End Set
    End Property
    Private mclsUCPTstring33 As ConfigurationProperty = Nothing
    Public Property UCPTstring33() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring33)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring33 = Value
        End Set
    End Property
    Private mclsUCPTstring34 As ConfigurationProperty = Nothing
    Public Property UCPTstring34() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring34)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring34 = Value
        End Set
    End Property
    Private mclsUCPTstring35 As ConfigurationProperty = Nothing
    Public Property UCPTstring35() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring35)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring35 = Value
        End Set
    End Property
    Private mclsUCPTstring36 As ConfigurationProperty = Nothing
    Public Property UCPTstring36() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring36)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring36 = Value
        End Set
    End Property
    Private mclsUCPTstring37 As ConfigurationProperty = Nothing
    Public Property UCPTstring37() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring37)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring37 = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTkeyVolume is the last slot of NodeObject. Like every other slot it is Nothing until a
    ''' caller assigns it.
    ''' </summary>
    Private mclsUCPTkeyVolume As ConfigurationProperty = Nothing
    Public Property UCPTkeyVolume() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTkeyVolume)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTkeyVolume = Value
        End Set
    End Property

End Class
''' <summary>
''' OpenLoop follows the same slot pattern as NodeObject, with a smaller set of members. Its
''' instances are what OpenLoops stores, and its five NetworkVariable slots are declared before its
''' ConfigurationProperty slots.
''' </summary>
<System.Serializable()> _
Public Class OpenLoop
    Inherits LonMarkObject

    Private mclsNviMultiIn As NetworkVariable = Nothing
    Public Property nviMultiIn() As NetworkVariable
        Get
            Return (Me.mclsNviMultiIn)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviMultiIn = Value
        End Set
    End Property
    ''' <summary>
    ''' nviSetpt_Basic and nviSetpt_Offset are distinct slots. The class never combines them or
    ''' derives one from the other.
    ''' </summary>
    Private mclsNviSetpt_Basic As NetworkVariable = Nothing
    Public Property nviSetpt_Basic() As NetworkVariable
        Get
            Return (Me.mclsNviSetpt_Basic)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviSetpt_Basic = Value
        End Set
    End Property
    Private mclsNviSetpt_Offset As NetworkVariable = Nothing
    Public Property nviSetpt_Offset() As NetworkVariable
        Get
            Return (Me.mclsNviSetpt_Offset)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNviSetpt_Offset = Value
        End Set
    End Property
    ''' <summary>
    ''' nvoSetpt_Offset and nviSetpt_Offset differ only by prefix but are separate fields. Assigning
    ''' one does not touch the other, so mixing up the two property names silently writes the wrong
    ''' slot.
    ''' </summary>
    Private mclsNvoSetpt_Offset As NetworkVariable = Nothing
    Public Property nvoSetpt_Offset() As NetworkVariable
        Get
            Return (Me.mclsNvoSetpt_Offset)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoSetpt_Offset = Value
        End Set
    End Property
    ''' <summary>
    ''' nvoSetpt_Effect is the last NetworkVariable slot in OpenLoop. No code here computes it from
    ''' the setpoint slots above.
    ''' </summary>
    Private mclsNvoSetpt_Effect As NetworkVariable = Nothing
    Public Property nvoSetpt_Effect() As NetworkVariable
        Get
            Return (Me.mclsNvoSetpt_Effect)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoSetpt_Effect = Value
        End Set
    End Property

    ''' <summary>
    ''' The ConfigurationProperty slots of OpenLoop begin here. As in NodeObject, the property
    ''' setters and getters perform only assignment and return.
    ''' </summary>
    Private mclsSCPTvalueDefinition As ConfigurationProperty = Nothing
    Public Property SCPTvalueDefinition() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTvalueDefinition)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTvalueDefinition = Value
        End Set
    End Property
    ''' <summary>
    ''' SCPTmaxRnge and SCPTminRnge, declared two slots apart, are not validated against each other.
    ''' Their spelling is what callers must use when they locate them by name.
    ''' </summary>
    Private mclsSCPTmaxRnge As ConfigurationProperty = Nothing
    Public Property SCPTmaxRnge() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTmaxRnge)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTmaxRnge = Value
        End Set
    End Property
    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing
    Public Property SCPTmaxSendTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTmaxSendTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTmaxSendTime = Value
        End Set
    End Property
    Private mclsSCPTminRnge As ConfigurationProperty = Nothing
    Public Property SCPTminRnge() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTminRnge)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTminRnge = Value
        End Set
    End Property
    ''' <summary>
    ''' SCPTsetpoint is a ConfigurationProperty slot with no link to the nviSetpt_Basic network
    ''' variable. Keeping the two consistent is left to callers.
    ''' </summary>
    Private mclsSCPTsetpoint As ConfigurationProperty = Nothing
    Public Property SCPTsetpoint() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTsetpoint)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTsetpoint = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTstring10, 11, 20 and 21 are four independent slots. The numbering is not contiguous, and
    ''' there is no UCPTstring12 or UCPTstring22.
    ''' </summary>
    Private mclsUCPTstring10 As ConfigurationProperty = Nothing
    Public Property UCPTstring10() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring10)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring10 = Value
        End Set
    End Property
    Private mclsUCPTstring11 As ConfigurationProperty = Nothing
    Public Property UCPTstring11() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring11)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring11 = Value
        End Set
    End Property
    Private mclsUCPTstring20 As ConfigurationProperty = Nothing
    Public Property UCPTstring20() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring20)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring20 = Value
        End Set
    End Property
    Private mclsUCPTstring21 As ConfigurationProperty = Nothing
    Public Property UCPTstring21() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTstring21)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTstring21 = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTdisplConfig10, 20 and 30 are three slots belonging only to OpenLoop, distinct from
    ''' NodeObject's UCPTdisplConfig0 to 3.
    ''' </summary>
    Private mclsUCPTdisplConfig10 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig10() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig10)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig10 = Value
        End Set
    End Property
    Private mclsUCPTdisplConfig20 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig20() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig20)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig20 = Value
        End Set
    End Property
    Private mclsUCPTdisplConfig30 As ConfigurationProperty = Nothing
    Public Property UCPTdisplConfig30() As ConfigurationProperty
        Get
            Return (Me.mclsUCPTdisplConfig30)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsUCPTdisplConfig30 = Value
        End Set
    End Property

End Class



''' <summary>
''' Typed list of OpenLoop objects built on CollectionBase. Its members work through the protected
''' List wrapper, so CollectionBase's validation and notification hooks run on each insert,
''' replacement and removal. CollectionBase is serializable, so the stored OpenLoop objects are
''' written with the list.
''' </summary>
<System.Serializable()> _
Public Class OpenLoops
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Appends to the end, in insertion order. Passing Nothing is rejected by CollectionBase's
    ''' default validation with an ArgumentNullException. The same OpenLoop instance can be added
    ''' more than once, and the list then holds two entries that refer to one object.
    ''' </summary>
    Public Sub Add(ByVal item As OpenLoop)
        Me.List.Add(item)
    End Sub

    ''' <summary>
    ''' Removes by position, not by item, and later entries shift down by one. The RemoveAt method
    ''' inherited from CollectionBase stays available and also removes by position.
    ''' </summary>
    Public Sub Remove(ByVal index As Integer)
        ' The valid range is 0 to Count minus 1. With Count 3, index 3 gives 3 > 2 and index -1
        ' gives -1 < 0, and both throw. With an empty list, every index throws, because 0 > -1
        ' already holds for index 0. The string passed here becomes the exception's parameter
        ' name.
        If index > Count - 1 Or index < 0 Then
            Throw New System.ArgumentOutOfRangeException("Kein Element unter dem angegebenen Index.")
        Else
            ' Reached only after the range check above, so this call always has an existing
            ' element to remove.
            Me.List.RemoveAt(index)
        End If
    End Sub

    ''' <summary>
    ''' Default property, so callers can write loops(i) directly. Reading or writing outside 0 to
    ''' Count minus 1 throws ArgumentOutOfRangeException from the underlying list.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As OpenLoop
        Get
            ' CType succeeds for entries added through Add or this setter. An element of another
            ' type inserted through the base IList interface would make this cast throw
            ' InvalidCastException.
            Return CType(List.Item(index), OpenLoop)
        End Get
        Set(ByVal Value As OpenLoop)
            ' Replaces an existing element only, and cannot append. Setting Nothing is rejected by
            ' CollectionBase's default validation, just like Add.
            Me.List.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared without Overrides, this property hides the inherited Count by name. Both report the
    ''' number of elements in the underlying list, which is the upper bound used by Remove.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return Me.List.Count
        End Get
    End Property
End Class


''' <summary>
''' Occupancy follows the same slot pattern with three members. Its two ConfigurationProperty slots
''' are declared before its one NetworkVariable slot, the reverse of the order in the other two
''' classes.
''' </summary>
<System.Serializable()> _
Public Class Occupancy
    Inherits LonMarkObject

    ''' <summary>
    ''' These fields are separate from NodeObject's SCPTbypassTime and from the SCPTmaxSendTime
    ''' slots on NodeObject and OpenLoop. A value assigned here is visible only through this
    ''' Occupancy instance.
    ''' </summary>
    Private mclsSCPTbypassTime As ConfigurationProperty = Nothing
    Public Property SCPTbypassTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTbypassTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTbypassTime = Value
        End Set
    End Property
    Private mclsSCPTmaxSendTime As ConfigurationProperty = Nothing
    Public Property SCPTmaxSendTime() As ConfigurationProperty
        Get
            Return (Me.mclsSCPTmaxSendTime)
        End Get
        Set(ByVal Value As ConfigurationProperty)
            Me.mclsSCPTmaxSendTime = Value
        End Set
    End Property
    ''' <summary>
    ''' nvoOsOccup is the only NetworkVariable slot of Occupancy. It stays Nothing until assigned,
    ''' so readers must handle a missing value.
    ''' </summary>
    Private mclsNvoOsOccup As NetworkVariable = Nothing
    Public Property nvoOsOccup() As NetworkVariable
        Get
            Return (Me.mclsNvoOsOccup)
        End Get
        Set(ByVal Value As NetworkVariable)
            Me.mclsNvoOsOccup = Value
        End Set
    End Property
End Class
