' Abstract base for the dialog interface that stores the dialog id and the LNS network, object
' server and system references a caller assigns. Showing the dialog, its display properties and
' object handling are left entirely to subclasses, since this class holds no form of its own.
' Because Visual Basic only lets the declaring class raise its events, derived dialogs fire
' Change, FormClosed, FormClosing and Protocol through the protected helpers at the end of the
' class.
Option Explicit On

Imports Echelon.LNS.Interop

Public MustInherit Class LnsDialog
  Implements ILnsDialog

  Event Change(ByVal sender As Object, ByVal e As LnsDialogChangeEventArgs) Implements ILnsDialog.Change
  Event FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Implements ILnsDialog.FormClosed
  Event FormClosing(ByVal sender As Object, ByRef e As System.Windows.Forms.FormClosingEventArgs) Implements ILnsDialog.FormClosing
  Event Protocol(ByVal sender As Object, ByVal e As LnsDialogProtocolEventArgs) Implements ILnsDialog.Protocol

#Region "Public Properties"

  ''' <summary>
  ''' Stays -1 until a caller assigns an id; nothing in this class reads or checks the value.
  ''' </summary>
  Private mintDialogId As Integer = -1
  Public Property DialogId() As Integer Implements ILnsDialog.DialogId
    Get
      Return mintDialogId
    End Get
    Set(ByVal Value As Integer)
      mintDialogId = Value
    End Set
  End Property
  ''' <summary>
  ''' The three LNS references start as Nothing and are only stored here, so subclasses must handle
  ''' them being unset until the caller assigns them.
  ''' </summary>
  Private mnwkLnsNetwork As LcaNetwork = Nothing
  Public Property LnsNetwork() As LcaNetwork Implements ILnsDialog.LnsNetwork
    Get
      Return mnwkLnsNetwork
    End Get
    Set(ByVal Value As LcaNetwork)
      mnwkLnsNetwork = Value
    End Set
  End Property
  Private mlnsLnsObjectServer As LcaObjectServer = Nothing
  Public Property LnsObjectServer() As LcaObjectServer Implements ILnsDialog.LnsObjectServer
    Get
      Return mlnsLnsObjectServer
    End Get
    Set(ByVal Value As LcaObjectServer)
      mlnsLnsObjectServer = Value
    End Set
  End Property
  Private msysLnsSystem As LcaSystem = Nothing
  Public Property LnsSystem() As LcaSystem Implements ILnsDialog.LnsSystem
    Get
      Return msysLnsSystem
    End Get
    Set(ByVal Value As LcaSystem)
      msysLnsSystem = Value
    End Set
  End Property

#End Region 'Public Properties

#Region "Public Methods"

  ''' <summary>
  ''' AddObject takes its argument ByRef, so an implementation may replace the caller's reference.
  ''' </summary>
  Public MustOverride Sub AddObject(ByRef newObject As Object) Implements ILnsDialog.AddObject
  Public MustOverride Sub ObjectChange(ByVal networkHandle As Integer, _
                                       ByVal systemHandle As Integer, _
                                       ByVal objectType As Echelon.LNS.Interop.ConstClassIds, _
                                       ByVal changeType As Echelon.LNS.Interop.ConstObjectChangeTypes, _
                                       ByVal objectHandle As Integer) Implements ILnsDialog.ObjectChange
  ''' <summary>
  ''' Both Show and both ShowDialog overloads need their own implementation; the base class gives no
  ''' fallback that forwards one overload to another.
  ''' </summary>
  Public MustOverride Sub Show() Implements ILnsDialog.Show
  Public MustOverride Sub Show(ByVal owner As System.Windows.Forms.IWin32Window) Implements ILnsDialog.Show
  Public MustOverride Function ShowDialog() As System.Windows.Forms.DialogResult Implements ILnsDialog.ShowDialog
  Public MustOverride Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements ILnsDialog.ShowDialog

#End Region 'Public Methods

#Region "Public Properties"

  Public MustOverride Property ShowInTaskbar() As Boolean Implements ILnsDialog.ShowInTaskbar
  Public MustOverride Property StartPosition() As System.Windows.Forms.FormStartPosition Implements ILnsDialog.StartPosition
  Public MustOverride Property Visible() As Boolean Implements ILnsDialog.Visible
  Public MustOverride ReadOnly Property Form() As System.Windows.Forms.Form Implements ILnsDialog.Form

#End Region 'Public Properties

#Region "Protected and Friend Methods"

  ''' <summary>
  ''' These Protected Friend wrappers let derived classes, and code in the same assembly, raise the
  ''' interface events; RaiseEvent does nothing when no handler is attached.
  ''' </summary>
  Protected Friend Sub RaiseChangeEvent(ByVal sender As Object, ByVal e As LnsDialogChangeEventArgs)
    RaiseEvent Change(sender, e)
  End Sub

  Protected Friend Sub RaiseFormClosedEvent(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    RaiseEvent FormClosed(sender, e)
  End Sub

  ''' <summary>
  ''' e goes ByRef to the handlers, so a handler that assigns a new FormClosingEventArgs replaces
  ''' the caller's reference, and the caller reads Cancel from whatever object comes back.
  ''' </summary>
  Protected Friend Sub RaiseFormClosingEvent(ByVal sender As Object, ByRef e As System.Windows.Forms.FormClosingEventArgs)
    RaiseEvent FormClosing(sender, e)
  End Sub

  Protected Friend Sub RaiseProtocolEvent(ByVal sender As Object, ByVal e As LnsDialogProtocolEventArgs)
    RaiseEvent Protocol(sender, e)
  End Sub

#End Region 'Protected and Friend Methods

End Class
