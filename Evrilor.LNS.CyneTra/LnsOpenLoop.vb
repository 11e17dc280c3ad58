Imports Evrilor.Logger
Imports System.Xml.Serialization

''' <summary>
''' Wraps one open-loop block of a device: its LonMark object, five network variables and twelve
''' configuration properties. Each member is created on first read.
''' </summary>
Public Class LnsOpenLoop

    ''' <summary>
    ''' The one LonMark object every item in this block is built with. Each item keeps the reference
    ''' it got when it was created, so assigning a different object through the LonMarkObject setter
    ''' later affects only items created after that.
    ''' </summary>
    Private mlmo As LnsLonMarkObject = Nothing
    ''' <summary>
    ''' Five network-variable wrappers, each Nothing until its getter first runs. Setting one to
    ''' Nothing through its property makes the next read build a fresh wrapper from whatever mlmo
    ''' holds at that moment.
    ''' </summary>
    Private mnvaNvoSetpt_Offset As LnsNetworkVariable = Nothing
    Private mnvaNvoSetpt_Effect As LnsNetworkVariable = Nothing
    Private mnvaNviMultiIn As LnsNetworkVariable = Nothing
    Private mnvaNviSetpt_Offset As LnsNetworkVariable = Nothing
    Private mnvaNviSetpt_Basic As LnsNetworkVariable = Nothing
    ''' <summary>
    ''' Twelve configuration-property wrappers, created lazily in the same way. These twelve are the
    ''' only items XmlOpenLoop stores and restores.
    ''' </summary>
    Private mcprUCPTstring10 As LnsConfigProperty = Nothing
    Private mcprUCPTstring11 As LnsConfigProperty = Nothing
    Private mcprUCPTstring20 As LnsConfigProperty = Nothing
    Private mcprUCPTstring21 As LnsConfigProperty = Nothing
    Private mcprUCPTdisplConfig10 As LnsConfigProperty = Nothing
    Private mcprUCPTdisplConfig20 As LnsConfigProperty = Nothing
    Private mcprUCPTdisplConfig30 As LnsConfigProperty = Nothing
    Private mcprSCPTvalueDefinition As LnsConfigProperty = Nothing
    Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
    Private mcprSCPTminRnge As LnsConfigProperty = Nothing
    Private mcprSCPTmaxRnge As LnsConfigProperty = Nothing
    Private mcprSCPTsetpoint As LnsConfigProperty = Nothing


    ''' <summary>
    ''' The setter also accepts Nothing. The next read then creates a new, empty LonMarkObject
    ''' rather than returning Nothing, so callers never see Nothing from this getter.
    ''' </summary>
    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            ' Every item getter below captures this field when it creates its object, so the
            ' field must exist before those getters run.
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject()
            End If
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property
    Public Property nvoSetpt_Offset() As LnsNetworkVariable
        Get
            If mnvaNvoSetpt_Offset Is Nothing Then
                ' Passes the field, not the property, so the new variable receives Nothing
                ' unless LonMarkObject was read or set first.
                mnvaNvoSetpt_Offset = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSetpt_Offset
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoSetpt_Offset = value
        End Set
    End Property
    ''' <summary>
    ''' This uses the same lazy creation as nvoSetpt_Offset. Inside InitializeObject this getter
    ''' runs after LonMarkObject has been read, so the wrapper is bound to the loaded object. A read
    ''' from anywhere else before that binds it to Nothing, and the getter keeps that wrapper until
    ''' the property is set again.
    ''' </summary>
    Public Property nvoSetpt_Effect() As LnsNetworkVariable
        Get
            If mnvaNvoSetpt_Effect Is Nothing Then
                mnvaNvoSetpt_Effect = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoSetpt_Effect
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoSetpt_Effect = value
        End Set
    End Property
    ''' <summary>
    ''' This input is treated like the other four network variables. InitializeObject loads it from
    ''' the definition's nviMultiIn entry, and CopyParameterCheckedFlags copies its flag with the
    ''' network-variable method.
    ''' </summary>
    Public Property nviMultiIn() As LnsNetworkVariable
        Get
            If mnvaNviMultiIn Is Nothing Then
                mnvaNviMultiIn = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviMultiIn
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviMultiIn = value
        End Set
    End Property
    Public Property nviSetpt_Offset() As LnsNetworkVariable
        Get
            If mnvaNviSetpt_Offset Is Nothing Then
                mnvaNviSetpt_Offset = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSetpt_Offset
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviSetpt_Offset = value
        End Set
    End Property
    Public Property nviSetpt_Basic() As LnsNetworkVariable
        Get
            If mnvaNviSetpt_Basic Is Nothing Then
                mnvaNviSetpt_Basic = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNviSetpt_Basic
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNviSetpt_Basic = value
        End Set
    End Property
    Public Property UCPTstring10() As LnsConfigProperty
        Get
            If mcprUCPTstring10 Is Nothing Then
                ' Passes the field, not the property, so the new property receives Nothing
                ' unless LonMarkObject was read or set first.
                mcprUCPTstring10 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring10
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTstring10 = value
        End Set
    End Property
    ''' <summary>
    ''' This follows the same pattern as UCPTstring10. The four string properties differ only in
    ''' which definition entry InitializeObject passes them.
    ''' </summary>
    Public Property UCPTstring11() As LnsConfigProperty
        Get
            If mcprUCPTstring11 Is Nothing Then
                mcprUCPTstring11 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring11
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTstring11 = value
        End Set
    End Property
    Public Property UCPTstring20() As LnsConfigProperty
        Get
            If mcprUCPTstring20 Is Nothing Then
                mcprUCPTstring20 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring20
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTstring20 = value
        End Set
    End Property
    Public Property UCPTstring21() As LnsConfigProperty
        Get
            If mcprUCPTstring21 Is Nothing Then
                mcprUCPTstring21 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTstring21
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTstring21 = value
        End Set
    End Property
    ''' <summary>
    ''' Display configuration properties 10, 20 and 30 follow the same lazy pattern. XmlOpenLoop
    ''' stores and restores them like every other configuration property here.
    ''' </summary>
    Public Property UCPTdisplConfig10() As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig10 Is Nothing Then
                mcprUCPTdisplConfig10 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdisplConfig10
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdisplConfig10 = value
        End Set
    End Property
    Public Property UCPTdisplConfig20() As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig20 Is Nothing Then
                mcprUCPTdisplConfig20 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdisplConfig20
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdisplConfig20 = value
        End Set
    End Property
    Public Property UCPTdisplConfig30() As LnsConfigProperty
        Get
            If mcprUCPTdisplConfig30 Is Nothing Then
                mcprUCPTdisplConfig30 = New LnsConfigProperty(mlmo)
            End If
            Return mcprUCPTdisplConfig30
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprUCPTdisplConfig30 = value
        End Set
    End Property
    Public Property SCPTvalueDefinition() As LnsConfigProperty
        Get
            If mcprSCPTvalueDefinition Is Nothing Then
                mcprSCPTvalueDefinition = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTvalueDefinition
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTvalueDefinition = value
        End Set
    End Property
    ''' <summary>
    ''' This is a separate instance from the SCPTmaxSendTime in LnsOccupancy. Each class creates its
    ''' own on first read, bound to its own LonMark object, unless a caller assigns one through the
    ''' setter.
    ''' </summary>
    Public Property SCPTmaxSendTime() As LnsConfigProperty
        Get
            If mcprSCPTmaxSendTime Is Nothing Then
                mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxSendTime
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxSendTime = value
        End Set
    End Property
    ''' <summary>
    ''' SCPTminRnge is loaded, stored and restored independently of SCPTmaxRnge. The class compares
    ''' neither value against the other.
    ''' </summary>
    Public Property SCPTminRnge() As LnsConfigProperty
        Get
            If mcprSCPTminRnge Is Nothing Then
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
            If mcprSCPTmaxRnge Is Nothing Then
                mcprSCPTmaxRnge = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxRnge
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxRnge = value
        End Set
    End Property
    Public Property SCPTsetpoint() As LnsConfigProperty
        Get
            If mcprSCPTsetpoint Is Nothing Then
                mcprSCPTsetpoint = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTsetpoint
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTsetpoint = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every member unset; the getters create them on first read.
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Loads the LonMark object and every item named in the OpenLoop definition. Each step runs
    ''' even after an earlier one fails, so all loadable items are filled in, and the result is
    ''' False if any step failed.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef OpenLoop As OpenLoop, ByVal ConsecutiveNumber As Integer, ByRef Device As Device) As Boolean
        ' The flag starts False and is only ever set to True. It therefore ends False only when
        ' the LonMark lookup and all seventeen item loads below succeed.
        Dim blnError As Boolean = False

        ' Must run before the item getters below, because its getter creates mlmo and they
        ' capture that field.
        If Not LonMarkObject.GetObject(AppDevice, OpenLoop, Device) Then blnError = True
        ' Assigned whatever GetObject returned, so the number is set even when the lookup
        ' failed.
        LonMarkObject.ConsecutiveNumber = ConsecutiveNumber

        ' The order of these calls has no effect on the result; only the combined error flag
        ' is returned.
        With OpenLoop
            ' Each left-hand getter creates its wrapper here on first use, after LonMarkObject has
            ' set mlmo. GetObject then fills the wrapper from the matching entry of the OpenLoop
            ' definition. A failure only sets the flag, so the next call still runs.
            If Not nvoSetpt_Effect.GetObject(AppDevice, .nvoSetpt_Effect) Then
                blnError = True
            End If

            If Not nvoSetpt_Offset.GetObject(AppDevice, .nvoSetpt_Offset) Then
                blnError = True
            End If

            If Not nviMultiIn.GetObject(AppDevice, .nviMultiIn) Then
                blnError = True
            End If
            If Not nviSetpt_Basic.GetObject(AppDevice, .nviSetpt_Basic) Then
                blnError = True
            End If
            If Not nviSetpt_Offset.GetObject(AppDevice, .nviSetpt_Offset) Then
                blnError = True
            End If
            ' SCPTmaxSendTime is the first configuration property loaded. Like every item call in
            ' this block, it receives only AppDevice and its definition entry. Device goes only to
            ' the LonMark object.
            If Not SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) Then
                blnError = True
            End If

            If Not UCPTstring10.GetObject(AppDevice, .UCPTstring10) Then
                blnError = True
            End If

            If Not UCPTstring11.GetObject(AppDevice, .UCPTstring11) Then
                blnError = True
            End If

            If Not UCPTstring20.GetObject(AppDevice, .UCPTstring20) Then
                blnError = True
            End If

            If Not UCPTstring21.GetObject(AppDevice, .UCPTstring21) Then
                blnError = True
            End If

            If Not UCPTdisplConfig10.GetObject(AppDevice, .UCPTdisplConfig10) Then
                blnError = True
            End If

            If Not UCPTdisplConfig20.GetObject(AppDevice, .UCPTdisplConfig20) Then
                blnError = True
            End If

            If Not UCPTdisplConfig30.GetObject(AppDevice, .UCPTdisplConfig30) Then
                blnError = True
            End If

            If Not SCPTminRnge.GetObject(AppDevice, .SCPTminRnge) Then
                blnError = True
            End If

            If Not SCPTmaxRnge.GetObject(AppDevice, .SCPTmaxRnge) Then
                blnError = True
            End If
            ' SCPTvalueDefinition and SCPTsetpoint close the list. A new item added here also
            ' needs a line in CopyParameterCheckedFlags. A new configuration property also needs
            ' lines in both XmlOpenLoop methods.
            If Not SCPTvalueDefinition.GetObject(AppDevice, .SCPTvalueDefinition) Then
                blnError = True
            End If
            If Not SCPTsetpoint.GetObject(AppDevice, .SCPTsetpoint) Then
                blnError = True
            End If
        End With

        ' A single failed item makes the whole block report failure, even though the other
        ' items stay loaded.
        If blnError Then
            Return False
        End If

        ' Execution reaches this point only when LonMarkObject.GetObject and all seventeen item
        ' loads returned True.
        Return True
    End Function

    ''' <summary>
    ''' Network variables go through CopyNetworkVariableCheckedFlag, configuration properties
    ''' through CopyParameterCheckedFlag. All seventeen items are covered, so a new item added
    ''' to the class needs its own line here.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsOpenLoop)
        ' Both sides are read through their getters. An item not yet built on either this instance
        ' or orgObject is therefore created on the spot, bound to that instance's mlmo, which is
        ' Nothing if its LonMarkObject was never read. orgObject is passed ByRef but never
        ' reassigned, so the caller's reference stays as it was.
        nvoSetpt_Effect.CopyNetworkVariableCheckedFlag(orgObject.nvoSetpt_Effect)

        nvoSetpt_Offset.CopyNetworkVariableCheckedFlag(orgObject.nvoSetpt_Offset)
        nviSetpt_Basic.CopyNetworkVariableCheckedFlag(orgObject.nviSetpt_Basic)
        nviSetpt_Offset.CopyNetworkVariableCheckedFlag(orgObject.nviSetpt_Offset)
        nviMultiIn.CopyNetworkVariableCheckedFlag(orgObject.nviMultiIn)
        ' From here on every item is an LnsConfigProperty, so the parameter variant of the copy is
        ' used instead of the network-variable one.
        SCPTmaxSendTime.CopyParameterCheckedFlag(orgObject.SCPTmaxSendTime)

        SCPTminRnge.CopyParameterCheckedFlag(orgObject.SCPTminRnge)
        SCPTmaxRnge.CopyParameterCheckedFlag(orgObject.SCPTmaxRnge)
        SCPTvalueDefinition.CopyParameterCheckedFlag(orgObject.SCPTvalueDefinition)

        UCPTstring10.CopyParameterCheckedFlag(orgObject.UCPTstring10)
        UCPTstring11.CopyParameterCheckedFlag(orgObject.UCPTstring11)

        UCPTstring20.CopyParameterCheckedFlag(orgObject.UCPTstring20)
        UCPTstring21.CopyParameterCheckedFlag(orgObject.UCPTstring21)
        SCPTsetpoint.CopyParameterCheckedFlag(orgObject.SCPTsetpoint)

        UCPTdisplConfig10.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig10)
        UCPTdisplConfig20.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig20)
        UCPTdisplConfig30.CopyParameterCheckedFlag(orgObject.UCPTdisplConfig30)
    End Sub

