''' <summary>
''' Defines the events of logger.
''' </summary>
Public Class LogEventArgs

    Inherits System.EventArgs


    Private mstrText As String = Nothing

    Private mblnWarning As Boolean = False


    ''' <summary>
    ''' Creates a new instance of LogEventArgs class.
    ''' </summary>
    ''' <param name="text">The text of logger.</param>
    Public Sub New(ByVal text As String)

        ' The text-only constructor leaves Warning at False.
        MyBase.New()

        mstrText = text

    End Sub


    ''' <summary>
    ''' Creates a new instance of LogEventArgs class.
    ''' </summary>
    ''' <param name="text">The text of logger.</param>
    ''' <param name="warning">Shows if the log is a warning.</param>
    Public Sub New(ByVal text As String, ByVal warning As Boolean)

        MyBase.New()

        mstrText = text
        mblnWarning = warning

    End Sub


    ''' <summary>
    ''' Gets or sets the text of logger.
    ''' </summary>
    Public Property Text() As String
        Get
            Return mstrText
        End Get
        Set(ByVal value As String)
            mstrText = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a line of log.
    ''' </summary>
    Public ReadOnly Property Line() As String
        Get
            ' Appends CR and LF to the text, so "abc" gives "abc" plus the two characters. A
            ' Nothing text gives just the line break.
            Return mstrText + CChar(vbCr) + CChar(vbLf)
        End Get
    End Property

    ''' <summary>
    ''' Gets  or sets the bit value shows if log event is a warning.
    ''' </summary>
    Public Property Warning() As Boolean
        Get
            Return mblnWarning
        End Get
        Set(ByVal value As Boolean)
            mblnWarning = value
        End Set
    End Property


End Class
