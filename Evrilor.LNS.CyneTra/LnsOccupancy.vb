' Binds an occupancy block of an LNS application device to its device template, and moves two of
' its configuration property values to and from a serializable string form. LnsOccupancy creates
' its LonMark object, output network variable and two configuration properties on first access.
' InitializeObject looks up the template by program ID, fills each member from the template's
' Occupancy section, and then sets the device's help name and tree view entry. XmlOccupancy copies
' formatted values out in StoreProperties and writes them back as pending values in
' RestoreProperties.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports Evrilor.Logger


Public Class LnsOccupancy

    Private mlmo As LnsLonMarkObject = Nothing

    Private mcprSCPTbypassTime As LnsConfigProperty = Nothing
    Private mcprSCPTmaxSendTime As LnsConfigProperty = Nothing
    Private mnvaNvoOsOccup As LnsNetworkVariable = Nothing

    Public Property LonMarkObject() As LnsLonMarkObject
        Get
            If mlmo Is Nothing Then
                mlmo = New LnsLonMarkObject()
            End If
            Return mlmo
        End Get
        Set(ByVal value As LnsLonMarkObject)
            mlmo = value
        End Set
    End Property
    ''' <summary>
    ''' Each lazily created property is built from the current mlmo field, not the LonMarkObject
    ''' property, so it receives Nothing unless LonMarkObject was read or set first.
    ''' </summary>
    Public Property SCPTbypassTime() As LnsConfigProperty
        Get
            If mcprSCPTbypassTime Is Nothing Then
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
            If mcprSCPTmaxSendTime Is Nothing Then
                mcprSCPTmaxSendTime = New LnsConfigProperty(mlmo)
            End If
            Return mcprSCPTmaxSendTime
        End Get
        Set(ByVal value As LnsConfigProperty)
            mcprSCPTmaxSendTime = value
        End Set
    End Property
    Public Property nvoOsOccup() As LnsNetworkVariable
        Get
            If mnvaNvoOsOccup Is Nothing Then
                mnvaNvoOsOccup = New LnsNetworkVariable(mlmo)
            End If
            Return mnvaNvoOsOccup
        End Get
        Set(ByVal value As LnsNetworkVariable)
            mnvaNvoOsOccup = value
        End Set
    End Property

    Sub New()

    End Sub
    Sub New(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device)
        MyBase.New()

        InitializeObject(AppDevice, DeviceTemplates, Device)

    End Sub

    ''' <summary>
    ''' Returns True only when every GetObject call succeeds. A failure sets the flag, but the
    ''' remaining steps still run. When the template has no Occupancy section, only the LonMark
    ''' object step can fail.
    ''' </summary>
    Public Function InitializeObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByRef DeviceTemplates As DeviceTemplates, ByRef Device As Device) As Boolean
        Dim blnError As Boolean = False
        Dim dtExp As DeviceTemplate = Nothing


        dtExp = DeviceTemplates.ItemByProgramId(AppDevice.ProgramId)

        ' This line runs before the member lookups below, and reading LonMarkObject here creates
        ' mlmo. That way the network variable and config properties created at their first access
        ' receive a real LonMark object.
        If Not LonMarkObject.GetObject(AppDevice, dtExp.Occupancy, Device) Then blnError = True

        If dtExp.Occupancy IsNot Nothing Then
            With dtExp.Occupancy
                If Not nvoOsOccup.GetObject(AppDevice, .nvoOsOccup) Then
                    blnError = True
                End If

                If Not SCPTbypassTime.GetObject(AppDevice, .SCPTbypassTime) Then
                    blnError = True
                End If

                If Not SCPTmaxSendTime.GetObject(AppDevice, .SCPTmaxSendTime) Then
                    blnError = True
                End If

            End With
        End If

        ' The help name joins the template help text, an underscore, the language LCID and ".pdf".
        ' For example, help "X" with LCID 1031 gives "X_1031.pdf".
        Device.Help = dtExp.Help & "_" & gclsLanguage.LCID & ".pdf"
        Device.TvwDevice = dtExp.TvwDevice

        Return Not blnError
    End Function

    ''' <summary>
    ''' Copies the checked flags of the two config properties only. The network variable flag is not
    ''' copied.
    ''' </summary>
    Public Sub CopyParameterCheckedFlags(ByRef orgObject As LnsOccupancy)
        SCPTmaxSendTime.CopyParameterCheckedFlag(orgObject.SCPTmaxSendTime)
        SCPTbypassTime.CopyParameterCheckedFlag(orgObject.SCPTbypassTime)
    End Sub

End Class

''' <summary>
''' Holds the config property values as plain strings for serialization. A value stays Nothing until
''' StoreProperties or a setter assigns it.
''' </summary>
<Serializable()> _
Public Class XmlOccupancy
    Private mstrSCPTbypassTime As String = Nothing
    Private mstrSCPTmaxSendTime As String = Nothing

    Public Property SCPTbypassTime() As String
        Get
            Return mstrSCPTbypassTime
        End Get
        Set(ByVal value As String)
            mstrSCPTbypassTime = value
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

    Friend Sub StoreProperties(ByVal occupancy As LnsOccupancy)
        With occupancy
            ' A property that is not available leaves the stored string unchanged.
            If .SCPTmaxSendTime.Available Then SCPTmaxSendTime = .SCPTmaxSendTime.FormattedValue
            If .SCPTbypassTime.Available Then SCPTbypassTime = .SCPTbypassTime.FormattedValue
        End With

    End Sub

    Friend Sub RestoreProperties(ByVal occupancy As LnsOccupancy)
        With occupancy
            ' Values are written to FormattedValuePending rather than applied directly, and only
            ' for available properties.
            If .SCPTmaxSendTime.Available Then .SCPTmaxSendTime.FormattedValuePending = SCPTmaxSendTime
            If .SCPTbypassTime.Available Then .SCPTbypassTime.FormattedValuePending = SCPTbypassTime
        End With

    End Sub

End Class
