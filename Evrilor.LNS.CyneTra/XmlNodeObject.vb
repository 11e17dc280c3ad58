' Keeps a text snapshot of one LNS node object's configuration properties. StoreProperties copies
' each property the source node reports as Available into a matching String field.
' RestoreProperties copies those fields back as pending values, but only where the target node
' reports the same property Available. The fields are the only state the two methods share, so a
' restore gives meaningful values only after the instance was filled, either by StoreProperties or
' by loading a saved copy. Each property needs a field, a public wrapper and one line in each
' method, and both methods list the properties in the same order.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Xml
Imports Echelon.LNS.Interop

''' <summary>
''' The attribute marks instances for runtime serialization. The binary formatter records private
''' fields by name, while XML serializers work from the public read-write properties. Depending on
''' which serializer writes the file, renaming a field or a property can stop previously saved data
''' from mapping back onto this class.
''' </summary>
<Serializable()> _
Public Class XmlNodeObject
	'This class will be serialized into the Xml-File containing configuration data for a nodeObject.
	'All properties of an nodeObject to be saved must be listed here.
	'The properties of this class will be saved in an .XML file.
	'StoreProperties() retrieves the current property values of the nodeObject and saves them in this object.
	'RestoreProperties() writes the saved values as pending values to a nodeObject in the network.
	'The properties of this class are all of type String.

	Private mstrUCPTspMinValue As String = Nothing
	''' <summary>
	''' Every wrapper in this class follows one pattern: a private String field starts as Nothing,
	''' and a public property reads and writes it with no validation or conversion. Whatever text a
	''' node reports, or a loaded file contains, is kept exactly as given.
	''' </summary>
	Public Property UCPTspMinValue() As String
		Get
			Return mstrUCPTspMinValue
		End Get
		Set(ByVal Value As String)
			' Nothing and empty strings are accepted as they are, and RestoreProperties later
			' hands them to the node unchanged.
			mstrUCPTspMinValue = Value
		End Set
	End Property

	''' <summary>
	''' No relation between the minimum and maximum is kept here; each is copied on its own, so a
	''' restore passes whatever the two strings hold.
	''' </summary>
	Private mstrUCPTspMaxValue As String = Nothing
	Public Property UCPTspMaxValue() As String
		Get
			Return mstrUCPTspMaxValue
		End Get
		Set(ByVal Value As String)
			mstrUCPTspMaxValue = Value
		End Set
	End Property

	Private mstrUCPTfanSpdStages As String = Nothing
	Public Property UCPTfanSpdStages() As String
		Get
			Return mstrUCPTfanSpdStages
		End Get
		Set(ByVal Value As String)
			mstrUCPTfanSpdStages = Value
		End Set
	End Property

	''' <summary>
	''' Properties with the SCPT and UCPT prefixes are handled identically by both methods; the
	''' prefix changes nothing in this class.
	''' </summary>
	Private mstrSCPTbypassTime As String = Nothing
	Public Property SCPTbypassTime() As String
		Get
			Return mstrSCPTbypassTime
		End Get
		Set(ByVal Value As String)
			mstrSCPTbypassTime = Value
		End Set
	End Property

	''' <summary>
	''' This property's name differs from the node member it mirrors: both methods map it to
	''' UCPTenoceanRcvTime on the node object, so searching for the node member's name will not find
	''' this wrapper.
	''' </summary>
	Private mstrUCPTenoceanRcvTm As String = Nothing
	Public Property UCPTenoceanRcvTm() As String
		Get
			Return mstrUCPTenoceanRcvTm
		End Get
		Set(ByVal Value As String)
			mstrUCPTenoceanRcvTm = Value
		End Set
	End Property

	Private mstrUCPTgeneralCP1 As String = Nothing
	Public Property UCPTgeneralCP1() As String
		Get
			Return mstrUCPTgeneralCP1
		End Get
		Set(ByVal Value As String)
			mstrUCPTgeneralCP1 = Value
		End Set
	End Property

	Private mstrSCPTmaxSendTime As String = Nothing
	Public Property SCPTmaxSendTime() As String
		Get
			Return mstrSCPTmaxSendTime
		End Get
		Set(ByVal Value As String)
			mstrSCPTmaxSendTime = Value
		End Set
	End Property

	''' <summary>
	''' The backing field lacks the 2 suffix, while the property and the node member it mirrors both
	''' carry it. The methods only go through the property, so the field name matters only to a
	''' serializer that records fields.
	''' </summary>
	Private mstrUCPTlongPressTime As String = Nothing
	Public Property UCPTlongPressTime2() As String
		Get
			Return mstrUCPTlongPressTime
		End Get
		Set(ByVal Value As String)
			mstrUCPTlongPressTime = Value
		End Set
	End Property

	''' <summary>
	''' The minimum and maximum send times are stored independently, like every other pair in this
	''' class.
	''' </summary>
	Private mstrSCPTminSendTime As String = Nothing
	Public Property SCPTminSendTime() As String
		Get
			Return mstrSCPTminSendTime
		End Get
		Set(ByVal Value As String)
			mstrSCPTminSendTime = Value
		End Set
	End Property

	Private mstrSCPTstepValue As String = Nothing
	Public Property SCPTstepValue() As String
		Get
			Return mstrSCPTstepValue
		End Get
		Set(ByVal Value As String)
			mstrSCPTstepValue = Value
		End Set
	End Property

	''' <summary>
	''' The sunblind values are declared as UP, DOWN, STOP, IDLE, but both methods handle DOWN
	''' before UP. Each assignment to a field is independent, so that order has no effect inside
	''' this class.
	''' </summary>
	Private mstrUCPTsunblindUP As String = Nothing
	Public Property UCPTsunblindUP() As String
		Get
			Return mstrUCPTsunblindUP
		End Get
		Set(ByVal Value As String)
			mstrUCPTsunblindUP = Value
		End Set
	End Property

	Private mstrUCPTsunblindDOWN As String = Nothing
	Public Property UCPTsunblindDOWN() As String
		Get
			Return mstrUCPTsunblindDOWN
		End Get
		Set(ByVal Value As String)
			mstrUCPTsunblindDOWN = Value
		End Set
	End Property

	Private mstrUCPTsunblindSTOP As String = Nothing
	Public Property UCPTsunblindSTOP() As String
		Get
			Return mstrUCPTsunblindSTOP
		End Get
		Set(ByVal Value As String)
			mstrUCPTsunblindSTOP = Value
		End Set
	End Property

	Private mstrUCPTsunblindIDLE As String = Nothing
	Public Property UCPTsunblindIDLE() As String
		Get
			Return mstrUCPTsunblindIDLE
		End Get
		Set(ByVal Value As String)
			mstrUCPTsunblindIDLE = Value
		End Set
	End Property

	Private mstrUCPTreverseDelay As String = Nothing
	Public Property UCPTreverseDelay() As String
		Get
			Return mstrUCPTreverseDelay
		End Get
		Set(ByVal Value As String)
			mstrUCPTreverseDelay = Value
		End Set
	End Property

	''' <summary>
	''' Like every property here, the drive time is kept as the node's formatted text, not as a
	''' number, so no unit or range is checked or converted on the way through.
	''' </summary>
	Private mstrSCPTdriveTime As String = Nothing
	Public Property SCPTdriveTime() As String
		Get
			Return mstrSCPTdriveTime
		End Get
		Set(ByVal Value As String)
			mstrSCPTdriveTime = Value
		End Set
	End Property

	''' <summary>
	''' The backlight values form two separate pairs, Max/Min and Max1/Min1, and each of the four is
	''' copied on its own line in both methods.
	''' </summary>
	Private mstrUCPTbacklightMax As String = Nothing
	Public Property UCPTbacklightMax() As String
		Get
			Return mstrUCPTbacklightMax
		End Get
		Set(ByVal Value As String)
			mstrUCPTbacklightMax = Value
		End Set
	End Property

	Private mstrUCPTbacklightMin As String = Nothing
	Public Property UCPTbacklightMin() As String
		Get
			Return mstrUCPTbacklightMin
		End Get
		Set(ByVal Value As String)
			mstrUCPTbacklightMin = Value
		End Set
	End Property

	Private mstrUCPTbacklightMax1 As String = Nothing
	Public Property UCPTbacklightMax1() As String
		Get
			Return mstrUCPTbacklightMax1
		End Get
		Set(ByVal Value As String)
			mstrUCPTbacklightMax1 = Value
		End Set
	End Property

	Private mstrUCPTbacklightMin1 As String = Nothing
	Public Property UCPTbacklightMin1() As String
		Get
			Return mstrUCPTbacklightMin1
		End Get
		Set(ByVal Value As String)
			mstrUCPTbacklightMin1 = Value
		End Set
	End Property

	''' <summary>
	''' Display time and time configuration are independent strings; neither one affects whether the
	''' other is stored or restored.
	''' </summary>
	Private mstrUCPTdisplayTime As String = Nothing
	Public Property UCPTdisplayTime() As String
		Get
			Return mstrUCPTdisplayTime
		End Get
		Set(ByVal Value As String)
			mstrUCPTdisplayTime = Value
		End Set
	End Property

	Private mstrUCPTtimeConfig As String = Nothing
	Public Property UCPTtimeConfig() As String
		Get
			Return mstrUCPTtimeConfig
		End Get
		Set(ByVal Value As String)
			mstrUCPTtimeConfig = Value
		End Set
	End Property

	''' <summary>
	''' The four display configuration slots, 0 to 3, are separate named properties rather than an
	''' array, because the node exposes them as separately named members.
	''' </summary>
	Private mstrUCPTdisplConfig0 As String = Nothing
	Public Property UCPTdisplConfig0() As String
		Get
			Return mstrUCPTdisplConfig0
		End Get
		Set(ByVal Value As String)
			mstrUCPTdisplConfig0 = Value
		End Set
	End Property

	Private mstrUCPTdisplConfig1 As String = Nothing
	Public Property UCPTdisplConfig1() As String
		Get
			Return mstrUCPTdisplConfig1
		End Get
		Set(ByVal Value As String)
			mstrUCPTdisplConfig1 = Value
		End Set
	End Property

	Private mstrUCPTdisplConfig2 As String = Nothing
	Public Property UCPTdisplConfig2() As String
		Get
			Return mstrUCPTdisplConfig2
		End Get
		Set(ByVal Value As String)
			mstrUCPTdisplConfig2 = Value
		End Set
	End Property

	Private mstrUCPTdisplConfig3 As String = Nothing
	Public Property UCPTdisplConfig3() As String
		Get
			Return mstrUCPTdisplConfig3
		End Get
		Set(ByVal Value As String)
			mstrUCPTdisplConfig3 = Value
		End Set
	End Property

	''' <summary>
	''' The diConfig slots run from 0 to 27 as separate members. Adding a slot means adding a field,
	''' a property and one line in each method, since node members are reached by name and never by
	''' index.
	''' </summary>
	Private mstrUCPTdiConfig0 As String = Nothing
	Public Property UCPTdiConfig0() As String
		Get
			Return mstrUCPTdiConfig0
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig0 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig1 As String = Nothing
	Public Property UCPTdiConfig1() As String
		Get
			Return mstrUCPTdiConfig1
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig1 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig2 As String = Nothing
	Public Property UCPTdiConfig2() As String
		Get
			Return mstrUCPTdiConfig2
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig2 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig3 As String = Nothing
	Public Property UCPTdiConfig3() As String
		Get
			Return mstrUCPTdiConfig3
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig3 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig4 As String = Nothing
	Public Property UCPTdiConfig4() As String
		Get
			Return mstrUCPTdiConfig4
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig4 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig5 As String = Nothing
	Public Property UCPTdiConfig5() As String
		Get
			Return mstrUCPTdiConfig5
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig5 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig6 As String = Nothing
	Public Property UCPTdiConfig6() As String
		Get
			Return mstrUCPTdiConfig6
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig6 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig7 As String = Nothing
	Public Property UCPTdiConfig7() As String
		Get
			Return mstrUCPTdiConfig7
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig7 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig8 As String = Nothing
	Public Property UCPTdiConfig8() As String
		Get
			Return mstrUCPTdiConfig8
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig8 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig9 As String = Nothing
	Public Property UCPTdiConfig9() As String
		Get
			Return mstrUCPTdiConfig9
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig9 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig10 As String = Nothing
	Public Property UCPTdiConfig10() As String
		Get
			Return mstrUCPTdiConfig10
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig10 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig11 As String = Nothing
	Public Property UCPTdiConfig11() As String
		Get
			Return mstrUCPTdiConfig11
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig11 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig12 As String = Nothing
	Public Property UCPTdiConfig12() As String
		Get
			Return mstrUCPTdiConfig12
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig12 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig13 As String = Nothing
	Public Property UCPTdiConfig13() As String
		Get
			Return mstrUCPTdiConfig13
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig13 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig14 As String = Nothing
	Public Property UCPTdiConfig14() As String
		Get
			Return mstrUCPTdiConfig14
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig14 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig15 As String = Nothing
	Public Property UCPTdiConfig15() As String
		Get
			Return mstrUCPTdiConfig15
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig15 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig16 As String = Nothing
	Public Property UCPTdiConfig16() As String
		Get
			Return mstrUCPTdiConfig16
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig16 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig17 As String = Nothing
	Public Property UCPTdiConfig17() As String
		Get
			Return mstrUCPTdiConfig17
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig17 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig18 As String = Nothing
	Public Property UCPTdiConfig18() As String
		Get
			Return mstrUCPTdiConfig18
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig18 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig19 As String = Nothing
	Public Property UCPTdiConfig19() As String
		Get
			Return mstrUCPTdiConfig19
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig19 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig20 As String = Nothing
	Public Property UCPTdiConfig20() As String
		Get
			Return mstrUCPTdiConfig20
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig20 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig21 As String = Nothing
	Public Property UCPTdiConfig21() As String
		Get
			Return mstrUCPTdiConfig21
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig21 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig22 As String = Nothing
	Public Property UCPTdiConfig22() As String
		Get
			Return mstrUCPTdiConfig22
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig22 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig23 As String = Nothing
	Public Property UCPTdiConfig23() As String
		Get
			Return mstrUCPTdiConfig23
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig23 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig24 As String = Nothing
	Public Property UCPTdiConfig24() As String
		Get
			Return mstrUCPTdiConfig24
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig24 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig25 As String = Nothing
	Public Property UCPTdiConfig25() As String
		Get
			Return mstrUCPTdiConfig25
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig25 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig26 As String = Nothing
	Public Property UCPTdiConfig26() As String
		Get
			Return mstrUCPTdiConfig26
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig26 = Value
		End Set
	End Property

	Private mstrUCPTdiConfig27 As String = Nothing
	Public Property UCPTdiConfig27() As String
		Get
			Return mstrUCPTdiConfig27
		End Get
		Set(ByVal Value As String)
			mstrUCPTdiConfig27 = Value
		End Set
	End Property

	''' <summary>
	''' The submenu duration and submenu count are copied as text. Nothing here ties the count to
	''' how many other properties are filled.
	''' </summary>
	Private mstrUCPTshowSubMenuDuration As String = Nothing
	Public Property UCPTshowSubMenuDuration() As String
		Get
			Return mstrUCPTshowSubMenuDuration
		End Get
		Set(ByVal Value As String)
			mstrUCPTshowSubMenuDuration = Value
		End Set
	End Property

	Private mstrUCPTnrOfSubMenus As String = Nothing
	Public Property UCPTnrOfSubMenus() As String
		Get
			Return mstrUCPTnrOfSubMenus
		End Get
		Set(ByVal Value As String)
			mstrUCPTnrOfSubMenus = Value
		End Set
	End Property

	''' <summary>
	''' The string properties are numbered from 30 to 37, matching the node members of the same
	''' names that both methods read and write.
	''' </summary>
	Private mstrUCPTstring30 As String = Nothing
	Public Property UCPTstring30() As String
		Get
			Return mstrUCPTstring30
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring30 = Value
		End Set
	End Property

	Private mstrUCPTstring31 As String = Nothing
	Public Property UCPTstring31() As String
		Get
			Return mstrUCPTstring31
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring31 = Value
		End Set
	End Property

	Private mstrUCPTstring32 As String = Nothing
	Public Property UCPTstring32() As String
		Get
			Return mstrUCPTstring32
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring32 = Value
		End Set
	End Property

	Private mstrUCPTstring33 As String = Nothing
	Public Property UCPTstring33() As String
		Get
			Return mstrUCPTstring33
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring33 = Value
		End Set
	End Property

	Private mstrUCPTstring34 As String = Nothing
	Public Property UCPTstring34() As String
		Get
			Return mstrUCPTstring34
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring34 = Value
		End Set
	End Property

	Private mstrUCPTstring35 As String = Nothing
	Public Property UCPTstring35() As String
		Get
			Return mstrUCPTstring35
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring35 = Value
		End Set
	End Property

	Private mstrUCPTstring36 As String = Nothing
	Public Property UCPTstring36() As String
		Get
			Return mstrUCPTstring36
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring36 = Value
		End Set
	End Property

	Private mstrUCPTstring37 As String = Nothing
	Public Property UCPTstring37() As String
		Get
			Return mstrUCPTstring37
		End Get
		Set(ByVal Value As String)
			mstrUCPTstring37 = Value
		End Set
	End Property

       ''' <summary>
       ''' This is the last property; it is also the last line in both StoreProperties and
       ''' RestoreProperties.
       ''' </summary>
       Private mstrUCPTkeyVolume As String = Nothing
       Public Property UCPTkeyVolume() As String
           Get
               Return mstrUCPTkeyVolume
           End Get
           Set(ByVal Value As String)
               mstrUCPTkeyVolume = Value
           End Set
       End Property


	''' <summary>
	''' For each property, the method reads Available on the node and reads FormattedValue only when
	''' Available is True. Unavailable properties are skipped, not cleared, so a field keeps any
	''' value it already held. Example: store node A, which reports UCPTspMinValue with text "21.5",
	''' then store node B, which lacks that property, into the same instance; UCPTspMinValue still
	''' holds "21.5". Under Option Strict On, each FormattedValue must have a type that widens to
	''' String for these assignments to compile.
	''' </summary>
	Friend Sub StoreProperties(ByVal nodeObject As LnsNodeObject)
		' The With block evaluates nodeObject once. A Nothing argument throws at the first member
		' access, before any field changes.
		With nodeObject
			' There is no rollback. If a read throws partway through, fields on earlier lines keep
			' their new values and later fields keep their old ones.
			If .UCPTspMinValue.Available Then : UCPTspMinValue = .UCPTspMinValue.FormattedValue : End If
			If .UCPTspMaxValue.Available Then : UCPTspMaxValue = .UCPTspMaxValue.FormattedValue : End If
			If .UCPTfanSpdStages.Available Then : UCPTfanSpdStages = .UCPTfanSpdStages.FormattedValue : End If
			If .SCPTbypassTime.Available Then : SCPTbypassTime = .SCPTbypassTime.FormattedValue : End If
			' This is the one line where the node member's name and this class's property name
			' differ: UCPTenoceanRcvTime feeds UCPTenoceanRcvTm.
			If .UCPTenoceanRcvTime.Available Then : UCPTenoceanRcvTm = .UCPTenoceanRcvTime.FormattedValue : End If
			If .UCPTgeneralCP1.Available Then : UCPTgeneralCP1 = .UCPTgeneralCP1.FormattedValue : End If
			If .SCPTmaxSendTime.Available Then : SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue : End If
			If .UCPTlongPressTime2.Available Then : UCPTlongPressTime2 = .UCPTlongPressTime2.FormattedValue : End If
			If .SCPTminSendTime.Available Then : SCPTminSendTime = .SCPTminSendTime.FormattedValue : End If
			If .SCPTstepValue.Available Then : SCPTstepValue = .SCPTstepValue.FormattedValue : End If
			' DOWN is read before UP here, and RestoreProperties uses the same order.
			If .UCPTsunblindDOWN.Available Then : UCPTsunblindDOWN = .UCPTsunblindDOWN.FormattedValue : End If
			If .UCPTsunblindUP.Available Then : UCPTsunblindUP = .UCPTsunblindUP.FormattedValue : End If
			If .UCPTsunblindSTOP.Available Then : UCPTsunblindSTOP = .UCPTsunblindSTOP.FormattedValue : End If
			If .UCPTsunblindIDLE.Available Then : UCPTsunblindIDLE = .UCPTsunblindIDLE.FormattedValue : End If
			If .UCPTreverseDelay.Available Then : UCPTreverseDelay = .UCPTreverseDelay.FormattedValue : End If
			If .SCPTdriveTime.Available Then : SCPTdriveTime = .SCPTdriveTime.FormattedValue : End If
			If .UCPTbacklightMax.Available Then : UCPTbacklightMax = .UCPTbacklightMax.FormattedValue : End If
			If .UCPTbacklightMin.Available Then : UCPTbacklightMin = .UCPTbacklightMin.FormattedValue : End If
			If .UCPTbacklightMax1.Available Then : UCPTbacklightMax1 = .UCPTbacklightMax1.FormattedValue : End If
			If .UCPTbacklightMin1.Available Then : UCPTbacklightMin1 = .UCPTbacklightMin1.FormattedValue : End If
			If .UCPTdisplayTime.Available Then : UCPTdisplayTime = .UCPTdisplayTime.FormattedValue : End If
			If .UCPTtimeConfig.Available Then : UCPTtimeConfig = .UCPTtimeConfig.FormattedValue : End If
			If .UCPTdisplConfig0.Available Then : UCPTdisplConfig0 = .UCPTdisplConfig0.FormattedValue : End If
			If .UCPTdisplConfig1.Available Then : UCPTdisplConfig1 = .UCPTdisplConfig1.FormattedValue : End If
			If .UCPTdisplConfig2.Available Then : UCPTdisplConfig2 = .UCPTdisplConfig2.FormattedValue : End If
			If .UCPTdisplConfig3.Available Then : UCPTdisplConfig3 = .UCPTdisplConfig3.FormattedValue : End If
			' The diConfig lines run in index order from 0 to 27, each gated by that slot's own
			' Available flag, so a node can supply any subset of the slots.
			If .UCPTdiConfig0.Available Then : UCPTdiConfig0 = .UCPTdiConfig0.FormattedValue : End If
			If .UCPTdiConfig1.Available Then : UCPTdiConfig1 = .UCPTdiConfig1.FormattedValue : End If
			If .UCPTdiConfig2.Available Then : UCPTdiConfig2 = .UCPTdiConfig2.FormattedValue : End If
			If .UCPTdiConfig3.Available Then : UCPTdiConfig3 = .UCPTdiConfig3.FormattedValue : End If
			If .UCPTdiConfig4.Available Then : UCPTdiConfig4 = .UCPTdiConfig4.FormattedValue : End If
			If .UCPTdiConfig5.Available Then : UCPTdiConfig5 = .UCPTdiConfig5.FormattedValue : End If
			If .UCPTdiConfig6.Available Then : UCPTdiConfig6 = .UCPTdiConfig6.FormattedValue : End If
			If .UCPTdiConfig7.Available Then : UCPTdiConfig7 = .UCPTdiConfig7.FormattedValue : End If
			If .UCPTdiConfig8.Available Then : UCPTdiConfig8 = .UCPTdiConfig8.FormattedValue : End If
			If .UCPTdiConfig9.Available Then : UCPTdiConfig9 = .UCPTdiConfig9.FormattedValue : End If
			If .UCPTdiConfig10.Available Then : UCPTdiConfig10 = .UCPTdiConfig10.FormattedValue : End If
			If .UCPTdiConfig11.Available Then : UCPTdiConfig11 = .UCPTdiConfig11.FormattedValue : End If
			If .UCPTdiConfig12.Available Then : UCPTdiConfig12 = .UCPTdiConfig12.FormattedValue : End If
			If .UCPTdiConfig13.Available Then : UCPTdiConfig13 = .UCPTdiConfig13.FormattedValue : End If
			If .UCPTdiConfig14.Available Then : UCPTdiConfig14 = .UCPTdiConfig14.FormattedValue : End If
			If .UCPTdiConfig15.Available Then : UCPTdiConfig15 = .UCPTdiConfig15.FormattedValue : End If
			If .UCPTdiConfig16.Available Then : UCPTdiConfig16 = .UCPTdiConfig16.FormattedValue : End If
			If .UCPTdiConfig17.Available Then : UCPTdiConfig17 = .UCPTdiConfig17.FormattedValue : End If
			If .UCPTdiConfig18.Available Then : UCPTdiConfig18 = .UCPTdiConfig18.FormattedValue : End If
			If .UCPTdiConfig19.Available Then : UCPTdiConfig19 = .UCPTdiConfig19.FormattedValue : End If
			If .UCPTdiConfig20.Available Then : UCPTdiConfig20 = .UCPTdiConfig20.FormattedValue : End If
			If .UCPTdiConfig21.Available Then : UCPTdiConfig21 = .UCPTdiConfig21.FormattedValue : End If
			If .UCPTdiConfig22.Available Then : UCPTdiConfig22 = .UCPTdiConfig22.FormattedValue : End If
			If .UCPTdiConfig23.Available Then : UCPTdiConfig23 = .UCPTdiConfig23.FormattedValue : End If
			If .UCPTdiConfig24.Available Then : UCPTdiConfig24 = .UCPTdiConfig24.FormattedValue : End If
			If .UCPTdiConfig25.Available Then : UCPTdiConfig25 = .UCPTdiConfig25.FormattedValue : End If
			If .UCPTdiConfig26.Available Then : UCPTdiConfig26 = .UCPTdiConfig26.FormattedValue : End If
			If .UCPTdiConfig27.Available Then : UCPTdiConfig27 = .UCPTdiConfig27.FormattedValue : End If
			If .UCPTshowSubMenuDuration.Available Then : UCPTshowSubMenuDuration = .UCPTshowSubMenuDuration.FormattedValue : End If
			If .UCPTnrOfSubMenus.Available Then : UCPTnrOfSubMenus = .UCPTnrOfSubMenus.FormattedValue : End If
			' The string properties are captured the same way, one Available check per member.
			If .UCPTstring30.Available Then : UCPTstring30 = .UCPTstring30.FormattedValue : End If
			If .UCPTstring31.Available Then : UCPTstring31 = .UCPTstring31.FormattedValue : End If
			If .UCPTstring32.Available Then : UCPTstring32 = .UCPTstring32.FormattedValue : End If
			If .UCPTstring33.Available Then : UCPTstring33 = .UCPTstring33.FormattedValue : End If
			If .UCPTstring34.Available Then : UCPTstring34 = .UCPTstring34.FormattedValue : End If
			If .UCPTstring35.Available Then : UCPTstring35 = .UCPTstring35.FormattedValue : End If
			If .UCPTstring36.Available Then : UCPTstring36 = .UCPTstring36.FormattedValue : End If
			If .UCPTstring37.Available Then : UCPTstring37 = .UCPTstring37.FormattedValue : End If
               ' The method returns nothing and reports no count, so a caller cannot tell from
               ' here which properties were skipped.
               If .UCPTkeyVolume.Available Then : UCPTkeyVolume = .UCPTkeyVolume.FormattedValue : End If
		End With
	End Sub

	''' <summary>
	''' Only the target node's Available flag gates each write; whether the field was ever filled is
	''' not checked. A property the source node lacked, but the target node has, gets
	''' FormattedValuePending set to Nothing. Example: store from a node where UCPTfanSpdStages is
	''' unavailable, leaving the field Nothing, then restore onto a node where it is available; the
	''' pending value is assigned Nothing. Properties the target lacks are skipped, and their stored
	''' text is dropped.
	''' </summary>
	Friend Sub RestoreProperties(ByVal nodeObject As LnsNodeObject)
		' As in StoreProperties, a Nothing argument throws at the first member access, before any
		' pending value is set.
		With nodeObject
			' There is no rollback. Pending values set before an exception on a later line stay
			' set on the node.
			If .UCPTspMinValue.Available Then : .UCPTspMinValue.FormattedValuePending = UCPTspMinValue : End If
			If .UCPTspMaxValue.Available Then : .UCPTspMaxValue.FormattedValuePending = UCPTspMaxValue : End If
			If .UCPTfanSpdStages.Available Then : .UCPTfanSpdStages.FormattedValuePending = UCPTfanSpdStages : End If
			If .SCPTbypassTime.Available Then : .SCPTbypassTime.FormattedValuePending = SCPTbypassTime : End If
			' The field behind UCPTenoceanRcvTm goes back to the node's UCPTenoceanRcvTime,
			' mirroring the mapping in StoreProperties.
			If .UCPTenoceanRcvTime.Available Then : .UCPTenoceanRcvTime.FormattedValuePending = UCPTenoceanRcvTm : End If
			If .UCPTgeneralCP1.Available Then : .UCPTgeneralCP1.FormattedValuePending = UCPTgeneralCP1 : End If
			If .SCPTmaxSendTime.Available Then : .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime : End If
			' The property UCPTlongPressTime2 supplies the value, so the unsuffixed backing field
			' name plays no part here.
			If .UCPTlongPressTime2.Available Then : .UCPTlongPressTime2.FormattedValuePending = UCPTlongPressTime2 : End If
			If .SCPTminSendTime.Available Then : .SCPTminSendTime.FormattedValuePending = SCPTminSendTime : End If
			If .SCPTstepValue.Available Then : .SCPTstepValue.FormattedValuePending = SCPTstepValue : End If
			' DOWN is written before UP, so pending values reach the node in the same order
			' StoreProperties read them.
			If .UCPTsunblindDOWN.Available Then : .UCPTsunblindDOWN.FormattedValuePending = UCPTsunblindDOWN : End If
			If .UCPTsunblindUP.Available Then : .UCPTsunblindUP.FormattedValuePending = UCPTsunblindUP : End If
			If .UCPTsunblindSTOP.Available Then : .UCPTsunblindSTOP.FormattedValuePending = UCPTsunblindSTOP : End If
			If .UCPTsunblindIDLE.Available Then : .UCPTsunblindIDLE.FormattedValuePending = UCPTsunblindIDLE : End If
			If .UCPTreverseDelay.Available Then : .UCPTreverseDelay.FormattedValuePending = UCPTreverseDelay : End If
			If .SCPTdriveTime.Available Then : .SCPTdriveTime.FormattedValuePending = SCPTdriveTime : End If
			' The two backlight pairs are written independently; no value in one pair is derived
			' from the other.
			If .UCPTbacklightMax.Available Then : .UCPTbacklightMax.FormattedValuePending = UCPTbacklightMax : End If
			If .UCPTbacklightMin.Available Then : .UCPTbacklightMin.FormattedValuePending = UCPTbacklightMin : End If
			If .UCPTbacklightMax1.Available Then : .UCPTbacklightMax1.FormattedValuePending = UCPTbacklightMax1 : End If
			If .UCPTbacklightMin1.Available Then : .UCPTbacklightMin1.FormattedValuePending = UCPTbacklightMin1 : End If
			If .UCPTdisplayTime.Available Then : .UCPTdisplayTime.FormattedValuePending = UCPTdisplayTime : End If
			If .UCPTtimeConfig.Available Then : .UCPTtimeConfig.FormattedValuePending = UCPTtimeConfig : End If
			If .UCPTdisplConfig0.Available Then : .UCPTdisplConfig0.FormattedValuePending = UCPTdisplConfig0 : End If
			If .UCPTdisplConfig1.Available Then : .UCPTdisplConfig1.FormattedValuePending = UCPTdisplConfig1 : End If
			If .UCPTdisplConfig2.Available Then : .UCPTdisplConfig2.FormattedValuePending = UCPTdisplConfig2 : End If
			If .UCPTdisplConfig3.Available Then : .UCPTdisplConfig3.FormattedValuePending = UCPTdisplConfig3 : End If
			' Each diConfig slot is restored from its own field, so a file saved from a node with
			' fewer available slots leaves the missing ones Nothing.
			If .UCPTdiConfig0.Available Then : .UCPTdiConfig0.FormattedValuePending = UCPTdiConfig0 : End If
			If .UCPTdiConfig1.Available Then : .UCPTdiConfig1.FormattedValuePending = UCPTdiConfig1 : End If
			If .UCPTdiConfig2.Available Then : .UCPTdiConfig2.FormattedValuePending = UCPTdiConfig2 : End If
			If .UCPTdiConfig3.Available Then : .UCPTdiConfig3.FormattedValuePending = UCPTdiConfig3 : End If
			If .UCPTdiConfig4.Available Then : .UCPTdiConfig4.FormattedValuePending = UCPTdiConfig4 : End If
			If .UCPTdiConfig5.Available Then : .UCPTdiConfig5.FormattedValuePending = UCPTdiConfig5 : End If
			If .UCPTdiConfig6.Available Then : .UCPTdiConfig6.FormattedValuePending = UCPTdiConfig6 : End If
			If .UCPTdiConfig7.Available Then : .UCPTdiConfig7.FormattedValuePending = UCPTdiConfig7 : End If
			If .UCPTdiConfig8.Available Then : .UCPTdiConfig8.FormattedValuePending = UCPTdiConfig8 : End If
			If .UCPTdiConfig9.Available Then : .UCPTdiConfig9.FormattedValuePending = UCPTdiConfig9 : End If
			If .UCPTdiConfig10.Available Then : .UCPTdiConfig10.FormattedValuePending = UCPTdiConfig10 : End If
			If .UCPTdiConfig11.Available Then : .UCPTdiConfig11.FormattedValuePending = UCPTdiConfig11 : End If
			If .UCPTdiConfig12.Available Then : .UCPTdiConfig12.FormattedValuePending = UCPTdiConfig12 : End If
			If .UCPTdiConfig13.Available Then : .UCPTdiConfig13.FormattedValuePending = UCPTdiConfig13 : End If
			If .UCPTdiConfig14.Available Then : .UCPTdiConfig14.FormattedValuePending = UCPTdiConfig14 : End If
			If .UCPTdiConfig15.Available Then : .UCPTdiConfig15.FormattedValuePending = UCPTdiConfig15 : End If
			If .UCPTdiConfig16.Available Then : .UCPTdiConfig16.FormattedValuePending = UCPTdiConfig16 : End If
			If .UCPTdiConfig17.Available Then : .UCPTdiConfig17.FormattedValuePending = UCPTdiConfig17 : End If
			If .UCPTdiConfig18.Available Then : .UCPTdiConfig18.FormattedValuePending = UCPTdiConfig18 : End If
			If .UCPTdiConfig19.Available Then : .UCPTdiConfig19.FormattedValuePending = UCPTdiConfig19 : End If
			If .UCPTdiConfig20.Available Then : .UCPTdiConfig20.FormattedValuePending = UCPTdiConfig20 : End If
			If .UCPTdiConfig21.Available Then : .UCPTdiConfig21.FormattedValuePending = UCPTdiConfig21 : End If
			If .UCPTdiConfig22.Available Then : .UCPTdiConfig22.FormattedValuePending = UCPTdiConfig22 : End If
			If .UCPTdiConfig23.Available Then : .UCPTdiConfig23.FormattedValuePending = UCPTdiConfig23 : End If
			If .UCPTdiConfig24.Available Then : .UCPTdiConfig24.FormattedValuePending = UCPTdiConfig24 : End If
			If .UCPTdiConfig25.Available Then : .UCPTdiConfig25.FormattedValuePending = UCPTdiConfig25 : End If
			If .UCPTdiConfig26.Available Then : .UCPTdiConfig26.FormattedValuePending = UCPTdiConfig26 : End If
			If .UCPTdiConfig27.Available Then : .UCPTdiConfig27.FormattedValuePending = UCPTdiConfig27 : End If
			' The submenu count is written as text alongside the other values; nothing here
			' adjusts other properties to match it.
			If .UCPTshowSubMenuDuration.Available Then : .UCPTshowSubMenuDuration.FormattedValuePending = UCPTshowSubMenuDuration : End If
			If .UCPTnrOfSubMenus.Available Then : .UCPTnrOfSubMenus.FormattedValuePending = UCPTnrOfSubMenus : End If
			' The string properties are restored in the same index order, 30 to 37, used when they
			' were stored.
			If .UCPTstring30.Available Then : .UCPTstring30.FormattedValuePending = UCPTstring30 : End If
			If .UCPTstring31.Available Then : .UCPTstring31.FormattedValuePending = UCPTstring31 : End If
			If .UCPTstring32.Available Then : .UCPTstring32.FormattedValuePending = UCPTstring32 : End If
			If .UCPTstring33.Available Then : .UCPTstring33.FormattedValuePending = UCPTstring33 : End If
			If .UCPTstring34.Available Then : .UCPTstring34.FormattedValuePending = UCPTstring34 : End If
			If .UCPTstring35.Available Then : .UCPTstring35.FormattedValuePending = UCPTstring35 : End If
			If .UCPTstring36.Available Then : .UCPTstring36.FormattedValuePending = UCPTstring36 : End If
			If .UCPTstring37.Available Then : .UCPTstring37.FormattedValuePending = UCPTstring37 : End If
               ' This line must stay paired with the last line of StoreProperties. A property
               ' present in only one method would be saved but never restored, or restored from a
               ' field that is always Nothing.
               If .UCPTkeyVolume.Available Then : .UCPTkeyVolume.FormattedValuePending = UCPTkeyVolume : End If
		End With
	End Sub
End Class
