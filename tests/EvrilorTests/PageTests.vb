Imports Xunit
Imports Evrilor.LNS.CyneTra

''' <summary>The device pages and the window's read, write, mark and close commands, from the network-tool start.</summary>
Public Class PageTests

    Private Shared Function Main() As frmMain
        Return Application.OpenForms.OfType(Of frmMain)().First()
    End Function

    ''' <summary>Runs the network-tool start on the device; returns the copied database file.</summary>
    Private Shared Function Run(ByVal device As String, ParamArray steps As Action(Of Form)()) As String
        Dim strDatabase As String = ProgramDriver.CopySample()
        ProgramDriver.RunProgram({strDatabase, device}, steps)
        Return File.ReadAllText(strDatabase)
    End Function

    Private Shared Function Click(ByVal item As Func(Of frmMain, ToolStripMenuItem)) As Action(Of Form)
        Return Sub(form) item(Main()).PerformClick()
    End Function

    ''' <summary>Backlight values of the Thanos display page: 80 and 5 on the sample device.</summary>
    Private Shared Function Backlight(ByVal active As Decimal, ByVal inactive As Decimal) As Action(Of Form)
        Return Sub(form)
                   Main().ctlThanosDisplay.nudUCPTbacklightMax0.Value = active
                   Main().ctlThanosDisplay.nudUCPTbacklightMin0.Value = inactive
               End Sub
    End Function

    <Theory>
    <InlineData("sxca 1", "ctlEvrilorGeneral")>
    <InlineData("Thanos SCC", "ctlThanosDisplay")>
    <InlineData("Thanos Brarenex", "ctlThanosBrarenexDisplay")>
    <InlineData("SCC 2DI 2O", "ctlWRF07Keys")>
    Public Sub Family_OpensWithTheDeviceValuesAndNoChange(ByVal device As String, ByVal firstPage As String)
        Dim blnChanged As Boolean = True
        Dim strVisible As String = Nothing
        Dim strShown As String = Nothing
        Run(device,
            Sub(form)
                blnChanged = Main().CheckForRequiredUpdates()
                strVisible = String.Join(",", Main().pnlControls.Controls.Cast(Of Control).Where(Function(c) c.Visible).Select(Function(c) c.Name))
                With Main()
                    strShown = .ctlEvrilorGeneral.cboUCPTfanSpdStages.Text & "|" & .ctlThanosDisplay.nudUCPTbacklightMax0.Text & "|" & .ctlThanosBrarenexDisplay.nudUCPTdisplayTime.Text & "|" & .ctlWRF07Keys.cboUCPTdiConfig0Byte1Function.Text &
                        "|" & .ctlThanosCommon.lblMgmtModeText.Text & "|" & .ctlEvrilorTempSettings.lblMgmtModeText.Text
                End With
            End Sub,
            ProgramDriver.CloseWindow("frmMain"))
        Assert.False(blnChanged)
        ' Only the selected node's page shows: no page of a sensor the device lacks lies over it.
        Assert.Equal(firstPage, strVisible)
        Select Case firstPage
            Case "ctlEvrilorGeneral"
                Assert.StartsWith("3 ", strShown.Split("|"c)(0) & " ")
                ' A page that shows the management mode's text unformatted.
                Assert.Equal("On-net: changes are written to the device", strShown.Split("|"c)(5))
            Case "ctlThanosDisplay"
                Assert.Equal("80", strShown.Split("|"c)(1))
                ' The general page keeps the state that the window gave it.
                Assert.Equal("On-net:" & vbCrLf & "changes are written to the device", strShown.Split("|"c)(4))
            Case "ctlThanosBrarenexDisplay" : Assert.Equal("30", strShown.Split("|"c)(2))
            Case Else : Assert.Equal("Dimmer", strShown.Split("|"c)(3))
        End Select
    End Sub

    <Fact>
    Public Sub ReadAll_ShowsTheDeviceValuesAgain()
        Dim strShown As String = Nothing
        Run("Thanos SCC", Backlight(70, 10),
            Click(Function(f) f.tsmiRead),
            ProgramDriver.Answer("No"),
            Sub(form) strShown = Main().ctlThanosDisplay.nudUCPTbacklightMax0.Text & "/" & Main().ctlThanosDisplay.nudUCPTbacklightMin0.Text & "/" & Main().CheckForRequiredUpdates(),
            ProgramDriver.CloseWindow("frmMain"))
        Assert.Equal("80/5/False", strShown)
    End Sub

    <Fact>
    Public Sub WriteChanged_WritesTheChangesAndUnmarksThem_AndOffersWriteAllWithoutChanges()
        Dim strColor As String = Nothing
        Dim strOffer As New Text.StringBuilder
        Dim strContent As String = Run("Thanos SCC", Backlight(70, 10),
            Click(Function(f) f.tsmiWrite),
            Sub(form) strColor = Main().ctlThanosDisplay.nudUCPTbacklightMax0.ForeColor.Name,
            Click(Function(f) f.tsmiWrite),
            Sub(form) strOffer.Append(form.GetType().Name),
            ProgramDriver.Answer("No"),
            Sub(form) Main().Dispose())
        Assert.Contains("<ConfigProperty Name=""UCPTbacklightMax"" Value=""70"" />", strContent)
        Assert.Contains("<ConfigProperty Name=""UCPTbacklightMin"" Value=""10"" />", strContent)
        Assert.Equal(SystemColors.WindowText.Name, strColor)
        Assert.NotEqual("frmMain", strOffer.ToString())
    End Sub

    ''' <summary>Write all leaves no change behind, also on the 07 pages that write the controller's CPs beside the room controller pages; the busy window is still open with its full gauge when the wait cursor goes.</summary>
    <Theory>
    <InlineData("Thanos SCC", "UCPTbacklightMax"" Value=""70")>
    <InlineData("SCC 2DI 2O", "SCPTmaxSendTime"" Value=""120")>
    Public Sub WriteAll_WritesEveryValue(ByVal device As String, ByVal written As String)
        Dim blnChanged As Boolean = True
        Dim strBusy As String = Nothing
        Dim strContent As String = Run(device, Backlight(70, 10),
            Sub(form) Main().ctlWRF07OccupSensor.nudSCPTmaxSendTime.Value = 120,
            Sub(form) AddHandler Main().CursorChanged, Sub() strBusy = String.Join(",", Application.OpenForms.OfType(Of Evrilor.LNS.frmBusy)().Select(Function(f) f.Visible & "/" & f.Value & "/" & f.lblMessage.Text)),
            Click(Function(f) f.tsmiWriteAll),
            Sub(form) blnChanged = Main().CheckForRequiredUpdates(),
            Sub(form) Main().Dispose())
        Assert.Contains("<ConfigProperty Name=""" & written & """ />", strContent)
        Assert.False(blnChanged)
        ' Each step adds its share: the gauge ends near full, not far past it.
        Assert.Matches("^True/(9[0-9]|10[0-4])/Writing all parameters", strBusy)
    End Sub

    ''' <summary>A value written from a 07 page also reaches the controller page the family runs unseen, so no change is left behind.</summary>
    <Fact>
    Public Sub WriteChanged_On07Page_LeavesNoChange()
        Dim blnChanged As Boolean = True
        Dim strContent As String = Run("SCC 2DI 2O",
            Sub(form) Main().ctlWRF07TempSettings.nudSCPTminSendTime.Value = 12.5D,
            Click(Function(f) f.tsmiWrite),
            Sub(form) blnChanged = Main().CheckForRequiredUpdates(),
            Sub(form) Main().Dispose())
        Assert.Contains("<ConfigProperty Name=""SCPTminSendTime"" Value=""12.5"" />", strContent)
        Assert.False(blnChanged)
    End Sub

    ''' <summary>The 07 fan page shows every field of the device's fan timing, so a write sends them back unchanged.</summary>
    <Fact>
    Public Sub Open07FanPage_ShowsEveryFanTimingField()
        Dim strDatabase As String = ProgramDriver.CopySample()
        File.WriteAllText(strDatabase, File.ReadAllText(strDatabase).Replace("0.0;0.0;30.0;0.0", "5.0;10.0;30.0;20.0"))
        Dim decShown As Decimal() = Nothing
        ProgramDriver.RunProgram({strDatabase, "SCC 2DI 2O"},
            Sub(form)
                With Main().ctlWRF07FanSettings
                    decShown = {.nudUCPTfanTimingLeadTime.Value, .nudUCPTfanTimingFollowUpTime.Value, .nudUCPTfanTimingMinOnTime.Value, .nudUCPTfanTimingMinOffTime.Value}
                End With
            End Sub,
            Sub(form) Main().Dispose())
        Assert.Equal({5D, 10D, 30D, 20D}, decShown)
    End Sub

    <Fact>
    Public Sub Mark_AChangedFieldTurnsRedAndBack()
        Dim strColors As String = Nothing
        Run("Thanos SCC", Backlight(70, 5),
            Sub(form) strColors = Main().ctlThanosDisplay.nudUCPTbacklightMax0.ForeColor.Name & "/" & Main().ctlThanosDisplay.nudUCPTbacklightMin0.ForeColor.Name,
            Backlight(80, 5),
            Sub(form) strColors &= "/" & Main().ctlThanosDisplay.nudUCPTbacklightMax0.ForeColor.Name,
            ProgramDriver.CloseWindow("frmMain"))
        Assert.Equal("Red/" & SystemColors.WindowText.Name & "/" & SystemColors.WindowText.Name, strColors)
    End Sub

    <Fact>
    Public Sub Close_WithChangesAsks_CancelKeepsTheWindow_YesWrites()
        Dim blnOpen As Boolean = False
        Dim strSeen As String = Run("sxca 1",
            Sub(form)
                Main().ctlEvrilorGeneral.nudSCPTbypassTime.Value = 45
                Main().ctlEvrilorGeneral.nudUCPTspMinValue.Value = -2.5D
            End Sub,
            ProgramDriver.CloseWindow("frmMain"),
            ProgramDriver.Answer("Cancel"),
            Sub(form) blnOpen = Main().Visible,
            ProgramDriver.CloseWindow("frmMain"),
            ProgramDriver.Answer("Yes"))
        Assert.True(blnOpen)
        Assert.Contains("<ConfigProperty Name=""SCPTbypassTime"" Value=""45"" />", strSeen)
        ' Written in the format the page compares with, so the field is not marked again.
        Assert.Contains("<ConfigProperty Name=""UCPTspMinValue"" Value=""-2.50"" />", strSeen)
    End Sub

    ''' <summary>The window's place and size, kept on closing, come back at the next start.</summary>
    <Fact>
    Public Sub Close_KeepsPlaceAndSize_ForTheNextStart()
        Dim strBounds As String = Nothing
        Run("sxca 1", Sub(form) Main().Bounds = New Rectangle(60, 50, 700, 560), ProgramDriver.CloseWindow("frmMain"))
        Run("sxca 1", Sub(form) strBounds = Main().Bounds.ToString(), ProgramDriver.CloseWindow("frmMain"))
        Assert.Equal(New Rectangle(60, 50, 700, 560).ToString(), strBounds)
    End Sub

End Class
