<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameterCopy
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParameterCopy))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten1", 1, 1)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten3", 1, 1)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten2", 2, 2, New System.Windows.Forms.TreeNode() {TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten0", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten1", 0, 0)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten3", 0, 0)
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten2", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten0", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode7})
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.spc = New System.Windows.Forms.SplitContainer()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.tlp = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlSelection = New System.Windows.Forms.Panel()
        Me.lblSelection = New System.Windows.Forms.Label()
        Me.pnlSelectionControls = New System.Windows.Forms.Panel()
        Me.tlpSelection = New System.Windows.Forms.TableLayoutPanel()
        Me.picArrow = New System.Windows.Forms.PictureBox()
        Me.tblParameterButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnParameterReset = New System.Windows.Forms.Button()
        Me.btnParameterAll = New System.Windows.Forms.Button()
        Me.tlpDeviceButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDeviceReset = New System.Windows.Forms.Button()
        Me.btnDeviceAll = New System.Windows.Forms.Button()
        Me.tlpParameter = New System.Windows.Forms.TableLayoutPanel()
        Me.tvwParameter = New System.Windows.Forms.TreeView()
        Me.tlpDevice = New System.Windows.Forms.TableLayoutPanel()
        Me.tvwDevice = New System.Windows.Forms.TreeView()
        Me.pnlHeadline = New System.Windows.Forms.Panel()
        Me.lblHeadline = New System.Windows.Forms.Label()
        Me.picHeadline = New System.Windows.Forms.PictureBox()
        Me.tlpBottom = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.tlpBottomControls = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlProcessControls = New System.Windows.Forms.Panel()
        Me.tlpProcess = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpProcessButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnStartProcess = New System.Windows.Forms.Button()
        Me.pnlProgressControls = New System.Windows.Forms.Panel()
        Me.tlpProgress = New System.Windows.Forms.TableLayoutPanel()
        Me.pgb = New System.Windows.Forms.ProgressBar()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.pnlProcess = New System.Windows.Forms.Panel()
        Me.lblProcess = New System.Windows.Forms.Label()
        CType(Me.spc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spc.Panel1.SuspendLayout()
        Me.spc.Panel2.SuspendLayout()
        Me.spc.SuspendLayout()
        Me.tlpMain.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.tlp.SuspendLayout()
        Me.pnlSelection.SuspendLayout()
        Me.pnlSelectionControls.SuspendLayout()
        Me.tlpSelection.SuspendLayout()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblParameterButtons.SuspendLayout()
        Me.tlpDeviceButtons.SuspendLayout()
        Me.tlpParameter.SuspendLayout()
        Me.tlpDevice.SuspendLayout()
        Me.pnlHeadline.SuspendLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBottom.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.tlpBottomControls.SuspendLayout()
        Me.pnlProcessControls.SuspendLayout()
        Me.tlpProcess.SuspendLayout()
        Me.tlpProcessButtons.SuspendLayout()
        Me.pnlProgressControls.SuspendLayout()
        Me.tlpProgress.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlProcess.SuspendLayout()
        Me.SuspendLayout()
        '
        'iml16
        '
        Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml16.TransparentColor = System.Drawing.Color.Transparent
        Me.iml16.Images.SetKeyName(0, "Device")
        Me.iml16.Images.SetKeyName(1, "Parameter")
        Me.iml16.Images.SetKeyName(2, "LonMarkObject")
        Me.iml16.Images.SetKeyName(3, "Folder")
        '
        'spc
        '
        Me.spc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spc.Location = New System.Drawing.Point(0, 0)
        Me.spc.Name = "spc"
        Me.spc.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spc.Panel1
        '
        Me.spc.Panel1.Controls.Add(Me.tlpMain)
        '
        'spc.Panel2
        '
        Me.spc.Panel2.Controls.Add(Me.tlpBottom)
        Me.spc.Size = New System.Drawing.Size(632, 446)
        Me.spc.SplitterDistance = 300
        Me.spc.TabIndex = 3
        '
        'tlpMain
        '
        Me.tlpMain.BackColor = System.Drawing.Color.White
        Me.tlpMain.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Controls.Add(Me.pnlControls, 0, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 1
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Size = New System.Drawing.Size(632, 300)
        Me.tlpMain.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.Controls.Add(Me.tlp)
        Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControls.Location = New System.Drawing.Point(4, 4)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(624, 292)
        Me.pnlControls.TabIndex = 0
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.Color.White
        Me.tlp.ColumnCount = 1
        Me.tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.Controls.Add(Me.pnlSelection, 0, 1)
        Me.tlp.Controls.Add(Me.pnlSelectionControls, 0, 2)
        Me.tlp.Controls.Add(Me.pnlHeadline, 0, 0)
        Me.tlp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlp.Location = New System.Drawing.Point(0, 0)
        Me.tlp.Name = "tlp"
        Me.tlp.RowCount = 3
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlp.Size = New System.Drawing.Size(624, 292)
        Me.tlp.TabIndex = 0
        '
        'pnlSelection
        '
        Me.pnlSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSelection.Controls.Add(Me.lblSelection)
        Me.pnlSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelection.Location = New System.Drawing.Point(3, 53)
        Me.pnlSelection.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlSelection.Name = "pnlSelection"
        Me.pnlSelection.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlSelection.Size = New System.Drawing.Size(618, 22)
        Me.pnlSelection.TabIndex = 1
        '
        'lblSelection
        '
        Me.lblSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblSelection.Location = New System.Drawing.Point(0, 0)
        Me.lblSelection.Name = "lblSelection"
        Me.lblSelection.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblSelection.Size = New System.Drawing.Size(618, 21)
        Me.lblSelection.TabIndex = 0
        Me.lblSelection.Text = "+Parameter- und Geräteauswahl"
        '
        'pnlSelectionControls
        '
        Me.pnlSelectionControls.BackColor = System.Drawing.Color.White
        Me.pnlSelectionControls.Controls.Add(Me.tlpSelection)
        Me.pnlSelectionControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSelectionControls.Location = New System.Drawing.Point(7, 76)
        Me.pnlSelectionControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlSelectionControls.Name = "pnlSelectionControls"
        Me.pnlSelectionControls.Size = New System.Drawing.Size(614, 213)
        Me.pnlSelectionControls.TabIndex = 5
        '
        'tlpSelection
        '
        Me.tlpSelection.ColumnCount = 3
        Me.tlpSelection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSelection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpSelection.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSelection.Controls.Add(Me.picArrow, 1, 0)
        Me.tlpSelection.Controls.Add(Me.tblParameterButtons, 0, 1)
        Me.tlpSelection.Controls.Add(Me.tlpDeviceButtons, 2, 1)
        Me.tlpSelection.Controls.Add(Me.tlpParameter, 0, 0)
        Me.tlpSelection.Controls.Add(Me.tlpDevice, 2, 0)
        Me.tlpSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSelection.Location = New System.Drawing.Point(0, 0)
        Me.tlpSelection.Name = "tlpSelection"
        Me.tlpSelection.RowCount = 2
        Me.tlpSelection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSelection.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.tlpSelection.Size = New System.Drawing.Size(614, 213)
        Me.tlpSelection.TabIndex = 0
        '
        'picArrow
        '
        Me.picArrow.BackgroundImage = My.Resources.Resources.arrow
        Me.picArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picArrow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picArrow.Location = New System.Drawing.Point(299, 3)
        Me.picArrow.Name = "picArrow"
        Me.picArrow.Size = New System.Drawing.Size(16, 174)
        Me.picArrow.TabIndex = 0
        Me.picArrow.TabStop = False
        '
        'tblParameterButtons
        '
        Me.tblParameterButtons.ColumnCount = 3
        Me.tblParameterButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblParameterButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tblParameterButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tblParameterButtons.Controls.Add(Me.btnParameterReset, 2, 0)
        Me.tblParameterButtons.Controls.Add(Me.btnParameterAll, 1, 0)
        Me.tblParameterButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblParameterButtons.Location = New System.Drawing.Point(3, 183)
        Me.tblParameterButtons.Name = "tblParameterButtons"
        Me.tblParameterButtons.RowCount = 1
        Me.tblParameterButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblParameterButtons.Size = New System.Drawing.Size(290, 27)
        Me.tblParameterButtons.TabIndex = 2
        '
        'btnParameterReset
        '
        Me.btnParameterReset.Location = New System.Drawing.Point(199, 3)
        Me.btnParameterReset.Name = "btnParameterReset"
        Me.btnParameterReset.Size = New System.Drawing.Size(88, 21)
        Me.btnParameterReset.TabIndex = 1
        Me.btnParameterReset.Text = "+Zurücksetzen"
        Me.btnParameterReset.UseVisualStyleBackColor = True
        '
        'btnParameterAll
        '
        Me.btnParameterAll.Location = New System.Drawing.Point(105, 3)
        Me.btnParameterAll.Name = "btnParameterAll"
        Me.btnParameterAll.Size = New System.Drawing.Size(88, 21)
        Me.btnParameterAll.TabIndex = 0
        Me.btnParameterAll.Text = "+Alle auswählen"
        Me.btnParameterAll.UseVisualStyleBackColor = True
        '
        'tlpDeviceButtons
        '
        Me.tlpDeviceButtons.ColumnCount = 3
        Me.tlpDeviceButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDeviceButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tlpDeviceButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tlpDeviceButtons.Controls.Add(Me.btnDeviceReset, 2, 0)
        Me.tlpDeviceButtons.Controls.Add(Me.btnDeviceAll, 1, 0)
        Me.tlpDeviceButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDeviceButtons.Location = New System.Drawing.Point(321, 183)
        Me.tlpDeviceButtons.Name = "tlpDeviceButtons"
        Me.tlpDeviceButtons.RowCount = 1
        Me.tlpDeviceButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDeviceButtons.Size = New System.Drawing.Size(290, 27)
        Me.tlpDeviceButtons.TabIndex = 3
        '
        'btnDeviceReset
        '
        Me.btnDeviceReset.Location = New System.Drawing.Point(199, 3)
        Me.btnDeviceReset.Name = "btnDeviceReset"
        Me.btnDeviceReset.Size = New System.Drawing.Size(88, 21)
        Me.btnDeviceReset.TabIndex = 1
        Me.btnDeviceReset.Text = "+Zurücksetzen"
        Me.btnDeviceReset.UseVisualStyleBackColor = True
        '
        'btnDeviceAll
        '
        Me.btnDeviceAll.Location = New System.Drawing.Point(105, 3)
        Me.btnDeviceAll.Name = "btnDeviceAll"
        Me.btnDeviceAll.Size = New System.Drawing.Size(88, 21)
        Me.btnDeviceAll.TabIndex = 0
        Me.btnDeviceAll.Text = "+Alle auswählen"
        Me.btnDeviceAll.UseVisualStyleBackColor = True
        '
        'tlpParameter
        '
        Me.tlpParameter.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpParameter.ColumnCount = 1
        Me.tlpParameter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpParameter.Controls.Add(Me.tvwParameter, 0, 0)
        Me.tlpParameter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpParameter.Location = New System.Drawing.Point(3, 3)
        Me.tlpParameter.Name = "tlpParameter"
        Me.tlpParameter.RowCount = 1
        Me.tlpParameter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpParameter.Size = New System.Drawing.Size(290, 174)
        Me.tlpParameter.TabIndex = 0
        '
        'tvwParameter
        '
        Me.tvwParameter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwParameter.CheckBoxes = True
        Me.tvwParameter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwParameter.ImageIndex = 0
        Me.tvwParameter.ImageList = Me.iml16
        Me.tvwParameter.Location = New System.Drawing.Point(1, 1)
        Me.tvwParameter.Margin = New System.Windows.Forms.Padding(0)
        Me.tvwParameter.Name = "tvwParameter"
        TreeNode1.ImageIndex = 1
        TreeNode1.Name = "Knoten1"
        TreeNode1.SelectedImageIndex = 1
        TreeNode1.Text = "Knoten1"
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = "Knoten3"
        TreeNode2.SelectedImageIndex = 1
        TreeNode2.Text = "Knoten3"
        TreeNode3.ImageIndex = 2
        TreeNode3.Name = "Knoten2"
        TreeNode3.SelectedImageIndex = 2
        TreeNode3.Text = "Knoten2"
        TreeNode4.Name = "Knoten0"
        TreeNode4.Text = "Knoten0"
        Me.tvwParameter.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4})
        Me.tvwParameter.SelectedImageIndex = 0
        Me.tvwParameter.Size = New System.Drawing.Size(288, 172)
        Me.tvwParameter.TabIndex = 0
        '
        'tlpDevice
        '
        Me.tlpDevice.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpDevice.ColumnCount = 1
        Me.tlpDevice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDevice.Controls.Add(Me.tvwDevice, 0, 0)
        Me.tlpDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDevice.Location = New System.Drawing.Point(321, 3)
        Me.tlpDevice.Name = "tlpDevice"
        Me.tlpDevice.RowCount = 1
        Me.tlpDevice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpDevice.Size = New System.Drawing.Size(290, 174)
        Me.tlpDevice.TabIndex = 1
        '
        'tvwDevice
        '
        Me.tvwDevice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwDevice.CheckBoxes = True
        Me.tvwDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwDevice.ImageIndex = 0
        Me.tvwDevice.ImageList = Me.iml16
        Me.tvwDevice.Location = New System.Drawing.Point(1, 1)
        Me.tvwDevice.Margin = New System.Windows.Forms.Padding(0)
        Me.tvwDevice.Name = "tvwDevice"
        TreeNode5.ImageIndex = 0
        TreeNode5.Name = "Knoten1"
        TreeNode5.SelectedImageIndex = 0
        TreeNode5.Text = "Knoten1"
        TreeNode6.ImageIndex = 0
        TreeNode6.Name = "Knoten3"
        TreeNode6.SelectedImageIndex = 0
        TreeNode6.Text = "Knoten3"
        TreeNode7.ImageIndex = 3
        TreeNode7.Name = "Knoten2"
        TreeNode7.SelectedImageIndex = 3
        TreeNode7.Text = "Knoten2"
        TreeNode8.ImageIndex = 3
        TreeNode8.Name = "Knoten0"
        TreeNode8.SelectedImageIndex = 3
        TreeNode8.Text = "Knoten0"
        Me.tvwDevice.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode8})
        Me.tvwDevice.SelectedImageIndex = 0
        Me.tvwDevice.Size = New System.Drawing.Size(288, 172)
        Me.tvwDevice.TabIndex = 0
        '
        'pnlHeadline
        '
        Me.pnlHeadline.Controls.Add(Me.lblHeadline)
        Me.pnlHeadline.Controls.Add(Me.picHeadline)
        Me.pnlHeadline.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHeadline.Location = New System.Drawing.Point(7, 0)
        Me.pnlHeadline.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlHeadline.Name = "pnlHeadline"
        Me.pnlHeadline.Size = New System.Drawing.Size(614, 47)
        Me.pnlHeadline.TabIndex = 0
        '
        'lblHeadline
        '
        Me.lblHeadline.AutoSize = True
        Me.lblHeadline.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadline.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblHeadline.Location = New System.Drawing.Point(48, 16)
        Me.lblHeadline.Name = "lblHeadline"
        Me.lblHeadline.Size = New System.Drawing.Size(148, 16)
        Me.lblHeadline.TabIndex = 0
        Me.lblHeadline.Text = "+Parameter kopieren"
        '
        'picHeadline
        '
        Me.picHeadline.Image = My.Resources.Resources.parameter_copy_32
        Me.picHeadline.Location = New System.Drawing.Point(8, 8)
        Me.picHeadline.Name = "picHeadline"
        Me.picHeadline.Size = New System.Drawing.Size(32, 32)
        Me.picHeadline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeadline.TabIndex = 0
        Me.picHeadline.TabStop = False
        '
        'tlpBottom
        '
        Me.tlpBottom.BackColor = System.Drawing.Color.White
        Me.tlpBottom.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpBottom.ColumnCount = 1
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBottom.Controls.Add(Me.pnlBottom, 0, 0)
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Location = New System.Drawing.Point(0, 0)
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBottom.Size = New System.Drawing.Size(632, 142)
        Me.tlpBottom.TabIndex = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.tlpBottomControls)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Location = New System.Drawing.Point(4, 4)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(624, 134)
        Me.pnlBottom.TabIndex = 0
        '
        'tlpBottomControls
        '
        Me.tlpBottomControls.ColumnCount = 1
        Me.tlpBottomControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottomControls.Controls.Add(Me.pnlProcessControls, 0, 1)
        Me.tlpBottomControls.Controls.Add(Me.pnlProcess, 0, 0)
        Me.tlpBottomControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottomControls.Location = New System.Drawing.Point(0, 0)
        Me.tlpBottomControls.Name = "tlpBottomControls"
        Me.tlpBottomControls.RowCount = 2
        Me.tlpBottomControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpBottomControls.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.tlpBottomControls.Size = New System.Drawing.Size(624, 134)
        Me.tlpBottomControls.TabIndex = 0
        '
        'pnlProcessControls
        '
        Me.pnlProcessControls.BackColor = System.Drawing.Color.White
        Me.pnlProcessControls.Controls.Add(Me.tlpProcess)
        Me.pnlProcessControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProcessControls.Location = New System.Drawing.Point(7, 25)
        Me.pnlProcessControls.Margin = New System.Windows.Forms.Padding(7, 0, 3, 3)
        Me.pnlProcessControls.Name = "pnlProcessControls"
        Me.pnlProcessControls.Size = New System.Drawing.Size(614, 106)
        Me.pnlProcessControls.TabIndex = 7
        '
        'tlpProcess
        '
        Me.tlpProcess.ColumnCount = 1
        Me.tlpProcess.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProcess.Controls.Add(Me.tlpProcessButtons, 0, 2)
        Me.tlpProcess.Controls.Add(Me.pnlProgressControls, 0, 0)
        Me.tlpProcess.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.tlpProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpProcess.Location = New System.Drawing.Point(0, 0)
        Me.tlpProcess.Name = "tlpProcess"
        Me.tlpProcess.RowCount = 3
        Me.tlpProcess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpProcess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProcess.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpProcess.Size = New System.Drawing.Size(614, 106)
        Me.tlpProcess.TabIndex = 0
        '
        'tlpProcessButtons
        '
        Me.tlpProcessButtons.ColumnCount = 3
        Me.tlpProcessButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProcessButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tlpProcessButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tlpProcessButtons.Controls.Add(Me.btnCancel, 2, 0)
        Me.tlpProcessButtons.Controls.Add(Me.btnStartProcess, 1, 0)
        Me.tlpProcessButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpProcessButtons.Location = New System.Drawing.Point(3, 79)
        Me.tlpProcessButtons.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tlpProcessButtons.Name = "tlpProcessButtons"
        Me.tlpProcessButtons.RowCount = 1
        Me.tlpProcessButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProcessButtons.Size = New System.Drawing.Size(608, 27)
        Me.tlpProcessButtons.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(517, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 21)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "+Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnStartProcess
        '
        Me.btnStartProcess.Location = New System.Drawing.Point(423, 3)
        Me.btnStartProcess.Name = "btnStartProcess"
        Me.btnStartProcess.Size = New System.Drawing.Size(88, 21)
        Me.btnStartProcess.TabIndex = 0
        Me.btnStartProcess.Text = "+Start"
        Me.btnStartProcess.UseVisualStyleBackColor = True
        '
        'pnlProgressControls
        '
        Me.pnlProgressControls.Controls.Add(Me.tlpProgress)
        Me.pnlProgressControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProgressControls.Location = New System.Drawing.Point(0, 3)
        Me.pnlProgressControls.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.pnlProgressControls.Name = "pnlProgressControls"
        Me.pnlProgressControls.Size = New System.Drawing.Size(614, 37)
        Me.pnlProgressControls.TabIndex = 3
        '
        'tlpProgress
        '
        Me.tlpProgress.ColumnCount = 1
        Me.tlpProgress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProgress.Controls.Add(Me.pgb, 0, 0)
        Me.tlpProgress.Controls.Add(Me.lblProgress, 0, 1)
        Me.tlpProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpProgress.Location = New System.Drawing.Point(0, 0)
        Me.tlpProgress.Name = "tlpProgress"
        Me.tlpProgress.RowCount = 2
        Me.tlpProgress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpProgress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpProgress.Size = New System.Drawing.Size(614, 37)
        Me.tlpProgress.TabIndex = 0
        '
        'pgb
        '
        Me.pgb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgb.Location = New System.Drawing.Point(3, 3)
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(608, 16)
        Me.pgb.TabIndex = 0
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProgress.Location = New System.Drawing.Point(3, 22)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(608, 15)
        Me.lblProgress.TabIndex = 1
        Me.lblProgress.Text = "+Fortschrittstext"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rtbLog, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 43)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(608, 33)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'rtbLog
        '
        Me.rtbLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.rtbLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLog.Location = New System.Drawing.Point(4, 4)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.ReadOnly = True
        Me.rtbLog.Size = New System.Drawing.Size(600, 25)
        Me.rtbLog.TabIndex = 0
        Me.rtbLog.Text = ""
        '
        'pnlProcess
        '
        Me.pnlProcess.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlProcess.Controls.Add(Me.lblProcess)
        Me.pnlProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProcess.Location = New System.Drawing.Point(3, 3)
        Me.pnlProcess.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.pnlProcess.Name = "pnlProcess"
        Me.pnlProcess.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlProcess.Size = New System.Drawing.Size(618, 21)
        Me.pnlProcess.TabIndex = 0
        '
        'lblProcess
        '
        Me.lblProcess.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblProcess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProcess.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblProcess.Location = New System.Drawing.Point(0, 0)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Padding = New System.Windows.Forms.Padding(5, 3, 0, 0)
        Me.lblProcess.Size = New System.Drawing.Size(618, 20)
        Me.lblProcess.TabIndex = 0
        Me.lblProcess.Text = "++Kopiervorgang"
        '
        'frmParameterCopy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(632, 446)
        Me.Controls.Add(Me.spc)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmParameterCopy"
        Me.Text = "+Parameter kopieren"
        Me.spc.Panel1.ResumeLayout(False)
        Me.spc.Panel2.ResumeLayout(False)
        CType(Me.spc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spc.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.tlp.ResumeLayout(False)
        Me.pnlSelection.ResumeLayout(False)
        Me.pnlSelectionControls.ResumeLayout(False)
        Me.tlpSelection.ResumeLayout(False)
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblParameterButtons.ResumeLayout(False)
        Me.tlpDeviceButtons.ResumeLayout(False)
        Me.tlpParameter.ResumeLayout(False)
        Me.tlpDevice.ResumeLayout(False)
        Me.pnlHeadline.ResumeLayout(False)
        Me.pnlHeadline.PerformLayout()
        CType(Me.picHeadline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBottom.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.tlpBottomControls.ResumeLayout(False)
        Me.pnlProcessControls.ResumeLayout(False)
        Me.tlpProcess.ResumeLayout(False)
        Me.tlpProcessButtons.ResumeLayout(False)
        Me.pnlProgressControls.ResumeLayout(False)
        Me.tlpProgress.ResumeLayout(False)
        Me.tlpProgress.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlProcess.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents spc As System.Windows.Forms.SplitContainer
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents tlp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlSelection As System.Windows.Forms.Panel
    Friend WithEvents lblSelection As System.Windows.Forms.Label
    Friend WithEvents pnlSelectionControls As System.Windows.Forms.Panel
    Friend WithEvents tlpSelection As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picArrow As System.Windows.Forms.PictureBox
    Friend WithEvents tblParameterButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnParameterReset As System.Windows.Forms.Button
    Friend WithEvents btnParameterAll As System.Windows.Forms.Button
    Friend WithEvents tlpDeviceButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDeviceReset As System.Windows.Forms.Button
    Friend WithEvents btnDeviceAll As System.Windows.Forms.Button
    Friend WithEvents tlpParameter As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tvwParameter As System.Windows.Forms.TreeView
    Friend WithEvents tlpDevice As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tvwDevice As System.Windows.Forms.TreeView
    Friend WithEvents pnlHeadline As System.Windows.Forms.Panel
    Friend WithEvents lblHeadline As System.Windows.Forms.Label
    Friend WithEvents picHeadline As System.Windows.Forms.PictureBox
    Friend WithEvents tlpBottom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tlpBottomControls As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlProcessControls As System.Windows.Forms.Panel
    Friend WithEvents tlpProcess As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlProgressControls As System.Windows.Forms.Panel
    Friend WithEvents tlpProgress As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pgb As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents pnlProcess As System.Windows.Forms.Panel
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents tlpProcessButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnStartProcess As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
End Class
