Option Explicit On
Imports System.IO
Imports System.Math
Imports Scripting

''' <summary>
''' File and folder helpers built partly on the Scripting FileSystemObject and partly on System.IO.
''' ExistsFile, ExistsDirectory, CreateDirectory and GetFileSize catch exceptions and report failure
''' as False or 0.
''' </summary>
Public Class FileFunctions

#Region "Class specific private declarations"
    Private mStringFunctions As New StringFunctions

    ''' <summary>
    ''' Snapshot of one file, filled by GetFSOFileInfo. Dates, ShortName and Size come from the
    ''' FileSystemObject; Directory and Name come from FileInfo.
    ''' </summary>
    Public Structure FSOFileInfoStruc
        Dim Path As String
        Dim LastAccess As Date
        Dim LastModified As Date
        Dim Created As Date
        Dim ShortName As String
        Dim Size As Long
        Dim Directory As String
        Dim Name As String
        Dim Extension As String
        Dim PureName As String
    End Structure
#End Region

#Region "Class methods"
    ''' <summary>
    ''' returns a collection of FileAttributes
    ''' </summary>
    ''' <param name="FilePath">The path to get the Attributes for</param>
    ''' <returns>returns a FSOFileInfoStruc structure
    ''' </returns>
    ''' <remarks>
    ''' </remarks>
    Public Function GetFSOFileInfo(ByVal filePath As String) As FSOFileInfoStruc

        ' Nothing is caught in this method, so an invalid path, or a file GetFile cannot find,
        ' raises to the caller.
        Dim lobjFSO As New FileSystemObjectClass
        Dim lobjFile As Scripting.File
        Dim lstrFileInfoStruc As New FSOFileInfoStruc
        Dim lobjFileInfo As FileInfo = Nothing

        'first we need to get the FileInfoObject
        lobjFileInfo = New FileInfo(filePath)

        'get the File object from FSO
        lobjFile = lobjFSO.GetFile(filePath)

        ' read all properties from the file object and put into return structure
        lstrFileInfoStruc.Path = lobjFile.Path
        lstrFileInfoStruc.LastAccess = lobjFile.DateLastAccessed
        lstrFileInfoStruc.LastModified = lobjFile.DateLastModified
        lstrFileInfoStruc.Created = lobjFile.DateCreated
        lstrFileInfoStruc.ShortName = lobjFile.ShortName
        lstrFileInfoStruc.Size = lobjFile.Size
        lstrFileInfoStruc.Directory = lobjFileInfo.DirectoryName
        lstrFileInfoStruc.Name = lobjFileInfo.Name
        ' Only the text after the last dot counts as the extension, so "report.v2.txt" gives
        ' Extension "txt".
        If Microsoft.VisualBasic.InStr(lobjFileInfo.Name, ".") > 0 Then
            lstrFileInfoStruc.Extension = mStringFunctions.GetStringFromBack(lobjFileInfo.Name, 1, ".")
            ' The extra 1 also removes the dot, so "report.v2.txt" gives PureName "report.v2".
            lstrFileInfoStruc.PureName = Microsoft.VisualBasic.Left(lstrFileInfoStruc.Name, Microsoft.VisualBasic.Len(lstrFileInfoStruc.Name) - Microsoft.VisualBasic.Len(lstrFileInfoStruc.Extension) - 1)
        Else
            lstrFileInfoStruc.Extension = ""
            lstrFileInfoStruc.PureName = lstrFileInfoStruc.Name
        End If

        Return (lstrFileInfoStruc)

    End Function

    ''' <summary>
    ''' returns the path of the windows directory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function GetWinDir() As String

        ' The Windows folder is taken to be the parent of the system directory.
        Dim lstrSystemDirectory As String = Environment.SystemDirectory
        Dim lstrWinDir As String
        Dim lobjSystemDirectoryInfo As New DirectoryInfo(lstrSystemDirectory)

        ' A DirectoryInfo obtained through Parent returns only the folder name from ToString, so
        ' the drive root is prepended next. "C:\Windows\System32" gives "Windows", then
        ' "C:\Windows". This holds only while that folder sits directly under the root.
        lstrWinDir = lobjSystemDirectoryInfo.Parent.ToString()
        lstrWinDir = lobjSystemDirectoryInfo.Root.ToString & lstrWinDir
        Return (lstrWinDir)
    End Function

    ''' <summary>
    ''' return the path of the Program Files directory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function GetProgramPath() As String

        ' GetFolderPath returns an empty string, not an exception, when the folder does not exist
        ' on this system. The other GetFolderPath wrappers below behave the same way.
        Return (Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles))
    End Function

    ''' <summary>
    ''' return the path of the Windows System directory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function GetSystemPath() As String

        Return (Environment.SystemDirectory)
    End Function

    ''' <summary>
    ''' return the path of the Windows Favorites directory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFavoritesPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.Favorites))
    End Function

    ''' <summary>
    ''' return the path of the Windows Common Program Files
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCommonProgPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles))
    End Function

    ''' <summary>
    ''' return the path of the Windows "My Computer" folder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMyComputerPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.MyComputer))
    End Function

    ''' <summary>
    ''' return the path of the Windows Common Application Data
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCommonAppPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
    End Function

    ''' <summary>
    ''' return the path of the Internet Explorer cache
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetIECachePath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.InternetCache))
    End Function

    ''' <summary>
    ''' return the path of the Windows Application Data
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetApplicationDataPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
    End Function

    ''' <summary>
    ''' return the path of the Windows Cookies directory
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCookiePath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.Cookies))
    End Function

    ''' <summary>
    ''' return the path of the Windows Desktop
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDesktopPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
    End Function

    ''' <summary>
    ''' return the path of the Windows Local Application Data
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetLocalAppDataPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
    End Function

    ''' <summary>
    ''' return the path of the Windows "My Documents" folder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPersonalPath() As String

        Return (Environment.GetFolderPath(Environment.SpecialFolder.Personal))
    End Function

    ''' <summary>
    ''' return the path of the user's temp folder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPersonalTempPath() As String

        ' Unlike the GetFolderPath wrappers, SpecialDirectories members throw when the folder
        ' cannot be resolved.
        Return (My.Computer.FileSystem.SpecialDirectories.Temp)
    End Function

    ''' <summary>
    ''' return the path of the Windows "My Music" folder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPersonalMusicPath() As String

        Return (My.Computer.FileSystem.SpecialDirectories.MyMusic)
    End Function

    ''' <summary>
    ''' return the path of the Windows "My Pictures" folder
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPersonalPicturePath() As String

        Return (My.Computer.FileSystem.SpecialDirectories.MyPictures)
    End Function

    ''' <summary>
    ''' checks if a file exists and is larger than the minimum size
    ''' </summary>
    ''' <param name="FilePath">The File to be checked</param>
    ''' <param name="minSize">The minimum File Size</param>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function ExistsFile(ByVal filePath As String, Optional ByVal minSize As Long = -1) As Boolean
        ' FileInfo rejects Nothing, empty or malformed paths with an exception. Those exceptions
        ' are swallowed and reported as False.
        Dim lfleFile As FileInfo = Nothing

        ExistsFile = False
        Try
            lfleFile = New FileInfo(filePath)
        Catch Exception As Exception
        End Try
        If lfleFile Is Nothing Then
            ExistsFile = False
        Else
            If lfleFile.Exists = True Then
                ' The comparison is strict. The default -1 accepts empty files, 0 requires at
                ' least one byte, and 100 requires 101 bytes or more.
                If lfleFile.Length > minSize Then
                    ExistsFile = True
                Else
                    ExistsFile = False
                End If
            Else
                ExistsFile = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks if a directory exists
    ''' </summary>
    ''' <param name="directoryPath">the path to be checked</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExistsDirectory(ByVal directoryPath As String) As Boolean

        ' A path that DirectoryInfo rejects is reported as missing (False) instead of raising.
        Dim ldirDirectory As DirectoryInfo = Nothing

        ExistsDirectory = False
        Try
            ldirDirectory = New DirectoryInfo(directoryPath)
        Catch Exception As Exception
        End Try
        If ldirDirectory Is Nothing Then
            ExistsDirectory = False
        Else
            If ldirDirectory.Exists = True Then
                ExistsDirectory = True
            Else
                ExistsDirectory = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Creates a directory level by level
    ''' </summary>
    ''' <param name="FilePath">the path to be created</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateDirectory(ByVal directoryPath As String) As Boolean

        ' Builds the path one segment at a time. "D:\data\in" checks drive "D:\", then creates
        ' "D:\data\" and "D:\data\in\" where they are missing. Returns False when the drive is
        ' absent or any FileSystemObject call throws; folders made before that point remain.
        Dim ldirDirectory As DirectoryInfo = Nothing
        Dim lblnCreateDirectoryResult As Boolean = False
        Dim lobjFSO As New FileSystemObjectClass
        Dim lintLevel As Integer = 1
        Dim lstrActualLevelDirectory As String
        Dim lstrLevelDirectory As String
        ' This is a Boolean failure flag; True makes the function return False.
        Dim llngResult As Boolean = False

        lstrLevelDirectory = Nothing
        lstrActualLevelDirectory = Nothing
        llngResult = False

        Do
            lstrLevelDirectory = mStringFunctions.GetString(directoryPath, lintLevel, "\")
            ' An empty first segment means there is no drive to check.
            If lintLevel = 1 AndAlso lstrLevelDirectory = Nothing Then
                llngResult = True
                Exit Do
            End If
            ' VB compares an empty string equal to Nothing. An empty segment, such as the one
            ' after a trailing "\", therefore ends the walk just like running past the last
            ' segment.
            If lstrLevelDirectory <> Nothing Then
                lstrActualLevelDirectory = lstrActualLevelDirectory & lstrLevelDirectory + "\"
                ' The first segment is never created, only checked as a drive.
                If lintLevel = 1 Then
                    Try
                        If lobjFSO.DriveExists(lstrActualLevelDirectory) = False Then
                            llngResult = True
                            Exit Do
                        End If
                    Catch Exception As Exception
                        llngResult = True
                        Exit Do
                    End Try
                Else
                    Try
                        If lobjFSO.FolderExists(lstrActualLevelDirectory) = False Then
                            ' Existing levels are left alone, so calling this on a path that
                            ' already exists succeeds without changing anything.
                            lobjFSO.CreateFolder(lstrActualLevelDirectory)
                        End If
                    Catch Exception As Exception
                        llngResult = True
                        Exit Do
                    End Try
                End If
                lintLevel = lintLevel + 1
            End If
        Loop Until lstrLevelDirectory = Nothing
        If llngResult Then
            Return (False)
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' returns the File Size of the Specified file
    ''' </summary>
    ''' <param name="FilePath">the file to get the size for</param>
    ''' <param name="unit">the sizeunit to be used (bytes, kbytes etc.)</param>
    ''' <returns>long value with the required size or 0
    ''' (0 in case of an invalid path or if the file itself
    ''' does not exist.
    ''' <remarks>
    ''' </remarks>
    Public Function GetFileSize(ByVal filePath As String, Optional ByVal sizeUnit As enmFileSizeUnit = enmFileSizeUnit.FileSizeUnitBytes) As Long
        ' Any failure, including a missing file, leaves the size at 0. A result of 0 therefore
        ' covers both empty and unreadable files.
        Dim lfleFile As FileInfo = Nothing
        Dim llngFileSize As Long = 0

        Try
            lfleFile = New FileInfo(filePath)
            llngFileSize = lfleFile.Length
        Catch Exception As Exception
        End Try
        If llngFileSize > 0 Then
            Select Case sizeUnit
                Case enmFileSizeUnit.FileSizeUnitkBytes
                    ' CLng rounds to nearest, with halves to even. 1536 bytes gives 2 kB, 2560
                    ' gives 2, and 512 bytes or fewer give 0. The MB and GB cases round the same
                    ' way.
                    llngFileSize = (CLng((llngFileSize / 1024)))
                Case enmFileSizeUnit.FileSizeUnitMBytes
                    llngFileSize = (CLng((llngFileSize / 1024 ^ 2)))
                Case enmFileSizeUnit.FileSizeUnitGBytes
                    llngFileSize = (CLng((llngFileSize / 1024 ^ 3)))
            End Select
        End If
        Return (llngFileSize)
    End Function

    ''' <summary>
    ''' function to reads the contents of a file and put it into
    ''' a byte array. The function provides just the byte array. 
    ''' </summary>
    ''' <param name="FilePath">Path to the file to be read</param>
    ''' <returns>byte array or nothing if failed</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function LoadFileToByteArray(ByVal filePath As String) As Byte()
        ' Returns Nothing when the file cannot be opened or its size comes back as 0.
        Dim lfst_FileToLoad As FileStream = Nothing
        Dim llng_FileLength As Long = 0
        Dim larr_ReturnData() As Byte
        Dim lblnErrorOccured As Boolean = False

        ' this statement will load the file itself
        Try
            lfst_FileToLoad = New FileStream(filePath, FileMode.Open, FileAccess.Read)
        Catch Exception As Exception
            lblnErrorOccured = True
        End Try
        If lfst_FileToLoad Is Nothing Then
        Else
            Try
                'if the file size was obtained successfully, we can start to prepare
                'for loading of binary data. The size is required as the file won't
                'be loaded to an arbitrary array length. The file is always loaded
                'completely in order to maintain the original file length.
                llng_FileLength = GetFileSize(filePath)
            Catch Exception As Exception
                lblnErrorOccured = True
            End Try
            If Not llng_FileLength > 0 Then
                lblnErrorOccured = True
                lfst_FileToLoad.Close()
                Return (Nothing)
            End If

            ' CInt limits this to Integer.MaxValue bytes; a longer file throws OverflowException
            ' to the caller.
            ReDim larr_ReturnData(CInt(llng_FileLength) - 1)

            ' A failure while reading is swallowed, and the array is returned regardless.
            Try
                'load the file into the data array
                lfst_FileToLoad.Read(larr_ReturnData, 0, CInt(llng_FileLength))
            Catch Exception As Exception
                lblnErrorOccured = True
            Finally
                'close (well - it is not unloaded - but close!)
                lfst_FileToLoad.Close()
            End Try
            Return larr_ReturnData
        End If
    End Function
#End Region

End Class

''' <summary>
''' Each unit step is a factor of 1024; GetFileSize divides by 1024 raised to the step.
''' </summary>
Public Enum enmFileSizeUnit As Short
    FileSizeUnitBytes = 0
    FileSizeUnitkBytes = 1
    FileSizeUnitMBytes = 2
    FileSizeUnitGBytes = 3
End Enum
