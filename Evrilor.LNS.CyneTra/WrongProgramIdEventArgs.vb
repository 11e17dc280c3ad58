' Carries an expected and a received program identifier as an event argument so that a handler can
' compare the two. Both fields start as Nothing.
Option Explicit On 
Option Strict On

Public Class WrongProgramIdEventArgs
    Inherits EventArgs

    Private mstrProgramIdExpected As String = Nothing
    Private mstrProgramIdReceived As String = Nothing

    Public Property ProgramIdExpected() As String
        Get
            Return mstrProgramIdExpected
        End Get
        Set(ByVal value As String)
            mstrProgramIdExpected = value
        End Set
    End Property

    Public Property ProgramIdReceived() As String
        Get
            Return mstrProgramIdReceived
        End Get
        Set(ByVal value As String)
            mstrProgramIdReceived = value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The expected value comes first and the received value second. Both are strings, so swapping
    ''' them still compiles.
    ''' </summary>
    Public Sub New(ByVal programIdExpected As String, ByVal programIdReceived As String)
        mstrProgramIdExpected = programIdExpected
        mstrProgramIdReceived = programIdReceived
    End Sub

End Class
