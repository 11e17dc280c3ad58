' Event data that carries a DeviceInformation value, set either through the constructor or through
' the settable property.
Imports Evrilor.General

Namespace CyneTra
    Public Class CommandPrintEventArgs
        Inherits EventArgs

        Public Property DeviceInformation() As DeviceInformation

        ''' <summary>
        ''' DeviceInformation stays Nothing until it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal deviceInformation As DeviceInformation)
            MyClass.New()

            Me.DeviceInformation = deviceInformation
        End Sub

    End Class
End Namespace
