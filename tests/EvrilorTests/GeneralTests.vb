Imports Evrilor.General
Imports Evrilor.General.Basic
Imports Xunit

''' <summary>
''' Exercises logging, language files, string and file helpers, and the print preview, using real
''' temporary folders and forms.
''' </summary>
Public Class GeneralTests

    ''' <summary>
    ''' Only builds a unique path and does not create the folder. Callers create it when needed, and
    ''' the directory test relies on it being absent.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N"))
        Return strPath
    End Function

    <Fact>
    Public Sub Logger_WritesToNewFolder_AndKeepsNewestFiles()
        Dim strFolder As String = NewFolder()
        Directory.CreateDirectory(strFolder)
        For intIndex As Integer = 1 To 4
            ' Four old logs, Log_20010101 to Log_20010104. The test expects these names to sort
            ' before the new log's name.
            File.WriteAllText(Path.Combine(strFolder, "Log_2001010" & intIndex & "-000000.log"), "old")
        Next
        ' With a keep count of 3 the two oldest files go, leaving 20010103, 20010104 and the new
        ' log, which the sorted Take(2) checks.
        Dim objLogger As New Logger(strFolder, 3)
        objLogger.WriteLog("first line")
        objLogger.Close()

        Dim strFiles As String() = Directory.GetFiles(strFolder, "Log_*.log").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
        Assert.Equal(3, strFiles.Length)
        Assert.Equal({"Log_20010103-000000.log", "Log_20010104-000000.log"}, strFiles.Take(2).ToArray())
        ' The written line ends with ": first line" after some leading text. LoggerName is the
        ' current file's name within the folder.
        Assert.EndsWith(": first line", File.ReadAllLines(Path.Combine(strFolder, objLogger.LoggerName))(0))

        ' Two missing levels, the random folder and "logs", which the Logger must create. The
        ' backslash separator ties this to Windows paths.
        Dim strNewFolder As String = NewFolder() & "\logs"
        objLogger = New Logger(strNewFolder)
        objLogger.WriteLog("x")
        objLogger.Close()
        Assert.Single(Directory.GetFiles(strNewFolder))
    End Sub

    ''' <summary>
    ''' Saves a language holding a title, a button text with a ¶ mark, a tooltip, and two combo
    ''' entries written as 3 then 1.
    ''' </summary>
    Private Shared Function SaveLanguage(ByVal folder As String, ByVal fileName As String, ByVal guid As String, ByVal major As Byte, ByVal minor As Byte, ByVal lcid As Integer, ByVal englishName As String) As Language
        Dim objLanguage As New Language With {.GUID = guid, .MajorRevision = major, .MinorRevision = minor, .LCID = lcid, .EnglishName = englishName, .Name = englishName}
        objLanguage.Strings.AddItem("Test.frmTest.Text", "Title")
        objLanguage.Strings.AddItem("Test.frmTest.btnOk.Text", "OK¶now")
        objLanguage.Strings.AddItem("Test.frmTest.btnOk.ToolTip", "Press")
        objLanguage.Strings.AddItem("Test.frmTest.cboMode.3", "Three")
        objLanguage.Strings.AddItem("Test.frmTest.cboMode.1", "One")
        Assert.True(New Languages().SaveLanguage(Path.Combine(folder, fileName), objLanguage))
        Return objLanguage
    End Function

    <Fact>
    Public Sub Languages_LoadOnlyMatchingFiles()
        Const strGuid As String = "4A1B8E9C-0000-4000-8000-000000000001"
        Dim strFolder As String = NewFolder()
        Directory.CreateDirectory(strFolder)
        ' Only en.mlrf passes the filter. The others have a foreign GUID, revision 1.0 below the
        ' 1.1 asked for, the unknown LCID 99999, or the wrong extension.
        SaveLanguage(strFolder, "en.mlrf", strGuid, 1, 2, 1033, "English")
        SaveLanguage(strFolder, "guid.mlrf", "other", 1, 2, 1031, "German")
        SaveLanguage(strFolder, "old.mlrf", strGuid, 1, 0, 1036, "French")
        SaveLanguage(strFolder, "lcid.mlrf", strGuid, 2, 0, 99999, "Unknown")
        SaveLanguage(strFolder, "skip.txt", strGuid, 2, 0, 1040, "Italian")

        Dim objLanguages As New Languages With {.FolderPath = strFolder, .FileExtension = "mlrf", .GUID = strGuid, .MajorRevision = 1, .MinorRevision = 1}
        Assert.True(objLanguages.LoadLanguages())
        Assert.Equal({"English"}, objLanguages.Keys.Cast(Of String).ToArray())
        ' The stored text keeps its ¶. It becomes a line break when loaded into a form, as checked
        ' further down.
        Assert.Equal("OK¶now", objLanguages("English").Strings("Test.frmTest.btnOk.Text").Text)

        ' A second file with the same English name is reported (message box) and refused.
        SaveLanguage(strFolder, "en2.mlrf", strGuid, 1, 2, 2057, "English")
        Using tmrClose As New Timer With {.Interval = 200}
            ' While LoadLanguages waits on the message box, each tick calls CloseMessageBoxes.
            AddHandler tmrClose.Tick, Sub() CloseMessageBoxes()
            tmrClose.Start()
            Assert.True(objLanguages.LoadLanguages())
        End Using
        ' The second English file is refused, so the key count stays at one.
        Assert.Single(objLanguages.Keys)

        objLanguages.FolderPath = Path.Combine(strFolder, "missing")
        ' A missing folder makes LoadLanguages return False with no languages left, so earlier
        ' entries are cleared too.
        Assert.False(objLanguages.LoadLanguages())
        Assert.Empty(objLanguages.Keys)
    End Sub

    Private Shared Sub CloseMessageBoxes()
        ' ToArray copies the list first, since closing a form changes OpenForms while it is being
        ' walked.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray()
            frmOpen.Close()
        Next
    End Sub

    <Fact>
    Public Sub Language_LoadLanguageToForm_SetsTextsToolTipsAndItems()
        Dim strFolder As String = NewFolder()
        Directory.CreateDirectory(strFolder)
        Dim objLanguage As Language = SaveLanguage(strFolder, "en.mlrf", "g", 1, 0, 1033, "English")
        Using frmTest As New Form With {.Name = "frmTest"}, tipTest As New ToolTip
            Dim btnOk As New Button With {.Name = "btnOk", .Text = "old"}
            Dim cboMode As New ComboBox With {.Name = "cboMode"}
            Dim pnlInner As New Panel With {.Name = "pnlInner"}
            Dim lblOther As New Label With {.Name = "lblOther", .Text = "kept"}
            pnlInner.Controls.Add(lblOther)
            frmTest.Controls.AddRange({btnOk, cboMode, pnlInner})
            ' Keys are built from the prefix, form name, control name and member, e.g.
            ' "Test.frmTest.btnOk.Text".
            objLanguage.LoadLanguageToForm(frmTest, "Test", tipTest)

            Assert.Equal("Title", frmTest.Text)
            Assert.Equal("OK" & vbCrLf & "now", btnOk.Text)
            Assert.Equal("Press", tipTest.GetToolTip(btnOk))
            ' No string exists for lblOther, so its text stays as set.
            Assert.Equal("kept", lblOther.Text)
            ' Items keep the order of the resource, 3 then 1, and take their value from the key's
            ' last part.
            Assert.Equal({3, 1}, cboMode.Items.Cast(Of ComboBoxItem).Select(Function(i) i.Value).ToArray())
            Assert.Equal("Three", cboMode.Items(0).ToString())
        End Using
    End Sub

    <Fact>
    Public Sub StringFunctions_SplitAndFill()
        Dim objStrings As New StringFunctions
        ' Fields are counted from 1 with ":" as the default separator. An index past the last
        ' field gives Nothing, and 0 gives the first field.
        Assert.Equal("b", objStrings.GetString("a:b:c", 2))
        Assert.Null(objStrings.GetString("a:b:c", 4))
        Assert.Equal("a", objStrings.GetString("a:b:c", 0))
        ' Counting from the back, field 1 of "archive.tar.gz" is "gz" and field 2 is "tar". A text
        ' without the separator is its own field 1.
        Assert.Equal("tar", objStrings.GetStringFromBack("archive.tar.gz", 2, "."))
        Assert.Equal("whole", objStrings.GetStringFromBack("whole", 1, "."))
        ' The leading empty field of a text that starts with the separator.
        Assert.Equal("", objStrings.GetStringFromBack(":a", 2))
        ' A trailing backslash is added only when missing.
        Assert.Equal("C:\a\", objStrings.NormPath("C:\a"))
        Assert.Equal("C:\a\", objStrings.NormPath("C:\a\"))
        ' %1 and %2 take the arguments in order, and %% becomes a single %.
        Assert.Equal("x is 50% of y", objStrings.PlaceHolder("%1 is 50%% of %2", "x", "y"))
    End Sub

    <Fact>
    Public Sub FileFunctions_CreateDirectoryLevelByLevel()
        Dim objFiles As New FileFunctions
        Dim strFolder As String = NewFolder()
        ' Neither the random folder nor "a" exists yet, so three levels are created.
        Assert.True(objFiles.CreateDirectory(strFolder & "\a\b"))
        Assert.True(Directory.Exists(Path.Combine(strFolder, "a", "b")))
        Assert.True(objFiles.ExistsDirectory(strFolder & "\a"))
        File.WriteAllText(Path.Combine(strFolder, "a", "report.v2.txt"), "12345")
        Dim objInfo As FileFunctions.FSOFileInfoStruc = objFiles.GetFSOFileInfo(Path.Combine(strFolder, "a", "report.v2.txt"))
        Assert.Equal("txt", objInfo.Extension)
        ' Only the last dot splits name and extension, so "report.v2.txt" gives "report.v2" and
        ' "txt".
        Assert.Equal("report.v2", objInfo.PureName)
        Assert.Equal(5L, objInfo.Size)
        ' The 5-byte file passes with 4 and fails with 5, so it must be larger than the given
        ' number of bytes.
        Assert.True(objFiles.ExistsFile(Path.Combine(strFolder, "a", "report.v2.txt"), 4))
        Assert.False(objFiles.ExistsFile(Path.Combine(strFolder, "a", "report.v2.txt"), 5))
    End Sub

    <Fact>
    Public Sub PrintPreview_DrawsDeviceInformationOnPages()
        Dim objInfo As New DeviceInformation("Room 1", "01 02 03 04 05 06", "9F:FF:FF:00:00:00:00:01", "Net/Floor 1")
        ' 120 rows are more than one page holds, so the preview has to break onto further pages.
        For intIndex As Integer = 1 To 120
            objInfo.Parameters.Add(New Value("Node", "Group", "", "nciValue" & intIndex, CStr(intIndex)))
        Next
        Using frmTest As New frmPreview(objInfo)
            Dim objPages As List(Of Bitmap) = frmTest.RenderPages()
            Assert.True(objPages.Count > 1)
            ' Something is drawn inside the margins of the last page.
            Dim bmpLast As Bitmap = objPages(objPages.Count - 1)
            Dim blnInk As Boolean = False
            ' Every second pixel in x 100 to 400 and y 100 to 300 is tested, and a red value below
            ' 128 counts as ink.
            For intY As Integer = 100 To 300 Step 2
                For intX As Integer = 100 To 400 Step 2
                    If bmpLast.GetPixel(intX, intY).R < 128 Then blnInk = True
                Next
            Next
            Assert.True(blnInk)
        End Using
    End Sub

End Class
