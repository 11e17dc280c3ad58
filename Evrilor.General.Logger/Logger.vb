Imports System.IO
Imports System.Diagnostics

''' <summary>
''' The class implements the Logger Object.
''' </summary>
''' <remarks>
''' Logger..ctor  opens the log file.
''' WriteError(ex As Exception, event As Boolean) writes an exception to logger. If the event is true, the LogEvent delegates fire.
''' Logger.Close closes the log file.
''' </remarks>
Public Class Logger


    ''' <summary>
    ''' Defines the signature of the log-event.
    ''' </summary>
    ''' <param name="sender">The sender of event</param>
    ''' <param name="e">The log-event-argument.</param>
    Public Delegate Sub LogEventHandler(ByRef sender As Object, ByRef e As LogEventArgs)

    ''' <summary>
    ''' Raised only by the WriteLog overloads whose usingEvent argument is True. The handler
    ''' receives the full line, including the time/date prefix.
    ''' </summary>
    Public Event Log As LogEventHandler

    Private mobjFileFunctions As Evrilor.General.Basic.FileFunctions = Nothing

    'private members
    Private mstwWriter As System.IO.StreamWriter = Nothing

    Private mblnIsOpen As Boolean

    'private members
    Private mstrLoggerExtension As String
    Private mstrException As String
    Private mstrMessage As String
    Private mstrMethodname As String
    Private mstrModulename As String
    Private mstrLine As String

    Private mstrLoggerName As String

    Private mstrLoggerNamePrefix As String

    Private mstrLoggerPath As String

    Private mstrLoggerTimeDateFormat As String

    Private mintLogNumber As Integer

    Private mstrTimeDateFormat As String

    Private mblnTimeDate As Boolean

    ''' <summary>
    ''' Creates a new instance of Logger class.
    ''' </summary>
    ''' <param name="filePath">The path of logger directory.</param>
    Public Sub New(ByVal filePath As String)

        MyBase.New()

        mobjFileFunctions = New Evrilor.General.Basic.FileFunctions()

        mblnIsOpen = False
        ' By default the folder keeps five log files, counting the new one.
        mintLogNumber = 5
        mblnTimeDate = True
        mstrLoggerNamePrefix = "Log_"
        mstrLoggerExtension = "log"
        ' Each content line starts with this format followed by ": ". The ':' is a custom format
        ' character, so the culture's time separator replaces it.
        mstrTimeDateFormat = "yy-MM-dd|HH:mm:ss|"
        ' The file name has one-second resolution. A second logger opened in the same folder
        ' within the same second gets the same name, and its StreamWriter overwrites that file.
        mstrLoggerTimeDateFormat = "yyyyMMdd-HHmmss"

        mstrLoggerPath = filePath

        mstrException = "The following exception is occurred:"

        mstrMessage = "Message: "

        mstrModulename = "Modulename: "

        mstrMethodname = "Methodname: "

        mstrLine = "Line: "

        ' A failure in Open is not reported. The logger stays closed and every write call is
        ' ignored.
        Open(filePath)

    End Sub

    ''' <summary>
    ''' Creates a new instance of Logger class.
    ''' </summary>
    ''' <param name="filePath">The path of logger directory.</param>
    ''' <param name="numberOfLogFiles">The maximum number of the log files.</param>
    Public Sub New(ByVal filePath As String, ByVal numberOfLogFiles As Integer)

        MyBase.New()

        mobjFileFunctions = New Evrilor.General.Basic.FileFunctions()

        mblnIsOpen = False
        mintLogNumber = numberOfLogFiles
        mblnTimeDate = True
        mstrLoggerNamePrefix = "Log_"
        mstrLoggerExtension = "log"
        mstrTimeDateFormat = "yy-MM-dd|HH:mm:ss|"
        mstrLoggerTimeDateFormat = "yyyyMMdd-HHmmss"

        mstrLoggerPath = filePath

        mstrException = "The following exception is occurred:"

        mstrMessage = "Message: "

        mstrModulename = "Modulename: "

        mstrMethodname = "Methodname: "

        mstrLine = "Line: "

        Open(filePath)

    End Sub

    ''' <summary>
    ''' Creates a new instance of Logger class.
    ''' </summary>
    ''' <param name="filePath">The path of logger directory.</param>
    ''' <param name="namePrefix">The name prefix of log files.</param>
    ''' <param name="extension">The extension of log files.</param>
    ''' <param name="numberOfLogFiles">The maximum number of the log files. </param>
    ''' <param name="nameTimeDateFormat">The time/date format of log file name.</param>
    ''' <param name="timeDateFormat">The time/date format of the files content.</param>
    ''' <param name="usingTimeDate">Specifies if the file contents are preceeded by time/date. </param>
    Public Sub New(ByVal filePath As String, _
                   ByVal namePrefix As String, _
                   ByVal extension As String, _
                   ByVal numberOfLogFiles As Integer, _
                   ByVal timeDateFormat As String, _
                   ByVal nameTimeDateFormat As String, _
                   ByVal usingTimeDate As Boolean)

        MyBase.New()

        mobjFileFunctions = New Evrilor.General.Basic.FileFunctions()

        mblnIsOpen = False
        mintLogNumber = numberOfLogFiles
        mblnTimeDate = usingTimeDate
        mstrLoggerNamePrefix = namePrefix
        mstrLoggerExtension = extension
        ' Note the order: the content format comes before the file-name format, unlike the
        ' parameter documentation.
        mstrTimeDateFormat = timeDateFormat
        mstrLoggerTimeDateFormat = nameTimeDateFormat

        mstrLoggerPath = filePath

        mstrException = "The following exception is occurred:"

        mstrMessage = "Message: "

        mstrModulename = "Modulename: "

        mstrMethodname = "Methodname: "

        mstrLine = "Line: "

        Open(filePath)

    End Sub


    ''' <summary>
    ''' Gets the extension of log files.
    ''' </summary>
    Public ReadOnly Property Extension() As String
        Get
            Return mstrLoggerExtension
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the caption of the exception.
    ''' </summary>
    Public Property ExceptionText() As String
        Get
            Return mstrException
        End Get
        Set(ByVal value As String)
            mstrException = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the text before the Exception Message.
    ''' </summary>
    Public Property ExceptionMessage() As String
        Get
            Return mstrMessage
        End Get
        Set(ByVal value As String)
            mstrMessage = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the text before the method name where the exception is occured.
    ''' </summary>
    Public Property ExceptionMethodname() As String
        Get
            Return mstrMethodname
        End Get
        Set(ByVal value As String)
            mstrMethodname = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the text before the module name where the exception iis occured.
    ''' </summary>
    Public Property ExceptionModuleName() As String
        Get
            Return mstrModulename
        End Get
        Set(ByVal value As String)
            mstrModulename = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the text before the line where the exception is occured.
    ''' </summary>
    Public Property ExceptionLine() As String
        Get
            Return mstrLine
        End Get
        Set(ByVal value As String)
            mstrLine = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the name of logger.
    ''' </summary>
    Public ReadOnly Property LoggerName() As String
        Get
            Return mstrLoggerName
        End Get
    End Property

    ''' <summary>
    ''' Gets the name prefix of Logger files
    ''' </summary>
    Public ReadOnly Property LoggerNamePrefix() As String
        Get
            Return mstrLoggerNamePrefix
        End Get
    End Property

    ''' <summary>
    ''' Gets the path of log directory.
    ''' </summary>
    Public ReadOnly Property LoggerPath() As String
        Get
            Return mstrLoggerPath
        End Get
    End Property

    ''' <summary>
    ''' Gets the time/date format which is used for creating the log files name.
    ''' </summary>
    Public ReadOnly Property LoggerTimeDateFormat() As String
        Get
            Return mstrLoggerTimeDateFormat
        End Get
    End Property


    ''' <summary>
    ''' Gets the number of log files.
    ''' </summary>
    Public ReadOnly Property NumberOfLogFiles() As Integer
        Get
            Return mintLogNumber
        End Get
    End Property

    ''' <summary>
    ''' Gets the time/date format which is used for creating the log file contents.
    ''' </summary>
    Public ReadOnly Property TimeDateFormat() As String
        Get
            Return mstrTimeDateFormat
        End Get
    End Property

    ''' <summary>
    ''' Gets the bit value shows if the log file have a prefix with time/date.
    ''' </summary>
    Public ReadOnly Property UsingTimeDate() As Boolean
        Get
            Return mblnTimeDate
        End Get
    End Property

    ''' <summary>
    '''  Closes the Log file and and the subject.
    ''' </summary>
    Public Sub Close()

        ' Only an open logger is closed, and errors while closing are ignored. Open is private, so
        ' a closed logger cannot be reopened and later writes are dropped.
        If mblnIsOpen Then

            Try

                mstwWriter.Close()

            Catch ex As Exception

                ' do nothing

            End Try

            mblnIsOpen = False

        End If

    End Sub

    ''' <summary>
    ''' Writes an exception in the log file. 
    ''' </summary>
    ''' <param name="ex">The exception to log.</param>
    ''' <param name="usingEvent">Specifies if the fires log event.</param>
    Public Sub WriteError(ByVal ex As System.Exception,
                          ByVal usingEvent As Boolean)

        Dim stackTrace As StackTrace = Nothing

        Dim lineOfEvent As String = Nothing

        If mblnIsOpen Then

            ' The exception must have been thrown, so that TargetSite and frame 0 exist. Line
            ' numbers need debug symbols; without them GetFileLineNumber returns 0.
            stackTrace = New StackTrace(ex, True)

            lineOfEvent = CreateDateTimePrefix()

            ' Every part ends with CrLf and WriteLine adds another line break, so each exception
            ' entry is followed by an empty line.
            lineOfEvent = lineOfEvent _
                          + mstrException + ControlChars.CrLf _
                          + mstrMessage + ex.Message + ControlChars.CrLf _
                          + mstrModulename + ex.TargetSite.Module.Name + ControlChars.CrLf _
                          + mstrMethodname + ex.TargetSite.Name + ControlChars.CrLf _
                          + mstrLine + stackTrace.GetFrame(0).GetFileLineNumber().ToString() + ControlChars.CrLf

            WriteLog(lineOfEvent, usingEvent)

        End If

    End Sub


    ''' <summary>
    ''' Writes the exception without raising the Log event.
    ''' </summary>
    Public Sub WriteError(ByVal ex As System.Exception)

        WriteError(ex, False)

    End Sub

    ''' <summary>
    ''' Writes a line of information to the log file.
    ''' </summary>
    ''' <param name="loggerInfo">The line to log.</param>
    ''' <param name="usingEvent">Specifies if the method should raise the LogEvent event.</param>
    Public Sub WriteLog(ByVal loggerInfo As String, _
                        ByVal usingEvent As Boolean)


        Dim lineOfEvent As String = Nothing

        If mblnIsOpen Then

            lineOfEvent = CreateDateTimePrefix() + loggerInfo

            ' AutoFlush is set in Open, so each line reaches the file immediately.
            mstwWriter.WriteLine(lineOfEvent)

            If usingEvent Then

                ' The event is raised after the write, with Warning left False.
                RaiseEvent Log(Me, New LogEventArgs(lineOfEvent))

            End If

        End If

    End Sub


    Public Sub WriteLog(ByVal loggerInfo As String, ByVal usingEvent As Boolean, warning As Boolean)
        Dim lineOfEvent As String = Nothing

        If mblnIsOpen Then

            lineOfEvent = CreateDateTimePrefix() + loggerInfo

            mstwWriter.WriteLine(lineOfEvent)

            If usingEvent Then
                ' Same as the overload above, but the event carries the caller's warning flag. The
                ' flag is not written to the file.
                RaiseEvent Log(Me, New LogEventArgs(lineOfEvent, warning))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes a line of information to the log file.
    ''' </summary>
    ''' <param name="loggerInfo">The line to log.</param>
    Public Sub WriteLog(ByVal loggerInfo As String)

        WriteLog(loggerInfo, False)

    End Sub


    ''' <summary>
    ''' Cleans the directory starting, deleting the extra log files.
    ''' </summary>
    Private Sub CleanLogDirectory()

        Dim cnt As Integer

        Dim indx As Integer

        Dim strArr As String() = Nothing

        Dim strFilename As String = Nothing

        Dim blnIsError As Boolean

        cnt = 0

        blnIsError = False

        'clean extra log files

        If mintLogNumber <= 0 Then
            ' Counts below 1 are treated as 1, and the field itself is changed, so
            ' NumberOfLogFiles reports 1. With 1, every existing file is deleted before the new
            ' one is created.
            mintLogNumber = 1
        End If

        Try

            ' The pattern is prefix + "*." + extension, e.g. "Log_*.log". With a three-letter
            ' extension, .NET also matches longer extensions that begin with it.
            strArr = Directory.GetFiles(mstrLoggerPath, _
                                        mstrLoggerNamePrefix & "*." & mstrLoggerExtension)

        Catch ex As Exception

            ' If the folder cannot be listed, nothing is deleted and Open continues.
            blnIsError = True

        End Try

        If blnIsError = False Then

            If strArr.Count() > 0 Then

                ' The names hold their time, so sorted by name the newest come last.
                Array.Sort(strArr)

                For indx = strArr.Count() - 1 To 0 Step -1

                    cnt = cnt + 1

                    ' The last N-1 entries by name are kept; the new file makes N. Example: N = 5 and 7 files, so indexes 6 to 3 are kept and 2,
                    ' 1, 0 are deleted.
                    If cnt > (mintLogNumber - 1) Then

                        Try

                            File.Delete(strArr(indx))

                        Catch ex As Exception

                            ' Cleaning runs from Open before the writer exists. WriteError
                            ' therefore writes nothing, and a failed delete is skipped silently.
                            WriteError(ex)

                        End Try

                    End If

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Creates a time date prefix
    ''' </summary>
    ''' <returns>The prefix.</returns>
    Private Function CreateDateTimePrefix() As String

        Dim strResult As String = Nothing


        ' With timestamps off, this returns Nothing, which string concatenation treats as empty.
        If mblnTimeDate Then

            strResult = strResult + Format(Now, mstrTimeDateFormat) + ": "

        End If

        Return strResult

    End Function

    ''' <summary>
    ''' Creates a name for the log file.
    ''' </summary>
    ''' <returns>A name based on time and date.</returns>
    Private Function CreateName() As String

        Dim strResult As String = Nothing

        strResult = mstrLoggerNamePrefix

        strResult = strResult + Format(Now, mstrLoggerTimeDateFormat) + "."

        strResult = strResult + mstrLoggerExtension

        Return strResult

    End Function

    ''' <summary>
    ''' Open the log file and starts cleaning the log file folder
    ''' </summary>
    Private Sub Open(ByVal filePath As String)

        Dim objFSO As New Scripting.FileSystemObject

        Dim blnIsOk As Boolean = False

        mstrLoggerPath = filePath

        ' open the log file

        Dim strFileName As String

        ' Open proceeds only if the folder exists or CreateDirectory returns True. Otherwise the
        ' logger stays closed.
        If mobjFileFunctions.ExistsDirectory(mstrLoggerPath) = False Then

            Try

                blnIsOk = mobjFileFunctions.CreateDirectory(mstrLoggerPath)

            Catch ex As Exception

                blnIsOk = False

            End Try

        Else

            blnIsOk = True

        End If

        If blnIsOk Then

            ' The name is built before cleaning. The new file does not exist yet, so it is not
            ' counted among the files kept.
            mstrLoggerName = CreateName()

            Try

                ' clean extra Log files
                CleanLogDirectory()

            Catch ex As Exception

                ' If cleaning throws, no file is opened and the logger stays closed.
                Return

            End Try

            ' NormPath adds a trailing backslash only if one is missing: "Logs" becomes "Logs\",
            ' and "Logs\" stays the same.
            strFileName = NormPath(mstrLoggerPath) + mstrLoggerName

            Try

                ' StreamWriter(path) creates the file or overwrites an existing one. If it throws,
                ' mstwWriter stays Nothing and the logger stays closed.
                mstwWriter = New System.IO.StreamWriter(strFileName)

            Catch ex As Exception

            End Try

            If mstwWriter IsNot Nothing Then

                mstwWriter.AutoFlush = True

                ' Set only here, after the writer exists. Every write method checks this flag
                ' first.
                mblnIsOpen = True

            End If

        End If

    End Sub

    Private Function NormPath(ByVal Path As String) As String
        Dim strResult As String = Nothing
        If Right(Path, 1) <> "\" Then
            strResult = Path + "\"
        Else
            strResult = Path
        End If
        Return strResult
    End Function


End Class
