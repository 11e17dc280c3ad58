Option Explicit On

Imports Echelon.LNS.Interop

''' <summary>
''' Contract between the host tool and one dialog. The host hands network objects in through
''' AddObject and forwards network changes through ObjectChange. The dialog reports its own edits,
''' errors and closing back through the four events.
''' </summary>
Public Interface ILnsDialog
  'Public Property to access the ShowInTaskBar of the current dialog
  Property ShowInTaskbar() As Boolean
  'Public Property to access the StartPosition of the current dialog
  Property StartPosition() As System.Windows.Forms.FormStartPosition
  'Public Property to access the Visibility of the current dialog
  Property Visible() As Boolean

  'Public Call to add a new object to the current dialog
  Sub AddObject(ByRef newObject As Object)
  'Public Call to notify the caller of a change on an object;
  '  the dialog should close itself when the associated object has been deleted
  Sub ObjectChange(ByVal networkHandle As Integer, ByVal systemHandle As Integer, ByVal objectType As Echelon.LNS.Interop.ConstClassIds, ByVal changeType As Echelon.LNS.Interop.ConstObjectChangeTypes, ByVal objectHandle As Integer)

  'Public Call to show the current dialog
  Sub Show()
  'Public Call to show the current dialog
  Sub Show(ByVal owner As System.Windows.Forms.IWin32Window)
  'Public Call to show the current dialog
  Function ShowDialog() As System.Windows.Forms.DialogResult
  'Public Call to show the current dialog
  Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult

  'Public Event to notify the caller if the current dialog changed something in LonMaker
  Event Change(ByVal sender As Object, ByVal e As LnsDialogChangeEventArgs)
  'Public Event to notify the caller that the dialog has been closed
  Event FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
  'Public Event to notify the caller that the dialog will be closed
  Event FormClosing(ByVal sender As Object, ByRef e As System.Windows.Forms.FormClosingEventArgs)
  'Public Event to notify the caller of an error in the current dialog
  Event Protocol(ByVal sender As Object, ByVal e As LnsDialogProtocolEventArgs)

  'Public readonly Property to access the current form
  ReadOnly Property Form() As System.Windows.Forms.Form

  'Public Property to access the Id of the current dialog
  Property DialogId() As Integer
  'Public Property to access the LnsNetwork of the current dialog
  Property LnsNetwork() As LcaNetwork
  'Public Property to access the LnsObjectServer of the current dialog
  Property LnsObjectServer() As LcaObjectServer
  'Public Property to access the LnsSystem of the current dialog
  Property LnsSystem() As LcaSystem

End Interface

''' <summary>
''' Carries the same five values that ObjectChange receives, plus DialogId, so a host listening to
''' several dialogs can tell which one raised the change.
''' </summary>
Public Class LnsDialogChangeEventArgs
  Inherits System.EventArgs

  Private mintNetworkHandle As Integer
  Private mintSystemHandle As Integer
  Private mshtObjectType As Echelon.LNS.Interop.ConstClassIds
  Private mshtChangeType As Echelon.LNS.Interop.ConstObjectChangeTypes
  Private mintObjectHandle As Integer
  Private mintDialogId As Integer

  Public Property NetworkHandle() As Integer
    Get
      Return mintNetworkHandle
    End Get
    Set(ByVal Value As Integer)
      mintNetworkHandle = Value
    End Set
  End Property
  Public Property SystemHandle() As Integer
    Get
      Return mintSystemHandle
    End Get
    Set(ByVal Value As Integer)
      mintSystemHandle = Value
    End Set
  End Property
  Public Property ObjectType() As Echelon.LNS.Interop.ConstClassIds
    Get
      Return mshtObjectType
    End Get
    Set(ByVal Value As Echelon.LNS.Interop.ConstClassIds)
      mshtObjectType = Value
    End Set
  End Property
  Public Property ChangeType() As Echelon.LNS.Interop.ConstObjectChangeTypes
    Get
      Return mshtChangeType
    End Get
    Set(ByVal Value As Echelon.LNS.Interop.ConstObjectChangeTypes)
      mshtChangeType = Value
    End Set
  End Property
  Public Property ObjectHandle() As Integer
    Get
      Return mintObjectHandle
    End Get
    Set(ByVal Value As Integer)
      mintObjectHandle = Value
    End Set
  End Property
  Public Property DialogId() As Integer
    Get
      Return mintDialogId
    End Get
    Set(ByVal Value As Integer)
      mintDialogId = Value
    End Set
  End Property

  ''' <summary>
  ''' Parameter order matches ObjectChange, with the dialog id appended last. Nothing is validated;
  ''' values are stored as given.
  ''' </summary>
  Public Sub New(ByVal networkHandle As Integer, _
                 ByVal systemHandle As Integer, _
                 ByVal objectType As Echelon.LNS.Interop.ConstClassIds, _
                 ByVal changeType As Echelon.LNS.Interop.ConstObjectChangeTypes, _
                 ByVal objectHandle As Integer, _
                 ByVal dialogId As Integer)

    mintNetworkHandle = networkHandle
    mintSystemHandle = systemHandle
    mshtObjectType = objectType
    mshtChangeType = changeType
    mintObjectHandle = objectHandle
    mintDialogId = dialogId

  End Sub 'New

End Class 'LnsDialogChangeEventArgs

''' <summary>
''' Each member is a distinct single bit, with None as zero. Zero is also the value of an unset
''' variable of this type. The enum carries no Flags attribute.
''' </summary>
Public Enum enmLnsDialogProtocolHandling As Short
  '----------------------------------------------------------------
  ' The user must decide how to handle the error
  ProtocolHandlingUser = &H1 ' No Action taken and no file created.
  '----------------------------------------------------------------
  ' Error is appended to specified file
  ProtocolHandlingFile = &H2 ' No Action taken but file is created.
  '----------------------------------------------------------------
  ' Error not written to file nor user and raised to server
  ProtocolHandlingServer = &H4 ' No Action taken and no file created
  '----------------------------------------------------------------
  ProtocolHandlingNone = &H0
End Enum

''' <summary>
''' Bit layout follows the same rule as the handling enum: single bits, and None equals zero.
''' </summary>
Public Enum enmLnsDialogProtocolStyle As Short
  '----------------------------------------------------------------
  ' Information dialog, message or file output
  ' Includes: Button (OK), button (Cancel)
  ' Returns:  Button (OK or System(Success)), button (Cancel or System(NotSuccess))
  ProtocolStyleInformation = &H1
  '----------------------------------------------------------------
  ' Exclamation dialog, message or file output
  ' Includes: Button(OK), button (Cancel)
  ' Returns:  Button(OK or System(Success)), button (Cancel or System(NotSuccess))
  ProtocolStyleExclamation = &H2
  '----------------------------------------------------------------
  ' Critical Stop dialog, message or file output
  ' Includes: Button(OK), button (Cancel)
  ' Returns:  Button(OK or System(Success)), button (Cancel or System(NotSuccess))
  ProtocolStyleCritical = &H4
  '----------------------------------------------------------------
  ' parse:error or protocol file output
  ProtocolStyleError = &H8
  '----------------------------------------------------------------
  ProtocolStyleNone = &H0
