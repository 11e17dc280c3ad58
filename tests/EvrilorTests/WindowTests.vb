Imports Evrilor.LNS.CyneTra
Imports Xunit

''' <summary>
''' The CyneTra window's commands as a user gives them from the network-tool start: save and open a
''' configuration file, print preview, parameter copy, about box and info page, language choice and
''' the device's documentation.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' The folder of the test assembly, where the language files and the help PDF are looked up
    ''' beside the program.
    ''' </summary>
    Private Shared ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(WindowTests).Assembly.Location)

    Private Shared Function Main(ByVal form As Form) As frmMain
        ' DirectCast throws InvalidCastException if the step's form is not the main window, so a
        ' step aimed at the wrong window fails loudly.
        Return DirectCast(form, frmMain)
    End Function

    ''' <summary>Types the file name into the (Mono) file dialog and presses its button.</summary>
    Private Shared Function ChooseFile(ByVal fileName As String, ByVal button As String) As Action(Of Form)
        Return Sub(form)
                   ' The exact-type check skips classes derived from ComboBox. DropDown picks the
                   ' editable box, so the first such box is the file-name field.
                   ProgramDriver.AllControls(form).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   ProgramDriver.Answer(button)(form)
               End Sub
    End Function

    ''' <summary>The texts of the nodes, joined.</summary>
    Private Shared Function NodeTexts(ByVal nodes As TreeNodeCollection) As String
        ' An empty collection gives an empty string, which the caption test rejects with
        ' Assert.NotEmpty.
        Return String.Join("|", nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Function

    <Fact>
    Public Sub SaveAndOpen_ValuesComeBackAsPendingChanges_AnotherModelsFileIsRefused()
        Dim strDatabase As String = ProgramDriver.CopySample()
        Dim strFolder As String = Path.GetDirectoryName(strDatabase)
        Dim strSaved As String = Path.Combine(strFolder, "saved.tcf")
        Dim decBypass As Decimal
        Dim clrBypass As Color
        ' The steps run in this order. Save to saved.tcf and confirm its message. Derive two files
        ' from it and open the one with another model's ID, which is refused. Open the one with a
        ' new bypass time and confirm it loaded. Read the control, then close the window and
        ' answer No to the unwritten-changes question.
        Dim strSeen As String = ProgramDriver.RunProgram({strDatabase, "sxca 1"},
            Sub(form) Main(form).tsmiSave.PerformClick(),
            ChooseFile(strSaved, "Save"),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            Sub(form)
                Dim strContent As String = File.ReadAllText(strSaved)
                ' Keeping the following "<" in each search text makes the replacement match the
                ' element's whole value, not a prefix of a longer one.
                File.WriteAllText(Path.Combine(strFolder, "other.tcf"), strContent.Replace("<ProgramId>9FFFAD4600860423<", "<ProgramId>9FFFAD5002040401<"))
                File.WriteAllText(Path.Combine(strFolder, "changed.tcf"), strContent.Replace("<SCPTbypassTime>90<", "<SCPTbypassTime>120<"))
                Main(form).tsmiOpen.PerformClick()
            End Sub,
            ChooseFile(Path.Combine(strFolder, "other.tcf"), "Open"),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            Sub(form) Main(form).tsmiOpen.PerformClick(),
            ChooseFile(Path.Combine(strFolder, "changed.tcf"), "Open"),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            Sub(form)
                ' Read while the window is still open, because the steps that follow close it.
                decBypass = Main(form).ctlEvrilorGeneral.nudSCPTbypassTime.Value
                clrBypass = Main(form).ctlEvrilorGeneral.nudSCPTbypassTime.ForeColor
            End Sub,
            ProgramDriver.CloseWindow("frmMain"),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("No"))

        Assert.Contains("The file was saved.", strSeen)
        Assert.Contains("<ProgramId>9FFFAD4600860423</ProgramId>", File.ReadAllText(strSaved))
        ' The refusal message puts the expected and the file's program IDs on separate
        ' vbCr-separated lines.
        Assert.Contains("The file belongs to another device model." & vbCr & "Expected: 9FFFAD4600860423" & vbCr & "File: 9FFFAD5002040401", strSeen)
        Assert.Contains("The file was loaded.", strSeen)
        ' The file's value is shown as a change not yet written: marked, and asked about on closing.
        Assert.Equal(120D, decBypass)
        Assert.Equal(Color.Red, clrBypass)
        Assert.Contains("There are changed values that have not been written to the device.", strSeen)
        ' The database still holds 90 after answering No on closing, so the loaded value reached
        ' only the window, never the device.
        Assert.Contains("Name=""SCPTbypassTime"" Value=""90""", File.ReadAllText(strDatabase))
    End Sub

    <Fact>
    Public Sub Print_PreviewListsTheDeviceAndItsValues()
        Dim strLines As String = Nothing
        Dim intInked As Integer = 0
        ProgramDriver.RunProgram({ProgramDriver.CopySample(), "sxca 1"},
            Sub(form) Main(form).tsmiPrint.PerformClick(),
            Sub(form)
                ' mobjLines is private, so it is read by reflection. Each entry is a label/value
                ' array joined with " = ", so {"Presence key [min]:", "90"} becomes "Presence key
                ' [min]: = 90". The window's text is put in front as the first line.
                Dim objLines = CType(form.GetType().GetField("mobjLines", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), List(Of String()))
                strLines = form.Text & vbLf & String.Join(vbLf, objLines.Select(Function(l) String.Join(" = ", l)))
                ' The pages' pixels just left of the values' column: no label reaches into them.
                Dim objMargins = CType(form.GetType().GetMethod("PageMargins", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing), Printing.Margins)
                For Each bmpPage As Bitmap In ProgramDriver.AllControls(form).OfType(Of PictureBox).Select(Function(p) CType(p.Image, Bitmap))
                    ' The values' column starts 60% into the printable width. Example: an
                    ' 850-pixel page with 100-pixel margins gives 100 + CInt(650 * 0.6) = 490, so
                    ' columns 482 to 488 are scanned.
                    Dim intValues As Integer = objMargins.Left + CInt((bmpPage.Width - objMargins.Left - objMargins.Right) * 0.6)
                    For intY As Integer = 0 To bmpPage.Height - 1
                        For intX As Integer = intValues - 8 To intValues - 2
                            ' A red channel under 128 counts as ink. Any inked pixel in that strip
                            ' means a label ran into the values' column.
                            If bmpPage.GetPixel(intX, intY).R < 128 Then intInked += 1
                        Next
                    Next
                Next
                ' Closes the preview window first; frmMain is then closed by the next step.
                form.Close()
            End Sub,
            ProgramDriver.CloseWindow("frmMain"))

        Assert.StartsWith("Device Parameters", strLines)
        Assert.Contains("Name = sxca 1", strLines)
        Assert.Contains("Program ID = 9FFFAD4600860423", strLines)
        Assert.Contains("Presence key [min]: = 90", strLines)
        Assert.Equal(0, intInked)
    End Sub

    <Fact>
    Public Sub ParameterCopy_WritesTheCheckedParametersToTheSecondDevice()
        Dim strDatabase As String = ProgramDriver.CopySample()
        ' On the source: the node object's presence key and Switch1's NV send interval.
        Dim objDatabase As XDocument = XDocument.Load(strDatabase)
        ' XML axis properties: "..." searches all descendants and ".@Name" reads an attribute. The
        ' source device is edited on disk before the program starts.
        Dim objSource As XElement = objDatabase...<AppDevice>.First(Function(d) d.@Name = "sxca 1")
        ' Both edits use values the test then looks for on sxca 2, so finding them there shows
        ' they were copied from sxca 1.
        objSource...<ConfigProperty>.First(Function(p) p.@Name = "SCPTbypassTime").@Value = "45"
        objSource...<LonMarkObject>.First(Function(o) o.@Name = "Switch1").<ConfigProperty>.First(Function(p) p.@Name = "SCPTmaxSendTime").@Value = "120.0"
        objDatabase.Save(strDatabase)
        Dim strLog As String = Nothing
        Dim strSeen As String = ProgramDriver.RunProgram({strDatabase, "sxca 1"},
            Sub(form) Main(form).tsmiParameterCopy.PerformClick(),
            Sub(form)
                ' Checks every parameter and every target device before the copy is started.
                ProgramDriver.Find(Of Button)(form, "btnParameterAll").PerformClick()
                ProgramDriver.Find(Of Button)(form, "btnDeviceAll").PerformClick()
            End Sub,
            Sub(form) ProgramDriver.Find(Of Button)(form, "btnStartProcess").PerformClick(),
            ProgramDriver.Answer("Yes"),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            Sub(form)
                ' The log is read before the copy window closes, since it is gone afterwards.
                strLog = ProgramDriver.Find(Of RichTextBox)(form, "rtbLog").Text
                form.Close()
            End Sub,
            ProgramDriver.CloseWindow("frmMain"))

        Assert.Contains("Copying finished.", strSeen)
        Assert.Contains("Writing SCPTbypassTime = 45", strLog)
        ' Reloading the file shows what the copy actually wrote into the second device's entries.
        Dim objTarget As XElement = XDocument.Load(strDatabase)...<AppDevice>.First(Function(d) d.@Name = "sxca 2")
        Assert.Equal("45", objTarget...<ConfigProperty>.First(Function(p) p.@Name = "SCPTbypassTime").@Value)
        Assert.Equal("120.0", objTarget...<LonMarkObject>.First(Function(o) o.@Name = "Switch1").<ConfigProperty>.First(Function(p) p.@Name = "SCPTmaxSendTime").@Value)
    End Sub

    ''' <summary>
    ''' Each family's copy entries take their captions from the page tree as InitTreeViews trimmed it:
    ''' the node-object pages offered for copy are its first nodes, in order.
    ''' </summary>
    <Theory>
    <InlineData("Thanos SCC")>
    <InlineData("Thanos Brarenex")>
    <InlineData("SCC 2DI 2O")>
    Public Sub ParameterCopy_CaptionsFollowTheTrimmedPageTree(ByVal device As String)
        Dim strPages As String = Nothing
        Dim strCopied As String = Nothing
        ProgramDriver.RunProgram({ProgramDriver.CopySample(), device},
            Sub(form)
                strPages = NodeTexts(Main(form).tvwNodeObject.Nodes)
                Main(form).tsmiParameterCopy.PerformClick()
            End Sub,
            Sub(form)
                ' The copy window's parameter tree nests the node-object captions two levels below
                ' its first node.
                strCopied = NodeTexts(ProgramDriver.Find(Of TreeView)(form, "tvwParameter").Nodes(0).Nodes(0).Nodes)
                form.Close()
            End Sub,
            Sub(form) form.Dispose())

        Assert.NotEmpty(strCopied)
        ' xUnit's StartsWith takes the expected prefix first, so the page list must begin with the
        ' copy captions, in the same order.
        Assert.StartsWith(strCopied, strPages)
    End Sub

    <Fact>
    Public Sub AboutBoxAndInfoPage_ShowTheProgramAndItsVersion()
        Dim strInfo As String = Nothing
        Dim strSeen As String = ProgramDriver.RunProgram({ProgramDriver.CopySample(), "Thanos SCC"},
            Sub(form) Main(form).tsmiAbout.PerformClick(),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            Sub(form)
                ' A click on the out bar's last header, the Info page.
                Dim objBar As Control = Main(form).outbarObjects
                ' OnMouseClick is protected, so it is invoked by reflection. The point 10 pixels
                ' above the bar's bottom edge lands on its last header.
                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objBar, {New MouseEventArgs(MouseButtons.Left, 1, 10, objBar.Height - 10, 0)})
                Dim pnlTop As Control = ProgramDriver.Find(Of Panel)(form, "pnlTop")
                ' Records whether the top panel is visible, then the texts of all its controls,
                ' separated by "|".
                strInfo = pnlTop.Visible & "|" & String.Join("|", ProgramDriver.AllControls(pnlTop).Select(Function(c) c.Text))
            End Sub,
            Sub(form) form.Dispose())

        ' The expected version comes from the built assembly, so the test follows any version
        ' change.
        Dim strVersion As String = GetType(frmMain).Assembly.GetName().Version.ToString()
        Assert.StartsWith("About CyneTra|", strSeen)
        Assert.Contains("CyneTra LNS plug-in" & vbCrLf & "Version " & strVersion, strSeen)
        Assert.StartsWith("True|", strInfo)
        Assert.Contains("CyneTra LNS plug-in" & vbCrLf & "Version " & strVersion, strInfo)
        Assert.Contains("www.evrilor.com", strInfo)
    End Sub

    <Fact>
    Public Sub Language_MenuListsTheLoadedLanguages_TheChoiceIsUsedAtTheNextStart()
        Dim strFile As String = Path.Combine(ProgramFolder, "language", "Testlanguage.mlrf")
        ' Saved so the Finally block can put the user's language setting back.
        Dim intLanguage As Integer = Evrilor.LNS.My.Settings.Language
        Dim strMenu As String = Nothing
        ' A second language: the English file under another LCID, names and window title.
        File.WriteAllText(strFile, File.ReadAllText(Path.Combine(ProgramFolder, "language", "English.mlrf")) _
            .Replace("<LCID>1033</LCID>", "<LCID>1031</LCID>").Replace("English</", "Testsprache</") _
            .Replace("<DefaultFlag>true</DefaultFlag>", "<DefaultFlag>false</DefaultFlag>").Replace("<Text>CyneTra - %1</Text>", "<Text>CyneTra (Test) - %1</Text>"))
        ' Clearing the loaded language makes the next start read the language folder again,
        ' including the file just written.
        Evrilor.LNS.modDefinitions.gclsLanguage = Nothing
        Try
            Dim strSeen As String = ProgramDriver.RunProgram({ProgramDriver.CopySample(), "sxca 1"},
                Sub(form)
                    strMenu = String.Join("|", Main(form).tsmiLanguages.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                    ' Choosing the test language only stores the choice; the confirming message is
                    ' recorded in the next steps.
                    Main(form).tsmiLanguages.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "Testsprache").PerformClick()
                End Sub,
                AddressOf ProgramDriver.RecordTexts,
                ProgramDriver.Answer("OK"),
                Sub(form) form.Dispose())
            Assert.Equal("English|Testsprache", strMenu)
            Assert.Contains("The new language is used the next time the plug-in is started.", strSeen)
            ' The stored choice is the LCID written into the test file.
            Assert.Equal(1031, Evrilor.LNS.My.Settings.Language)

            ' Cleared again so the second start loads the languages anew and applies the stored
            ' choice.
            Evrilor.LNS.modDefinitions.gclsLanguage = Nothing
            strSeen = ProgramDriver.RunProgram({ProgramDriver.CopySample(), "sxca 1"},
                AddressOf ProgramDriver.RecordTexts,
                Sub(form) form.Dispose())
            ' The test file's title template, with %1 replaced by the device name, shows the new
            ' language is active.
            Assert.StartsWith("CyneTra (Test) - sxca 1|", strSeen)
        Finally
            ' Removes the extra language file, restores and saves the previous setting, and clears
            ' the loaded language so later tests start as before.
            File.Delete(strFile)
            Evrilor.LNS.My.Settings.Language = intLanguage
            Evrilor.LNS.My.Settings.Save()
            Evrilor.LNS.modDefinitions.gclsLanguage = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub Documentation_TheTemplatesHelpFileShipsBesideTheProgram()
        Dim strHelp As String = Nothing
        ProgramDriver.RunProgram({ProgramDriver.CopySample(), "SCC 4DI"},
            Sub(form)
                ' mobjDevice is private and read by reflection. Its Help value is the file name of
                ' the device's documentation.
                strHelp = CType(form.GetType().GetField("mobjDevice", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), Evrilor.LNS.Device).Help
                ' Without a PDF viewer (Mono) the command's own error path shows its message.
                Main(form).tsmiDocumentation.PerformClick()
            End Sub,
            ProgramDriver.Answer("OK"),
            ProgramDriver.CloseWindow("frmMain"))

        Assert.Equal("07_scc_4di_1033.pdf", strHelp)
        ' A PDF file begins with the text "%PDF", so this checks that a real document ships beside
        ' the program.
        Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(ProgramFolder, strHelp)))
    End Sub

End Class
