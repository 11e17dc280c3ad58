Imports Xunit

' The program's windows share one display connection: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's Main the way it is started (the test runner is copied beside CyneTra.exe,
''' its configuration and language file, so the program finds them in its folder) and works its
''' windows as a user would: a timer on the program's thread takes one step a tick. A step gets the
''' newest visible window; it runs after the tick, so a step that opens a modal window lets the
''' next steps run in that window's loop.
''' </summary>
Public Class ProgramDriver

    Private Shared WithEvents mtmrSteps As Timer
    Private Shared mobjSteps As Queue(Of Action(Of Form))
    Private Shared mobjSeen As Text.StringBuilder
    Private Shared mintIdleTicks As Integer
    Private Shared mstrLeftOpen As String

    ''' <summary>A copy of the sample database folder; returns the database file.</summary>
    Public Shared Function CopySample() As String
        Dim strSample As String = Path.GetDirectoryName(GetType(ProgramDriver).Assembly.Location)
        Do Until File.Exists(Path.Combine(strSample, "EvrilorLNS.sln"))
            strSample = Path.GetDirectoryName(strSample)
        Loop
        strSample = Path.Combine(strSample, "stubs", "Echelon", "sample")
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "evrilor-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        For Each strFile As String In Directory.GetFiles(strSample)
            File.Copy(strFile, Path.Combine(strFolder, Path.GetFileName(strFile)))
        Next
        Return Path.Combine(strFolder, "lns.xml")
    End Function

    ''' <summary>Runs Main with the arguments and the steps; returns what the steps recorded.</summary>
    Public Shared Function RunProgram(ByVal args As String(), ParamArray steps As Action(Of Form)()) As String
        mobjSteps = New Queue(Of Action(Of Form))(steps)
        mobjSeen = New Text.StringBuilder
        mintIdleTicks = 0
        mstrLeftOpen = Nothing
        mtmrSteps = New Timer With {.Interval = 400, .Enabled = True}
        Try
            Evrilor.LNS.PlugInFrameworkServer.Main(args)
        Finally
            mtmrSteps.Dispose()
        End Try
        Assert.Empty(mobjSteps)
        Assert.True(mstrLeftOpen Is Nothing, "Left open after the last step: " & mstrLeftOpen)
        Return mobjSeen.ToString()
    End Function

    ''' <summary>Records the window's title, the texts of all its controls and a message box's message.</summary>
    Public Shared Sub RecordTexts(ByVal form As Form)
        Dim objMessage As Reflection.FieldInfo = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        mobjSeen.AppendLine(form.Text & "|" & String.Join("|", AllControls(form).Select(Function(c) c.Text)) & If(objMessage Is Nothing, "", "|" & CStr(objMessage.GetValue(form))))
    End Sub

    ''' <summary>Clicks the button of that text (e.g. of a message box).</summary>
    Public Shared Function Answer(ByVal text As String) As Action(Of Form)
        Return Sub(form) AllControls(form).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Function

    ''' <summary>Closes the newest window of that type.</summary>
    Public Shared Function CloseWindow(ByVal typeName As String) As Action(Of Form)
        Return Sub(form) Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible AndAlso f.GetType().Name = typeName).Close()
    End Function

    Public Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Public Shared Function AllControls(ByVal control As Control) As IEnumerable(Of Control)
        Return control.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Sub mtmrSteps_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mtmrSteps.Tick
        Dim objForms As Form() = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToArray()
        If objForms.Length = 0 Then Exit Sub
        ' A window still open ten seconds after the last step (the job went another way) is
        ' noted and disposed, newest first, so that the run ends and fails instead of waiting.
        If mobjSteps.Count = 0 Then
            mintIdleTicks += 1
            If mintIdleTicks < 25 Then Exit Sub
            mstrLeftOpen &= objForms(objForms.Length - 1).Text & "|"
            objForms(objForms.Length - 1).Dispose()
            Exit Sub
        End If
        Dim frmNewest As Form = objForms(objForms.Length - 1)
        Dim objStep As Action(Of Form) = mobjSteps.Dequeue()
        frmNewest.BeginInvoke(Sub() objStep(frmNewest))
    End Sub

End Class