End Enum

Public Enum enmLnsDialogProtocolType As Short
  '----------------------------------------------------------------
  ' error
  ProtocolTypeError = &H1

  '----------------------------------------------------------------
  ProtocolTypeClear = &H2
  '----------------------------------------------------------------
  ProtocolTypeNone = &H0
End Enum

''' <summary>
''' Information is stored as given and may be Nothing or empty. The setters are public and the
''' object is passed by reference, so a handler that changes a property leaves the change visible to
''' the raiser after RaiseEvent returns.
''' </summary>
Public Class LnsDialogProtocolEventArgs
  Inherits System.EventArgs

  Private mshtHandling As enmLnsDialogProtocolHandling
  Private mshtStyle As enmLnsDialogProtocolStyle
  Private mshtType As enmLnsDialogProtocolType
  Private mstrInformation As String
  Private mintDialogId As Integer

  Public Property Handling() As enmLnsDialogProtocolHandling
    Get
      Return mshtHandling
    End Get
    Set(ByVal Value As enmLnsDialogProtocolHandling)
      mshtHandling = Value
    End Set
  End Property
  Public Property Style() As enmLnsDialogProtocolStyle
    Get
      Return mshtStyle
    End Get
    Set(ByVal Value As enmLnsDialogProtocolStyle)
      mshtStyle = Value
    End Set
  End Property
  Public Property Type() As enmLnsDialogProtocolType
    Get
      Return mshtType
    End Get
    Set(ByVal Value As enmLnsDialogProtocolType)
      mshtType = Value
    End Set
  End Property
  Public Property Information() As String
    Get
      Return mstrInformation
    End Get
    Set(ByVal Value As String)
      mstrInformation = Value
    End Set
  End Property
  Public Property DialogId() As Integer
    Get
      Return mintDialogId
    End Get
    Set(ByVal Value As Integer)
      mintDialogId = Value
    End Set
  End Property

  ''' <summary>
  ''' Argument order is handling, style, type, text and then dialog id. Several arguments share enum
  ''' types of the same width, so check the order when adding parameters.
  ''' </summary>
  Public Sub New(ByVal handling As enmLnsDialogProtocolHandling, _
                 ByVal style As enmLnsDialogProtocolStyle, _
                 ByVal type As enmLnsDialogProtocolType, _
                 ByVal information As String, _
                 ByVal dialogId As Integer)

    mshtHandling = handling
    mshtStyle = style
    mshtType = type
    mstrInformation = information
    mintDialogId = dialogId

  End Sub 'New

End Class 'LnsDialogProtocolEventArgs
