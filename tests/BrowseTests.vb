''' <summary>
''' Checks browsing: selecting tree nodes fills the browser list and the info tab, a double-click
''' enters a folder and Up returns, and the view buttons change only the list on the shown tab.
''' Listed turns a list into sorted "name=size" strings, and SelectItem selects the one item with a
''' given text. Sizes are shown in 1024-byte units with two decimals.
''' </summary>
Public Class BrowseTests

    Private Shared Function Listed(ByVal List As ListView) As String()
        ' SubItems(1) is the size column; sorting makes the result independent of the order the
        ' list was filled in.
        Return List.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text & "=" & Item.SubItems(1).Text).OrderBy(Function(Text) Text).ToArray()
    End Function

    Private Shared Sub SelectItem(ByVal List As ListView, ByVal Text As String)
        ' Single throws when no item, or more than one, has that text, so a duplicate name fails
        ' the test.
        List.Items.Cast(Of ListViewItem).Single(Function(Item) Item.Text = Text).Selected = True
    End Sub

    <Fact>
    Public Sub BrowseListsDiscsFoldersAndFilesWithTheirInfoAndGoesIntoAFolderAndUp()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartWithDisc()
                   Dim DiscNode As TreeNode = Main.TreeView.Nodes(0).Nodes(0)
                   Main.TreeView.SelectedNode = DiscNode
                   ' Worked sizes: Music holds Rock (2.93 KB, about 3000 bytes) and song.mp3 (4.88
                   ' KB, about 5000), so 8000 / 1024 = 7.8125 shows as 7.81 KB; with readme.txt
                   ' and Docs the disc is 8008 bytes, 7.82 KB. The file and folder counts cover
                   ' nested folders: 4 folders includes Rock.
                   Assert.Equal({"Docs=2 Bytes", "Empty=0 Bytes", "Music=7.81 KB", "readme.txt=6 Bytes"}, Listed(Main.ListView_Browser))
                   Assert.Equal({Resources.Disc_CH, "7.82 KB", "4 个" & Resources.File_CH & ", 4 个" & Resources.Folder_CH},
                                {Main.InfoType.Text, Main.InfoSize.Text, Main.InfoContains.Text})

                   SelectItem(Main.ListView_Browser, "readme.txt")
                   ' The click moves the info tab to the front; just selecting Music below is
                   ' enough to refresh the info.
                   Ui.Raise(Main, "ListView_Browser_Click")
                   Assert.Same(Main.TabInfo, Main.TabInfoView.SelectedTab)
                   Assert.Equal({"readme.txt", ".txt", "6 Bytes"}, {Main.InfoName.Text, Main.InfoType.Text, Main.InfoSize.Text})
                   SelectItem(Main.ListView_Browser, "Music")
                   ' Music counts song.mp3 and the file in Rock as its 2 files, and Rock as its 1
                   ' folder.
                   Assert.Equal({Resources.Folder_CH, "2 个" & Resources.File_CH & ", 1 个" & Resources.Folder_CH}, {Main.InfoType.Text, Main.InfoContains.Text})

                   Ui.Raise(Main, "ListView_Browser_DoubleClick")
                   Assert.Equal("Music", Main.TreeView.SelectedNode.Text)
                   Assert.Equal({"Rock=2.93 KB", "song.mp3=4.88 KB"}, Listed(Main.ListView_Browser))
                   Main.ToolButtonUp.PerformClick()
                   ' Up selects the same parent node object, not a copy.
                   Assert.Same(DiscNode, Main.TreeView.SelectedNode)

                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   ' On a collection node the list shows its discs with the unsaved marker " *",
                   ' while the info name below is the bare disc name.
                   Assert.Equal({"Disc1 *=7.82 KB"}, Listed(Main.ListView_Browser))
                   Assert.Equal("1 个" & Resources.Disc_CH, Main.InfoContains.Text)
                   SelectItem(Main.ListView_Browser, "Disc1 *")
                   Assert.Equal({"Disc1", Resources.Disc_CH}, {Main.InfoName.Text, Main.InfoType.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewButtonsChangeTheListOnTheShownTab()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Dim Buttons As ToolStripButton() = {Main.ToolViewTiles, Main.ToolViewSmallIcons, Main.ToolViewLargeIcons, Main.ToolViewList, Main.ToolViewDetails}
                   Dim Views As View() = {View.Tile, View.SmallIcon, View.LargeIcon, View.List, View.Details}
                   ' Each round sets the browser list's view with button Index, then the find
                   ' list's with the next button, wrapping round; for Index 4 the browser gets
                   ' Details and the find list Tiles, and the browser must keep Details.
                   For Index As Integer = 0 To Buttons.Length - 1
                       Main.TabListView.SelectedTab = Main.TabListViewBrowser
                       Buttons(Index).PerformClick()
                       Assert.Equal(Views(Index), Main.ListView_Browser.View)
                       Main.TabListView.SelectedTab = Main.TabFindResult
                       Buttons((Index + 1) Mod Buttons.Length).PerformClick()
                       Assert.Equal(Views((Index + 1) Mod Buttons.Length), Main.ListView_Find.View)
                       Assert.Equal(Views(Index), Main.ListView_Browser.View)
                   Next
               End Sub)
    End Sub

End Class
