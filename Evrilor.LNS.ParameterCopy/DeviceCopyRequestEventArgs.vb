' Event data carrying the LNS application device involved in a device copy request; the
' constructor and property share one stored reference.
Imports Echelon.LNS.Interop

Public Class DeviceCopyRequestEventArgs
    Inherits EventArgs

    Private mdev As LcaAppDevice = Nothing

    Public Property AppDevice() As LcaAppDevice
        Get
            Return mdev
        End Get
        Set(ByVal value As LcaAppDevice)
            mdev = value
        End Set
    End Property

    Public Sub New(ByRef dev As LcaAppDevice)
        mdev = dev
    End Sub

End Class