End Class

''' <summary>
''' Snapshot of the twelve open-loop configuration values as formatted strings. Network
''' variables are not included, so a restore never touches them.
''' </summary>
<Serializable()> _
Public Class XmlOpenLoop
    ''' <summary>
    ''' Fields stay Nothing until StoreProperties finds the matching property available.
    ''' </summary>
    Private mstrUCPTstring10 As String = Nothing
    ''' <summary>
    ''' The fields are plain strings, so the text that FormattedValue produced is kept verbatim and
    ''' handed back unchanged by RestoreProperties.
    ''' </summary>
    Private mstrUCPTstring11 As String = Nothing
    Private mstrUCPTstring20 As String = Nothing
    Private mstrUCPTstring21 As String = Nothing
    Private mstrUCPTdisplConfig10 As String = Nothing
    Private mstrUCPTdisplConfig20 As String = Nothing
    Private mstrUCPTdisplConfig30 As String = Nothing
    Private mstrSCPTmaxSendTime As String = Nothing
    Private mstrSCPTvalueDefinition As String = Nothing
    Private mstrSCPTminRnge As String = Nothing
    Private mstrSCPTmaxRnge As String = Nothing
    Private mstrSCPTsetpoint As String = Nothing

    ''' <summary>
    ''' These public read/write string properties are the shape the System.Xml.Serialization
    ''' XmlSerializer round-trips. A property left at Nothing is written as no element, and reading
    ''' the data back then leaves it at Nothing.
    ''' </summary>
    Public Property UCPTstring10() As String
        Get
            Return mstrUCPTstring10
        End Get
        Set(ByVal value As String)
            mstrUCPTstring10 = value
        End Set
    End Property
    Public Property UCPTstring11() As String
        Get
            Return mstrUCPTstring11
        End Get
        Set(ByVal value As String)
            mstrUCPTstring11 = value
        End Set
    End Property
    Public Property UCPTstring20() As String
        Get
            Return mstrUCPTstring20
        End Get
        Set(ByVal value As String)
            mstrUCPTstring20 = value
        End Set
    End Property
    Public Property UCPTstring21() As String
        Get
            Return mstrUCPTstring21
        End Get
        Set(ByVal value As String)
            mstrUCPTstring21 = value
        End Set
    End Property
    Public Property UCPTdisplConfig10() As String
        Get
            Return mstrUCPTdisplConfig10
        End Get
        Set(ByVal value As String)
            mstrUCPTdisplConfig10 = value
        End Set
    End Property
    Public Property UCPTdisplConfig20() As String
        Get
            Return mstrUCPTdisplConfig20
        End Get
        Set(ByVal value As String)
            mstrUCPTdisplConfig20 = value
        End Set
    End Property
    Public Property UCPTdisplConfig30() As String
        Get
            Return mstrUCPTdisplConfig30
        End Get
        Set(ByVal value As String)
            mstrUCPTdisplConfig30 = value
        End Set
    End Property
    Public Property SCPTmaxSendTime() As String
        Get
            Return mstrSCPTmaxSendTime
        End Get
        Set(ByVal value As String)
            mstrSCPTmaxSendTime = value
        End Set
    End Property
    Public Property SCPTvalueDefinition() As String
        Get
            Return mstrSCPTvalueDefinition
        End Get
        Set(ByVal value As String)
            mstrSCPTvalueDefinition = value
        End Set
    End Property
    Public Property SCPTminRnge() As String
        Get
            Return mstrSCPTminRnge
        End Get
        Set(ByVal value As String)
            mstrSCPTminRnge = value
        End Set
    End Property
    Public Property SCPTmaxRnge() As String
        Get
            Return mstrSCPTmaxRnge
        End Get
        Set(ByVal value As String)
            mstrSCPTmaxRnge = value
        End Set
    End Property
    Public Property SCPTsetpoint() As String
        Get
            Return mstrSCPTsetpoint
        End Get
        Set(ByVal value As String)
            mstrSCPTsetpoint = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each configuration property's formatted value if the device offers it. An
    ''' unavailable property leaves its field unchanged, which is Nothing on a fresh instance.
    ''' </summary>
    Friend Sub StoreProperties(ByVal openloop As LnsOpenLoop)
        ' Reading through the getters means no wrapper is Nothing here. A wrapper not yet built is
        ' created first and then asked for Available.
        With openloop
            ' Reusing one instance for two blocks keeps the first block's value for any property
            ' the second block lacks. For example, SCPTsetpoint stored as "21.5" from block A
            ' survives storing block B, where SCPTsetpoint is unavailable, and is later restored
            ' as if it came from B.
            If .SCPTmaxSendTime.Available Then
                SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue
            End If
            If .SCPTvalueDefinition.Available Then
                SCPTvalueDefinition = .SCPTvalueDefinition.FormattedValue
            End If
            If .SCPTminRnge.Available Then
                SCPTminRnge = .SCPTminRnge.FormattedValue
            End If
            If .SCPTmaxRnge.Available Then
                SCPTmaxRnge = .SCPTmaxRnge.FormattedValue
            End If
            ' These checks run in a different order from InitializeObject. The order has no
            ' effect, because each field and property pair is read and written on its own.
            If .UCPTstring10.Available Then
                UCPTstring10 = .UCPTstring10.FormattedValue
            End If
            If .UCPTstring11.Available Then
                UCPTstring11 = .UCPTstring11.FormattedValue
            End If
            If .UCPTstring20.Available Then
                UCPTstring20 = .UCPTstring20.FormattedValue
            End If
            If .UCPTstring21.Available Then
                UCPTstring21 = .UCPTstring21.FormattedValue
            End If
            If .SCPTsetpoint.Available Then
                SCPTsetpoint = .SCPTsetpoint.FormattedValue
            End If
            If .UCPTdisplConfig10.Available Then
                UCPTdisplConfig10 = .UCPTdisplConfig10.FormattedValue
            End If
            If .UCPTdisplConfig20.Available Then
                UCPTdisplConfig20 = .UCPTdisplConfig20.FormattedValue
            End If
            If .UCPTdisplConfig30.Available Then
                UCPTdisplConfig30 = .UCPTdisplConfig30.FormattedValue
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets pending values rather than current ones. A property that is available now but was
    ''' not when stored gets Nothing as its pending value.
    ''' </summary>
    Friend Sub RestoreProperties(ByVal openloop As LnsOpenLoop)
        ' Only the target's current Available flag is consulted. The snapshot does not record
        ' whether a value was present, so a stored Nothing cannot be told apart from a property
        ' that was never captured.
        With openloop
            If .SCPTmaxSendTime.Available Then
                .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            End If
            If .SCPTvalueDefinition.Available Then
                .SCPTvalueDefinition.FormattedValuePending = SCPTvalueDefinition
            End If
            If .SCPTminRnge.Available Then
                .SCPTminRnge.FormattedValuePending = SCPTminRnge
            End If
            If .SCPTmaxRnge.Available Then
                .SCPTmaxRnge.FormattedValuePending = SCPTmaxRnge
            End If
            ' Example: a snapshot holding "Hall" for UCPTstring10, restored onto a block where
            ' UCPTstring10 is unavailable, skips that property. The text "Hall" is then not
            ' applied anywhere.
            If .UCPTstring10.Available Then
                .UCPTstring10.FormattedValuePending = UCPTstring10
            End If
            If .UCPTstring11.Available Then
                .UCPTstring11.FormattedValuePending = UCPTstring11
            End If
            If .UCPTstring20.Available Then
                .UCPTstring20.FormattedValuePending = UCPTstring20
            End If
            If .UCPTstring21.Available Then
                .UCPTstring21.FormattedValuePending = UCPTstring21
            End If
            ' This method writes only pending values and reads only Available. The current values
            ' and all five network variables of the target are left as they were.
            If .SCPTsetpoint.Available Then
                .SCPTsetpoint.FormattedValuePending = SCPTsetpoint
            End If
            If .UCPTdisplConfig10.Available Then
                .UCPTdisplConfig10.FormattedValuePending = UCPTdisplConfig10
            End If
            If .UCPTdisplConfig20.Available Then
                .UCPTdisplConfig20.FormattedValuePending = UCPTdisplConfig20
            End If
            If .UCPTdisplConfig30.Available Then
                .UCPTdisplConfig30.FormattedValuePending = UCPTdisplConfig30
            End If


        End With

    End Sub

End Class
