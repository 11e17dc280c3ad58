' Partial user-control members that expose its child controls, hold the device and main form it
' works with, and supply a right-substring helper.
Option Strict On
Imports Evrilor.LNS.CyneTra
Imports C1.Win.C1Gauge
Imports Echelon.LNS.Interop
Imports System.ComponentModel


Partial Friend Class ctlThanosOpenLoopSettings
    Inherits System.Windows.Forms.UserControl

#Region "PRIVATE MEMBERS"
    ''' <summary>
    ''' Declared WithEvents so methods with a Handles clause on this field receive its events;
    ''' assigning a new instance moves those handlers to it.
    ''' </summary>
    Private WithEvents mlns As LcaObjectServer
#End Region

#Region "PUBLIC MEMBERS"
    Public ReadOnly Property InternalControls() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
    End Property
    Public ReadOnly Property HasInternalChildren() As Boolean
        Get
            Return (Me.Controls.Count > 0)
        End Get
    End Property
    Public Property Device() As Device
        Get
            Return mobjDevice
        End Get
        Set(ByVal value As Device)
            mobjDevice = value
        End Set
    End Property

    Friend Property MainForm() As CyneTra.frmMain
        Get
            Return mfrmMain
        End Get
        Set(ByVal value As CyneTra.frmMain)
            mfrmMain = value
        End Set
    End Property

    ''' <summary>
    ''' Takes the last nLen characters, clamping nLen to the string length first: "ABCDE" with 3
    ''' gives "CDE", and with 9 gives the whole "ABCDE".
    ''' </summary>
    Public Function CHRRight(sText As String, nLen As Integer) As String
        If nLen > sText.Length Then nLen = sText.Length
        Return sText.Substring(sText.Length - nLen)
    End Function
#End Region
End Class
