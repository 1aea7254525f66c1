Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.Menu_Main = New System.Windows.Forms.MenuStrip()
        Me.Menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNewDisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOpenDisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSaveDisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSaveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNewCollection = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuChangeCollectionName = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDeleteCollection = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDeleteDisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLang = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLangEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuLangCH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMoveDiscTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.TempMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCopyDiscTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolBarMain = New System.Windows.Forms.ToolStrip()
        Me.ToolNewDisc = New System.Windows.Forms.ToolStripButton()
        Me.ToolNewCollection = New System.Windows.Forms.ToolStripButton()
        Me.ToolOpenDisc = New System.Windows.Forms.ToolStripButton()
        Me.ToolSaveDisc = New System.Windows.Forms.ToolStripButton()
        Me.ToolSaveAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarFunction = New System.Windows.Forms.ToolStrip()
        Me.ToolLabelSearch = New System.Windows.Forms.ToolStripLabel()
        Me.ToolComboBoxSearch = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolButtonSearch = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FindFromCurrentDisc = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindFromCurrentCollection = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindFromCollections = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindMatchCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolButtonUp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolLabelView = New System.Windows.Forms.ToolStripLabel()
        Me.ToolViewTiles = New System.Windows.Forms.ToolStripButton()
        Me.ToolViewSmallIcons = New System.Windows.Forms.ToolStripButton()
        Me.ToolViewLargeIcons = New System.Windows.Forms.ToolStripButton()
        Me.ToolViewList = New System.Windows.Forms.ToolStripButton()
        Me.ToolViewDetails = New System.Windows.Forms.ToolStripButton()
        Me.TreeView = New System.Windows.Forms.TreeView()
        Me.ImageList_TreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.TabInfoView = New System.Windows.Forms.TabControl()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.InfoGroupAttributes = New System.Windows.Forms.GroupBox()
        Me.InfoCheckBoxArchive = New System.Windows.Forms.CheckBox()
        Me.InfoCheckBoxHidden = New System.Windows.Forms.CheckBox()
        Me.InfoCheckBoxReadOnly = New System.Windows.Forms.CheckBox()
        Me.InfoGroupDT = New System.Windows.Forms.GroupBox()
        Me.InfoAccessed = New System.Windows.Forms.Label()
        Me.InfoLabelAccessed = New System.Windows.Forms.Label()
        Me.InfoModified = New System.Windows.Forms.Label()
        Me.InfoLabelModified = New System.Windows.Forms.Label()
        Me.InfoCreated = New System.Windows.Forms.Label()
        Me.InfoLabelCreated = New System.Windows.Forms.Label()
        Me.InfoGroupSC = New System.Windows.Forms.GroupBox()
        Me.InfoContains = New System.Windows.Forms.Label()
        Me.InfoLabelContain = New System.Windows.Forms.Label()
        Me.InfoSize = New System.Windows.Forms.Label()
        Me.InfoLabelSize = New System.Windows.Forms.Label()
        Me.InfoGroupBasic = New System.Windows.Forms.GroupBox()
        Me.InfoMemo = New System.Windows.Forms.Label()
        Me.InfoLabelMemo = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.InfoLabelL = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.InfoType = New System.Windows.Forms.Label()
        Me.InfoLabelType = New System.Windows.Forms.Label()
        Me.InfoLabelName = New System.Windows.Forms.Label()
        Me.InfoName = New System.Windows.Forms.Label()
        Me.TabSearchInfo = New System.Windows.Forms.TabPage()
        Me.SearchGroupBasic = New System.Windows.Forms.GroupBox()
        Me.SearchReturn = New System.Windows.Forms.Label()
        Me.SearchLabelReturn = New System.Windows.Forms.Label()
        Me.SearchType = New System.Windows.Forms.Label()
        Me.SearchLabelType = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.ImageList_ListView_Small = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenDiscFile = New System.Windows.Forms.OpenFileDialog()
        Me.TabListView = New System.Windows.Forms.TabControl()
        Me.TabListViewBrowser = New System.Windows.Forms.TabPage()
        Me.ListView_Browser = New System.Windows.Forms.ListView()
        Me.ColumnName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnSize = New System.Windows.Forms.ColumnHeader()
        Me.ColumnType = New System.Windows.Forms.ColumnHeader()
        Me.ImageList_ListView_Large = New System.Windows.Forms.ImageList(Me.components)
        Me.TabFindResult = New System.Windows.Forms.TabPage()
        Me.ListView_Find = New System.Windows.Forms.ListView()
        Me.ColumnName2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnSize2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnType2 = New System.Windows.Forms.ColumnHeader()
        Me.Menu_Main.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.ToolBarMain.SuspendLayout()
        Me.ToolBarFunction.SuspendLayout()
        Me.TabInfoView.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.InfoGroupAttributes.SuspendLayout()
        Me.InfoGroupDT.SuspendLayout()
        Me.InfoGroupSC.SuspendLayout()
        Me.InfoGroupBasic.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSearchInfo.SuspendLayout()
        Me.SearchGroupBasic.SuspendLayout()
        Me.TabListView.SuspendLayout()
        Me.TabListViewBrowser.SuspendLayout()
        Me.TabFindResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'Menu_Main
        '
        Me.Menu_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_File, Me.Menu_Edit, Me.Menu_Tools, Me.Menu_Help})
        Me.Menu_Main.Location = New System.Drawing.Point(0, 0)
        Me.Menu_Main.Name = "Menu_Main"
        Me.Menu_Main.Size = New System.Drawing.Size(915, 24)
        Me.Menu_Main.TabIndex = 0
        Me.Menu_Main.Text = "MainMenu"
        '
        'Menu_File
        '
        Me.Menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNewDisc, Me.MenuOpenDisc, Me.MenuSaveDisc, Me.MenuSaveAll, Me.ToolStripMenuItem1, Me.MenuExit})
        Me.Menu_File.Name = "Menu_File"
        Me.Menu_File.Size = New System.Drawing.Size(49, 20)
        Me.Menu_File.Text = "File(&F)"
        '
        'MenuNewDisc
        '
        Me.MenuNewDisc.Image = My.Resources.Resources.SDisc
        Me.MenuNewDisc.Name = "MenuNewDisc"
        Me.MenuNewDisc.Size = New System.Drawing.Size(122, 22)
        Me.MenuNewDisc.Text = "New Disc"
        '
        'MenuOpenDisc
        '
        Me.MenuOpenDisc.Image = My.Resources.Resources.SFolderOpen
        Me.MenuOpenDisc.Name = "MenuOpenDisc"
        Me.MenuOpenDisc.Size = New System.Drawing.Size(122, 22)
        Me.MenuOpenDisc.Text = "Open Disc"
        '
        'MenuSaveDisc
        '
        Me.MenuSaveDisc.Image = My.Resources.Resources.Save
        Me.MenuSaveDisc.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuSaveDisc.Name = "MenuSaveDisc"
        Me.MenuSaveDisc.Size = New System.Drawing.Size(122, 22)
        Me.MenuSaveDisc.Text = "Save Disc"
        '
        'MenuSaveAll
        '
        Me.MenuSaveAll.Image = My.Resources.Resources.SaveAll
        Me.MenuSaveAll.ImageTransparentColor = System.Drawing.Color.Black
        Me.MenuSaveAll.Name = "MenuSaveAll"
        Me.MenuSaveAll.Size = New System.Drawing.Size(122, 22)
        Me.MenuSaveAll.Text = "Save All"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(119, 6)
        '
        'MenuExit
        '
        Me.MenuExit.Image = My.Resources.Resources.SExit
        Me.MenuExit.Name = "MenuExit"
        Me.MenuExit.Size = New System.Drawing.Size(122, 22)
        Me.MenuExit.Text = "Exit"
        '
        'Menu_Edit
        '
        Me.Menu_Edit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNewCollection, Me.MenuChangeCollectionName, Me.MenuDeleteCollection, Me.MenuDeleteDisc, Me.MenuLang, Me.MenuMoveDiscTo, Me.MenuCopyDiscTo})
        Me.Menu_Edit.Name = "Menu_Edit"
        Me.Menu_Edit.Size = New System.Drawing.Size(51, 20)
        Me.Menu_Edit.Text = "Edit(&E)"
        '
        'MenuNewCollection
        '
        Me.MenuNewCollection.Image = My.Resources.Resources.SCollection
        Me.MenuNewCollection.Name = "MenuNewCollection"
        Me.MenuNewCollection.Size = New System.Drawing.Size(190, 22)
        Me.MenuNewCollection.Text = "New Disc Collection"
        '
        'MenuChangeCollectionName
        '
        Me.MenuChangeCollectionName.Name = "MenuChangeCollectionName"
        Me.MenuChangeCollectionName.Size = New System.Drawing.Size(190, 22)
        Me.MenuChangeCollectionName.Text = "Change Collection Name"
        '
        'MenuDeleteCollection
        '
        Me.MenuDeleteCollection.Name = "MenuDeleteCollection"
        Me.MenuDeleteCollection.Size = New System.Drawing.Size(190, 22)
        Me.MenuDeleteCollection.Text = "Delete Collection"
        '
        'MenuDeleteDisc
        '
        Me.MenuDeleteDisc.Name = "MenuDeleteDisc"
        Me.MenuDeleteDisc.Size = New System.Drawing.Size(190, 22)
        Me.MenuDeleteDisc.Text = "Delete Disc"
        '
        'MenuLang
        '
        Me.MenuLang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuLangEN, Me.MenuLangCH})
        Me.MenuLang.Name = "MenuLang"
        Me.MenuLang.Size = New System.Drawing.Size(190, 22)
        Me.MenuLang.Text = "ToolStripMenuItem3"
        '
        'MenuLangEN
        '
        Me.MenuLangEN.Name = "MenuLangEN"
        Me.MenuLangEN.Size = New System.Drawing.Size(137, 22)
        Me.MenuLangEN.Text = "English (EN)"
        '
        'MenuLangCH
        '
        Me.MenuLangCH.Name = "MenuLangCH"
        Me.MenuLangCH.Size = New System.Drawing.Size(137, 22)
        Me.MenuLangCH.Text = "Chinese (CH)"
        '
        'MenuMoveDiscTo
        '
        Me.MenuMoveDiscTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TempMenu})
        Me.MenuMoveDiscTo.Name = "MenuMoveDiscTo"
        Me.MenuMoveDiscTo.Size = New System.Drawing.Size(190, 22)
        Me.MenuMoveDiscTo.Text = "Move Disc to..."
        Me.MenuMoveDiscTo.Visible = False
        '
        'TempMenu
        '
        Me.TempMenu.Name = "TempMenu"
        Me.TempMenu.Size = New System.Drawing.Size(126, 22)
        Me.TempMenu.Text = "TempMenu"
        Me.TempMenu.Visible = False
        '
        'MenuCopyDiscTo
        '
        Me.MenuCopyDiscTo.Name = "MenuCopyDiscTo"
        Me.MenuCopyDiscTo.Size = New System.Drawing.Size(190, 22)
        Me.MenuCopyDiscTo.Text = "Copy Disc to..."
        Me.MenuCopyDiscTo.Visible = False
        '
        'Menu_Tools
        '
        Me.Menu_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOption})
        Me.Menu_Tools.Name = "Menu_Tools"
        Me.Menu_Tools.Size = New System.Drawing.Size(58, 20)
        Me.Menu_Tools.Text = "Tools(&T)"
        '
        'MenuOption
        '
        Me.MenuOption.Image = My.Resources.Resources.SOption
        Me.MenuOption.Name = "MenuOption"
        Me.MenuOption.Size = New System.Drawing.Size(106, 22)
        Me.MenuOption.Text = "Option"
        '
        'Menu_Help
        '
        Me.Menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAbout})
        Me.Menu_Help.Name = "Menu_Help"
        Me.Menu_Help.Size = New System.Drawing.Size(55, 20)
        Me.Menu_Help.Text = "Help(&H)"
        '
        'MenuAbout
        '
        Me.MenuAbout.Image = My.Resources.Resources.SHelp
        Me.MenuAbout.Name = "MenuAbout"
        Me.MenuAbout.Size = New System.Drawing.Size(103, 22)
        Me.MenuAbout.Text = "About"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusBar.Location = New System.Drawing.Point(0, 513)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(915, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 1
        Me.StatusBar.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(111, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolBarMain
        '
        Me.ToolBarMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBarMain.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolBarMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolNewDisc, Me.ToolNewCollection, Me.ToolOpenDisc, Me.ToolSaveDisc, Me.ToolSaveAll, Me.ToolStripSeparator3, Me.ToolExit})
        Me.ToolBarMain.Location = New System.Drawing.Point(0, 24)
        Me.ToolBarMain.Name = "ToolBarMain"
        Me.ToolBarMain.Size = New System.Drawing.Size(915, 52)
        Me.ToolBarMain.TabIndex = 2
        Me.ToolBarMain.Text = "ToolMain"
        '
        'ToolNewDisc
        '
        Me.ToolNewDisc.Image = My.Resources.Resources.LDisc
        Me.ToolNewDisc.ImageTransparentColor = System.Drawing.Color.RoyalBlue
        Me.ToolNewDisc.Name = "ToolNewDisc"
        Me.ToolNewDisc.Size = New System.Drawing.Size(54, 49)
        Me.ToolNewDisc.Text = "New Disc"
        Me.ToolNewDisc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolNewCollection
        '
        Me.ToolNewCollection.Image = My.Resources.Resources.LCollection
        Me.ToolNewCollection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolNewCollection.Name = "ToolNewCollection"
        Me.ToolNewCollection.Size = New System.Drawing.Size(103, 49)
        Me.ToolNewCollection.Text = "New Disc Collection"
        Me.ToolNewCollection.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolOpenDisc
        '
        Me.ToolOpenDisc.Image = My.Resources.Resources.LFolderOpen
        Me.ToolOpenDisc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolOpenDisc.Name = "ToolOpenDisc"
        Me.ToolOpenDisc.Size = New System.Drawing.Size(59, 49)
        Me.ToolOpenDisc.Text = "Open Disc"
        Me.ToolOpenDisc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolSaveDisc
        '
        Me.ToolSaveDisc.Image = My.Resources.Resources.Save
        Me.ToolSaveDisc.ImageTransparentColor = System.Drawing.SystemColors.ControlText
        Me.ToolSaveDisc.Name = "ToolSaveDisc"
        Me.ToolSaveDisc.Size = New System.Drawing.Size(57, 49)
        Me.ToolSaveDisc.Text = "Save Disc"
        Me.ToolSaveDisc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolSaveAll
        '
        Me.ToolSaveAll.Image = My.Resources.Resources.SaveAll
        Me.ToolSaveAll.ImageTransparentColor = System.Drawing.SystemColors.ControlText
        Me.ToolSaveAll.Name = "ToolSaveAll"
        Me.ToolSaveAll.Size = New System.Drawing.Size(49, 49)
        Me.ToolSaveAll.Text = "Save All"
        Me.ToolSaveAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 52)
        '
        'ToolExit
        '
        Me.ToolExit.Image = My.Resources.Resources.LExit
        Me.ToolExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolExit.Name = "ToolExit"
        Me.ToolExit.Size = New System.Drawing.Size(36, 49)
        Me.ToolExit.Text = "Exit"
        Me.ToolExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolBarFunction
        '
        Me.ToolBarFunction.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBarFunction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolLabelSearch, Me.ToolComboBoxSearch, Me.ToolButtonSearch, Me.ToolStripSeparator1, Me.ToolButtonUp, Me.ToolStripSeparator2, Me.ToolLabelView, Me.ToolViewTiles, Me.ToolViewSmallIcons, Me.ToolViewLargeIcons, Me.ToolViewList, Me.ToolViewDetails})
        Me.ToolBarFunction.Location = New System.Drawing.Point(0, 76)
        Me.ToolBarFunction.Name = "ToolBarFunction"
        Me.ToolBarFunction.Size = New System.Drawing.Size(915, 25)
        Me.ToolBarFunction.TabIndex = 3
        Me.ToolBarFunction.Text = "ToolStrip1"
        '
        'ToolLabelSearch
        '
        Me.ToolLabelSearch.Name = "ToolLabelSearch"
        Me.ToolLabelSearch.Size = New System.Drawing.Size(44, 22)
        Me.ToolLabelSearch.Text = "Search:"
        '
        'ToolComboBoxSearch
        '
        Me.ToolComboBoxSearch.Name = "ToolComboBoxSearch"
        Me.ToolComboBoxSearch.Size = New System.Drawing.Size(121, 25)
        '
        'ToolButtonSearch
        '
        Me.ToolButtonSearch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindFromCurrentDisc, Me.FindFromCurrentCollection, Me.FindFromCollections, Me.ToolStripMenuItem2, Me.FindMatchCase})
        Me.ToolButtonSearch.Enabled = False
        Me.ToolButtonSearch.Image = My.Resources.Resources.SSearch
        Me.ToolButtonSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolButtonSearch.Name = "ToolButtonSearch"
        Me.ToolButtonSearch.Size = New System.Drawing.Size(49, 22)
        Me.ToolButtonSearch.Text = "Go"
        '
        'FindFromCurrentDisc
        '
        Me.FindFromCurrentDisc.Name = "FindFromCurrentDisc"
        Me.FindFromCurrentDisc.Size = New System.Drawing.Size(187, 22)
        Me.FindFromCurrentDisc.Text = "From Current Disc"
        '
        'FindFromCurrentCollection
        '
        Me.FindFromCurrentCollection.Name = "FindFromCurrentCollection"
        Me.FindFromCurrentCollection.Size = New System.Drawing.Size(187, 22)
        Me.FindFromCurrentCollection.Text = "From Current Collection"
        '
        'FindFromCollections
        '
        Me.FindFromCollections.Name = "FindFromCollections"
        Me.FindFromCollections.Size = New System.Drawing.Size(187, 22)
        Me.FindFromCollections.Text = "From Collections"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(184, 6)
        '
        'FindMatchCase
        '
        Me.FindMatchCase.Name = "FindMatchCase"
        Me.FindMatchCase.Size = New System.Drawing.Size(187, 22)
        Me.FindMatchCase.Text = "Match Case"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolButtonUp
        '
        Me.ToolButtonUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolButtonUp.Image = My.Resources.Resources.Up
        Me.ToolButtonUp.ImageTransparentColor = System.Drawing.SystemColors.ControlText
        Me.ToolButtonUp.Name = "ToolButtonUp"
        Me.ToolButtonUp.Size = New System.Drawing.Size(23, 22)
        Me.ToolButtonUp.Text = "Up"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolLabelView
        '
        Me.ToolLabelView.Name = "ToolLabelView"
        Me.ToolLabelView.Size = New System.Drawing.Size(33, 22)
        Me.ToolLabelView.Text = "View:"
        '
        'ToolViewTiles
        '
        Me.ToolViewTiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolViewTiles.Image = My.Resources.Resources.Tile
        Me.ToolViewTiles.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolViewTiles.Name = "ToolViewTiles"
        Me.ToolViewTiles.Size = New System.Drawing.Size(23, 22)
        Me.ToolViewTiles.Text = "Tiles"
        '
        'ToolViewSmallIcons
        '
        Me.ToolViewSmallIcons.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolViewSmallIcons.Image = My.Resources.Resources.SmallIcon
        Me.ToolViewSmallIcons.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolViewSmallIcons.Name = "ToolViewSmallIcons"
        Me.ToolViewSmallIcons.Size = New System.Drawing.Size(23, 22)
        Me.ToolViewSmallIcons.Text = "SmallIcons"
        '
        'ToolViewLargeIcons
        '
        Me.ToolViewLargeIcons.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolViewLargeIcons.Image = My.Resources.Resources.BigIcon
        Me.ToolViewLargeIcons.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolViewLargeIcons.Name = "ToolViewLargeIcons"
        Me.ToolViewLargeIcons.Size = New System.Drawing.Size(23, 22)
        Me.ToolViewLargeIcons.Text = "LargeIcons"
        '
        'ToolViewList
        '
        Me.ToolViewList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolViewList.Image = My.Resources.Resources.List
        Me.ToolViewList.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolViewList.Name = "ToolViewList"
        Me.ToolViewList.Size = New System.Drawing.Size(23, 22)
        Me.ToolViewList.Text = "List"
        '
        'ToolViewDetails
        '
        Me.ToolViewDetails.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolViewDetails.Image = My.Resources.Resources.Detail
        Me.ToolViewDetails.ImageTransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolViewDetails.Name = "ToolViewDetails"
        Me.ToolViewDetails.Size = New System.Drawing.Size(23, 22)
        Me.ToolViewDetails.Text = "Details"
        '
        'TreeView
        '
        Me.TreeView.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView.HideSelection = False
        Me.TreeView.ImageIndex = 0
        Me.TreeView.ImageList = Me.ImageList_TreeView
        Me.TreeView.ItemHeight = 18
        Me.TreeView.LabelEdit = True
        Me.TreeView.Location = New System.Drawing.Point(0, 101)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.SelectedImageIndex = 0
        Me.TreeView.ShowRootLines = False
        Me.TreeView.Size = New System.Drawing.Size(171, 412)
        Me.TreeView.TabIndex = 4
        '
        'ImageList_TreeView
        '
        Me.ImageList_TreeView.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_TreeView.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_TreeView.TransparentColor = System.Drawing.SystemColors.ActiveCaptionText
        '
        'TabInfoView
        '
        Me.TabInfoView.Controls.Add(Me.TabInfo)
        Me.TabInfoView.Controls.Add(Me.TabSearchInfo)
        Me.TabInfoView.Dock = System.Windows.Forms.DockStyle.Right
        Me.TabInfoView.Location = New System.Drawing.Point(566, 101)
        Me.TabInfoView.Name = "TabInfoView"
        Me.TabInfoView.SelectedIndex = 0
        Me.TabInfoView.Size = New System.Drawing.Size(349, 412)
        Me.TabInfoView.TabIndex = 5
        '
        'TabInfo
        '
        Me.TabInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabInfo.Controls.Add(Me.InfoGroupAttributes)
        Me.TabInfo.Controls.Add(Me.InfoGroupDT)
        Me.TabInfo.Controls.Add(Me.InfoGroupSC)
        Me.TabInfo.Controls.Add(Me.InfoGroupBasic)
        Me.TabInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfo.Size = New System.Drawing.Size(341, 386)
        Me.TabInfo.TabIndex = 0
        Me.TabInfo.Text = "Infomation"
        Me.TabInfo.UseVisualStyleBackColor = True
        '
        'InfoGroupAttributes
        '
        Me.InfoGroupAttributes.Controls.Add(Me.InfoCheckBoxArchive)
        Me.InfoGroupAttributes.Controls.Add(Me.InfoCheckBoxHidden)
        Me.InfoGroupAttributes.Controls.Add(Me.InfoCheckBoxReadOnly)
        Me.InfoGroupAttributes.Location = New System.Drawing.Point(6, 314)
        Me.InfoGroupAttributes.Name = "InfoGroupAttributes"
        Me.InfoGroupAttributes.Size = New System.Drawing.Size(327, 48)
        Me.InfoGroupAttributes.TabIndex = 17
        Me.InfoGroupAttributes.TabStop = False
        Me.InfoGroupAttributes.Text = "Attributes"
        '
        'InfoCheckBoxArchive
        '
        Me.InfoCheckBoxArchive.AutoSize = True
        Me.InfoCheckBoxArchive.Location = New System.Drawing.Point(248, 19)
        Me.InfoCheckBoxArchive.Name = "InfoCheckBoxArchive"
        Me.InfoCheckBoxArchive.Size = New System.Drawing.Size(62, 17)
        Me.InfoCheckBoxArchive.TabIndex = 2
        Me.InfoCheckBoxArchive.Text = "Archive"
        Me.InfoCheckBoxArchive.UseVisualStyleBackColor = True
        '
        'InfoCheckBoxHidden
        '
        Me.InfoCheckBoxHidden.AutoSize = True
        Me.InfoCheckBoxHidden.Location = New System.Drawing.Point(140, 19)
        Me.InfoCheckBoxHidden.Name = "InfoCheckBoxHidden"
        Me.InfoCheckBoxHidden.Size = New System.Drawing.Size(60, 17)
        Me.InfoCheckBoxHidden.TabIndex = 1
        Me.InfoCheckBoxHidden.Text = "Hidden"
        Me.InfoCheckBoxHidden.UseVisualStyleBackColor = True
        '
        'InfoCheckBoxReadOnly
        '
        Me.InfoCheckBoxReadOnly.AutoSize = True
        Me.InfoCheckBoxReadOnly.Location = New System.Drawing.Point(18, 19)
        Me.InfoCheckBoxReadOnly.Name = "InfoCheckBoxReadOnly"
        Me.InfoCheckBoxReadOnly.Size = New System.Drawing.Size(74, 17)
        Me.InfoCheckBoxReadOnly.TabIndex = 0
        Me.InfoCheckBoxReadOnly.Text = "Read-only"
        Me.InfoCheckBoxReadOnly.UseVisualStyleBackColor = True
        '
        'InfoGroupDT
        '
        Me.InfoGroupDT.Controls.Add(Me.InfoAccessed)
        Me.InfoGroupDT.Controls.Add(Me.InfoLabelAccessed)
        Me.InfoGroupDT.Controls.Add(Me.InfoModified)
        Me.InfoGroupDT.Controls.Add(Me.InfoLabelModified)
        Me.InfoGroupDT.Controls.Add(Me.InfoCreated)
        Me.InfoGroupDT.Controls.Add(Me.InfoLabelCreated)
        Me.InfoGroupDT.Location = New System.Drawing.Point(6, 209)
        Me.InfoGroupDT.Name = "InfoGroupDT"
        Me.InfoGroupDT.Size = New System.Drawing.Size(327, 99)
        Me.InfoGroupDT.TabIndex = 16
        Me.InfoGroupDT.TabStop = False
        Me.InfoGroupDT.Text = "Date and Time"
        '
        'InfoAccessed
        '
        Me.InfoAccessed.AutoSize = True
        Me.InfoAccessed.Location = New System.Drawing.Point(96, 70)
        Me.InfoAccessed.Name = "InfoAccessed"
        Me.InfoAccessed.Size = New System.Drawing.Size(45, 13)
        Me.InfoAccessed.TabIndex = 5
        Me.InfoAccessed.Text = "Label10"
        Me.InfoAccessed.Visible = False
        '
        'InfoLabelAccessed
        '
        Me.InfoLabelAccessed.AutoSize = True
        Me.InfoLabelAccessed.Location = New System.Drawing.Point(15, 70)
        Me.InfoLabelAccessed.Name = "InfoLabelAccessed"
        Me.InfoLabelAccessed.Size = New System.Drawing.Size(57, 13)
        Me.InfoLabelAccessed.TabIndex = 4
        Me.InfoLabelAccessed.Text = "Accessed:"
        '
        'InfoModified
        '
        Me.InfoModified.AutoSize = True
        Me.InfoModified.Location = New System.Drawing.Point(96, 47)
        Me.InfoModified.Name = "InfoModified"
        Me.InfoModified.Size = New System.Drawing.Size(39, 13)
        Me.InfoModified.TabIndex = 3
        Me.InfoModified.Text = "Label8"
        '
        'InfoLabelModified
        '
        Me.InfoLabelModified.AutoSize = True
        Me.InfoLabelModified.Location = New System.Drawing.Point(15, 47)
        Me.InfoLabelModified.Name = "InfoLabelModified"
        Me.InfoLabelModified.Size = New System.Drawing.Size(50, 13)
        Me.InfoLabelModified.TabIndex = 2
        Me.InfoLabelModified.Text = "Modified:"
        '
        'InfoCreated
        '
        Me.InfoCreated.AutoSize = True
        Me.InfoCreated.Location = New System.Drawing.Point(96, 23)
        Me.InfoCreated.Name = "InfoCreated"
        Me.InfoCreated.Size = New System.Drawing.Size(39, 13)
        Me.InfoCreated.TabIndex = 1
        Me.InfoCreated.Text = "Label5"
        '
        'InfoLabelCreated
        '
        Me.InfoLabelCreated.AutoSize = True
        Me.InfoLabelCreated.Location = New System.Drawing.Point(15, 23)
        Me.InfoLabelCreated.Name = "InfoLabelCreated"
        Me.InfoLabelCreated.Size = New System.Drawing.Size(47, 13)
        Me.InfoLabelCreated.TabIndex = 0
        Me.InfoLabelCreated.Text = "Created:"
        '
        'InfoGroupSC
        '
        Me.InfoGroupSC.Controls.Add(Me.InfoContains)
        Me.InfoGroupSC.Controls.Add(Me.InfoLabelContain)
        Me.InfoGroupSC.Controls.Add(Me.InfoSize)
        Me.InfoGroupSC.Controls.Add(Me.InfoLabelSize)
        Me.InfoGroupSC.Location = New System.Drawing.Point(6, 124)
        Me.InfoGroupSC.Name = "InfoGroupSC"
        Me.InfoGroupSC.Size = New System.Drawing.Size(327, 79)
        Me.InfoGroupSC.TabIndex = 15
        Me.InfoGroupSC.TabStop = False
        Me.InfoGroupSC.Text = "Size and Contains"
        '
        'InfoContains
        '
        Me.InfoContains.AutoSize = True
        Me.InfoContains.Location = New System.Drawing.Point(80, 50)
        Me.InfoContains.Name = "InfoContains"
        Me.InfoContains.Size = New System.Drawing.Size(39, 13)
        Me.InfoContains.TabIndex = 3
        Me.InfoContains.Text = "Label6"
        '
        'InfoLabelContain
        '
        Me.InfoLabelContain.AutoSize = True
        Me.InfoLabelContain.Location = New System.Drawing.Point(15, 50)
        Me.InfoLabelContain.Name = "InfoLabelContain"
        Me.InfoLabelContain.Size = New System.Drawing.Size(51, 13)
        Me.InfoLabelContain.TabIndex = 2
        Me.InfoLabelContain.Text = "Contains:"
        '
        'InfoSize
        '
        Me.InfoSize.AutoSize = True
        Me.InfoSize.Location = New System.Drawing.Point(80, 25)
        Me.InfoSize.Name = "InfoSize"
        Me.InfoSize.Size = New System.Drawing.Size(39, 13)
        Me.InfoSize.TabIndex = 1
        Me.InfoSize.Text = "Label3"
        '
        'InfoLabelSize
        '
        Me.InfoLabelSize.AutoSize = True
        Me.InfoLabelSize.Location = New System.Drawing.Point(15, 25)
        Me.InfoLabelSize.Name = "InfoLabelSize"
        Me.InfoLabelSize.Size = New System.Drawing.Size(30, 13)
        Me.InfoLabelSize.TabIndex = 0
        Me.InfoLabelSize.Text = "Size:"
        '
        'InfoGroupBasic
        '
        Me.InfoGroupBasic.Controls.Add(Me.InfoMemo)
        Me.InfoGroupBasic.Controls.Add(Me.InfoLabelMemo)
        Me.InfoGroupBasic.Controls.Add(Me.InfoLabel)
        Me.InfoGroupBasic.Controls.Add(Me.InfoLabelL)
        Me.InfoGroupBasic.Controls.Add(Me.PictureBox1)
        Me.InfoGroupBasic.Controls.Add(Me.InfoType)
        Me.InfoGroupBasic.Controls.Add(Me.InfoLabelType)
        Me.InfoGroupBasic.Controls.Add(Me.InfoLabelName)
        Me.InfoGroupBasic.Controls.Add(Me.InfoName)
        Me.InfoGroupBasic.Location = New System.Drawing.Point(6, 6)
        Me.InfoGroupBasic.Name = "InfoGroupBasic"
        Me.InfoGroupBasic.Size = New System.Drawing.Size(327, 112)
        Me.InfoGroupBasic.TabIndex = 14
        Me.InfoGroupBasic.TabStop = False
        Me.InfoGroupBasic.Text = "Basic"
        '
        'InfoMemo
        '
        Me.InfoMemo.AutoSize = True
        Me.InfoMemo.Location = New System.Drawing.Point(116, 92)
        Me.InfoMemo.Name = "InfoMemo"
        Me.InfoMemo.Size = New System.Drawing.Size(39, 13)
        Me.InfoMemo.TabIndex = 17
        Me.InfoMemo.Text = "Label2"
        Me.InfoMemo.Visible = False
        '
        'InfoLabelMemo
        '
        Me.InfoLabelMemo.AutoSize = True
        Me.InfoLabelMemo.Location = New System.Drawing.Point(72, 92)
        Me.InfoLabelMemo.Name = "InfoLabelMemo"
        Me.InfoLabelMemo.Size = New System.Drawing.Size(39, 13)
        Me.InfoLabelMemo.TabIndex = 16
        Me.InfoLabelMemo.Text = "Memo:"
        Me.InfoLabelMemo.Visible = False
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Location = New System.Drawing.Point(116, 69)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(39, 13)
        Me.InfoLabel.TabIndex = 15
        Me.InfoLabel.Text = "Label2"
        Me.InfoLabel.Visible = False
        '
        'InfoLabelL
        '
        Me.InfoLabelL.AutoSize = True
        Me.InfoLabelL.Location = New System.Drawing.Point(72, 69)
        Me.InfoLabelL.Name = "InfoLabelL"
        Me.InfoLabelL.Size = New System.Drawing.Size(36, 13)
        Me.InfoLabelL.TabIndex = 14
        Me.InfoLabelL.Text = "Label:"
        Me.InfoLabelL.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(15, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'InfoType
        '
        Me.InfoType.AutoSize = True
        Me.InfoType.Location = New System.Drawing.Point(116, 42)
        Me.InfoType.Name = "InfoType"
        Me.InfoType.Size = New System.Drawing.Size(39, 13)
        Me.InfoType.TabIndex = 13
        Me.InfoType.Text = "Label4"
        '
        'InfoLabelType
        '
        Me.InfoLabelType.AutoSize = True
        Me.InfoLabelType.Location = New System.Drawing.Point(72, 42)
        Me.InfoLabelType.Name = "InfoLabelType"
        Me.InfoLabelType.Size = New System.Drawing.Size(34, 13)
        Me.InfoLabelType.TabIndex = 12
        Me.InfoLabelType.Text = "Type:"
        '
        'InfoLabelName
        '
        Me.InfoLabelName.AutoSize = True
        Me.InfoLabelName.Location = New System.Drawing.Point(72, 17)
        Me.InfoLabelName.Name = "InfoLabelName"
        Me.InfoLabelName.Size = New System.Drawing.Size(38, 13)
        Me.InfoLabelName.TabIndex = 10
        Me.InfoLabelName.Text = "Name:"
        '
        'InfoName
        '
        Me.InfoName.AutoSize = True
        Me.InfoName.Location = New System.Drawing.Point(116, 17)
        Me.InfoName.Name = "InfoName"
        Me.InfoName.Size = New System.Drawing.Size(39, 13)
        Me.InfoName.TabIndex = 11
        Me.InfoName.Text = "Label2"
        '
        'TabSearchInfo
        '
        Me.TabSearchInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabSearchInfo.Controls.Add(Me.SearchGroupBasic)
        Me.TabSearchInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabSearchInfo.Name = "TabSearchInfo"
        Me.TabSearchInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSearchInfo.Size = New System.Drawing.Size(341, 386)
        Me.TabSearchInfo.TabIndex = 1
        Me.TabSearchInfo.Text = "Search Result"
        Me.TabSearchInfo.UseVisualStyleBackColor = True
        '
        'SearchGroupBasic
        '
        Me.SearchGroupBasic.Controls.Add(Me.SearchReturn)
        Me.SearchGroupBasic.Controls.Add(Me.SearchLabelReturn)
        Me.SearchGroupBasic.Controls.Add(Me.SearchType)
        Me.SearchGroupBasic.Controls.Add(Me.SearchLabelType)
        Me.SearchGroupBasic.Location = New System.Drawing.Point(6, 6)
        Me.SearchGroupBasic.Name = "SearchGroupBasic"
        Me.SearchGroupBasic.Size = New System.Drawing.Size(327, 104)
        Me.SearchGroupBasic.TabIndex = 0
        Me.SearchGroupBasic.TabStop = False
        Me.SearchGroupBasic.Text = "Basic"
        '
        'SearchReturn
        '
        Me.SearchReturn.AutoSize = True
        Me.SearchReturn.Location = New System.Drawing.Point(81, 69)
        Me.SearchReturn.Name = "SearchReturn"
        Me.SearchReturn.Size = New System.Drawing.Size(0, 13)
        Me.SearchReturn.TabIndex = 3
        '
        'SearchLabelReturn
        '
        Me.SearchLabelReturn.AutoSize = True
        Me.SearchLabelReturn.Location = New System.Drawing.Point(21, 69)
        Me.SearchLabelReturn.Name = "SearchLabelReturn"
        Me.SearchLabelReturn.Size = New System.Drawing.Size(42, 13)
        Me.SearchLabelReturn.TabIndex = 2
        Me.SearchLabelReturn.Text = "Return:"
        '
        'SearchType
        '
        Me.SearchType.AutoSize = True
        Me.SearchType.Location = New System.Drawing.Point(81, 30)
        Me.SearchType.Name = "SearchType"
        Me.SearchType.Size = New System.Drawing.Size(0, 13)
        Me.SearchType.TabIndex = 1
        '
        'SearchLabelType
        '
        Me.SearchLabelType.AutoSize = True
        Me.SearchLabelType.Location = New System.Drawing.Point(21, 30)
        Me.SearchLabelType.Name = "SearchLabelType"
        Me.SearchLabelType.Size = New System.Drawing.Size(34, 13)
        Me.SearchLabelType.TabIndex = 0
        Me.SearchLabelType.Text = "Type:"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.Control
        Me.Splitter1.Location = New System.Drawing.Point(171, 101)
        Me.Splitter1.MinExtra = 350
        Me.Splitter1.MinSize = 150
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 412)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(563, 101)
        Me.Splitter2.MinExtra = 350
        Me.Splitter2.MinSize = 350
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 412)
        Me.Splitter2.TabIndex = 7
        Me.Splitter2.TabStop = False
        '
        'ImageList_ListView_Small
        '
        Me.ImageList_ListView_Small.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_ListView_Small.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_ListView_Small.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenDiscFile
        '
        Me.OpenDiscFile.DefaultExt = "DHF"
        Me.OpenDiscFile.Filter = "DHF files (*.DHF)|*.DHF|All files (*.*)|*.*"
        Me.OpenDiscFile.InitialDirectory = "Data"
        Me.OpenDiscFile.Multiselect = True
        '
        'TabListView
        '
        Me.TabListView.Controls.Add(Me.TabListViewBrowser)
        Me.TabListView.Controls.Add(Me.TabFindResult)
        Me.TabListView.Location = New System.Drawing.Point(177, 104)
        Me.TabListView.Margin = New System.Windows.Forms.Padding(0)
        Me.TabListView.Name = "TabListView"
        Me.TabListView.SelectedIndex = 0
        Me.TabListView.Size = New System.Drawing.Size(387, 409)
        Me.TabListView.TabIndex = 8
        '
        'TabListViewBrowser
        '
        Me.TabListViewBrowser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabListViewBrowser.Controls.Add(Me.ListView_Browser)
        Me.TabListViewBrowser.Location = New System.Drawing.Point(4, 22)
        Me.TabListViewBrowser.Name = "TabListViewBrowser"
        Me.TabListViewBrowser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabListViewBrowser.Size = New System.Drawing.Size(379, 383)
        Me.TabListViewBrowser.TabIndex = 0
        Me.TabListViewBrowser.Text = "Browser"
        Me.TabListViewBrowser.UseVisualStyleBackColor = True
        '
        'ListView_Browser
        '
        Me.ListView_Browser.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.ListView_Browser.AllowColumnReorder = True
        Me.ListView_Browser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnName, Me.ColumnSize, Me.ColumnType})
        Me.ListView_Browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Browser.LabelEdit = True
        Me.ListView_Browser.LargeImageList = Me.ImageList_ListView_Large
        Me.ListView_Browser.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Browser.MultiSelect = False
        Me.ListView_Browser.Name = "ListView_Browser"
        Me.ListView_Browser.ShowGroups = False
        Me.ListView_Browser.Size = New System.Drawing.Size(373, 377)
        Me.ListView_Browser.SmallImageList = Me.ImageList_ListView_Small
        Me.ListView_Browser.TabIndex = 9
        Me.ListView_Browser.UseCompatibleStateImageBehavior = False
        Me.ListView_Browser.View = System.Windows.Forms.View.Details
        '
        'ColumnName
        '
        Me.ColumnName.Text = "Name"
        Me.ColumnName.Width = 200
        '
        'ColumnSize
        '
        Me.ColumnSize.Text = "Size"
        '
        'ColumnType
        '
        Me.ColumnType.Text = "Type"
        '
        'ImageList_ListView_Large
        '
        Me.ImageList_ListView_Large.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_ListView_Large.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList_ListView_Large.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabFindResult
        '
        Me.TabFindResult.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabFindResult.Controls.Add(Me.ListView_Find)
        Me.TabFindResult.Location = New System.Drawing.Point(4, 22)
        Me.TabFindResult.Name = "TabFindResult"
        Me.TabFindResult.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFindResult.Size = New System.Drawing.Size(379, 383)
        Me.TabFindResult.TabIndex = 1
        Me.TabFindResult.Text = "Search Result"
        Me.TabFindResult.UseVisualStyleBackColor = True
        '
        'ListView_Find
        '
        Me.ListView_Find.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnName2, Me.ColumnSize2, Me.ColumnType2})
        Me.ListView_Find.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Find.LargeImageList = Me.ImageList_ListView_Large
        Me.ListView_Find.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Find.MultiSelect = False
        Me.ListView_Find.Name = "ListView_Find"
        Me.ListView_Find.Size = New System.Drawing.Size(373, 377)
        Me.ListView_Find.SmallImageList = Me.ImageList_ListView_Small
        Me.ListView_Find.TabIndex = 0
        Me.ListView_Find.UseCompatibleStateImageBehavior = False
        Me.ListView_Find.View = System.Windows.Forms.View.Details
        '
        'ColumnName2
        '
        Me.ColumnName2.Text = "Name"
        Me.ColumnName2.Width = 160
        '
        'ColumnSize2
        '
        Me.ColumnSize2.Text = "Size"
        '
        'ColumnType2
        '
        Me.ColumnType2.Text = "Type"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 535)
        Me.Controls.Add(Me.TabListView)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TabInfoView)
        Me.Controls.Add(Me.TreeView)
        Me.Controls.Add(Me.ToolBarFunction)
        Me.Controls.Add(Me.ToolBarMain)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.Menu_Main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Menu_Main
        Me.Name = "FormMain"
        Me.Text = "My Disc Helper"
        Me.Menu_Main.ResumeLayout(False)
        Me.Menu_Main.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ToolBarMain.ResumeLayout(False)
        Me.ToolBarMain.PerformLayout()
        Me.ToolBarFunction.ResumeLayout(False)
        Me.ToolBarFunction.PerformLayout()
        Me.TabInfoView.ResumeLayout(False)
        Me.TabInfo.ResumeLayout(False)
        Me.InfoGroupAttributes.ResumeLayout(False)
        Me.InfoGroupAttributes.PerformLayout()
        Me.InfoGroupDT.ResumeLayout(False)
        Me.InfoGroupDT.PerformLayout()
        Me.InfoGroupSC.ResumeLayout(False)
        Me.InfoGroupSC.PerformLayout()
        Me.InfoGroupBasic.ResumeLayout(False)
        Me.InfoGroupBasic.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSearchInfo.ResumeLayout(False)
        Me.SearchGroupBasic.ResumeLayout(False)
        Me.SearchGroupBasic.PerformLayout()
        Me.TabListView.ResumeLayout(False)
        Me.TabListViewBrowser.ResumeLayout(False)
        Me.TabFindResult.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
