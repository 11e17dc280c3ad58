' Wraps one LonMark object of an LNS device: the LcaLonMarkObject itself, together with a running
' number and the owning Device. GetObject resolves the object by its index through the app
' device's interface, and ManufacturerCode reads from the Device that GetObject stored.
Option Strict On
Option Explicit On

Imports Echelon.LNS

Public Class LnsLonMarkObject

    Private mlmo As Echelon.LNS.Interop.LcaLonMarkObject = Nothing
    Private mintConsecutiveNumber As Integer
    Private mobjDevice As Device


    Public Property LonMarkObject() As Echelon.LNS.Interop.LcaLonMarkObject
        Get
            Return mlmo
        End Get
        Set(ByVal Value As Echelon.LNS.Interop.LcaLonMarkObject)
            mlmo = Value
        End Set
    End Property

    Public Property ConsecutiveNumber() As Integer
        Get
            Return mintConsecutiveNumber
        End Get
        Set(ByVal value As Integer)
            mintConsecutiveNumber = value
        End Set
    End Property

    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property


    Public Function GetObject(ByRef AppDevice As Echelon.LNS.Interop.LcaAppDevice, ByVal LonMarkObject As Evrilor.LNS.LonMarkObject, ByRef Device As Device) As Boolean
        Dim LcaInterface As Echelon.LNS.Interop.LcaInterface = Nothing
        Dim LcaLonMarkObjects As Echelon.LNS.Interop.LcaLonMarkObjects = Nothing
        Dim Exception As System.Exception = Nothing
        Dim LonMarkObjectDirect As Echelon.LNS.Interop.LcaLonMarkObject = Nothing


        ' Stored before any check, so Device is replaced even when the lookup below fails.
        Me.Device = Device

        If AppDevice Is Nothing Or LonMarkObject Is Nothing Then Return False

        If Not LonMarkObject.Available Then Return False

        Try
            LcaInterface = AppDevice.Interface
            LcaLonMarkObjects = LcaInterface.LonMarkObjects
        Catch Exception
            Return False
        End Try

        If Not LcaLonMarkObjects Is Nothing Then
            Try
                ' CShort throws for an index outside the Short range; that and any lookup error
                ' end in False, with the previous mlmo kept.
                mlmo = LcaLonMarkObjects.ItemByIndex(CShort(LonMarkObject.LonMarkObjectIndex))
            Catch Exception
                Return False
            End Try
        Else : Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' The manufacturer id in the device's program id: the 20 bits after its format digit.
    ''' </summary>
    Public ReadOnly Property ManufacturerCode() As Integer
        Get
            ' Works only after GetObject has set Device. Example: "80:00:0C:50:3C:03:04:1F" loses
            ' its colons to "80000C503C03041F", Substring(1, 5) gives "0000C", and read as hex
            ' that is 12.
            Return Convert.ToInt32(mobjDevice.AppDevice.ProgramId.Replace(":", "").Substring(1, 5), 16)
        End Get
    End Property

    Public Sub New()
    End Sub

End Class
