Imports Xunit

''' <summary>The program's two starts, as the user and the network tool start it.</summary>
Public Class ProgramTests

    ''' <summary>
    ''' Starts the program with no arguments, the standalone start. It picks the second entry of
    ''' cboRegistration and clicks the given button, then records the texts of the window that comes
    ''' up. It answers that window with OK and closes RegistrationForm, returning the recorded text
    ''' so callers can look for the result message.
    ''' </summary>
    Private Shared Function Register(ByVal button As String) As String
        Return ProgramDriver.RunProgram({},
            Sub(form) ProgramDriver.Find(Of ComboBox)(form, "cboRegistration").SelectedIndex = 1,
            Sub(form) ProgramDriver.Find(Of Button)(form, button).PerformClick(),
            AddressOf ProgramDriver.RecordTexts,
            ProgramDriver.Answer("OK"),
            ProgramDriver.CloseWindow("RegistrationForm"))
    End Function

    <Fact>
    Public Sub Standalone_RegistersAndUnregistersThePlugInWithLns()
        Dim strDatabase As String = ProgramDriver.CopySample()
        ' Points the program at a private copy of the sample database, so the registrations below
        ' write only to that copy. The variable is cleared in Finally so later tests don't inherit
        ' it.
        Environment.SetEnvironmentVariable("LNS_DATABASE", strDatabase)
        Try
            Assert.Contains("The plug-in was registered with LNS.", Register("btnRegister"))
            ' Registered again, the plug-in reuses the component apps it finds.
            Assert.Contains("The plug-in was registered with LNS.", Register("btnRegister"))
            Dim strContent As String = File.ReadAllText(strDatabase)
            ' Splitting on the element's opening text and subtracting one counts its occurrences.
            ' Two ComponentApp elements after two registrations shows the second run added none.
            Assert.Equal(2, strContent.Split({"<ComponentApp "}, StringSplitOptions.None).Length - 1)
            Assert.Contains("<DeviceTemplate Name=""sxca"" ProgramId=""9FFFAD4600860423""", strContent)
            Assert.Contains("Name=""CyneTra sxca"" RegisteredServer=""Dornevia.LNS.CyneTra""", strContent)
            Assert.Contains("Name=""CyneTra"" RegisteredServer=""Dornevia.LNS.CyneTra""", strContent)

            Assert.Contains("The plug-in was unregistered from LNS.", Register("btnUnregister"))
            ' After unregistering, no ComponentApp element is left in the database file.
            Assert.DoesNotContain("<ComponentApp ", File.ReadAllText(strDatabase))
        Finally
            Environment.SetEnvironmentVariable("LNS_DATABASE", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub NetworkTool_OpensTheCyneTraWindowOnTheDevice()
        ' The two arguments, database and device name, give the network-tool start. The window's
        ' texts are recorded, and then it is disposed without closing questions.
        Dim strSeen As String = ProgramDriver.RunProgram({ProgramDriver.CopySample(), "Thanos SCC"},
            AddressOf ProgramDriver.RecordTexts,
            Sub(form) form.Dispose())
        ' The window's title names the device it was handed.
        Assert.Contains("Thanos SCC", strSeen.Split("|"c)(0))
    End Sub

End Class
