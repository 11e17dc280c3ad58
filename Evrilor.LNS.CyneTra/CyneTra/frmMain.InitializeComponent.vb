#Region "imports"

Imports System.Xml.Serialization

Imports Evrilor.LNS.Support
Imports Evrilor.LNS.Basic
Imports Evrilor.LNS.PlugIn.Configuration
Imports Evrilor.General
Imports Evrilor.General.Windows.Forms

#End Region ' imports

Namespace CyneTra
	Partial Friend Class frmMain
		Inherits Echelon.LNS.Plugin.PluginFormBase

		Private Sub InitializeComponent()
			Me.components = New System.ComponentModel.Container
			Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
			Dim nodGeneral As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Allgemeine Einstellungen", 0, 0)
			Dim nodDspSettings As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Display-Einstellungen")
			Dim nodKeySettings As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Taster-Einstellungen", 1, 1)
			Dim nodKey As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Taster-Belegung")
			Dim nodMessage As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Nachrichten")
			Dim nodCommon As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Allgemein")
			Dim nodWRF07Button As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Einstellungen DI's und Taster")
			Dim nodTemp As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Temperatur")
			Dim nodTemp1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Temperatur")
			Dim nodSetpoint As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Sollwert")
			Dim nodControl As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Regler")
			Dim nodOccup As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Raumbelegung")
			Dim nodHeat As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Heizen")
			Dim nodcool As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Kühlen")
			Dim nodFanSpeed As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Lüfter")
			Dim nodOutputs As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("+Ausgänge")
			Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
			Me.tlpMain = New System.Windows.Forms.TableLayoutPanel
			Me.pnlOutBarLayout = New System.Windows.Forms.Panel
			Me.tlpOutBarLayout = New System.Windows.Forms.TableLayoutPanel
			Me.pnlOutBar = New System.Windows.Forms.Panel
			Me.outbarObjects = New C1.Win.C1Command.C1OutBar
			Me.pgeNodeObject = New C1.Win.C1Command.C1OutPage
			Me.c1tlbNodeObject = New C1.Win.C1Command.C1ToolBar
			Me.cmdh = New C1.Win.C1Command.C1CommandHolder
			Me.cmdcTvwNodeObject = New C1.Win.C1Command.C1CommandControl
			Me.tvwNodeObject = New System.Windows.Forms.TreeView
			Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
			Me.C1CommandControl1 = New C1.Win.C1Command.C1CommandControl
			Me.C1CommandControl2 = New C1.Win.C1Command.C1CommandControl
			Me.tvwSensors = New System.Windows.Forms.TreeView
			Me.C1CommandControl4 = New C1.Win.C1Command.C1CommandControl
			Me.tvwSwitchs = New System.Windows.Forms.TreeView
			Me.C1CommandControl3 = New C1.Win.C1Command.C1CommandControl
			Me.tvwTransmitters = New System.Windows.Forms.TreeView
			Me.C1CommandControl5 = New C1.Win.C1Command.C1CommandControl
			Me.tvwLeds = New System.Windows.Forms.TreeView
			Me.C1CommandControl6 = New C1.Win.C1Command.C1CommandControl
			Me.tvwMain = New System.Windows.Forms.TreeView
			Me.C1CommandControl7 = New C1.Win.C1Command.C1CommandControl
			Me.tvwSubMenues = New System.Windows.Forms.TreeView
			Me.C1CommandControl8 = New C1.Win.C1Command.C1CommandControl
			Me.tvwOccupancy = New System.Windows.Forms.TreeView
			Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
			Me.pgeSensors = New C1.Win.C1Command.C1OutPage
			Me.c1tlbSensors = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
			Me.pgeTransmitters = New C1.Win.C1Command.C1OutPage
			Me.c1tlbTransmitters = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
			Me.pgeSwitch = New C1.Win.C1Command.C1OutPage
			Me.c1tlbSwitch = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
			Me.pgeOpenLoop = New C1.Win.C1Command.C1OutPage
			Me.c1tlbOpenLoops = New C1.Win.C1Command.C1ToolBar
			Me.tvwOpenLoops = New System.Windows.Forms.TreeView
			Me.pgeControl = New C1.Win.C1Command.C1OutPage
			Me.c1tlbControl = New C1.Win.C1Command.C1ToolBar
			Me.tvwControl = New System.Windows.Forms.TreeView
			Me.pgeLed = New C1.Win.C1Command.C1OutPage
			Me.c1tlbLED = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
			Me.pgeMain = New C1.Win.C1Command.C1OutPage
			Me.c1tlbMain = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
			Me.pgeSubMenue = New C1.Win.C1Command.C1OutPage
			Me.c1tlbSubMenue = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink
			Me.pgeOccupancy = New C1.Win.C1Command.C1OutPage
			Me.c1tlbOccupancy = New C1.Win.C1Command.C1ToolBar
			Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
			Me.pgeInfo = New C1.Win.C1Command.C1OutPage
			Me.iml24 = New System.Windows.Forms.ImageList(Me.components)
			Me.pnlControlsLayout = New System.Windows.Forms.Panel
			Me.tlpControlsLayout = New System.Windows.Forms.TableLayoutPanel
			Me.pnlControls = New System.Windows.Forms.Panel
			Me.mstr = New System.Windows.Forms.MenuStrip
			Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiRead = New System.Windows.Forms.ToolStripMenuItem
			Me.tssFile1 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiWrite = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiWriteAll = New System.Windows.Forms.ToolStripMenuItem
			Me.tssFile2 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiOpen = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiSave = New System.Windows.Forms.ToolStripMenuItem
			Me.tssFile3 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiPrint = New System.Windows.Forms.ToolStripMenuItem
			Me.tssFile4 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiExtras = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiParameterCopy = New System.Windows.Forms.ToolStripMenuItem
			Me.tssExtras1 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiLanguages = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem
			Me.tsmiDocumentation = New System.Windows.Forms.ToolStripMenuItem
			Me.tssHelp1 = New System.Windows.Forms.ToolStripSeparator
			Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem
			Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
			Me.tlpMain.SuspendLayout()
			Me.pnlOutBarLayout.SuspendLayout()
			Me.tlpOutBarLayout.SuspendLayout()
			Me.pnlOutBar.SuspendLayout()
			CType(Me.outbarObjects, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.outbarObjects.SuspendLayout()
			Me.pgeNodeObject.SuspendLayout()
			Me.c1tlbNodeObject.SuspendLayout()
			CType(Me.cmdh, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.pgeSensors.SuspendLayout()
			Me.c1tlbSensors.SuspendLayout()
			Me.pgeTransmitters.SuspendLayout()
			Me.c1tlbTransmitters.SuspendLayout()
			Me.pgeSwitch.SuspendLayout()
			Me.c1tlbSwitch.SuspendLayout()
			Me.pgeOpenLoop.SuspendLayout()
			Me.c1tlbOpenLoops.SuspendLayout()
			Me.pgeControl.SuspendLayout()
			Me.c1tlbControl.SuspendLayout()
			Me.pgeLed.SuspendLayout()
			Me.c1tlbLED.SuspendLayout()
			Me.pgeMain.SuspendLayout()
			Me.c1tlbMain.SuspendLayout()
			Me.pgeSubMenue.SuspendLayout()
			Me.c1tlbSubMenue.SuspendLayout()
			Me.pgeOccupancy.SuspendLayout()
			Me.c1tlbOccupancy.SuspendLayout()
			Me.pnlControlsLayout.SuspendLayout()
			Me.tlpControlsLayout.SuspendLayout()
			Me.mstr.SuspendLayout()
			Me.SuspendLayout()
			'
			'tlpMain
			'
			Me.tlpMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.tlpMain.ColumnCount = 2
			Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
			Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
			Me.tlpMain.Controls.Add(Me.pnlOutBarLayout, 0, 0)
			Me.tlpMain.Controls.Add(Me.pnlControlsLayout, 1, 0)
			Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
			Me.tlpMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.tlpMain.Location = New System.Drawing.Point(0, 24)
			Me.tlpMain.Name = "tlpMain"
			Me.tlpMain.Padding = New System.Windows.Forms.Padding(3)
			Me.tlpMain.RowCount = 1
			Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
			Me.tlpMain.Size = New System.Drawing.Size(716, 403)
			Me.tlpMain.TabIndex = 7
			'
			'pnlOutBarLayout
			'
			Me.pnlOutBarLayout.BackColor = System.Drawing.Color.White
			Me.pnlOutBarLayout.Controls.Add(Me.tlpOutBarLayout)
			Me.pnlOutBarLayout.Dock = System.Windows.Forms.DockStyle.Fill
			Me.pnlOutBarLayout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.pnlOutBarLayout.Location = New System.Drawing.Point(6, 6)
			Me.pnlOutBarLayout.Name = "pnlOutBarLayout"
			Me.pnlOutBarLayout.Size = New System.Drawing.Size(194, 391)
			Me.pnlOutBarLayout.TabIndex = 10
			'
			'tlpOutBarLayout
			'
			Me.tlpOutBarLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.tlpOutBarLayout.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
			Me.tlpOutBarLayout.ColumnCount = 1
			Me.tlpOutBarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
			Me.tlpOutBarLayout.Controls.Add(Me.pnlOutBar, 0, 0)
			Me.tlpOutBarLayout.Dock = System.Windows.Forms.DockStyle.Fill
			Me.tlpOutBarLayout.Location = New System.Drawing.Point(0, 0)
			Me.tlpOutBarLayout.Name = "tlpOutBarLayout"
			Me.tlpOutBarLayout.RowCount = 1
			Me.tlpOutBarLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
			Me.tlpOutBarLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 390.0!))
			Me.tlpOutBarLayout.Size = New System.Drawing.Size(194, 391)
			Me.tlpOutBarLayout.TabIndex = 0
			'
			'pnlOutBar
			'
			Me.pnlOutBar.BackColor = System.Drawing.Color.White
			Me.pnlOutBar.Controls.Add(Me.outbarObjects)
			Me.pnlOutBar.Dock = System.Windows.Forms.DockStyle.Fill
			Me.pnlOutBar.Location = New System.Drawing.Point(1, 1)
			Me.pnlOutBar.Margin = New System.Windows.Forms.Padding(0)
			Me.pnlOutBar.Name = "pnlOutBar"
			Me.pnlOutBar.Padding = New System.Windows.Forms.Padding(3)
			Me.pnlOutBar.Size = New System.Drawing.Size(192, 389)
			Me.pnlOutBar.TabIndex = 0
			'
			'outbarObjects
			'
			Me.outbarObjects.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.outbarObjects.Controls.Add(Me.pgeNodeObject)
			Me.outbarObjects.Controls.Add(Me.pgeSensors)
			Me.outbarObjects.Controls.Add(Me.pgeTransmitters)
			Me.outbarObjects.Controls.Add(Me.pgeSwitch)
			Me.outbarObjects.Controls.Add(Me.pgeOpenLoop)
			Me.outbarObjects.Controls.Add(Me.pgeControl)
			Me.outbarObjects.Controls.Add(Me.pgeLed)
			Me.outbarObjects.Controls.Add(Me.pgeMain)
			Me.outbarObjects.Controls.Add(Me.pgeSubMenue)
			Me.outbarObjects.Controls.Add(Me.pgeOccupancy)
			Me.outbarObjects.Controls.Add(Me.pgeInfo)
			Me.outbarObjects.Cursor = System.Windows.Forms.Cursors.Default
			Me.outbarObjects.Dock = System.Windows.Forms.DockStyle.Fill
			Me.outbarObjects.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.outbarObjects.ImageList = Me.iml24
			Me.outbarObjects.ImeMode = System.Windows.Forms.ImeMode.NoControl
			Me.outbarObjects.Location = New System.Drawing.Point(3, 3)
			Me.outbarObjects.Name = "outbarObjects"
			Me.outbarObjects.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me.outbarObjects.ShowScrollButtons = False
			Me.outbarObjects.Size = New System.Drawing.Size(186, 383)
			Me.outbarObjects.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
			Me.outbarObjects.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'pgeNodeObject
			'
			Me.pgeNodeObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.pgeNodeObject.Controls.Add(Me.c1tlbNodeObject)
			Me.pgeNodeObject.ImageIndex = 0
			Me.pgeNodeObject.Name = "pgeNodeObject"
			Me.pgeNodeObject.Size = New System.Drawing.Size(186, 75)
			Me.pgeNodeObject.Text = "+Allgemein"
			'
			'c1tlbNodeObject
			'
			Me.c1tlbNodeObject.AccessibleName = "Tool Bar"
			Me.c1tlbNodeObject.AutoSize = False
			Me.c1tlbNodeObject.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
			Me.c1tlbNodeObject.BackHiColor = System.Drawing.Color.Silver
			Me.c1tlbNodeObject.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbNodeObject.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbNodeObject.ButtonLookEnforceHorz = True
			Me.c1tlbNodeObject.ButtonLookEnforceVert = True
			Me.c1tlbNodeObject.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbNodeObject.CommandHolder = Me.cmdh
			Me.c1tlbNodeObject.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2})
			Me.c1tlbNodeObject.Controls.Add(Me.tvwNodeObject)
			Me.c1tlbNodeObject.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbNodeObject.Horizontal = False
			Me.c1tlbNodeObject.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbNodeObject.Movable = False
			Me.c1tlbNodeObject.Name = "c1tlbNodeObject"
			Me.c1tlbNodeObject.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbNodeObject.Text = "Page1"
			Me.c1tlbNodeObject.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
			Me.c1tlbNodeObject.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'cmdh
			'
			Me.cmdh.Commands.Add(Me.cmdcTvwNodeObject)
			Me.cmdh.Commands.Add(Me.C1CommandControl1)
			Me.cmdh.Commands.Add(Me.C1CommandControl2)
			Me.cmdh.Commands.Add(Me.C1CommandControl4)
			Me.cmdh.Commands.Add(Me.C1CommandControl3)
			Me.cmdh.Commands.Add(Me.C1CommandControl5)
			Me.cmdh.Commands.Add(Me.C1CommandControl6)
			Me.cmdh.Commands.Add(Me.C1CommandControl7)
			Me.cmdh.Commands.Add(Me.C1CommandControl8)
			Me.cmdh.ImageList = Me.iml16
			Me.cmdh.Owner = Me
			'
			'cmdcTvwNodeObject
			'
			Me.cmdcTvwNodeObject.Control = Me.tvwNodeObject
			Me.cmdcTvwNodeObject.Name = "cmdcTvwNodeObject"
			'
			'tvwNodeObject
			'
			Me.tvwNodeObject.BackColor = System.Drawing.SystemColors.Window
			Me.tvwNodeObject.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwNodeObject.FullRowSelect = True
			Me.tvwNodeObject.HideSelection = False
			Me.tvwNodeObject.ImageIndex = 0
			Me.tvwNodeObject.ImageList = Me.iml16
			Me.tvwNodeObject.ItemHeight = 24
			Me.tvwNodeObject.Location = New System.Drawing.Point(1, 1)
			Me.tvwNodeObject.Name = "tvwNodeObject"
			nodGeneral.ImageIndex = 0
			nodGeneral.Name = "nodGeneral"
			nodGeneral.SelectedImageIndex = 0
			nodGeneral.Text = "+Allgemeine Einstellungen"
			nodDspSettings.Name = "nodDspSettings"
			nodDspSettings.Text = "+Display-Einstellungen"
			nodKeySettings.ImageIndex = 1
			nodKeySettings.Name = "nodKeySettings"
			nodKeySettings.SelectedImageIndex = 1
			nodKeySettings.Text = "+Taster-Einstellungen"
			nodKey.Name = "nodKey"
			nodKey.Text = "+Taster-Belegung"
			nodMessage.Name = "nodMessage"
			nodMessage.Text = "+Nachrichten"
			nodCommon.Name = "nodCommon"
			nodCommon.Text = "+Allgemein"
			nodWRF07Button.Name = "nodWRF07Button"
			nodWRF07Button.Text = "+Einstellungen DI's und Taster"
			Me.tvwNodeObject.Nodes.AddRange(New System.Windows.Forms.TreeNode() {nodGeneral, nodDspSettings, nodKeySettings, nodKey, nodMessage, nodCommon, nodWRF07Button})
			Me.tvwNodeObject.SelectedImageIndex = 0
			Me.tvwNodeObject.ShowLines = False
			Me.tvwNodeObject.Size = New System.Drawing.Size(157, 71)
			Me.tvwNodeObject.TabIndex = 0
			'
			'iml16
			'
			Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
			Me.iml16.TransparentColor = System.Drawing.Color.Transparent
			Me.iml16.Images.SetKeyName(0, "NodeObject_General_16.ico")
			Me.iml16.Images.SetKeyName(1, "NodeObject_Keys_16.ico")
			Me.iml16.Images.SetKeyName(2, "SensorObject_16.ico")
			Me.iml16.Images.SetKeyName(3, "TransmitterObject_16.ico")
			Me.iml16.Images.SetKeyName(4, "read.ico")
			Me.iml16.Images.SetKeyName(5, "write.ico")
			Me.iml16.Images.SetKeyName(6, "open.ico")
			Me.iml16.Images.SetKeyName(7, "save.ico")
			Me.iml16.Images.SetKeyName(8, "print.ico")
			Me.iml16.Images.SetKeyName(9, "help.ico")
			'
			'C1CommandControl1
			'
			Me.C1CommandControl1.Name = "C1CommandControl1"
			'
			'C1CommandControl2
			'
			Me.C1CommandControl2.Control = Me.tvwSensors
			Me.C1CommandControl2.Name = "C1CommandControl2"
			'
			'tvwSensors
			'
			Me.tvwSensors.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwSensors.FullRowSelect = True
			Me.tvwSensors.HideSelection = False
			Me.tvwSensors.ImageIndex = 0
			Me.tvwSensors.ImageList = Me.iml16
			Me.tvwSensors.ItemHeight = 24
			Me.tvwSensors.Location = New System.Drawing.Point(1, 1)
			Me.tvwSensors.Name = "tvwSensors"
			Me.tvwSensors.SelectedImageIndex = 0
			Me.tvwSensors.ShowLines = False
			Me.tvwSensors.Size = New System.Drawing.Size(40, 40)
			Me.tvwSensors.TabIndex = 1
			'
			'C1CommandControl4
			'
			Me.C1CommandControl4.Control = Me.tvwSwitchs
			Me.C1CommandControl4.Name = "C1CommandControl4"
			'
			'tvwSwitchs
			'
			Me.tvwSwitchs.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwSwitchs.FullRowSelect = True
			Me.tvwSwitchs.HideSelection = False
			Me.tvwSwitchs.ImageIndex = 0
			Me.tvwSwitchs.ImageList = Me.iml16
			Me.tvwSwitchs.ItemHeight = 24
			Me.tvwSwitchs.Location = New System.Drawing.Point(1, 1)
			Me.tvwSwitchs.Name = "tvwSwitchs"
			Me.tvwSwitchs.SelectedImageIndex = 0
			Me.tvwSwitchs.ShowLines = False
			Me.tvwSwitchs.Size = New System.Drawing.Size(40, 40)
			Me.tvwSwitchs.TabIndex = 3
			'
			'C1CommandControl3
			'
			Me.C1CommandControl3.Control = Me.tvwTransmitters
			Me.C1CommandControl3.Name = "C1CommandControl3"
			'
			'tvwTransmitters
			'
			Me.tvwTransmitters.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwTransmitters.FullRowSelect = True
			Me.tvwTransmitters.HideSelection = False
			Me.tvwTransmitters.ImageIndex = 0
			Me.tvwTransmitters.ImageList = Me.iml16
			Me.tvwTransmitters.ItemHeight = 24
			Me.tvwTransmitters.Location = New System.Drawing.Point(1, 1)
			Me.tvwTransmitters.Name = "tvwTransmitters"
			Me.tvwTransmitters.SelectedImageIndex = 0
			Me.tvwTransmitters.ShowLines = False
			Me.tvwTransmitters.Size = New System.Drawing.Size(40, 40)
			Me.tvwTransmitters.TabIndex = 4
			'
			'C1CommandControl5
			'
			Me.C1CommandControl5.Control = Me.tvwLeds
			Me.C1CommandControl5.Name = "C1CommandControl5"
			'
			'tvwLeds
			'
			Me.tvwLeds.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwLeds.FullRowSelect = True
			Me.tvwLeds.HideSelection = False
			Me.tvwLeds.ImageIndex = 0
			Me.tvwLeds.ImageList = Me.iml16
			Me.tvwLeds.ItemHeight = 24
			Me.tvwLeds.Location = New System.Drawing.Point(1, 1)
			Me.tvwLeds.Name = "tvwLeds"
			Me.tvwLeds.SelectedImageIndex = 0
			Me.tvwLeds.ShowLines = False
			Me.tvwLeds.Size = New System.Drawing.Size(40, 40)
			Me.tvwLeds.TabIndex = 3
			'
			'C1CommandControl6
			'
			Me.C1CommandControl6.Control = Me.tvwMain
			Me.C1CommandControl6.Name = "C1CommandControl6"
			'
			'tvwMain
			'
			Me.tvwMain.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwMain.FullRowSelect = True
			Me.tvwMain.HideSelection = False
			Me.tvwMain.ItemHeight = 24
			Me.tvwMain.Location = New System.Drawing.Point(1, 1)
			Me.tvwMain.Name = "tvwMain"
			nodTemp.Name = "nodTemp"
			nodTemp.Text = "+Temperatur"
			Me.tvwMain.Nodes.AddRange(New System.Windows.Forms.TreeNode() {nodTemp})
			Me.tvwMain.ShowLines = False
			Me.tvwMain.Size = New System.Drawing.Size(40, 40)
			Me.tvwMain.TabIndex = 6
			'
			'C1CommandControl7
			'
			Me.C1CommandControl7.Control = Me.tvwSubMenues
			Me.C1CommandControl7.Name = "C1CommandControl7"
			'
			'tvwSubMenues
			'
			Me.tvwSubMenues.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwSubMenues.FullRowSelect = True
			Me.tvwSubMenues.HideSelection = False
			Me.tvwSubMenues.ItemHeight = 24
			Me.tvwSubMenues.Location = New System.Drawing.Point(1, 1)
			Me.tvwSubMenues.Name = "tvwSubMenues"
			Me.tvwSubMenues.ShowLines = False
			Me.tvwSubMenues.Size = New System.Drawing.Size(40, 40)
			Me.tvwSubMenues.TabIndex = 4
			'
			'C1CommandControl8
			'
			Me.C1CommandControl8.Control = Me.tvwOccupancy
			Me.C1CommandControl8.Name = "C1CommandControl8"
			'
			'tvwOccupancy
			'
			Me.tvwOccupancy.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwOccupancy.FullRowSelect = True
			Me.tvwOccupancy.HideSelection = False
			Me.tvwOccupancy.ItemHeight = 24
			Me.tvwOccupancy.Location = New System.Drawing.Point(1, 1)
			Me.tvwOccupancy.Name = "tvwOccupancy"
			Me.tvwOccupancy.ShowLines = False
			Me.tvwOccupancy.Size = New System.Drawing.Size(40, 40)
			Me.tvwOccupancy.TabIndex = 5
			'
			'C1CommandLink2
			'
			Me.C1CommandLink2.Command = Me.cmdcTvwNodeObject
			'
			'pgeSensors
			'
			Me.pgeSensors.Controls.Add(Me.c1tlbSensors)
			Me.pgeSensors.ImageIndex = 1
			Me.pgeSensors.Name = "pgeSensors"
			Me.pgeSensors.Size = New System.Drawing.Size(186, 75)
			Me.pgeSensors.Text = "+Sensoren"
			'
			'c1tlbSensors
			'
			Me.c1tlbSensors.AccessibleName = "Tool Bar"
			Me.c1tlbSensors.AutoSize = False
			Me.c1tlbSensors.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbSensors.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbSensors.ButtonLookEnforceHorz = True
			Me.c1tlbSensors.ButtonLookEnforceVert = True
			Me.c1tlbSensors.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbSensors.CommandHolder = Me.cmdh
			Me.c1tlbSensors.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink3})
			Me.c1tlbSensors.Controls.Add(Me.tvwSensors)
			Me.c1tlbSensors.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbSensors.Horizontal = False
			Me.c1tlbSensors.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbSensors.Movable = False
			Me.c1tlbSensors.Name = "c1tlbSensors"
			Me.c1tlbSensors.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbSensors.Text = "Page1"
			Me.c1tlbSensors.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink3
			'
			Me.C1CommandLink3.Command = Me.C1CommandControl2
			'
			'pgeTransmitters
			'
			Me.pgeTransmitters.Controls.Add(Me.c1tlbTransmitters)
			Me.pgeTransmitters.ImageIndex = 2
			Me.pgeTransmitters.Name = "pgeTransmitters"
			Me.pgeTransmitters.Size = New System.Drawing.Size(186, 75)
			Me.pgeTransmitters.Text = "+Transmitter"
			'
			'c1tlbTransmitters
			'
			Me.c1tlbTransmitters.AccessibleName = "Tool Bar"
			Me.c1tlbTransmitters.AutoSize = False
			Me.c1tlbTransmitters.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbTransmitters.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbTransmitters.ButtonLookEnforceHorz = True
			Me.c1tlbTransmitters.ButtonLookEnforceVert = True
			Me.c1tlbTransmitters.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbTransmitters.CommandHolder = Me.cmdh
			Me.c1tlbTransmitters.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6})
			Me.c1tlbTransmitters.Controls.Add(Me.tvwTransmitters)
			Me.c1tlbTransmitters.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbTransmitters.Horizontal = False
			Me.c1tlbTransmitters.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbTransmitters.Movable = False
			Me.c1tlbTransmitters.Name = "c1tlbTransmitters"
			Me.c1tlbTransmitters.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbTransmitters.Text = "Page1"
			Me.c1tlbTransmitters.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink6
			'
			Me.C1CommandLink6.Command = Me.C1CommandControl3
			'
			'pgeSwitch
			'
			Me.pgeSwitch.Controls.Add(Me.c1tlbSwitch)
			Me.pgeSwitch.Name = "pgeSwitch"
			Me.pgeSwitch.Size = New System.Drawing.Size(186, 75)
			Me.pgeSwitch.Text = "+Switch"
			'
			'c1tlbSwitch
			'
			Me.c1tlbSwitch.AccessibleName = "Tool Bar"
			Me.c1tlbSwitch.AutoSize = False
			Me.c1tlbSwitch.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbSwitch.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbSwitch.ButtonLookEnforceHorz = True
			Me.c1tlbSwitch.ButtonLookEnforceVert = True
			Me.c1tlbSwitch.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbSwitch.CommandHolder = Me.cmdh
			Me.c1tlbSwitch.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink5})
			Me.c1tlbSwitch.Controls.Add(Me.tvwSwitchs)
			Me.c1tlbSwitch.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbSwitch.Horizontal = False
			Me.c1tlbSwitch.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbSwitch.Movable = False
			Me.c1tlbSwitch.Name = "c1tlbSwitch"
			Me.c1tlbSwitch.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbSwitch.Text = "Page1"
			Me.c1tlbSwitch.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink5
			'
			Me.C1CommandLink5.Command = Me.C1CommandControl4
			'
			'pgeOpenLoop
			'
			Me.pgeOpenLoop.Controls.Add(Me.c1tlbOpenLoops)
			Me.pgeOpenLoop.Name = "pgeOpenLoop"
			Me.pgeOpenLoop.Size = New System.Drawing.Size(186, 75)
			Me.pgeOpenLoop.Text = "+OpenLoop"
			'
			'c1tlbOpenLoops
			'
			Me.c1tlbOpenLoops.AccessibleName = "Tool Bar"
			Me.c1tlbOpenLoops.AutoSize = False
			Me.c1tlbOpenLoops.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbOpenLoops.CommandHolder = Me.cmdh
			Me.c1tlbOpenLoops.Controls.Add(Me.tvwOpenLoops)
			Me.c1tlbOpenLoops.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbOpenLoops.Horizontal = False
			Me.c1tlbOpenLoops.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbOpenLoops.Movable = False
			Me.c1tlbOpenLoops.Name = "c1tlbOpenLoops"
			Me.c1tlbOpenLoops.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbOpenLoops.Text = "Page1"
			Me.c1tlbOpenLoops.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'tvwOpenLoops
			'
			Me.tvwOpenLoops.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwOpenLoops.FullRowSelect = True
			Me.tvwOpenLoops.HideSelection = False
			Me.tvwOpenLoops.ImageIndex = 0
			Me.tvwOpenLoops.ImageList = Me.iml16
			Me.tvwOpenLoops.ItemHeight = 24
			Me.tvwOpenLoops.Location = New System.Drawing.Point(0, 0)
			Me.tvwOpenLoops.Name = "tvwOpenLoops"
			Me.tvwOpenLoops.SelectedImageIndex = 0
			Me.tvwOpenLoops.ShowLines = False
			Me.tvwOpenLoops.Size = New System.Drawing.Size(40, 40)
			Me.tvwOpenLoops.TabIndex = 3
			'
			'pgeControl
			'
			Me.pgeControl.Controls.Add(Me.c1tlbControl)
			Me.pgeControl.Name = "pgeControl"
			Me.pgeControl.Size = New System.Drawing.Size(186, 75)
			Me.pgeControl.Text = "+Regler"
			'
			'c1tlbControl
			'
			Me.c1tlbControl.AccessibleName = "Tool Bar"
			Me.c1tlbControl.AutoSize = False
			Me.c1tlbControl.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbControl.CommandHolder = Me.cmdh
			Me.c1tlbControl.Controls.Add(Me.tvwControl)
			Me.c1tlbControl.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbControl.Horizontal = False
			Me.c1tlbControl.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbControl.Movable = False
			Me.c1tlbControl.Name = "c1tlbControl"
			Me.c1tlbControl.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbControl.Text = "Page1"
			Me.c1tlbControl.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'tvwControl
			'
			Me.tvwControl.BorderStyle = System.Windows.Forms.BorderStyle.None
			Me.tvwControl.FullRowSelect = True
			Me.tvwControl.HideSelection = False
			Me.tvwControl.ImageIndex = 0
			Me.tvwControl.ImageList = Me.iml16
			Me.tvwControl.ItemHeight = 24
			Me.tvwControl.Location = New System.Drawing.Point(0, 0)
			Me.tvwControl.Name = "tvwControl"
			nodTemp1.Name = "nodTemp"
			nodTemp1.Text = "+Temperatur"
			nodSetpoint.Name = "nodSetpoint"
			nodSetpoint.Text = "+Sollwert"
			nodControl.Name = "nodControl"
			nodControl.Text = "+Regler"
			nodOccup.Name = "nodOccup"
			nodOccup.Text = "+Raumbelegung"
			nodHeat.Name = "nodHeat"
			nodHeat.Text = "+Heizen"
			nodcool.Name = "nodcool"
			nodcool.Text = "+Kühlen"
			nodFanSpeed.Name = "nodFanSpeed"
			nodFanSpeed.Text = "+Lüfter"
			nodOutputs.Name = "nodOutputs"
			nodOutputs.Text = "+Ausgänge"
			Me.tvwControl.Nodes.AddRange(New System.Windows.Forms.TreeNode() {nodTemp1, nodSetpoint, nodControl, nodOccup, nodHeat, nodcool, nodFanSpeed, nodOutputs})
			Me.tvwControl.SelectedImageIndex = 0
			Me.tvwControl.ShowLines = False
			Me.tvwControl.Size = New System.Drawing.Size(40, 40)
			Me.tvwControl.TabIndex = 4
			'
			'pgeLed
			'
			Me.pgeLed.Controls.Add(Me.c1tlbLED)
			Me.pgeLed.Name = "pgeLed"
			Me.pgeLed.Size = New System.Drawing.Size(186, 75)
			Me.pgeLed.Text = "+Led"
			'
			'c1tlbLED
			'
			Me.c1tlbLED.AccessibleName = "Tool Bar"
			Me.c1tlbLED.AutoSize = False
			Me.c1tlbLED.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbLED.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbLED.ButtonLookEnforceHorz = True
			Me.c1tlbLED.ButtonLookEnforceVert = True
			Me.c1tlbLED.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbLED.CommandHolder = Me.cmdh
			Me.c1tlbLED.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink7})
			Me.c1tlbLED.Controls.Add(Me.tvwLeds)
			Me.c1tlbLED.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbLED.Horizontal = False
			Me.c1tlbLED.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbLED.Movable = False
			Me.c1tlbLED.Name = "c1tlbLED"
			Me.c1tlbLED.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbLED.Text = "Page1"
			Me.c1tlbLED.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink7
			'
			Me.C1CommandLink7.Command = Me.C1CommandControl5
			'
			'pgeMain
			'
			Me.pgeMain.Controls.Add(Me.c1tlbMain)
			Me.pgeMain.Name = "pgeMain"
			Me.pgeMain.Size = New System.Drawing.Size(186, 75)
			Me.pgeMain.Text = "+Main"
			'
			'c1tlbMain
			'
			Me.c1tlbMain.AccessibleName = "Tool Bar"
			Me.c1tlbMain.AutoSize = False
			Me.c1tlbMain.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbMain.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbMain.ButtonLookEnforceHorz = True
			Me.c1tlbMain.ButtonLookEnforceVert = True
			Me.c1tlbMain.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbMain.CommandHolder = Me.cmdh
			Me.c1tlbMain.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink8})
			Me.c1tlbMain.Controls.Add(Me.tvwMain)
			Me.c1tlbMain.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbMain.Horizontal = False
			Me.c1tlbMain.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbMain.Movable = False
			Me.c1tlbMain.Name = "c1tlbMain"
			Me.c1tlbMain.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbMain.Text = "Page1"
			Me.c1tlbMain.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink8
			'
			Me.C1CommandLink8.Command = Me.C1CommandControl6
			'
			'pgeSubMenue
			'
			Me.pgeSubMenue.Controls.Add(Me.c1tlbSubMenue)
			Me.pgeSubMenue.Name = "pgeSubMenue"
			Me.pgeSubMenue.Size = New System.Drawing.Size(186, 75)
			Me.pgeSubMenue.Text = "+SubMenue"
			'
			'c1tlbSubMenue
			'
			Me.c1tlbSubMenue.AccessibleName = "Tool Bar"
			Me.c1tlbSubMenue.AutoSize = False
			Me.c1tlbSubMenue.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbSubMenue.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbSubMenue.ButtonLookEnforceHorz = True
			Me.c1tlbSubMenue.ButtonLookEnforceVert = True
			Me.c1tlbSubMenue.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbSubMenue.CommandHolder = Me.cmdh
			Me.c1tlbSubMenue.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink9})
			Me.c1tlbSubMenue.Controls.Add(Me.tvwSubMenues)
			Me.c1tlbSubMenue.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbSubMenue.Horizontal = False
			Me.c1tlbSubMenue.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbSubMenue.Movable = False
			Me.c1tlbSubMenue.Name = "c1tlbSubMenue"
			Me.c1tlbSubMenue.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbSubMenue.Text = "Page1"
			Me.c1tlbSubMenue.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink9
			'
			Me.C1CommandLink9.Command = Me.C1CommandControl7
			'
			'pgeOccupancy
			'
			Me.pgeOccupancy.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.pgeOccupancy.Controls.Add(Me.c1tlbOccupancy)
			Me.pgeOccupancy.Name = "pgeOccupancy"
			Me.pgeOccupancy.Size = New System.Drawing.Size(186, 75)
			Me.pgeOccupancy.Text = "+Raumbelegungssensor"
			'
			'c1tlbOccupancy
			'
			Me.c1tlbOccupancy.AccessibleName = "Tool Bar"
			Me.c1tlbOccupancy.AutoSize = False
			Me.c1tlbOccupancy.BackColor = System.Drawing.SystemColors.Control
			Me.c1tlbOccupancy.ButtonAlign = System.Drawing.StringAlignment.Near
			Me.c1tlbOccupancy.ButtonLayoutVert = C1.Win.C1Command.ButtonLayoutEnum.StackHorz
			Me.c1tlbOccupancy.ButtonLookEnforceHorz = True
			Me.c1tlbOccupancy.ButtonLookEnforceVert = True
			Me.c1tlbOccupancy.ButtonLookVert = C1.Win.C1Command.ButtonLookFlags.TextAndImage
			Me.c1tlbOccupancy.CommandHolder = Me.cmdh
			Me.c1tlbOccupancy.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink4})
			Me.c1tlbOccupancy.Controls.Add(Me.tvwOccupancy)
			Me.c1tlbOccupancy.Dock = System.Windows.Forms.DockStyle.Fill
			Me.c1tlbOccupancy.Horizontal = False
			Me.c1tlbOccupancy.Location = New System.Drawing.Point(0, 0)
			Me.c1tlbOccupancy.Movable = False
			Me.c1tlbOccupancy.Name = "c1tlbOccupancy"
			Me.c1tlbOccupancy.Size = New System.Drawing.Size(186, 75)
			Me.c1tlbOccupancy.Text = "Page1"
			Me.c1tlbOccupancy.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
			Me.c1tlbOccupancy.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
			'
			'C1CommandLink4
			'
			Me.C1CommandLink4.Command = Me.C1CommandControl8
			'
			'pgeInfo
			'
			Me.pgeInfo.Name = "pgeInfo"
			Me.pgeInfo.Size = New System.Drawing.Size(186, 47)
			Me.pgeInfo.Text = "+Info"
			'
			'iml24
			'
			Me.iml24.ImageStream = CType(resources.GetObject("iml24.ImageStream"), System.Windows.Forms.ImageListStreamer)
			Me.iml24.TransparentColor = System.Drawing.Color.Transparent
			Me.iml24.Images.SetKeyName(0, "NodeObject_24.ico")
			Me.iml24.Images.SetKeyName(1, "Sensors_24.ico")
			Me.iml24.Images.SetKeyName(2, "Transmitters_24.ico")
			'
			'pnlControlsLayout
			'
			Me.pnlControlsLayout.BackColor = System.Drawing.Color.White
			Me.pnlControlsLayout.Controls.Add(Me.tlpControlsLayout)
			Me.pnlControlsLayout.Dock = System.Windows.Forms.DockStyle.Fill
			Me.pnlControlsLayout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.pnlControlsLayout.Location = New System.Drawing.Point(206, 6)
			Me.pnlControlsLayout.Name = "pnlControlsLayout"
			Me.pnlControlsLayout.Size = New System.Drawing.Size(504, 391)
			Me.pnlControlsLayout.TabIndex = 8
			'
			'tlpControlsLayout
			'
			Me.tlpControlsLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.tlpControlsLayout.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
			Me.tlpControlsLayout.ColumnCount = 1
			Me.tlpControlsLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
			Me.tlpControlsLayout.Controls.Add(Me.pnlControls, 0, 0)
			Me.tlpControlsLayout.Dock = System.Windows.Forms.DockStyle.Fill
			Me.tlpControlsLayout.Location = New System.Drawing.Point(0, 0)
			Me.tlpControlsLayout.Name = "tlpControlsLayout"
			Me.tlpControlsLayout.RowCount = 1
			Me.tlpControlsLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
			Me.tlpControlsLayout.Size = New System.Drawing.Size(504, 391)
			Me.tlpControlsLayout.TabIndex = 0
			'
			'pnlControls
			'
			Me.pnlControls.BackColor = System.Drawing.Color.White
			Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Fill
			Me.pnlControls.Location = New System.Drawing.Point(4, 4)
			Me.pnlControls.Name = "pnlControls"
			Me.pnlControls.Size = New System.Drawing.Size(496, 383)
			Me.pnlControls.TabIndex = 0
			'
			'mstr
			'
			Me.mstr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiExtras, Me.tsmiHelp})
			Me.mstr.Location = New System.Drawing.Point(0, 0)
			Me.mstr.Name = "mstr"
			Me.mstr.Size = New System.Drawing.Size(716, 24)
			Me.mstr.TabIndex = 0
			Me.mstr.Text = "MenuStrip1"
			'
			'tsmiFile
			'
			Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRead, Me.tssFile1, Me.tsmiWrite, Me.tsmiWriteAll, Me.tssFile2, Me.tsmiOpen, Me.tsmiSave, Me.tssFile3, Me.tsmiPrint, Me.tssFile4, Me.tsmiExit})
			Me.tsmiFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
			Me.tsmiFile.Name = "tsmiFile"
			Me.tsmiFile.Size = New System.Drawing.Size(54, 20)
			Me.tsmiFile.Text = "+Datei"
			'
			'tsmiRead
			'
			Me.tsmiRead.Image = CType(resources.GetObject("tsmiRead.Image"), System.Drawing.Image)
			Me.tsmiRead.Name = "tsmiRead"
			Me.tsmiRead.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
			Me.tsmiRead.Size = New System.Drawing.Size(257, 22)
			Me.tsmiRead.Text = "+Parameter lesen"
			'
			'tssFile1
			'
			Me.tssFile1.Name = "tssFile1"
			Me.tssFile1.Size = New System.Drawing.Size(254, 6)
			'
			'tsmiWrite
			'
			Me.tsmiWrite.Image = My.Resources.Resources.write
			Me.tsmiWrite.Name = "tsmiWrite"
			Me.tsmiWrite.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
			Me.tsmiWrite.Size = New System.Drawing.Size(257, 22)
			Me.tsmiWrite.Text = "+Parameter schreiben"
			'
			'tsmiWriteAll
			'
			Me.tsmiWriteAll.Image = My.Resources.Resources.write
			Me.tsmiWriteAll.Name = "tsmiWriteAll"
			Me.tsmiWriteAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
			Me.tsmiWriteAll.Size = New System.Drawing.Size(257, 22)
			Me.tsmiWriteAll.Text = "+Alle Parameter schreiben"
			'
			'tssFile2
			'
			Me.tssFile2.Name = "tssFile2"
			Me.tssFile2.Size = New System.Drawing.Size(254, 6)
			'
			'tsmiOpen
			'
			Me.tsmiOpen.Image = My.Resources.Resources.open
			Me.tsmiOpen.Name = "tsmiOpen"
			Me.tsmiOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
			Me.tsmiOpen.Size = New System.Drawing.Size(257, 22)
			Me.tsmiOpen.Text = "+Datei öffnen"
			'
			'tsmiSave
			'
			Me.tsmiSave.Image = My.Resources.Resources.save
			Me.tsmiSave.Name = "tsmiSave"
			Me.tsmiSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
			Me.tsmiSave.Size = New System.Drawing.Size(257, 22)
			Me.tsmiSave.Text = "+Datei speichern"
			'
			'tssFile3
			'
			Me.tssFile3.Name = "tssFile3"
			Me.tssFile3.Size = New System.Drawing.Size(254, 6)
			'
			'tsmiPrint
			'
			Me.tsmiPrint.Image = My.Resources.Resources.print
			Me.tsmiPrint.Name = "tsmiPrint"
			Me.tsmiPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
			Me.tsmiPrint.Size = New System.Drawing.Size(257, 22)
			Me.tsmiPrint.Text = "+Drucken"
			'
			'tssFile4
			'
			Me.tssFile4.Name = "tssFile4"
			Me.tssFile4.Size = New System.Drawing.Size(254, 6)
			'
			'tsmiExit
			'
			Me.tsmiExit.Name = "tsmiExit"
			Me.tsmiExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
			Me.tsmiExit.Size = New System.Drawing.Size(257, 22)
			Me.tsmiExit.Text = "+Beenden"
			'
			'tsmiExtras
			'
			Me.tsmiExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiParameterCopy, Me.tssExtras1, Me.tsmiLanguages})
			Me.tsmiExtras.Name = "tsmiExtras"
			Me.tsmiExtras.Size = New System.Drawing.Size(57, 20)
			Me.tsmiExtras.Text = "+Extras"
			'
			'tsmiParameterCopy
			'
			Me.tsmiParameterCopy.BackColor = System.Drawing.SystemColors.Control
			Me.tsmiParameterCopy.Image = My.Resources.Resources.parameter_copy_16
			Me.tsmiParameterCopy.Name = "tsmiParameterCopy"
			Me.tsmiParameterCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
			Me.tsmiParameterCopy.Size = New System.Drawing.Size(229, 22)
			Me.tsmiParameterCopy.Text = "+Parameter kopieren"
			'
			'tssExtras1
			'
			Me.tssExtras1.Name = "tssExtras1"
			Me.tssExtras1.Size = New System.Drawing.Size(226, 6)
			'
			'tsmiLanguages
			'
			Me.tsmiLanguages.Name = "tsmiLanguages"
			Me.tsmiLanguages.Size = New System.Drawing.Size(229, 22)
			Me.tsmiLanguages.Text = "+Sprache"
			'
			'tsmiHelp
			'
			Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDocumentation, Me.tssHelp1, Me.tsmiAbout})
			Me.tsmiHelp.Name = "tsmiHelp"
			Me.tsmiHelp.Size = New System.Drawing.Size(52, 20)
			Me.tsmiHelp.Text = "+Hilfe"
			'
			'tsmiDocumentation
			'
			Me.tsmiDocumentation.Image = My.Resources.Resources.help
			Me.tsmiDocumentation.Name = "tsmiDocumentation"
			Me.tsmiDocumentation.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
			Me.tsmiDocumentation.Size = New System.Drawing.Size(267, 22)
			Me.tsmiDocumentation.Text = "+Dokumentation"
			'
			'tssHelp1
			'
			Me.tssHelp1.Name = "tssHelp1"
			Me.tssHelp1.Size = New System.Drawing.Size(264, 6)
			'
			'tsmiAbout
			'
			Me.tsmiAbout.Name = "tsmiAbout"
			Me.tsmiAbout.Size = New System.Drawing.Size(267, 22)
			Me.tsmiAbout.Text = "+Über..."
			'
			'frmMain
			'
			Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
			Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
			Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
			Me.ClientSize = New System.Drawing.Size(716, 427)
			Me.Controls.Add(Me.tlpMain)
			Me.Controls.Add(Me.mstr)
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			Me.Enabled = False
			Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
			Me.Location = New System.Drawing.Point(0, 0)
			Me.MinimumSize = New System.Drawing.Size(720, 360)
			Me.Name = "frmMain"
			Me.Text = "frmMain"
			Me.tlpMain.ResumeLayout(False)
			Me.pnlOutBarLayout.ResumeLayout(False)
			Me.tlpOutBarLayout.ResumeLayout(False)
			Me.pnlOutBar.ResumeLayout(False)
			CType(Me.outbarObjects, System.ComponentModel.ISupportInitialize).EndInit()
			Me.outbarObjects.ResumeLayout(False)
			Me.pgeNodeObject.ResumeLayout(False)
			Me.c1tlbNodeObject.ResumeLayout(False)
			CType(Me.cmdh, System.ComponentModel.ISupportInitialize).EndInit()
			Me.pgeSensors.ResumeLayout(False)
			Me.c1tlbSensors.ResumeLayout(False)
			Me.pgeTransmitters.ResumeLayout(False)
			Me.c1tlbTransmitters.ResumeLayout(False)
			Me.pgeSwitch.ResumeLayout(False)
			Me.c1tlbSwitch.ResumeLayout(False)
			Me.pgeOpenLoop.ResumeLayout(False)
			Me.c1tlbOpenLoops.ResumeLayout(False)
			Me.pgeControl.ResumeLayout(False)
			Me.c1tlbControl.ResumeLayout(False)
			Me.pgeLed.ResumeLayout(False)
			Me.c1tlbLED.ResumeLayout(False)
			Me.pgeMain.ResumeLayout(False)
			Me.c1tlbMain.ResumeLayout(False)
			Me.pgeSubMenue.ResumeLayout(False)
			Me.c1tlbSubMenue.ResumeLayout(False)
			Me.pgeOccupancy.ResumeLayout(False)
			Me.c1tlbOccupancy.ResumeLayout(False)
			Me.pnlControlsLayout.ResumeLayout(False)
			Me.tlpControlsLayout.ResumeLayout(False)
			Me.mstr.ResumeLayout(False)
			Me.mstr.PerformLayout()
			Me.ResumeLayout(False)
			Me.PerformLayout()

		End Sub

	End Class

End Namespace
