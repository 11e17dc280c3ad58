' Exposes the user control's own child controls, reports whether it has any, keeps Device and
' frmMain references in fields, and declares a ValueChanged event for listeners.
Imports System
Imports Evrilor.LNS.CyneTra
Imports Basic
Imports Echelon.LNS.Interop

Partial Friend Class ctlThanosKey
    Inherits System.Windows.Forms.UserControl

    Public Event ValueChanged As ValueChangedEventHandler

    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Controls
        End Get
    End Property

    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            ' True once at least one child control exists; an empty collection gives False.
            Return Controls.Count > 0
        End Get
    End Property

    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            ' Stored as given without checks, so Nothing is accepted.
            mobjDevice = value
        End Set
    End Property

    Friend Property MainForm() As frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal Value As frmMain)
            mfrmMain = Value
        End Set
    End Property

End Class
