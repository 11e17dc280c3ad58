' Packages a log text and two flags as an event argument so that a handler gets them together.
' Each property reads and writes its own private field with no checks.
Option Explicit On 
Option Strict On

Public Class WriteLogEventArgs
    Inherits EventArgs

    Private mstrLoggerInfo As String
    Private mblnUsingEvent As Boolean
    Private mblnWarning As Boolean

    Public Property LoggerInfo() As String
        Get
            Return mstrLoggerInfo
        End Get
        Set(ByVal value As String)
            mstrLoggerInfo = value
        End Set
    End Property

    Public Property UsingEvent() As Boolean
        Get
            Return mblnUsingEvent
        End Get
        Set(ByVal value As Boolean)
            mblnUsingEvent = value
        End Set
    End Property

    Public Property Warning() As Boolean
        Get
            Return mblnWarning
        End Get
        Set(ByVal value As Boolean)
            mblnWarning = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves LoggerInfo as Nothing and both flags False until the properties are set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets all three values in one call, in the same order as the properties.
    ''' </summary>
    Public Sub New(ByVal loggerInfo As String, ByVal usingEvent As Boolean, ByVal warning As Boolean)
        mstrLoggerInfo = loggerInfo
        mblnUsingEvent = usingEvent
        mblnWarning = warning
    End Sub

End Class
