Option Explicit On
Imports Evrilor.General.Basic.My.Resources

''' <summary>
''' this class provides the Cursor EventArgs for the CursorManagenent
''' </summary>
''' <remarks></remarks>
Public Class CursorEventArgs
    Inherits EventArgs

#Region "Class constants"
    ''' <summary>
    ''' Idle is 0, so an enmCursorStatus field left at its default value reads as idle.
    ''' </summary>
    Public Enum enmCursorStatus As Integer
        CursorStatusIdle = 0
        CursorStatusBusy = 1
    End Enum
#End Region

#Region "Class Properties"

    ''' <summary>
    ''' Set by the constructor; the public setter still lets a handler change the status after the
    ''' event is raised.
    ''' </summary>
    Private mlngCursorStatus As enmCursorStatus

    Public Property CursorStatus() As enmCursorStatus
        Get
            Return mlngCursorStatus
        End Get
        Set(ByVal value As enmCursorStatus)
            mlngCursorStatus = value
        End Set
    End Property
#End Region

#Region "Class constructors"
    ''' <summary>
    ''' Initializes a new instance of CursorEventArgs
    ''' </summary>
    ''' <param name="cursorStatus">sets the Cursor Status</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal cursorStatus As enmCursorStatus)
        mlngCursorStatus = cursorStatus
    End Sub

#End Region
End Class
