' Runs the main plugin window's events. Load docks the tree views and restores the saved window
' size and place, fitted to the screen's working area. It then hosts two settings panels and an
' embedded about panel, and ends by calling InitializeView. Outbar page clicks select the first
' node of that page's tree and replay the node-click handler, and node clicks go to the
' SelectControl_ methods. Menu items raise About, Save, Open and ParameterCopy events for the host
' to handle, and every settings control's ValueChanged leads to CheckForRequiredUpdates.
Imports Evrilor.LNS.CyneTra.modDefinitions
Imports Evrilor.General.Basic
Imports Evrilor.General.Dialogs

Namespace CyneTra
Partial Friend Class frmMain
    Inherits Echelon.LNS.Plugin.PluginFormBase

    '#Region "EventHandlers"
    '#End Region

#Region "Globals"

#End Region

#Region "Private Variables"

    Private mblnInitTreeViews As Boolean = False
    Private mintInitTreeViews As Integer = 0
    ''' <summary>
    ''' Item counts for sensors, transmitters, switches, open loops, LEDs and submenus. Both
    ''' constructors store them and then pass them to InitializeSensorsTransmitters.
    ''' </summary>
    Private mintSensorCount As Integer = 0
    Private mintTransmitterCount As Integer = 0
    Private mintSwitchCount As Integer = 0
    Private mintOpenLoopCount As Integer = 0
    Private mintLedCount As Integer = 0
    Private mintSubMenueCount As Integer = 0

#End Region

