Imports System.Drawing.Printing

''' <summary>
''' Print preview of a device's information and its values. The pages are drawn onto bitmaps by the
''' same code that prints them, so the preview needs no printer. Margins, orientation, paper and
''' the window's place come from My.Settings; the texts from the keys
''' "CyneTramain.frmPreview.C1PrintPreview.*" of the language.
''' </summary>
Public Class frmPreview

    ''' <summary>
    ''' The device whose data is shown. It is set once by the constructor and read again by
    ''' StartDocument each time a document starts.
    ''' </summary>
    Private mobjDeviceInformation As DeviceInformation
    ' The lines still to draw while pages are made, and the page number.
    Private mobjLines As List(Of String())
    ''' <summary>
    ''' The index in mobjLines of the next line to draw. It survives between DrawPage calls, so each
    ''' page continues where the last one stopped.
    ''' </summary>
    Private mintNextLine As Integer
    ''' <summary>
    ''' Counts the pages drawn so far and feeds the page number in the footer. StartDocument sets it
    ''' back to zero.
    ''' </summary>
    Private mintPage As Integer

    Public Sub New(ByVal deviceInformation As DeviceInformation)
        InitializeComponent()
        mobjDeviceInformation = deviceInformation
    End Sub

    ''' <summary>Shows the pages in this window, modal to the main form.</summary>
    Public Sub ShowPreview(ByRef mainForm As System.Windows.Forms.Form, ByRef language As Language)
        ' Replaces the program-wide shared language object before any text below is looked up.
        gclsLanguage = language
        Me.Text = GetStringResource("Title")
        tsbPrint.Text = GetStringResource("Print")
        If Not mainForm Is Nothing Then Me.Icon = mainForm.Icon

        ' The window's place and state are read from the settings that frmPreview_FormClosing
        ' stores.
        Me.Location = My.Settings.frmPreview_Location
        Me.Size = My.Settings.frmPreview_Size
        Me.WindowState = My.Settings.frmPreview_WindowState

        ' The pages are rendered once, before the window opens, and each bitmap becomes one
        ' picture in the flow panel.
        For Each bmpPage As Bitmap In RenderPages()
            flpPages.Controls.Add(New PictureBox With {.Image = bmpPage, .Size = bmpPage.Size, .BackColor = Color.White})
        Next
        ' Counts the panel's controls, which the loop above fills with one picture per page.
        tslPages.Text = GetStringResource("Pages") & " " & flpPages.Controls.Count

        Me.ShowDialog(mainForm)
    End Sub

    ''' <summary>Draws every page onto a bitmap of the paper's size (1/100 inch = 1 pixel).</summary>
    Public Function RenderPages() As List(Of Bitmap)
        Dim objPages As New List(Of Bitmap)
        Dim objPaper As PaperSize = FindPaperSize(My.Settings.PaperKind)
        Dim objMargins As Margins = PageMargins()
        ' Landscape swaps the paper's sides. For example, the A4 fallback of 827 by 1169 becomes
        ' 1169 wide and 827 high.
        Dim intWidth As Integer = If(My.Settings.Landscape, objPaper.Height, objPaper.Width)
        Dim intHeight As Integer = If(My.Settings.Landscape, objPaper.Width, objPaper.Height)
        Dim objBounds As New Rectangle(0, 0, intWidth, intHeight)
        ' For example, Letter (850 by 1100) with every margin at 100 gives the rectangle 100, 100,
        ' 650, 900.
        Dim objMarginBounds As New Rectangle(objMargins.Left, objMargins.Top, intWidth - objMargins.Left - objMargins.Right, intHeight - objMargins.Top - objMargins.Bottom)
        Dim objArgs As PrintPageEventArgs

        ' Resetting the lines and counters here means a render never continues from where an
        ' earlier render or print stopped.
        StartDocument()
        ' The loop body runs at least once, so a document with no lines still gives one page with
        ' its title and page number.
        Do
            Dim bmpPage As New Bitmap(intWidth, intHeight)
            Using objGraphics As Graphics = Graphics.FromImage(bmpPage)
                objGraphics.Clear(Color.White)
                ' The arguments are built by hand with no page settings. DrawPage reads only
                ' Graphics and MarginBounds, and it sets HasMorePages itself.
                objArgs = New PrintPageEventArgs(objGraphics, objMarginBounds, objBounds, Nothing)
                DrawPage(objArgs)
            End Using
            objPages.Add(bmpPage)
        Loop While objArgs.HasMorePages
        Return objPages
    End Function

    Private Function PageMargins() As Margins
        Return New Margins(My.Settings.LeftMargin.ToHundredthsOfInch, My.Settings.RightMargin.ToHundredthsOfInch, My.Settings.TopMargin.ToHundredthsOfInch, My.Settings.BottomMargin.ToHundredthsOfInch)
    End Function

    ''' <summary>The paper of that kind, from the printers' list or, where there is none, the standard sizes.</summary>
    Private Function FindPaperSize(ByVal kind As PaperKind) As PaperSize
        ' The printer's paper list is searched only when some printer is installed. Otherwise, or
        ' when no entry matches, the fixed sizes below are used.
        If PrinterSettings.InstalledPrinters.Count > 0 Then
            For Each objSize As PaperSize In pdDocument.PrinterSettings.PaperSizes
                If objSize.Kind = kind Then Return objSize
            Next
        End If
        ' Sizes are in hundredths of an inch, so Letter is 8.5 by 11 inches. Any other kind
        ' becomes A4, so the returned kind can differ from the requested one.
        Select Case kind
            Case PaperKind.Letter : Return New PaperSize(kind.ToString, 850, 1100)
            Case PaperKind.Legal : Return New PaperSize(kind.ToString, 850, 1400)
            Case PaperKind.A3 : Return New PaperSize(kind.ToString, 1169, 1654)
            Case PaperKind.A5 : Return New PaperSize(kind.ToString, 583, 827)
            Case Else : Return New PaperSize(PaperKind.A4.ToString, 827, 1169)
        End Select
    End Function

    ''' <summary>Lists the lines of the document: the device's information, then its inputs, outputs and parameters.</summary>
    Private Sub StartDocument()
        mobjLines = New List(Of String())
        mintNextLine = 0
        mintPage = 0
        ' The four fixed label and value lines come first, then one section each for inputs,
        ' outputs and parameters.
        With mobjDeviceInformation
            mobjLines.Add(New String() {GetStringResource("Name"), .Name})
            mobjLines.Add(New String() {GetStringResource("NeuronId"), .NeuronId})
            mobjLines.Add(New String() {GetStringResource("ProgramId"), .ProgramId})
            mobjLines.Add(New String() {GetStringResource("SubsystemPath"), .SubsystemPath})
            AddValues(GetStringResource("Inputs"), .Inputs)
            AddValues(GetStringResource("Outputs"), .Outputs)
            AddValues(GetStringResource("Parameters"), .Parameters)
        End With
    End Sub

    Private Sub AddValues(ByVal heading As String, ByVal values As Values)
        ' An empty collection adds neither the blank line nor the heading.
        If values.Count = 0 Then Exit Sub
        ' A one-element line is drawn across the full width. An empty string gives a blank gap
        ' before the heading.
        mobjLines.Add(New String() {""})
        mobjLines.Add(New String() {heading})
        For intIndex As Integer = 0 To values.Count - 1
            With values(intIndex)
                ' The label joins only the name parts that are not empty. For example, "A", "",
                ' "", "C" gives "A / C". The value is the second element.
                mobjLines.Add(New String() {String.Join(" / ", New String() {.ObjectName, .GroupName, .SubGroupName, .VariableName}.Where(Function(s) Not String.IsNullOrEmpty(s))), .Value})
            End With
        Next
    End Sub

    ''' <summary>Draws one page of lines inside the margins; says whether more pages follow.</summary>
    Private Sub DrawPage(ByVal e As PrintPageEventArgs)
        Dim objBounds As Rectangle = e.MarginBounds
        Dim sngY As Single = objBounds.Top
        mintPage += 1
        Using fntTitle As New Font("Arial", 14, FontStyle.Bold), fntText As New Font("Arial", 9)
            Dim sngLine As Single = fntText.GetHeight(e.Graphics)
            e.Graphics.DrawString(GetStringResource("Title"), fntTitle, Brushes.Black, objBounds.Left, sngY)
            sngY += fntTitle.GetHeight(e.Graphics) * 1.5!
            ' A line is started only if it ends at least one line height above the bottom margin,
            ' which keeps room for the page number.
            Do While mintNextLine < mobjLines.Count AndAlso sngY + sngLine <= objBounds.Bottom - sngLine
                Dim strLine As String() = mobjLines(mintNextLine)
                ' A label wraps inside its column, which ends a gap before the value's column.
                Dim sngWidth As Single = If(strLine.Length > 1, objBounds.Width * 0.6! - 10, objBounds.Width)
                ' The row is one line tall, or taller when the label wraps.
                Dim sngHeight As Single = Math.Max(sngLine, e.Graphics.MeasureString(strLine(0), fntText, CInt(sngWidth)).Height)
                e.Graphics.DrawString(strLine(0), fntText, Brushes.Black, New RectangleF(objBounds.Left, sngY, sngWidth, sngHeight))
                If strLine.Length > 1 Then e.Graphics.DrawString(strLine(1), fntText, Brushes.Black, objBounds.Left + objBounds.Width * 0.6!, sngY)
                sngY += sngHeight
                mintNextLine += 1
            Loop
            e.Graphics.DrawString(GetStringResource("Page") & " " & mintPage, fntText, Brushes.Black, objBounds.Left, objBounds.Bottom - sngLine)
        End Using
        ' This flag ends the loop in RenderPages and tells the print document whether to ask for
        ' another page.
        e.HasMorePages = mintNextLine < mobjLines.Count
    End Sub

    Private Sub pdDocument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles pdDocument.BeginPrint
        ' Printing restarts from the first line, whatever page the preview reached.
        StartDocument()
    End Sub

    Private Sub pdDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pdDocument.PrintPage
        DrawPage(e)
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbPrint.Click
        Using dlgPrint As New System.Windows.Forms.PrintDialog
            dlgPrint.Document = pdDocument
            ' The printed document gets the same orientation, paper and margins that the preview
            ' drew with.
            pdDocument.DefaultPageSettings.Landscape = My.Settings.Landscape
            pdDocument.DefaultPageSettings.PaperSize = FindPaperSize(My.Settings.PaperKind)
            pdDocument.DefaultPageSettings.Margins = PageMargins()
            If dlgPrint.ShowDialog(Me) = DialogResult.OK Then pdDocument.Print()
        End Using
    End Sub

    Private Sub frmPreview_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' As in frmMain, the location and size are saved only in the Normal state, while the
        ' window state is always saved.
        My.Settings.frmPreview_WindowState = Me.WindowState
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.frmPreview_Location = Me.Location
            My.Settings.frmPreview_Size = Me.Size
        End If
        My.Settings.Save()
    End Sub

End Class
