Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Menu_Main As System.Windows.Forms.MenuStrip
    Friend WithEvents Menu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolBarMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolNewDisc As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuNewDisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenDisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarFunction As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolLabelSearch As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolComboBoxSearch As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents TabInfoView As System.Windows.Forms.TabControl
    Friend WithEvents TabInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabSearchInfo As System.Windows.Forms.TabPage
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents MenuSaveDisc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList_TreeView As System.Windows.Forms.ImageList
    Friend WithEvents ToolNewCollection As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolLabelView As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolViewTiles As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolViewSmallIcons As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolViewList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolViewDetails As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolViewLargeIcons As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList_ListView_Small As System.Windows.Forms.ImageList
    Friend WithEvents MenuSaveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolOpenDisc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSaveDisc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSaveAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Menu_Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuChangeCollectionName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNewCollection As System.Windows.Forms.ToolStripMenuItem
End Class
