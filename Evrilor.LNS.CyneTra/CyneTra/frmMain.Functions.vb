' Sets up a device settings window and relays its commands to the host through events.
' InitTreeViews keeps the given device, trims the designer's fixed tree nodes and pages by the
' device's type string, then fits each category tree (sensors, transmitters, switches, open loops,
' LEDs, submenus) to the device's own collections, and finally selects the first node-object view.
' The language menu and the window caption are filled from localized string tables. Failed string
' lookups are swallowed by empty Catch blocks, so the affected text keeps its designer value.
Option Strict On
Option Explicit On
Imports Evrilor.General.Basic.StringFunctions
Imports Evrilor.LNS.Interop
Imports Evrilor.LNS.CyneTra.modDefinitions
Imports Echelon.LNS.Plugin
Namespace CyneTra
Partial Friend Class frmMain
    Inherits PluginFormBase

#Region " Dialog Load / Close "

    Public Event About As AboutEventHandler
    Public Event Save As SaveEventHandler
    Public Event Open As OpenEventHandler
    Public Event ParameterCopy As ParameterCopyEventHandler
    Public Event CommandParameterRead As CommandParameterReadEventHandler
    Public Event CommandParameterWrite As CommandParameterWriteEventHandler
    Public Event CommandParameterWriteAll As CommandParameterWriteAllEventHandler
    Public Event CheckRequiredUpdates As CheckRequiredUpdatesEventHandler
    Public Event CommandPrint As CommandPrintEventHandler
    Public Event CommandFormClosing As CommandFormClosingEventHandler

    Protected Overrides Sub ActivatePlugin()
        ' the plug-in/tool has been activated 
        ' you may now register for LNS network events
    End Sub

#End Region

#Region " Properties "

    Friend Property DeviceName() As String
        Get
            Return mstrDeviceName
        End Get
        Set(ByVal value As String)
            ' The name is stored before the caption is built, so the getter returns the new value
            ' even when the resource lookup or placeholder substitution throws and the old caption
            ' stays.
            mstrDeviceName = value
            Try
                Me.Text = gobjStrings.PlaceHolder(GetStringResource("frmMain.Text", False, False), mstrDeviceName)
            Catch ex As Exception

            End Try
        End Set
    End Property


#End Region

#Region " Own Funktions "

    Friend Sub SetMgmtMode(ByVal mgmtMode As LnsConstMgmtModes)
        Select Case mgmtMode
            Case LnsConstMgmtModes.lnsMgmtModePropagateConfigUpdates
            Case LnsConstMgmtModes.lnsMgmtModeDeferConfigUpdates
        End Select
    End Sub

    Public ReadOnly Property ToolTipControl() As ToolTip
        Get
            Return ttp
        End Get
    End Property

    ''' <summary>
    ''' Runs last in InitTreeViews, after trimming, so index 0 is the first node object that
    ''' survived. If selecting it throws, for example because no node is left, the view stays as it
    ''' was.
    ''' </summary>
    Private Sub InitializeView()
        Try
            outbarObjects.SelectedPage = pgeNodeObject
            SelectControl_NodeObject(0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Expects a freshly designed form. The removals below use fixed indices that assume the
    ''' designer's node order, so a second call would remove different nodes or go out of range. The
    ''' device is kept in mobjDevice, and each kept settings control also gets a reference to it.
    ''' </summary>
    Public Sub InitTreeViews(ByRef device As Device)

        Dim i As Integer = 0
        Dim oTreeNode As TreeNode = Nothing
        Dim ctlSensor As ctlEvrilorSensorSettings = Nothing
        Dim ctlTransmitter As ctlEvrilorTransmitterSettings = Nothing
        Dim ctlSwitch As ctlEvrilorSwitchSettings = Nothing
        Dim ctlOpenLoop As ctlThanosOpenLoopSettings = Nothing
        Dim ctlLed As ctlWRF07LedSettings = Nothing
        Dim ctlSubMenue As ctlThanosBrarenexRoomSettings = Nothing

        mobjDevice = device

        ' Within each branch, indices go from highest to lowest so that a removal never shifts a
        ' node still to be removed. For thanos_scc, removing 0 first would turn the old node 6
        ' into index 5.
        If device.TvwDevice = "thanos_scc" Then
            tvwNodeObject.Nodes(6).Remove()
            tvwNodeObject.Nodes(0).Remove()
            tvwControl.Nodes(7).Remove()
            pgeOccupancy.PageVisible = False
            pgeMain.PageVisible = False
        ElseIf device.TvwDevice = "sxca" Then
            tvwNodeObject.Nodes(6).Remove()
            tvwNodeObject.Nodes(5).Remove()
            tvwNodeObject.Nodes(4).Remove()
            tvwNodeObject.Nodes(3).Remove()
            tvwNodeObject.Nodes(1).Remove()
            pgeOccupancy.PageVisible = False
            pgeControl.PageVisible = False
            pgeMain.PageVisible = False
        ElseIf device.TvwDevice = "07_scc_2di_2o" OrElse device.TvwDevice = "07_scc_4di" Then
            tvwNodeObject.Nodes(5).Remove()
            tvwNodeObject.Nodes(4).Remove()
            tvwNodeObject.Nodes(3).Remove()
            tvwNodeObject.Nodes(2).Remove()
            tvwNodeObject.Nodes(1).Remove()
            tvwNodeObject.Nodes(0).Remove()
            pgeMain.PageVisible = False
        ElseIf device.TvwDevice = "thanos_brarenex" Then
            tvwNodeObject.Nodes(6).Remove()
            tvwNodeObject.Nodes(3).Remove()
            tvwNodeObject.Nodes(0).Remove()
            pgeOccupancy.PageVisible = False
            pgeControl.PageVisible = False
        Else
            pgeOccupancy.PageVisible = False
            pgeControl.PageVisible = False
            pgeMain.PageVisible = False
        End If


        ' Init Sensors
        For i = mintSensorCount - 1 To 0 Step -1
            ' Counting down from the designer's fixed count means removing node i never moves a
            ' lower node that is still unvisited. With four pre-built nodes and two sensors, i = 3
            ' and 2 are removed and i = 1 and 0 are labelled. The tree must hold at least
            ' mintSensorCount nodes, and each Tag must hold a ctlEvrilorSensorSettings, or the
            ' indexing or CType throws.
            oTreeNode = tvwSensors.Nodes.Item(i)
            If i <= device.Sensors.Count - 1 Then
                oTreeNode.Text = device.Sensors.Item(i).LonMarkObject.LonMarkObject.Name
                ctlSensor = CType(oTreeNode.Tag, ctlEvrilorSensorSettings)
                ctlSensor.Device = device
                Try
                    ctlSensor.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSensorSettings.lblHeadline.Text").Text, oTreeNode.Text)
                Catch ex As Exception

                End Try
            Else
                ' The page of a removed node is hidden with it; HideControls only reaches pages through the nodes left.
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        ' With no sensors, the loop above has already removed every node, so the page is hidden
        ' rather than left empty.
        If device.Sensors.Count = 0 Then
            pgeSensors.PageVisible = False
        End If

        ' Init Transmitters
        For i = mintTransmitterCount - 1 To 0 Step -1
            ' Transmitters, switches, open loops, LEDs and submenus follow the sensor pattern,
            ' each with its own designer count, control type and page.
            oTreeNode = tvwTransmitters.Nodes.Item(i)
            If i <= device.Transmitters.Count - 1 Then
                oTreeNode.Text = device.Transmitters.Item(i).LonMarkObject.LonMarkObject.Name
                ctlTransmitter = CType(oTreeNode.Tag, ctlEvrilorTransmitterSettings)
                ctlTransmitter.Device = device
                Try
                    ctlTransmitter.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorTransmitterSettings.lblHeadline.Text").Text, oTreeNode.Text)
                Catch ex As Exception

                End Try
            Else
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        If device.Transmitters.Count = 0 Then
            pgeTransmitters.PageVisible = False
        End If

        ' Init Switches
        For i = mintSwitchCount - 1 To 0 Step -1
            oTreeNode = tvwSwitchs.Nodes.Item(i)
            If i <= device.Switchs.Count - 1 Then
                oTreeNode.Text = device.Switchs.Item(i).LonMarkObject.LonMarkObject.Name
                ctlSwitch = CType(oTreeNode.Tag, ctlEvrilorSwitchSettings)
                ctlSwitch.Device = device
                Try
                    ctlSwitch.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlEvrilorSwitchSettings.lblHeadline.Text").Text, oTreeNode.Text)
                Catch ex As Exception

                End Try
            Else
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        If device.Switchs.Count = 0 Then
            pgeSwitch.PageVisible = False
        End If

        ' Init OpenLoops
        For i = mintOpenLoopCount - 1 To 0 Step -1
            oTreeNode = tvwOpenLoops.Nodes.Item(i)
            If i <= device.OpenLoops.Count - 1 Then
                oTreeNode.Text = device.OpenLoops.Item(i).LonMarkObject.LonMarkObject.Name
                ctlOpenLoop = CType(oTreeNode.Tag, ctlThanosOpenLoopSettings)
                ctlOpenLoop.Device = device
                Try
                    ctlOpenLoop.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosOpenLoopSettings.lblHeadline.Text").Text, oTreeNode.Text)
                Catch ex As Exception

                End Try
            Else
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        If device.OpenLoops.Count = 0 Then
            pgeOpenLoop.PageVisible = False
        End If

        ' Init Leds
        For i = mintLedCount - 1 To 0 Step -1
            oTreeNode = tvwLeds.Nodes.Item(i)
            If i <= device.Leds.Count - 1 Then
                oTreeNode.Text = device.Leds.Item(i).LonMarkObject.LonMarkObject.Name
                ctlLed = CType(oTreeNode.Tag, ctlWRF07LedSettings)
                ctlLed.Device = device
                Try
                    ctlLed.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlWRF07LedSettings.lblHeadline.Text").Text, oTreeNode.Text)
                Catch ex As Exception

                End Try
            Else
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        If device.Leds.Count = 0 Then
            pgeLed.PageVisible = False
        End If

        ' Init SubMenues
        For i = mintSubMenueCount - 1 To 0 Step -1
            oTreeNode = tvwSubMenues.Nodes.Item(i)
            If i <= device.SubMenues.Count - 1 Then
                ' Unlike the other categories, a submenu node gets a number from one, not an
                ' object name. Str puts a leading space before a positive number, so the first
                ' node's argument is " 1". The object's LonMark name goes into the headline
                ' instead.
                oTreeNode.Text = String.Format(gclsLanguage.Strings("DorveLio.frmMain.tvwSubMenues").Text, Str(i + 1))
                ctlSubMenue = CType(oTreeNode.Tag, ctlThanosBrarenexRoomSettings)
                ctlSubMenue.Device = device
                Try
                    ctlSubMenue.lblHeadline.Text = gobjStrings.PlaceHolder(gclsLanguage.Strings("DorveLio.frmMain.ctlThanosBrarenexRoomSettings.lblHeadline.Text").Text, device.SubMenues(i).LonMarkObject.LonMarkObject.Name)
                Catch ex As Exception
                End Try
            Else
                CType(oTreeNode.Tag, Control).Visible = False
                oTreeNode.Remove()
            End If
        Next i
        If device.SubMenues.Count = 0 Then
            pgeSubMenue.PageVisible = False
        End If

        ' The panel is hidden only after every category is set up. An exception from an unguarded
        ' step above, such as a failed CType, leaves it visible and skips InitializeView.
        pnlBlancket.Visible = False

        InitializeView()

    End Sub

    ''' <summary>
    ''' With no handler attached, RaiseEvent does nothing, and the result is whatever
    ''' UpdatesRequired holds in a newly constructed args object.
    ''' </summary>
    Public Function CheckForRequiredUpdates() As Boolean
        Dim oCheckRequiredUpdateEventArgs As New CheckRequiredUpdatesEventArgs
        RaiseEvent CheckRequiredUpdates(Me, oCheckRequiredUpdateEventArgs)
        Return oCheckRequiredUpdateEventArgs.UpdatesRequired
    End Function

    ''' <summary>
    ''' Lets code outside the form raise the write command. userQuery only travels in the event
    ''' args, and its meaning is up to the handler.
    ''' </summary>
    Public Sub RaiseCommandParameterWrite(ByVal userQuery As Boolean)
        RaiseEvent CommandParameterWrite(Me, New CommandParameterWriteEventArgs(userQuery))
    End Sub

    ''' <summary>
    ''' Appends one dropdown item per language to whatever the menu already holds, so calling this
    ''' again duplicates the entries. All items share LanguageMenuItem_Click.
    ''' </summary>
    Friend Sub AddLanguageMenu(ByRef languages As Evrilor.General.Languages)
        Dim i As Integer = 0
        Dim oLanguage As Evrilor.General.Language = Nothing
        Dim oDictionary As DictionaryEntry
        Dim oToolStripItem As ToolStripItem = Nothing
        Dim strKey As String = Nothing
        Dim eventhandler As EventHandler = Nothing
        Dim bmp As Image = Nothing
        eventhandler = AddressOf LanguageMenuItem_Click
        With tsmiLanguages.DropDownItems
            ' Languages is a SortedList, so menu items follow its key order.
            For Each oDictionary In languages
                oLanguage = CType(oDictionary.Value, Evrilor.General.Language)
                Try
                    ' The language whose LCID matches the active one (gclsLanguage) gets the
                    ' selected-state bitmap, so the menu marks the current language by its image.
                    If oLanguage.LCID = gclsLanguage.LCID Then
                        strKey = "DorveLio.frmMain.BitmapFileSelected"
                    Else
                        strKey = "DorveLio.frmMain.BitmapFile"
                    End If
                    ' The bitmap file name comes from each language's own string table, relative
                    ' to the application directory. A missing file or string skips only that
                    ' language's menu item. Read through a file stream, which (unlike Mono's GDI+)
                    ' takes the path's backslashes.
                    bmp = System.Drawing.Image.FromStream(IO.File.OpenRead(gobjStrings.NormPath(My.Application.Info.DirectoryPath) & oLanguage.Strings(strKey).Text))
                    ' The item text is the language's Name, and a failure on Add skips only this
                    ' language, like a missing bitmap.
                    oToolStripItem = .Add(oLanguage.Name, bmp, eventhandler)
                    ' All items share one handler, so the LCID in Tag is what tells one language
                    ' item from another when a click arrives.
                    oToolStripItem.Tag = oLanguage.LCID
                Catch ex As Exception
                End Try
            Next
        End With
    End Sub

    ''' <summary>
    ''' True shows the wait cursor, False restores the default. Neither call is counted, so one
    ''' False undoes any number of True calls.
    ''' </summary>
    Friend Sub Hourglass(ByVal value As Boolean)
        If value Then
            Me.Cursor = Cursors.WaitCursor
            ' Repainting at once lets the wait cursor and any pending drawing appear before the
            ' caller's long work blocks the UI thread and stops messages from being processed.
            Me.Refresh()
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

End Class
End Namespace
