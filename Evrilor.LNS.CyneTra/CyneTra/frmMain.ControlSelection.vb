' Builds and switches the settings pages of the main form. InitializeSensorsTransmitters creates
' one settings control for each sensor, transmitter, switch, open loop, LED and sub menu. It adds
' each control to pnlControls and links it to a tree node through the node's Tag, then adds the
' designer-declared pages to the same panel. Tree clicks go through the SelectControl methods.
' Each of these first calls HideControls, then shows one page, picked either by node index and
' mobjDevice.TvwDevice or by the node's Tag. The menu handlers raise command events for read,
' write, write-all, print and closing, and the two write handlers force both monitoring boxes on
' for the duration of the write.
Imports System.Runtime.InteropServices
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin

Namespace CyneTra
Partial Friend Class frmMain
    Inherits PluginFormBase

#Region "Variables"
#End Region

#Region "Controls"
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Six loops follow the same pattern, one per kind of repeated page. A count of zero or less
    ''' skips its loop, because For 0 To -1 runs no times. The fixed pages are added to the panel
    ''' only after all the generated ones.
    ''' </summary>
    Private Sub InitializeSensorsTransmitters(ByRef formMain As frmMain, ByVal sensorCount As Integer, ByVal transmitterCount As Integer, ByVal SwitchCount As Integer, ByVal OpenLoopCount As Integer, ByVal LedCount As Integer, ByVal SubMenueCount As Integer)
        ' The one index variable is reused by every loop; each For statement resets it to 0.
        Dim index As Integer = 0
        Dim node As TreeNode = Nothing

        For index = 0 To sensorCount - 1
            Dim ctl As ctlEvrilorSensorSettings = Nothing
            ' Each page receives the form reference, so the new control can reach back to the form
            ' that created it.
            ctl = New ctlEvrilorSensorSettings(formMain)
            ' The control is added to the panel before it is styled. With Dock set to Fill, the
            ' docking layout sizes it to the whole panel, so the Location and Size below do not
            ' decide where it finally shows.
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                ' For example, index 0 gives x = 8 + 1*104 = 112 and index 1 gives 216, so the
                ' steps equal the 104-pixel width set below.
                .Location = New Point(8 + ((index + 1) * 104), 8)
                ' The index suffix keeps names distinct within the panel, for example
                ' ctlEvrilorSensorSettings0 and ctlEvrilorSensorSettings1.
                .Name = "ctlEvrilorSensorSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                ' Every generated page starts visible. Only a later HideControls call leaves just
                ' the selected page showing.
                .Visible = True
            End With

            ' The node text carries the same index as the control name, for example Sensor0 for
            ' ctlEvrilorSensorSettings0. The Tag is the only link from node to page:
            ' SelectControl_Sensor and HideControls read it back with DirectCast, so it must keep
            ' holding this exact control type.
            node = formMain.tvwSensors.Nodes.Add("Sensor" & index)
            ' Sensor nodes use image 2, while transmitter, switch, open loop, LED and sub menu
            ' nodes all use image 3.
            node.ImageIndex = 2
            node.SelectedImageIndex = 2
            node.Tag = ctl

            ' All six kinds of generated page report to the same ctl_ValueChanged handler, so that
            ' handler receives events from several control types.
            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' Transmitters repeat the sensor pattern; their nodes go into tvwTransmitters and are read
        ' back by SelectControl_Transmitter and HideControls.
        For index = 0 To transmitterCount - 1
            Dim ctl As ctlEvrilorTransmitterSettings = Nothing
            ctl = New ctlEvrilorTransmitterSettings(formMain)
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                .Location = New Point(8 + ((index + 1) * 104), 8)
                .Name = "ctlEvrilorTransmitterSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                .Visible = True
            End With

            node = formMain.tvwTransmitters.Nodes.Add("Transmitter" & index)
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
            node.Tag = ctl

            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' Switch pages are linked through tvwSwitchs; HideControls walks that same tree to hide
        ' them.
        For index = 0 To SwitchCount - 1
            Dim ctl As ctlEvrilorSwitchSettings = Nothing
            ctl = New ctlEvrilorSwitchSettings(formMain)
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                .Location = New Point(8 + ((index + 1) * 104), 8)
                .Name = "ctlEvrilorSwitchSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                .Visible = True
            End With

            node = formMain.tvwSwitchs.Nodes.Add("Switch" & index)
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
            node.Tag = ctl

            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' Open-loop pages are linked through tvwOpenLoops, and SelectControl_OpenLoop casts their
        ' Tag back to ctlThanosOpenLoopSettings.
        For index = 0 To OpenLoopCount - 1
            Dim ctl As ctlThanosOpenLoopSettings = Nothing
            ctl = New ctlThanosOpenLoopSettings(formMain)
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                .Location = New Point(8 + ((index + 1) * 104), 8)
                .Name = "ctlThanosOpenLoopSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                .Visible = True
            End With

            node = formMain.tvwOpenLoops.Nodes.Add("OpenLoop" & index)
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
            node.Tag = ctl

            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' LED pages are linked through tvwLeds, and SelectControl_Led casts their Tag back to
        ' ctlWRF07LedSettings.
        For index = 0 To LedCount - 1
            Dim ctl As ctlWRF07LedSettings = Nothing
            ctl = New ctlWRF07LedSettings(formMain)
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                .Location = New Point(8 + ((index + 1) * 104), 8)
                .Name = "ctlWRF07LedSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                .Visible = True
            End With

            node = formMain.tvwLeds.Nodes.Add("Led" & index)
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
            node.Tag = ctl

            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' Sub menu nodes carry ctlThanosBrarenexRoomSettings pages, so the sub menu tree and the
        ' room settings refer to the same objects.
        For index = 0 To SubMenueCount - 1
            Dim ctl As ctlThanosBrarenexRoomSettings = Nothing
            ctl = New ctlThanosBrarenexRoomSettings(formMain)
            formMain.pnlControls.Controls.Add(ctl)
            With ctl
                .BackColor = Color.White
                .Dock = DockStyle.Fill
                .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                .Location = New Point(8 + ((index + 1) * 104), 8)
                .Name = "ctlThanosBrarenexRoomSettings" & index
                .Size = New Size(104, 88)
                .Padding = New Padding(8, 0, 8, 0)
                .TabIndex = 2
                .Visible = True
            End With

            node = formMain.tvwSubMenues.Nodes.Add("SubMenue" & index)
            node.ImageIndex = 3
            node.SelectedImageIndex = 3
            node.Tag = ctl

            AddHandler ctl.ValueChanged, AddressOf ctl_ValueChanged
        Next

        ' The fixed pages declared on the form go into the same panel. No Dock or Visible value is
        ' set for them here; which one shows is left to the SelectControl methods.
        formMain.pnlControls.Controls.Add(Me.ctlThanosMessageSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorFanSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorControlSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorcoolSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorOccupSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorHeatSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorSetptSettings)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorTempSettings)
        formMain.pnlControls.Controls.Add(Me.ctlThanosKey)
        formMain.pnlControls.Controls.Add(Me.ctlEvrilorKeySettings)
        formMain.pnlControls.Controls.Add(Me.ctlThanosDisplay)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07Keys)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07OccupSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07OccupSensor)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07SetptSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07TempSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07ControlSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07HeatSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07CoolSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07FanSettings)
        formMain.pnlControls.Controls.Add(Me.ctlWRF07Outputs)
        formMain.pnlControls.Controls.Add(Me.ctlThanosBrarenexCommon)
        formMain.pnlControls.Controls.Add(Me.ctlThanosBrarenexDisplay)
        formMain.pnlControls.Controls.Add(Me.ctlThanosBrarenexKey)
        formMain.pnlControls.Controls.Add(Me.ctlThanosBrarenexKeySettings)
        formMain.pnlControls.Controls.Add(Me.ctlThanosBrarenexTempSettings)
    End Sub
#End Region

#Region "Events"

    Private Sub tsmiRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiRead.Click
        ' The form does no reading itself; all the work is left to whoever handles
        ' CommandParameterRead.
        RaiseEvent CommandParameterRead(Me, New System.EventArgs())
    End Sub

    Private Sub tsmiWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiWrite.Click
        ' The current monitoring state is saved first, then monitoring is forced on for the write
        ' and WriteConfigFinally, then the saved state is put back. Both the Thanos and the Brarenex
        ' boxes are set no matter which device model is open.
        Dim mblnThanosMonitoring As Boolean = False
        ' The original state is kept in a local variable so it can be put back after the write.
        mblnThanosMonitoring = ctlThanosCommon.chkMonitoring.Checked
        If mblnThanosMonitoring = False Then
            ctlThanosCommon.chkMonitoring.Checked = True
        End If

        Dim mblnThanosMonitoring_Brarenex As Boolean = False
        mblnThanosMonitoring_Brarenex = ctlThanosBrarenexCommon.chkMonitoring.Checked
        If mblnThanosMonitoring_Brarenex = False Then
            ctlThanosBrarenexCommon.chkMonitoring.Checked = True
        End If

        ' The event is raised while both monitoring boxes are checked. Its handlers run to
        ' completion before WriteConfigFinally is called on either common control.
        RaiseEvent CommandParameterWrite(Me, New CommandParameterWriteEventArgs(True))

        ' Alle noch weitrer parameter schreiben 
        ctlThanosCommon.WriteConfigFinally()
        ' The Brarenex counterpart is finalized as well, whatever the device model.
        ctlThanosBrarenexCommon.WriteConfigFinally()

        ' Restoring a box that was unchecked takes it from False to True and back to False, so a
        ' CheckedChanged handler on it would fire twice. A box that was already checked is set to
        ' True again, which causes no change.
        ctlThanosCommon.chkMonitoring.Checked = mblnThanosMonitoring
        ctlThanosBrarenexCommon.chkMonitoring.Checked = mblnThanosMonitoring_Brarenex
    End Sub

    ''' <summary>
    ''' Follows the same save, force, write, finalize and restore order as tsmiWrite_Click, but
    ''' raises CommandParameterWriteAll with plain EventArgs.
    ''' </summary>
    Private Sub tsmiWriteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiWriteAll.Click
        Dim mblnThanosMonitoring As Boolean = False
        mblnThanosMonitoring = ctlThanosCommon.chkMonitoring.Checked
        If mblnThanosMonitoring = False Then
            ctlThanosCommon.chkMonitoring.Checked = True
        End If

        Dim mblnThanosMonitoring_Brarenex As Boolean = False
        mblnThanosMonitoring_Brarenex = ctlThanosBrarenexCommon.chkMonitoring.Checked
        If mblnThanosMonitoring_Brarenex = False Then
            ctlThanosBrarenexCommon.chkMonitoring.Checked = True
        End If

        RaiseEvent CommandParameterWriteAll(Me, New System.EventArgs())

        ' Alle noch weitrer parameter schreiben 
        ctlThanosCommon.WriteConfigFinally()
        ' There is no exception handling. If an event handler or WriteConfigFinally throws, the
        ' next two lines do not run and both monitoring boxes stay checked.
        ctlThanosBrarenexCommon.WriteConfigFinally()
        ctlThanosCommon.chkMonitoring.Checked = mblnThanosMonitoring
        ctlThanosBrarenexCommon.chkMonitoring.Checked = mblnThanosMonitoring_Brarenex
    End Sub

    Private Sub tvwNodeObject_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwNodeObject.NodeMouseClick
        ' e.Node.Index is the node's position among its siblings, so the mapping below depends
        ' only on the order of the nodes in tvwNodeObject.
        SelectControl_NodeObject(e.Node.Index)
    End Sub

    ''' <summary>
    ''' The same index means different pages on different devices. For example, index 2 shows
    ''' ctlThanosKey on thanos_scc but nothing on sxca. An unknown device string or index leaves
    ''' every page hidden.
    ''' </summary>
    Private Sub SelectControl_NodeObject(ByVal nodeIndex As Integer)
        HideControls()

        ' mobjDevice must already be set when a node is clicked, because TvwDevice is read on
        ' every selection.
        If mobjDevice.TvwDevice = "thanos_scc" Then
            Select Case nodeIndex
                Case 0 : Me.ctlThanosDisplay.Visible = True
                Case 1 : Me.ctlEvrilorKeySettings.Visible = True
                Case 2 : Me.ctlThanosKey.Visible = True
                ' ctlThanosMessageSettings is used by two devices: at index 3 here and at index 2
                ' for thanos_brarenex.
                Case 3 : Me.ctlThanosMessageSettings.Visible = True
                Case 4 : Me.ctlThanosCommon.Visible = True
            End Select
        ElseIf mobjDevice.TvwDevice = "sxca" Then
            Select Case nodeIndex
                Case 0 : Me.ctlEvrilorGeneral.Visible = True
                Case 1 : Me.ctlEvrilorKeySettings.Visible = True
            End Select
        ElseIf mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then
            Select Case nodeIndex
                Case 0 : Me.ctlWRF07Keys.Visible = True
            End Select
        ElseIf mobjDevice.TvwDevice = "thanos_brarenex" Then
            Select Case nodeIndex
                Case 0 : Me.ctlThanosBrarenexDisplay.Visible = True
                Case 1 : Me.ctlThanosBrarenexKeySettings.Visible = True
                Case 2 : Me.ctlThanosMessageSettings.Visible = True
                Case 3 : Me.ctlThanosBrarenexCommon.Visible = True
            End Select
        End If
    End Sub

    Private Sub tvwControl_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwControl.NodeMouseClick
        SelectControl_Control(e.Node.Index)
    End Sub

    ''' <summary>
    ''' Only thanos_scc and the two 07 variants have pages in this tree. For any other device a
    ''' click just hides everything.
    ''' </summary>
    Private Sub SelectControl_Control(ByVal nodeIndex As Integer)
        HideControls()
        If mobjDevice.TvwDevice = "thanos_scc" Then
            Select Case nodeIndex
                Case 0 : Me.ctlEvrilorTempSettings.Visible = True
                Case 1 : Me.ctlEvrilorSetptSettings.Visible = True
                Case 2 : Me.ctlEvrilorControlSettings.Visible = True
                Case 3 : Me.ctlEvrilorOccupSettings.Visible = True
                Case 4 : Me.ctlEvrilorHeatSettings.Visible = True
                Case 5 : Me.ctlEvrilorcoolSettings.Visible = True
                Case 6 : Me.ctlEvrilorFanSettings.Visible = True
            End Select
        ElseIf mobjDevice.TvwDevice = "07_scc_2di_2o" OrElse mobjDevice.TvwDevice = "07_scc_4di" Then
            Select Case nodeIndex
                Case 0 : Me.ctlWRF07TempSettings.Visible = True
                Case 1 : Me.ctlWRF07SetptSettings.Visible = True
                Case 2 : Me.ctlWRF07ControlSettings.Visible = True
                Case 3 : Me.ctlWRF07OccupSettings.Visible = True
                Case 4 : Me.ctlWRF07HeatSettings.Visible = True
                Case 5 : Me.ctlWRF07CoolSettings.Visible = True
                Case 6 : Me.ctlWRF07FanSettings.Visible = True
                ' Index 7 exists only for the 07 devices; on thanos_scc the same index shows
                ' nothing.
                Case 7 : Me.ctlWRF07Outputs.Visible = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlThanosOpenLoopSettings. A Tag of Nothing makes the Visible line throw
    ''' a NullReferenceException, and a different type makes DirectCast throw an
    ''' InvalidCastException.
    ''' </summary>
    Private Sub SelectControl_OpenLoop(ByVal node As TreeNode)
        Dim ctl As ctlThanosOpenLoopSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlThanosOpenLoopSettings)
        ctl.Visible = True
    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlEvrilorSwitchSettings, set when the switch node was created.
    ''' </summary>
    Private Sub SelectControl_Switch(ByVal node As TreeNode)
        Dim ctl As ctlEvrilorSwitchSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlEvrilorSwitchSettings)
        ctl.Visible = True
    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlEvrilorSensorSettings, set when the sensor node was created.
    ''' </summary>
    Private Sub SelectControl_Sensor(ByVal node As TreeNode)
        Dim ctl As ctlEvrilorSensorSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlEvrilorSensorSettings)
        ctl.Visible = True
    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlEvrilorTransmitterSettings, set when the transmitter node was created.
    ''' </summary>
    Private Sub SelectControl_Transmitter(ByVal node As TreeNode)
        Dim ctl As ctlEvrilorTransmitterSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlEvrilorTransmitterSettings)
        ctl.Visible = True
    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlWRF07LedSettings; the same Nothing and wrong-type failures apply as
    ''' for the other Tag-based selectors.
    ''' </summary>
    Private Sub SelectControl_Led(ByVal node As TreeNode)
        Dim ctl As ctlWRF07LedSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlWRF07LedSettings)
        ctl.Visible = True
    End Sub

    Private Sub tvwMain_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwMain.NodeMouseClick
        ' e.Node.Index selects by position within the main tree, the same way as the other
        ' index-based trees.
        SelectControl_Main(e.Node.Index)
    End Sub

    ''' <summary>
    ''' Only thanos_brarenex has a main-tree page, at index 0. Any other click just hides everything.
    ''' </summary>
    Private Sub SelectControl_Main(ByVal nodeIndex As Integer)
        HideControls()

        If mobjDevice.TvwDevice = "thanos_brarenex" Then
            Select Case nodeIndex
                Case 0 : Me.ctlThanosBrarenexTempSettings.Visible = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' The Tag must hold a ctlThanosBrarenexRoomSettings, set when the sub menu node was created.
    ''' </summary>
    Private Sub SelectControl_SubMenue(ByVal node As TreeNode)
        Dim ctl As ctlThanosBrarenexRoomSettings = Nothing
        HideControls()
        ctl = DirectCast(node.Tag, ctlThanosBrarenexRoomSettings)
        ctl.Visible = True
    End Sub

    ''' <summary>
    ''' Every selector calls this before showing its page. Because each page fills the panel, this
    ''' is what keeps only one page visible. Any failure here, such as a bad Tag, stops every
    ''' selection.
    ''' </summary>
    Private Sub HideControls()
        Dim index As Integer = 0
        Dim node As TreeNode = Nothing
        Dim ctlSensor As ctlEvrilorSensorSettings = Nothing
        Dim ctlTransmitter As ctlEvrilorTransmitterSettings = Nothing
        Dim ctlSwitch As ctlEvrilorSwitchSettings = Nothing
        Dim ctlRoomSettings As ctlThanosBrarenexRoomSettings = Nothing
        Dim ctlOpenLoop As ctlThanosOpenLoopSettings = Nothing
        Dim ctlLed As ctlWRF07LedSettings = Nothing

        ctlSensor = Nothing
        ctlTransmitter = Nothing
        ctlSwitch = Nothing
        ctlOpenLoop = Nothing
        ctlLed = Nothing
        ctlRoomSettings = Nothing

        ' ctlEvrilorGeneral and ctlThanosCommon are hidden here along with the panel pages,
        ' because SelectControl_NodeObject can show them.
        Me.ctlEvrilorGeneral.Visible = False
        Me.ctlEvrilorKeySettings.Visible = False
        Me.ctlThanosDisplay.Visible = False
        Me.ctlThanosKey.Visible = False
        Me.ctlEvrilorTempSettings.Visible = False
        Me.ctlEvrilorSetptSettings.Visible = False
        Me.ctlEvrilorOccupSettings.Visible = False
        Me.ctlEvrilorHeatSettings.Visible = False
        Me.ctlEvrilorcoolSettings.Visible = False
        Me.ctlEvrilorControlSettings.Visible = False
        Me.ctlEvrilorFanSettings.Visible = False
        Me.ctlThanosMessageSettings.Visible = False
        Me.ctlThanosCommon.Visible = False
        Me.ctlWRF07Keys.Visible = False
        Me.ctlWRF07OccupSettings.Visible = False
        Me.ctlWRF07OccupSensor.Visible = False
        Me.ctlWRF07SetptSettings.Visible = False
        Me.ctlWRF07TempSettings.Visible = False
        Me.ctlWRF07ControlSettings.Visible = False
        Me.ctlWRF07HeatSettings.Visible = False
        Me.ctlWRF07CoolSettings.Visible = False
        Me.ctlWRF07FanSettings.Visible = False
        Me.ctlWRF07Outputs.Visible = False
        Me.ctlThanosBrarenexCommon.Visible = False
        Me.ctlThanosBrarenexDisplay.Visible = False
        Me.ctlThanosBrarenexKey.Visible = False
        Me.ctlThanosBrarenexKeySettings.Visible = False
        Me.ctlThanosBrarenexTempSettings.Visible = False

        ' Only top-level nodes are visited, so each generated page must sit directly under its
        ' tree's root collection. Every such node must carry a Tag of the matching type, or the
        ' cast fails and the remaining pages stay visible.
        For index = 0 To tvwSensors.Nodes.Count - 1
            node = tvwSensors.Nodes.Item(index)
            ctlSensor = DirectCast(node.Tag, ctlEvrilorSensorSettings)
            ctlSensor.Visible = False
        Next

        For index = 0 To tvwTransmitters.Nodes.Count - 1
            node = tvwTransmitters.Nodes.Item(index)
            ctlTransmitter = DirectCast(node.Tag, ctlEvrilorTransmitterSettings)
            ctlTransmitter.Visible = False
        Next

        For index = 0 To tvwSwitchs.Nodes.Count - 1
            node = tvwSwitchs.Nodes.Item(index)
            ctlSwitch = DirectCast(node.Tag, ctlEvrilorSwitchSettings)
            ctlSwitch.Visible = False
        Next

        For index = 0 To tvwOpenLoops.Nodes.Count - 1
            node = tvwOpenLoops.Nodes.Item(index)
            ctlOpenLoop = DirectCast(node.Tag, ctlThanosOpenLoopSettings)
            ctlOpenLoop.Visible = False
        Next


        ' LED pages are hidden in the same way, and rely on the Tag set in
        ' InitializeSensorsTransmitters.
        For index = 0 To tvwLeds.Nodes.Count - 1
            node = tvwLeds.Nodes.Item(index)
            ctlLed = DirectCast(node.Tag, ctlWRF07LedSettings)
            ctlLed.Visible = False
        Next

        For index = 0 To tvwSubMenues.Nodes.Count - 1
            node = tvwSubMenues.Nodes.Item(index)
            ctlRoomSettings = DirectCast(node.Tag, ctlThanosBrarenexRoomSettings)
            ctlRoomSettings.Visible = False
        Next

        ' The about box may not exist yet. When it does, its top panel is hidden along with the
        ' pages every time a new page is chosen.
        If objEmbeddedAboutBox IsNot Nothing Then
            objEmbeddedAboutBox.Form.pnlTop.Visible = False
        End If
    End Sub

    Private Sub tsmiPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPrint.Click
        Dim prtDlg As New Evrilor.General.PrintDialog
        Dim lcaSubsystems As LcaSubsystems = Nothing
        Dim lcaSubsystem As LcaSubsystem = Nothing

        lcaSubsystem = Nothing
        ' The subsystem path printed is that of the element at Item(1) in the device's Subsystems
        ' collection.
        lcaSubsystems = mobjDevice.AppDevice.Subsystems
        lcaSubsystem = lcaSubsystems.Item(1)

        ' The device name, Neuron ID, program ID and subsystem path are all read from
        ' mobjDevice.AppDevice when printing, so they reflect the device's values at that moment.
        prtDlg.DeviceInformation = New Evrilor.General.DeviceInformation( _
                                        mobjDevice.AppDevice.Name, _
                                        mobjDevice.AppDevice.NeuronId, _
                                        mobjDevice.AppDevice.ProgramId, _
                                        lcaSubsystem.Path)
        ' The event is raised before Preview, so its handlers run before the preview window opens.
        RaiseEvent CommandPrint(Me, New CommandPrintEventArgs(prtDlg.DeviceInformation))
        prtDlg.Preview(Me, gclsLanguage)
    End Sub
#End Region

#Region "Event handlers"
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Handlers of CommandFormClosing may set e.Cancel. In that case nothing is saved and the
        ' form stays open.
        RaiseEvent CommandFormClosing(sender, e)
        If e.Cancel = False Then
            ' Save the form's state.
            Select Case Me.WindowState
                Case FormWindowState.Normal
                    'save location and size if the state is normal
                    My.Settings.frmMain_Size = Me.Size
                    My.Settings.frmMain_Location = Me.Location
                    My.Settings.frmMain_WindowState = Me.WindowState
                Case FormWindowState.Maximized
                    'save only the windowstate. We will restore the normalbounds at openening.
                    My.Settings.frmMain_WindowState = Me.WindowState
                ' Size and Location are not written here, so the next start uses the last
                ' normal-state bounds together with the Normal state.
                Case FormWindowState.Minimized
                    'if minimized, set the state to normal. Otherwise the form will be minimized next time.
                    My.Settings.frmMain_WindowState = FormWindowState.Normal
            End Select

            ' Settings are saved only when the close was not cancelled, so a cancelled close
            ' leaves the stored values unchanged.
            My.Settings.Save()
        End If
    End Sub
#End Region

End Class
End Namespace
