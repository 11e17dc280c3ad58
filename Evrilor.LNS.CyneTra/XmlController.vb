Imports Echelon.LNS.Interop
Imports System.Drawing
Imports Echelon.LNS.Plugin
Imports Evrilor.Logger
Imports Evrilor.LNS.Helper
Imports Evrilor.LNS.EvtaRaLNS
Imports Evrilor.General.Dialogs
Imports Evrilor.LNS.ReadXMLValues
''' <summary>
''' Holds one controller's configuration values as text, one String per configuration property
''' of LnsController with the same name. Adding a setting takes a field, a property, and a line
''' in both StoreProperties and RestoreProperties; a setting left out of StoreProperties is
''' never saved, and one left out of RestoreProperties is never written back.
''' </summary>
<Serializable()> _
Public Class XmlController
#Region "Members"
    ' write your public properties in this object
    ' place them in the vb for profile serialization, so they will also be serialized for you
    Private mstrUCPTheatMax As String = Nothing
    ''' <summary>
    ''' Every field starts as Nothing and keeps that value until StoreProperties finds the
    ''' matching point Available on a controller.
    ''' </summary>
    Private mstrUCPTheatMinDay As String = Nothing
    ''' <summary>
    ''' The heating group is five separate strings, Max, MinDay, MinNight, Xp and Tn, each copied on
    ''' its own. Nothing in this class ties their values together, so a MinDay above Max is stored
    ''' and restored exactly as it came.
    ''' </summary>
    Private mstrUCPTheatMinNight As String = Nothing
    Private mstrUCPTheatXp As String = Nothing
    Private mstrUCPTheatTn As String = Nothing
    ''' <summary>
    ''' The cooling group mirrors the heating group field for field. Both methods treat each of its
    ''' five points the way they treat the heating points, with one Available test per point.
    ''' </summary>
    Private mstrUCPTcoolMax As String = Nothing
    Private mstrUCPTcoolMinDay As String = Nothing
    Private mstrUCPTcoolMinNight As String = Nothing
    Private mstrUCPTcoolXp As String = Nothing
    Private mstrUCPTcoolTn As String = Nothing
    ''' <summary>
    ''' Neither StoreProperties nor RestoreProperties reads or writes this field or the
    ''' UCPTspMaxValue field below it. Of the 43 fields, these two are the only ones that change
    ''' only through their properties.
    ''' </summary>
    Private mstrUCPTspMinValue As String = Nothing
    Private mstrUCPTspMaxValue As String = Nothing
    Private mstrUCPTstring40 As String = Nothing
    Private mstrUCPTstring41 As String = Nothing
    Private mstrSCPTsetPnts As String = Nothing
    ''' <summary>
    ''' SCPTminRnge and SCPTmaxRnge are a pair only by name. Each has its own field and its own
    ''' Available test, so one can be saved while the other stays Nothing.
    ''' </summary>
    Private mstrSCPTminRnge As String = Nothing
    Private mstrSCPTmaxRnge As String = Nothing
    Private mstrUCPTfanSpdStages As String = Nothing
    Private mstrUCPTfanTiming As String = Nothing
    ''' <summary>
    ''' UCPTfanStgMinDay and UCPTfanAccByCtr sit here with the other fan fields. In both methods,
    ''' however, they are handled last, after the valve and reheat points.
    ''' </summary>
    Private mstrUCPTfanStgMinDay As String = Nothing
    Private mstrUCPTfanAccByCtr As String = Nothing
    Private mstrUCPTfanStageLev As String = Nothing
    Private mstrUCPTspEditDelta As String = Nothing
    Private mstrSCPTbypassTime As String = Nothing
    Private mstrUCPTgeneralCP1 As String = Nothing
    Private mstrUCPTgeneralCP2 As String = Nothing
    ''' <summary>
    ''' SCPTmaxSendTime is one of three fields that RestoreProperties writes twice. SCPTminSendTime
    ''' beside it is written once.
    ''' </summary>
    Private mstrSCPTmaxSendTime As String = Nothing
    Private mstrSCPTminSendTime As String = Nothing
    Private mstrSCPTminDeltaTemp As String = Nothing
    ''' <summary>
    ''' SCPTtempOffset and SCPToffsetTemp on the next line are distinct fields backing distinct
    ''' points, and their names differ only in word order. Swapping them when adding or editing a
    ''' line would move one point's text into the other.
    ''' </summary>
    Private mstrSCPTtempOffset As String = Nothing
    Private mstrSCPToffsetTemp As String = Nothing
    Private mstrSCPToffsetRH As String = Nothing
    ''' <summary>
    ''' UCPTrhSpOffsetRg and UCPTspOffsetRng are likewise separate fields for separate points
    ''' despite their close names, and they are copied independently in both methods.
    ''' </summary>
    Private mstrUCPTrhSpOffsetRg As String = Nothing
    Private mstrUCPTspOffsetRng As String = Nothing
    Private mstrUCPTdisplConfig20 As String = Nothing
    ''' <summary>
    ''' HVAC type and mode are held as two independent strings. Both methods handle them next to
    ''' each other, type before mode, but nothing here relates one value to the other.
    ''' </summary>
    Private mstrSCPThvacType As String = Nothing
    Private mstrSCPThvacMode As String = Nothing
    Private mstrSCPTnumValves As String = Nothing
    ''' <summary>
    ''' The valve service time and duration are copied as two separate strings, each on its own
    ''' Available test. A controller that has only one of them updates only that one.
    ''' </summary>
    Private mstrUCPTvalveServiceTime As String = Nothing
    Private mstrUCPTvalveServiceDuration As String = Nothing
    Private mstrUCPTreheatLevel As String = Nothing
    Private mstrUCPTspAntiFreez As String = Nothing
    Private mstrUCPTpwmCycleTime As String = Nothing
#End Region
#Region "Public properties"
    ''' <summary>
    ''' The properties only hold text; nothing here parses it or checks it against a range, so
    ''' any text set through them is kept as is and handed to FormattedValuePending unchanged.
    ''' </summary>
    Public Property UCPTheatMax() As String
        Get
            ' The getter returns the field itself. Because .NET strings are immutable, a caller
            ' holding the returned string cannot change what this object stores.
            Return mstrUCPTheatMax
        End Get
        Set(ByVal Value As String)
            mstrUCPTheatMax = Value
        End Set
    End Property
    ''' <summary>
    ''' Each property is a plain get and set over one field with no side effect. Setting a property
    ''' therefore never reaches a controller; only RestoreProperties copies values across.
    ''' </summary>
    Public Property UCPTheatMinDay() As String
        Get
            Return mstrUCPTheatMinDay
        End Get
        Set(ByVal Value As String)
            mstrUCPTheatMinDay = Value
        End Set
    End Property
    Public Property UCPTheatMinNight() As String
        Get
            Return mstrUCPTheatMinNight
        End Get
        Set(ByVal Value As String)
            mstrUCPTheatMinNight = Value
        End Set
    End Property
    Public Property UCPTheatXp() As String
        Get
            Return mstrUCPTheatXp
        End Get
        Set(ByVal Value As String)
            mstrUCPTheatXp = Value
        End Set
    End Property
    Public Property UCPTheatTn() As String
        Get
            Return mstrUCPTheatTn
        End Get
        Set(ByVal Value As String)
            mstrUCPTheatTn = Value
        End Set
    End Property
    Public Property UCPTcoolMax() As String
        Get
            Return mstrUCPTcoolMax
        End Get
        Set(ByVal Value As String)
            mstrUCPTcoolMax = Value
        End Set
    End Property
    Public Property UCPTcoolMinDay() As String
        Get
            Return mstrUCPTcoolMinDay
        End Get
        Set(ByVal Value As String)
            mstrUCPTcoolMinDay = Value
        End Set
    End Property
    Public Property UCPTcoolMinNight() As String
        Get
            Return mstrUCPTcoolMinNight
        End Get
        Set(ByVal Value As String)
            mstrUCPTcoolMinNight = Value
        End Set
    End Property
    Public Property UCPTcoolXp() As String
        Get
            Return mstrUCPTcoolXp
        End Get
        Set(ByVal Value As String)
            mstrUCPTcoolXp = Value
        End Set
    End Property
    Public Property UCPTcoolTn() As String
        Get
            Return mstrUCPTcoolTn
        End Get
        Set(ByVal Value As String)
            mstrUCPTcoolTn = Value
        End Set
    End Property
    ''' <summary>
    ''' Because neither copy method uses this property, a value set here stays on this object and is
    ''' never written to a controller by RestoreProperties.
    ''' </summary>
    Public Property UCPTspMinValue() As String
        Get
            Return mstrUCPTspMinValue
        End Get
        Set(ByVal Value As String)
            mstrUCPTspMinValue = Value
        End Set
    End Property
    Public Property UCPTspMaxValue() As String
        Get
            Return mstrUCPTspMaxValue
        End Get
        Set(ByVal Value As String)
            mstrUCPTspMaxValue = Value
        End Set
    End Property
    Public Property UCPTstring40() As String
        Get
            Return mstrUCPTstring40
        End Get
        Set(ByVal Value As String)
            mstrUCPTstring40 = Value
        End Set
    End Property
    Public Property UCPTstring41() As String
        Get
            Return mstrUCPTstring41
        End Get
        Set(ByVal Value As String)
            mstrUCPTstring41 = Value
        End Set
    End Property
    ''' <summary>
    ''' SCPTsetPnts holds a single string, the point's whole FormattedValue, and RestoreProperties
    ''' writes it back as that one string.
    ''' </summary>
    Public Property SCPTsetPnts() As String
        Get
            Return mstrSCPTsetPnts
        End Get
        Set(ByVal Value As String)
            mstrSCPTsetPnts = Value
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
    Public Property UCPTfanSpdStages() As String
        Get
            Return mstrUCPTfanSpdStages
        End Get
        Set(ByVal Value As String)
            mstrUCPTfanSpdStages = Value
        End Set
    End Property
    Public Property UCPTfanTiming() As String
        Get
            Return mstrUCPTfanTiming
        End Get
        Set(ByVal Value As String)
            mstrUCPTfanTiming = Value
        End Set
    End Property
    Public Property UCPTfanStgMinDay() As String
        Get
            Return mstrUCPTfanStgMinDay
        End Get
        Set(ByVal Value As String)
            mstrUCPTfanStgMinDay = Value
        End Set
    End Property
    Public Property UCPTfanAccByCtr() As String
        Get
            Return mstrUCPTfanAccByCtr
        End Get
        Set(ByVal Value As String)
            mstrUCPTfanAccByCtr = Value
        End Set
    End Property
    Public Property UCPTfanStageLev() As String
        Get
            Return mstrUCPTfanStageLev
        End Get
        Set(ByVal Value As String)
            mstrUCPTfanStageLev = Value
        End Set
    End Property
    Public Property UCPTspEditDelta() As String
        Get
            Return mstrUCPTspEditDelta
        End Get
        Set(ByVal Value As String)
            mstrUCPTspEditDelta = Value
        End Set
    End Property

    Public Property SCPTbypassTime() As String
        Get
            Return mstrSCPTbypassTime
        End Get
        Set(ByVal Value As String)
            mstrSCPTbypassTime = Value
        End Set
    End Property
    ''' <summary>
    ''' UCPTgeneralCP1 and UCPTgeneralCP2 are each read once by StoreProperties. RestoreProperties
    ''' gives each of them a pending value twice, both times from the same property.
    ''' </summary>
    Public Property UCPTgeneralCP1() As String
        Get
            Return mstrUCPTgeneralCP1
        End Get
        Set(ByVal Value As String)
            mstrUCPTgeneralCP1 = Value
        End Set
    End Property
    Public Property UCPTgeneralCP2() As String
        Get
            Return mstrUCPTgeneralCP2
        End Get
        Set(ByVal Value As String)
            mstrUCPTgeneralCP2 = Value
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
    Public Property SCPTminSendTime() As String
        Get
            Return mstrSCPTminSendTime
        End Get
        Set(ByVal Value As String)
            mstrSCPTminSendTime = Value
        End Set
    End Property
    Public Property SCPTminDeltaTemp() As String
        Get
            Return mstrSCPTminDeltaTemp
        End Get
        Set(ByVal Value As String)
            mstrSCPTminDeltaTemp = Value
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
    Public Property SCPToffsetTemp() As String
        Get
            Return mstrSCPToffsetTemp
        End Get
        Set(ByVal Value As String)
            mstrSCPToffsetTemp = Value
        End Set
    End Property
    Public Property SCPToffsetRH() As String
        Get
            Return mstrSCPToffsetRH
        End Get
        Set(ByVal Value As String)
            mstrSCPToffsetRH = Value
        End Set
    End Property
    Public Property UCPTrhSpOffsetRg() As String
        Get
            Return mstrUCPTrhSpOffsetRg
        End Get
        Set(ByVal Value As String)
            mstrUCPTrhSpOffsetRg = Value
        End Set
    End Property
    Public Property UCPTspOffsetRng() As String
        Get
            Return mstrUCPTspOffsetRng
        End Get
        Set(ByVal Value As String)
            mstrUCPTspOffsetRng = Value
        End Set
    End Property
    Public Property UCPTdisplConfig20() As String
        Get
            Return mstrUCPTdisplConfig20
        End Get
        Set(ByVal Value As String)
            mstrUCPTdisplConfig20 = Value
        End Set
    End Property
    Public Property SCPThvacType() As String
        Get
            Return mstrSCPThvacType
        End Get
        Set(ByVal Value As String)
            mstrSCPThvacType = Value
        End Set
    End Property
    Public Property SCPThvacMode() As String
        Get
            Return mstrSCPThvacMode
        End Get
        Set(ByVal Value As String)
            mstrSCPThvacMode = Value
        End Set
    End Property
    Public Property SCPTnumValves() As String
        Get
            Return mstrSCPTnumValves
        End Get
        Set(ByVal Value As String)
            mstrSCPTnumValves = Value
        End Set
    End Property
    Public Property UCPTvalveServiceTime() As String
        Get
            Return mstrUCPTvalveServiceTime
        End Get
        Set(ByVal Value As String)
            mstrUCPTvalveServiceTime = Value
        End Set
    End Property
    Public Property UCPTvalveServiceDuration() As String
        Get
            Return mstrUCPTvalveServiceDuration
        End Get
        Set(ByVal Value As String)
            mstrUCPTvalveServiceDuration = Value
        End Set
    End Property

    Public Property UCPTreheatLevel() As String
        Get
            Return mstrUCPTreheatLevel
        End Get
        Set(ByVal Value As String)
            mstrUCPTreheatLevel = Value
        End Set
    End Property
    Public Property UCPTspAntiFreez() As String
        Get
            Return mstrUCPTspAntiFreez
        End Get
        Set(ByVal Value As String)
            mstrUCPTspAntiFreez = Value
        End Set
    End Property
    ''' <summary>
    ''' Neither copy method follows declaration order. This last property is handled in the middle
    ''' of both, directly before the HVAC type and mode.
    ''' </summary>
    Public Property UCPTpwmCycleTime() As String
        Get
            Return mstrUCPTpwmCycleTime
        End Get
        Set(ByVal Value As String)
            mstrUCPTpwmCycleTime = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Copies the FormattedValue of each Available point into the field of the same name. A
    ''' point that is not Available leaves its field untouched, so after calling this for one
    ''' controller and then another, fields for points the second lacks still hold the first
    ''' controller's values. Each step reads one point and writes one field, so the order of the
    ''' steps carries no dependency.
    ''' </summary>
    Friend Sub StoreProperties(ByVal controller As LnsController)
        ' The controller must not be Nothing, or the first member access in this block throws
        ' a NullReferenceException before any field is set.
        With controller
            ' The steps here run in the same order as the opening of RestoreProperties, from the
            ' two send times through UCPTnumValves. After that the two lists diverge.
            If .SCPTmaxSendTime.Available Then
                ' Available is tested before FormattedValue is read, so a point this controller
                ' lacks is never read. The text is stored through the property setter, which only
                ' assigns the field.
                SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue
            End If
            ' There is no Try block in this method. If reading any point throws, the exception
            ' leaves StoreProperties: fields copied before that point keep their new text, and
            ' later ones keep their old text.
            If .SCPTminSendTime.Available Then
                SCPTminSendTime = .SCPTminSendTime.FormattedValue
            End If
            If .SCPTtempOffset.Available Then
                SCPTtempOffset = .SCPTtempOffset.FormattedValue
            End If
            If .SCPTminDeltaTemp.Available Then
                SCPTminDeltaTemp = .SCPTminDeltaTemp.FormattedValue
            End If

            ' The two ends of a range are copied on their own. Nothing here checks that the
            ' minimum is not above the maximum.
            If .SCPTminRnge.Available Then
                SCPTminRnge = .SCPTminRnge.FormattedValue
            End If
            If .SCPTmaxRnge.Available Then
                SCPTmaxRnge = .SCPTmaxRnge.FormattedValue
            End If
            If .UCPTspEditDelta.Available Then
                UCPTspEditDelta = .UCPTspEditDelta.FormattedValue
            End If
            ' UCPTstring40 and UCPTstring41 are copied like every other point, as the text
            ' FormattedValue returns, with no length or content check here.
            If .UCPTstring40.Available Then
                UCPTstring40 = .UCPTstring40.FormattedValue
            End If

            If .UCPTstring41.Available Then
                UCPTstring41 = .UCPTstring41.FormattedValue
            End If
            If .SCPTbypassTime.Available Then
                SCPTbypassTime = .SCPTbypassTime.FormattedValue
            End If
            If .SCPTsetPnts.Available Then
                SCPTsetPnts = .SCPTsetPnts.FormattedValue
            End If
            If .UCPTspAntiFreez.Available Then
                UCPTspAntiFreez = .UCPTspAntiFreez.FormattedValue
            End If
            If .SCPTnumValves.Available Then
                SCPTnumValves = .SCPTnumValves.FormattedValue
            End If
            ' Example: if a controller reports UCPTheatMax Available with text 21.5, this step
            ' sets UCPTheatMax to 21.5. A later RestoreProperties onto a controller where that
            ' point is Available then sets the point's FormattedValuePending to 21.5.
            If .UCPTheatMax.Available Then
                UCPTheatMax = .UCPTheatMax.FormattedValue
            End If

            ' The heating points are read in the order Max, MinDay, MinNight, Xp, Tn, each on its
            ' own Available test, and no step depends on an earlier one.
            If .UCPTheatMinDay.Available Then
                UCPTheatMinDay = .UCPTheatMinDay.FormattedValue
            End If
            If .UCPTheatMinNight.Available Then
                UCPTheatMinNight = .UCPTheatMinNight.FormattedValue
            End If
            If .UCPTheatXp.Available Then
                UCPTheatXp = .UCPTheatXp.FormattedValue
            End If

            If .UCPTheatTn.Available Then
                UCPTheatTn = .UCPTheatTn.FormattedValue
            End If

            ' Cooling is read in the same five-point order as heating, directly after it.
            If .UCPTcoolMax.Available Then
                UCPTcoolMax = .UCPTcoolMax.FormattedValue
            End If
            If .UCPTcoolMinDay.Available Then
                UCPTcoolMinDay = .UCPTcoolMinDay.FormattedValue
            End If
            If .UCPTcoolMinNight.Available Then
                UCPTcoolMinNight = .UCPTcoolMinNight.FormattedValue
            End If
            If .UCPTcoolXp.Available Then
                UCPTcoolXp = .UCPTcoolXp.FormattedValue
            End If

            If .UCPTcoolTn.Available Then
                UCPTcoolTn = .UCPTcoolTn.FormattedValue
            End If

            ' Only three of the five fan points are read here. UCPTfanStgMinDay and
            ' UCPTfanAccByCtr are read at the very end of the method.
            If .UCPTfanSpdStages.Available Then
                UCPTfanSpdStages = .UCPTfanSpdStages.FormattedValue
            End If
            If .UCPTfanTiming.Available Then
                UCPTfanTiming = .UCPTfanTiming.FormattedValue
            End If
            If .UCPTfanStageLev.Available Then
                UCPTfanStageLev = .UCPTfanStageLev.FormattedValue
            End If
            ' Here the general points follow the fan points. RestoreProperties instead writes them
            ' before the heating points and then again after the fan points.
            If .UCPTgeneralCP1.Available Then
                UCPTgeneralCP1 = .UCPTgeneralCP1.FormattedValue
            End If

            If .UCPTgeneralCP2.Available Then
                UCPTgeneralCP2 = .UCPTgeneralCP2.FormattedValue
            End If
            If .UCPTpwmCycleTime.Available Then
                UCPTpwmCycleTime = .UCPTpwmCycleTime.FormattedValue
            End If

            ' Type is read before mode, each on its own test, so a controller with only one of
            ' them Available updates just that field.
            If .SCPThvacType.Available Then
                SCPThvacType = .SCPThvacType.FormattedValue
            End If
            If .SCPThvacMode.Available Then
                SCPThvacMode = .SCPThvacMode.FormattedValue
            End If
            If .SCPToffsetRH.Available Then
                SCPToffsetRH = .SCPToffsetRH.FormattedValue
            End If
            If .UCPTrhSpOffsetRg.Available Then
                UCPTrhSpOffsetRg = .UCPTrhSpOffsetRg.FormattedValue
            End If
            If .UCPTdisplConfig20.Available Then
                UCPTdisplConfig20 = .UCPTdisplConfig20.FormattedValue
            End If
            If .UCPTspOffsetRng.Available Then
                UCPTspOffsetRng = .UCPTspOffsetRng.FormattedValue
            End If
            If .SCPToffsetTemp.Available Then
                SCPToffsetTemp = .SCPToffsetTemp.FormattedValue
            End If
            If .UCPTvalveServiceTime.Available Then
                UCPTvalveServiceTime = .UCPTvalveServiceTime.FormattedValue
            End If
            If .UCPTvalveServiceDuration.Available Then
                UCPTvalveServiceDuration = .UCPTvalveServiceDuration.FormattedValue
            End If
            If .UCPTreheatLevel.Available Then
                UCPTreheatLevel = .UCPTreheatLevel.FormattedValue
            End If
            If .UCPTfanStgMinDay.Available Then
                UCPTfanStgMinDay = .UCPTfanStgMinDay.FormattedValue
            End If
            If .UCPTfanAccByCtr.Available Then
                UCPTfanAccByCtr = .UCPTfanAccByCtr.FormattedValue
            End If

        End With

    End Sub

    ''' <summary>
    ''' Sets only FormattedValuePending on each Available point; nothing in this method sends a
    ''' value to the device. Availability is checked on the controller passed in, not the one
    ''' the values were stored from. A field that is still Nothing is assigned as well when its
    ''' point is Available here.
    ''' </summary>
    Friend Sub RestoreProperties(ByVal controller As LnsController)
        ' The controller must not be Nothing, or the first member access in this block throws
        ' a NullReferenceException before any pending value is set.
        With controller

            ' Each step reads a field through its property and writes only the point's
            ' FormattedValuePending. No field of this object changes, so the same object can be
            ' restored onto several controllers in turn and each gets the same text.
            If .SCPTmaxSendTime.Available Then
                .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            End If
            ' There is no Try block here either. If setting a pending value throws, the method
            ' stops at that point: earlier points keep their new pending values and later points
            ' are left as they were.
            If .SCPTminSendTime.Available Then
                .SCPTminSendTime.FormattedValuePending = SCPTminSendTime
            End If
            If .SCPTtempOffset.Available Then
                .SCPTtempOffset.FormattedValuePending = SCPTtempOffset
            End If
            If .SCPTminDeltaTemp.Available Then
                .SCPTminDeltaTemp.FormattedValuePending = SCPTminDeltaTemp
            End If
            ' The two ends of the range are written back separately, each as its own pending
            ' value, with no check between them.
            If .SCPTminRnge.Available Then
                .SCPTminRnge.FormattedValuePending = SCPTminRnge
            End If
            If .SCPTmaxRnge.Available Then
                .SCPTmaxRnge.FormattedValuePending = SCPTmaxRnge
            End If
            If .UCPTspEditDelta.Available Then
                .UCPTspEditDelta.FormattedValuePending = UCPTspEditDelta
            End If
            If .UCPTstring40.Available Then
                .UCPTstring40.FormattedValuePending = UCPTstring40
            End If
            If .UCPTstring41.Available Then
                .UCPTstring41.FormattedValuePending = UCPTstring41
            End If

            If .SCPTbypassTime.Available Then
                .SCPTbypassTime.FormattedValuePending = SCPTbypassTime
            End If
            If .SCPTsetPnts.Available Then
                .SCPTsetPnts.FormattedValuePending = SCPTsetPnts
            End If
            If .UCPTspAntiFreez.Available Then
                .UCPTspAntiFreez.FormattedValuePending = UCPTspAntiFreez
            End If
            If .SCPTnumValves.Available Then
                .SCPTnumValves.FormattedValuePending = SCPTnumValves
            End If

            ' UCPTgeneralCP1 and UCPTgeneralCP2 get their pending values here, before the heating
            ' points. They get them again after the fan points below, both times from the same
            ' field.
            If .UCPTgeneralCP1.Available Then
                .UCPTgeneralCP1.FormattedValuePending = UCPTgeneralCP1
            End If
            If .UCPTgeneralCP2.Available Then
                .UCPTgeneralCP2.FormattedValuePending = UCPTgeneralCP2
            End If

            ' Heating and cooling are written maximum, Xp and Tn first, then the day and night
            ' minimums, which is not the order StoreProperties reads them in. Pending values
            ' are set one at a time, in the order written here.
            If .UCPTheatMax.Available Then
                ' Example: if heat Max, Xp, Tn, MinDay and MinNight are all Available, five
                ' pending values are set in that order, Max first and MinNight last. If only
                ' MinNight is Available, one value is set and the other four are skipped.
                .UCPTheatMax.FormattedValuePending = UCPTheatMax
            End If
            If .UCPTheatXp.Available Then
                .UCPTheatXp.FormattedValuePending = UCPTheatXp
            End If
            If .UCPTheatTn.Available Then
                .UCPTheatTn.FormattedValuePending = UCPTheatTn
            End If
            If .UCPTheatMinDay.Available Then
                .UCPTheatMinDay.FormattedValuePending = UCPTheatMinDay
            End If
            If .UCPTheatMinNight.Available Then
                .UCPTheatMinNight.FormattedValuePending = UCPTheatMinNight
            End If
            ' The cooling points follow the same Max, Xp, Tn, MinDay, MinNight order as heating,
            ' directly after it.
            If .UCPTcoolMax.Available Then
                .UCPTcoolMax.FormattedValuePending = UCPTcoolMax
            End If
            If .UCPTcoolXp.Available Then
                .UCPTcoolXp.FormattedValuePending = UCPTcoolXp
            End If
            If .UCPTcoolTn.Available Then
                .UCPTcoolTn.FormattedValuePending = UCPTcoolTn
            End If
            If .UCPTcoolMinDay.Available Then
                .UCPTcoolMinDay.FormattedValuePending = UCPTcoolMinDay
            End If
            If .UCPTcoolMinNight.Available Then
                .UCPTcoolMinNight.FormattedValuePending = UCPTcoolMinNight
            End If
            ' Three fan points are set here. The other two come last, matching where
            ' StoreProperties reads them.
            If .UCPTfanSpdStages.Available Then
                .UCPTfanSpdStages.FormattedValuePending = UCPTfanSpdStages
            End If
            If .UCPTfanTiming.Available Then
                .UCPTfanTiming.FormattedValuePending = UCPTfanTiming
            End If
            If .UCPTfanStageLev.Available Then
                .UCPTfanStageLev.FormattedValuePending = UCPTfanStageLev
            End If
            ' This sets UCPTgeneralCP1's pending value a second time from a field that nothing in
            ' this method has changed, and the next step does the same for UCPTgeneralCP2.
            If .UCPTgeneralCP1.Available Then
                .UCPTgeneralCP1.FormattedValuePending = UCPTgeneralCP1
            End If

            If .UCPTgeneralCP2.Available Then
                .UCPTgeneralCP2.FormattedValuePending = UCPTgeneralCP2
            End If
            ' SCPTmaxSendTime, already set at the top of this method, is set again here from the
            ' same field. SCPTminSendTime is not repeated.
            If .SCPTmaxSendTime.Available Then
                .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            End If
            If .UCPTpwmCycleTime.Available Then
                .UCPTpwmCycleTime.FormattedValuePending = UCPTpwmCycleTime
            End If

            ' Type is written before mode, and each is tested on this controller alone, so one can
            ' be written while the other is skipped.
            If .SCPThvacType.Available Then
                .SCPThvacType.FormattedValuePending = SCPThvacType
            End If
            If .SCPThvacMode.Available Then
                .SCPThvacMode.FormattedValuePending = SCPThvacMode
            End If
            If .SCPToffsetRH.Available Then
                .SCPToffsetRH.FormattedValuePending = SCPToffsetRH
            End If
            If .UCPTrhSpOffsetRg.Available Then
                .UCPTrhSpOffsetRg.FormattedValuePending = UCPTrhSpOffsetRg
            End If
            If .UCPTdisplConfig20.Available Then
                .UCPTdisplConfig20.FormattedValuePending = UCPTdisplConfig20
            End If
            If .UCPTspOffsetRng.Available Then
                .UCPTspOffsetRng.FormattedValuePending = UCPTspOffsetRng
            End If
            ' SCPToffsetTemp here and SCPTtempOffset near the top are written from different
            ' fields, and each point receives only its own text.
            If .SCPToffsetTemp.Available Then
                .SCPToffsetTemp.FormattedValuePending = SCPToffsetTemp
            End If
            If .UCPTvalveServiceTime.Available Then
                .UCPTvalveServiceTime.FormattedValuePending = UCPTvalveServiceTime
            End If
            If .UCPTvalveServiceDuration.Available Then
                .UCPTvalveServiceDuration.FormattedValuePending = UCPTvalveServiceDuration
            End If
            If .UCPTreheatLevel.Available Then
                .UCPTreheatLevel.FormattedValuePending = UCPTreheatLevel
            End If
            ' The two remaining fan points close the method, in the same order StoreProperties
            ' reads them.
            If .UCPTfanStgMinDay.Available Then
                .UCPTfanStgMinDay.FormattedValuePending = UCPTfanStgMinDay
            End If
            ' This is the final step. The method returns nothing, so a caller cannot learn from it
            ' which of the 41 points received a pending value.
            If .UCPTfanAccByCtr.Available Then
                .UCPTfanAccByCtr.FormattedValuePending = UCPTfanAccByCtr
            End If
        End With
    End Sub

End Class