#Region "Form designer code"

    ''' <summary>
    ''' Field initialisers run after MyBase.New and before the rest of the constructor body, so
    ''' these controls exist before InitializeComponent. All but ctlThanosCommon get this form in
    ''' their constructor. Each one's ValueChanged is handled by ctl_ValueChanged below.
    ''' </summary>
    Friend WithEvents ctlThanosCommon As New ctlThanosCommon()
    Friend WithEvents ctlEvrilorGeneral As New ctlEvrilorGeneral(Me)
    Friend WithEvents ctlThanosMessageSettings As New ctlThanosMessageSettings(Me)
    Friend WithEvents ctlEvrilorFanSettings As New ctlEvrilorFanSettings(Me)
    Friend WithEvents ctlEvrilorControlSettings As New ctlEvrilorControlSettings(Me)
    Friend WithEvents ctlEvrilorcoolSettings As New ctlEvrilorcoolSettings(Me)
    Friend WithEvents ctlEvrilorOccupSettings As New ctlEvrilorOccupSettings(Me)
    Friend WithEvents ctlEvrilorHeatSettings As New ctlEvrilorHeatSettings(Me)
    Friend WithEvents ctlEvrilorSetptSettings As New ctlEvrilorSetptSettings(Me)
    Friend WithEvents ctlEvrilorTempSettings As New ctlEvrilorTempSettings(Me)
    Friend WithEvents ctlThanosKey As New ctlThanosKey(Me)
    Friend WithEvents ctlEvrilorKeySettings As New ctlEvrilorKeySettings(Me)
    Friend WithEvents ctlThanosDisplay As New ctlThanosDisplay(Me)
    Friend WithEvents ctlWRF07Keys As New ctlWRF07Keys(Me)
    Friend WithEvents ctlWRF07OccupSettings As New ctlWRF07OccupSettings(Me)
    Friend WithEvents ctlWRF07OccupSensor As New ctlWRF07OccupSensor(Me)
    Friend WithEvents ctlWRF07SetptSettings As New ctlWRF07SetptSettings(Me)
    Friend WithEvents ctlWRF07TempSettings As New ctlWRF07TempSettings(Me)
    Friend WithEvents ctlWRF07ControlSettings As New ctlWRF07ControlSettings(Me)
    Friend WithEvents ctlWRF07HeatSettings As New ctlWRF07HeatSettings(Me)
    Friend WithEvents ctlWRF07CoolSettings As New ctlWRF07CoolSettings(Me)
    Friend WithEvents ctlWRF07FanSettings As New ctlWRF07FanSettings(Me)
    Friend WithEvents ctlWRF07Outputs As New ctlWRF07Outputs(Me)
    Friend WithEvents ctlThanosBrarenexCommon As New ctlThanosBrarenexCommon(Me)
    Friend WithEvents ctlThanosBrarenexDisplay As New ctlThanosBrarenexDisplay(Me)
    Friend WithEvents ctlThanosBrarenexKey As New ctlThanosBrarenexKey(Me)
    Friend WithEvents ctlThanosBrarenexKeySettings As New ctlThanosBrarenexKeySettings(Me)
    Friend WithEvents ctlThanosBrarenexTempSettings As New ctlThanosBrarenexTempSettings(Me)

    ''' <summary>
    ''' Load docks this plain white panel across pnlOutBar and brings it to the front. While it is
    ''' visible, it covers whatever else the outbar panel holds.
    ''' </summary>
    Friend pnlBlancket As New Panel()

#End Region

#Region "Form events"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objSize As New Size
        Dim intCounter As Integer = 0
        Dim objParentNode As TreeNode = Nothing

        'definere alle treeviews
        tvwControl.Dock = DockStyle.Fill
        tvwLeds.Dock = DockStyle.Fill
        tvwMain.Dock = DockStyle.Fill
        tvwNodeObject.Dock = DockStyle.Fill
        tvwOpenLoops.Dock = DockStyle.Fill
        tvwSensors.Dock = DockStyle.Fill
        tvwSubMenues.Dock = DockStyle.Fill
        tvwSwitchs.Dock = DockStyle.Fill
        tvwTransmitters.Dock = DockStyle.Fill
        tvwOccupancy.Dock = DockStyle.Fill

        ' The panel is added before BringToFront because z-order only applies among a parent's
        ' child controls.
        pnlOutBar.Controls.Add(pnlBlancket)
        pnlBlancket.BackColor = Color.White
        pnlBlancket.Dock = DockStyle.Fill
        pnlBlancket.BringToFront()

        With My.Computer.Screen

            ' Size is clamped before location because the location checks below use the clamped
            ' size. For example, a saved 1600x1000 on a 1280x1024 working area becomes 1280x1000.
            objSize = My.Settings.frmMain_Size

            If objSize.Width > .WorkingArea.Size.Width Then
                objSize.Width = .WorkingArea.Size.Width
            End If

            If objSize.Height > .WorkingArea.Size.Height Then
                objSize.Height = .WorkingArea.Size.Height
            End If


            ' Negative coordinates are raised to 0. A window that would run past the right or
            ' bottom edge is then shifted back by its size. With X=500, width 1280 and area width
            ' 1280, 500+1280 is more than 1280, so X becomes 0. Only the working area's size is
            ' compared, so its origin is treated as 0,0.
            Dim objLocation As Point = My.Settings.frmMain_Location

            If objLocation.X < 0 Then objLocation.X = 0
            If objLocation.Y < 0 Then objLocation.Y = 0

            If objLocation.X + objSize.Width > .WorkingArea.Size.Width Then
                objLocation.X = .WorkingArea.Size.Width - objSize.Width
            End If

            If objLocation.Y + objSize.Height > .WorkingArea.Size.Height Then
                objLocation.Y = .WorkingArea.Size.Height - objSize.Height
            End If

            Me.Size = objSize
            ' The saved place stands: Mono would centre the window after Load (.NET centres before).
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = objLocation

            ' A window saved while minimised reopens as Normal. Any other saved state, such as
            ' Maximized, is restored as it was.
            If My.Settings.frmMain_WindowState <> FormWindowState.Minimized Then Me.WindowState = My.Settings.frmMain_WindowState Else Me.WindowState = FormWindowState.Normal

        End With

        ' Only these two panels are placed in pnlControls and given language text here, using the
        ' "DorveLio.frmMain." key prefix. The remaining settings controls are only docked below,
        ' so they fill whatever container they are later added to.
        pnlControls.Controls.Add(ctlEvrilorGeneral)
        gclsLanguage.LoadLanguageToControls(ctlEvrilorGeneral, "DorveLio.frmMain.", ToolTipControl)
        pnlControls.Controls.Add(ctlThanosCommon)
        gclsLanguage.LoadLanguageToControls(ctlThanosCommon, "DorveLio.frmMain.", ToolTipControl)

        'Docking
        ctlEvrilorGeneral.Dock = DockStyle.Fill
        ctlEvrilorKeySettings.Dock = DockStyle.Fill
        ctlThanosDisplay.Dock = DockStyle.Fill
        ctlThanosKey.Dock = DockStyle.Fill
        ctlEvrilorTempSettings.Dock = DockStyle.Fill
        ctlEvrilorSetptSettings.Dock = DockStyle.Fill
        ctlEvrilorOccupSettings.Dock = DockStyle.Fill
        ctlEvrilorHeatSettings.Dock = DockStyle.Fill
        ctlEvrilorcoolSettings.Dock = DockStyle.Fill
        ctlEvrilorControlSettings.Dock = DockStyle.Fill
        ctlEvrilorFanSettings.Dock = DockStyle.Fill
        ctlThanosMessageSettings.Dock = DockStyle.Fill
        ctlThanosCommon.Dock = DockStyle.Fill

        'WRF07
        ctlWRF07Keys.Dock = DockStyle.Fill
        ctlWRF07OccupSettings.Dock = DockStyle.Fill
        ctlWRF07OccupSensor.Dock = DockStyle.Fill
        ctlWRF07SetptSettings.Dock = DockStyle.Fill
        ctlWRF07TempSettings.Dock = DockStyle.Fill
        ctlWRF07ControlSettings.Dock = DockStyle.Fill
        ctlWRF07HeatSettings.Dock = DockStyle.Fill
        ctlWRF07CoolSettings.Dock = DockStyle.Fill
        ctlWRF07FanSettings.Dock = DockStyle.Fill
        ctlWRF07Outputs.Dock = DockStyle.Fill

        'Thanos Brarenex
        ctlThanosBrarenexCommon.Dock = DockStyle.Fill
        ctlThanosBrarenexDisplay.Dock = DockStyle.Fill
        ctlThanosBrarenexKey.Dock = DockStyle.Fill
        ctlThanosBrarenexKeySettings.Dock = DockStyle.Fill
        ctlThanosBrarenexTempSettings.Dock = DockStyle.Fill

        ctlEvrilorGeneral.MainForm = Me

        ' The about box is built here, and only its pnlTop panel is placed in pnlControls. The
        ' Info page of the outbar shows that panel after hiding the others.
        objEmbeddedAboutBox = New AboutBox

        With objEmbeddedAboutBox
            .InfoTextForeColor = System.Drawing.Color.Black
            .BackgroundImage = Global.Evrilor.LNS.My.Resources.Resources.AboutScreen
            .Text = modDefinitions.GetStringResource("AboutBoxText", False, False)
            ' The executing assembly's version string fills the placeholder in the AboutBoxInfo
            ' text.
            .InfoText = gobjStrings.PlaceHolder(GetStringResource("AboutBoxInfo", True, True), System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString())
            .Url = modDefinitions.GetStringResource("AboutBoxUrl", False, False)
            .UrlText = modDefinitions.GetStringResource("AboutBoxUrlText", False, False)
            .ButtonText = modDefinitions.GetStringResource("AboutBoxButton", False, False)

            pnlControls.Controls.Add(.Form.pnlTop)
        End With

        ' Runs last, after all panels and the about panel have been added and docked.
        Call InitializeView()

    End Sub

#Region "OutBar Events"

    ''' <summary>
    ''' Sets the tree-view flag. Nothing else in this file reads or changes it.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        mblnInitTreeViews = True
    End Sub

    ''' <summary>
    ''' Each of these page clicks clears its tree's selection, and the same pattern repeats for
    ''' transmitters, switches, open loops, LEDs and submenus. PageClick below may then select the
    ''' first node of the same tree.
    ''' </summary>
    Private Sub pgeSensors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeSensors.Click
        tvwSensors.SelectedNode = Nothing
    End Sub

    Private Sub pgeTransmitters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeTransmitters.Click
        tvwTransmitters.SelectedNode = Nothing
    End Sub

    Private Sub pgeSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeSwitch.Click
        tvwSwitchs.SelectedNode = Nothing
    End Sub
    Private Sub pgeOpenLoop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeOpenLoop.Click
        tvwOpenLoops.SelectedNode = Nothing
    End Sub
    Private Sub pgeLed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeLed.Click
        tvwLeds.SelectedNode = Nothing
    End Sub

    Private Sub pgeSubMenue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgeSubMenue.Click
        tvwSubMenues.SelectedNode = Nothing
    End Sub
#End Region

#Region "TreeView Events"

    ''' <summary>
    ''' These node-click handlers pass the clicked node to the matching SelectControl_ method.
    ''' PageClick also calls them directly with a made-up event, so both paths reach the same
    ''' display code.
    ''' </summary>
    Private Sub tvwSensors_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwSensors.NodeMouseClick
        SelectControl_Sensor(e.Node)
    End Sub

    Private Sub tvwTransmitters_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwTransmitters.NodeMouseClick
        SelectControl_Transmitter(e.Node)
    End Sub

    Private Sub tvwSwitchs_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwSwitchs.NodeMouseClick
        SelectControl_Switch(e.Node)
    End Sub

    Private Sub tvwOpenLoops_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwOpenLoops.NodeMouseClick
        SelectControl_OpenLoop(e.Node)
    End Sub

    Private Sub tvwLeds_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwLeds.NodeMouseClick
        SelectControl_Led(e.Node)
    End Sub

    Private Sub tvwSubMenues_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwSubMenues.NodeMouseClick
        SelectControl_SubMenue(e.Node)
    End Sub
#End Region

    ''' <summary>
    ''' Pages are matched by their Name. For pages backed by a tree, the first node is selected, and
    ''' the node-click handler is called with a made-up single left click at 0,0. Opening a page
    ''' therefore shows the same controls as clicking that node. If the tree is empty, nothing
    ''' happens. Pages not listed fall to Case Else, which does nothing.
    ''' </summary>
    Private Sub outbarObjects_PageClick(ByVal sender As Object, ByVal e As C1.Win.C1Command.PageClickEventArgs) Handles outbarObjects.PageClick

        Select Case e.Page.Name
            Case pgeNodeObject.Name
                If tvwNodeObject.Nodes.Count > 0 Then
                    tvwNodeObject.SelectedNode = tvwNodeObject.Nodes(0)
                    tvwNodeObject_NodeMouseClick(tvwNodeObject, New TreeNodeMouseClickEventArgs(tvwNodeObject.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeControl.Name
                If tvwControl.Nodes.Count > 0 Then
                    tvwControl.SelectedNode = tvwControl.Nodes(0)
                    tvwControl_NodeMouseClick(tvwControl, New TreeNodeMouseClickEventArgs(tvwControl.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeSensors.Name
                If tvwSensors.Nodes.Count > 0 Then
                    tvwSensors.SelectedNode = tvwSensors.Nodes(0)
                    tvwSensors_NodeMouseClick(tvwSensors, New TreeNodeMouseClickEventArgs(tvwSensors.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeTransmitters.Name
                If tvwTransmitters.Nodes.Count > 0 Then
                    tvwTransmitters.SelectedNode = tvwTransmitters.Nodes(0)
                    tvwTransmitters_NodeMouseClick(tvwTransmitters, New TreeNodeMouseClickEventArgs(tvwTransmitters.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeSwitch.Name
                If tvwSwitchs.Nodes.Count > 0 Then
                    tvwSwitchs.SelectedNode = tvwSwitchs.Nodes(0)
                    tvwSwitchs_NodeMouseClick(tvwSwitchs, New TreeNodeMouseClickEventArgs(tvwSwitchs.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeOpenLoop.Name
                If tvwOpenLoops.Nodes.Count > 0 Then
                    tvwOpenLoops.SelectedNode = tvwOpenLoops.Nodes(0)
                    tvwOpenLoops_NodeMouseClick(tvwOpenLoops, New TreeNodeMouseClickEventArgs(tvwOpenLoops.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeLed.Name
                If tvwLeds.Nodes.Count > 0 Then
                    tvwLeds.SelectedNode = tvwLeds.Nodes(0)
                    tvwLeds_NodeMouseClick(tvwLeds, New TreeNodeMouseClickEventArgs(tvwLeds.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            ' The occupancy page has no tree to drive it. It hides the other panels and shows the
            ' WRF07 occupancy sensor panel directly.
            Case pgeOccupancy.Name
                Call HideControls()
                ctlWRF07OccupSensor.Visible = True

            Case pgeMain.Name
                If tvwMain.Nodes.Count > 0 Then
                    tvwMain.SelectedNode = tvwMain.Nodes(0)
                    tvwMain_NodeMouseClick(tvwMain, New TreeNodeMouseClickEventArgs(tvwMain.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeSubMenue.Name
                If tvwSubMenues.Nodes.Count > 0 Then
                    tvwSubMenues.SelectedNode = tvwSubMenues.Nodes(0)
                    tvwSubMenues_NodeMouseClick(tvwSubMenues, New TreeNodeMouseClickEventArgs(tvwSubMenues.SelectedNode, MouseButtons.Left, 1, 0, 0))
                End If

            Case pgeInfo.Name
                Call HideControls()
                ' The check matters because objEmbeddedAboutBox is only created in Load, so it is
                ' Nothing if this runs before Load.
                If objEmbeddedAboutBox IsNot Nothing Then
                    objEmbeddedAboutBox.Form.pnlTop.Visible = True
                End If

            Case Else

        End Select


    End Sub

#End Region

#Region "Menue Events"

    ''' <summary>
    ''' These menu items do no work on this form. They raise events so the host that owns the form
    ''' can show the about box, save, open or copy parameters. Exit simply closes the form.
    ''' </summary>
    Private Sub tsmiAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAbout.Click
        RaiseEvent About(Me, New System.EventArgs())

    End Sub

    Private Sub tsmiSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSave.Click
        RaiseEvent Save(Me, New System.EventArgs())
    End Sub

    Private Sub tsmiOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOpen.Click
        RaiseEvent Open(Me, New System.EventArgs())

    End Sub

    Private Sub tsmiParameterCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiParameterCopy.Click
        RaiseEvent ParameterCopy(Me, New System.EventArgs())
    End Sub

    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click
        Me.Close()
    End Sub


    Private Sub tsmiDocumentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDocumentation.Click

        ' Any failure, such as a missing file or no device, is shown to the user in a message.
        Try


            ' The help path is the normalised application directory joined directly with the
            ' device's Help string, so Help must carry the rest of the relative path.
            Process.Start(gobjStrings.NormPath(My.Application.Info.DirectoryPath) & mobjDevice.Help)

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "LanguageHandling"

    ''' <summary>
    ''' The language number is read from the menu item's Tag and saved to settings at once. CInt
    ''' throws if the Tag is missing or not numeric. The open controls are not reloaded here; the
    ''' message only informs the user about the change.
    ''' </summary>
    Private Sub LanguageMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objMenue As ToolStripItem = Nothing

        objMenue = CType(sender, ToolStripMenuItem)
        My.Settings.Language = CInt(objMenue.Tag)
        My.Settings.Save()

        MessageBox.Show(modDefinitions.GetStringResource("frmMain.LanguageChange", False, False), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
#End Region

    ''' <summary>
    ''' One shared handler for the ValueChanged event of each settings control declared above. Any
    ''' edit in any panel therefore triggers CheckForRequiredUpdates once, so the check runs again
    ''' after every value change.
    ''' </summary>
    Private Sub ctl_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlEvrilorGeneral.ValueChanged, _
         ctlEvrilorTempSettings.ValueChanged, ctlEvrilorSetptSettings.ValueChanged, ctlEvrilorOccupSettings.ValueChanged,
         ctlEvrilorHeatSettings.ValueChanged, ctlEvrilorcoolSettings.ValueChanged, ctlEvrilorFanSettings.ValueChanged,
         ctlEvrilorKeySettings.ValueChanged, ctlEvrilorControlSettings.ValueChanged, ctlThanosCommon.ValueChanged,
         ctlThanosDisplay.ValueChanged, ctlThanosKey.ValueChanged,
         ctlWRF07Keys.ValueChanged, ctlWRF07OccupSensor.ValueChanged, ctlWRF07OccupSettings.ValueChanged,
         ctlWRF07ControlSettings.ValueChanged, ctlWRF07CoolSettings.ValueChanged, ctlWRF07FanSettings.ValueChanged,
         ctlWRF07HeatSettings.ValueChanged, ctlWRF07Outputs.ValueChanged, ctlWRF07SetptSettings.ValueChanged, ctlWRF07TempSettings.ValueChanged,
         ctlThanosMessageSettings.ValueChanged,
         ctlThanosBrarenexCommon.ValueChanged, ctlThanosBrarenexDisplay.ValueChanged, ctlThanosBrarenexKey.ValueChanged, ctlThanosBrarenexKeySettings.ValueChanged,
         ctlThanosBrarenexTempSettings.ValueChanged

        CheckForRequiredUpdates()

    End Sub

    ''' <summary>
    ''' Order matters here. Counts are stored and gobjStrings is created before InitializeComponent,
    ''' and InitializeSensorsTransmitters runs only after InitializeComponent has created the
    ''' designer controls.
    ''' </summary>
    Public Sub New(ByVal intSensorCount As Integer, ByVal intTransmitterCount As Integer, ByVal intSwitchCount As Integer, ByVal intOpenLoopCount As Integer, ByVal intLedCount As Integer, ByVal intSubMenueCount As Integer)
        MyBase.New()

        mintSensorCount = intSensorCount
        mintTransmitterCount = intTransmitterCount
        mintSwitchCount = intSwitchCount
        mintOpenLoopCount = intOpenLoopCount
        mintLedCount = intLedCount
        mintSubMenueCount = intSubMenueCount

        gobjStrings = New Evrilor.General.Basic.StringFunctions()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.InitializeSensorsTransmitters(Me, mintSensorCount, mintTransmitterCount, mintSwitchCount, mintOpenLoopCount, mintLedCount, mintSubMenueCount)

    End Sub

    ''' <summary>
    ''' Same as the constructor above, except that the given start position is set before
    ''' InitializeComponent. Load later sets StartPosition to Manual and places the form from the
    ''' saved settings.
    ''' </summary>
    Public Sub New(ByVal intSensorCount As Integer, ByVal intTransmitterCount As Integer, ByVal intSwitchCount As Integer, ByVal intOpenLoopCount As Integer, ByVal intLedCount As Integer, ByVal intSubMenueCount As Integer, ByVal startPosition As FormStartPosition)
        MyBase.New()

        mintSensorCount = intSensorCount
        mintTransmitterCount = intTransmitterCount
        mintSwitchCount = intSwitchCount
        mintOpenLoopCount = intOpenLoopCount
        mintLedCount = intLedCount
        mintSubMenueCount = intSubMenueCount

        gobjStrings = New Evrilor.General.Basic.StringFunctions()

        Me.StartPosition = startPosition
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.InitializeSensorsTransmitters(Me, mintSensorCount, mintTransmitterCount, mintSwitchCount, mintOpenLoopCount, mintLedCount, mintSubMenueCount)

    End Sub



End Class
End Namespace
