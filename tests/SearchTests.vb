''' <summary>
''' Drives one search session through the main form. Two discs scanned from E: and F: go into
''' separate collections, and the search box is run by its scope buttons and by Enter, with and
''' without match case. Hits are checked through Found, then opened by double-click to see the tree,
''' browser and info panel follow them.
''' </summary>
Public Class SearchTests

    ''' <summary>
    ''' Sorted so the asserts do not depend on the order in which the search lists its hits.
    ''' </summary>
    Private Shared Function Found(ByVal Main As FormMain) As String()
        Return Main.ListView_Find.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).OrderBy(Function(Text) Text).ToArray()
    End Function

    <Fact>
    Public Sub SearchFindsInTheDiscTheCollectionOrAllWithMatchCaseAndTakesTheTreeToAHit()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Ui.MakeDrive("E:")
                   Ui.MakeDrive("F:")
                   Main.MyDiscHelper.NewCollection("Music", Main.TreeView)
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.AddDisc(Main, "E:", "Disc1")
                   ' Disc2 goes to the collection at combo index 1, apart from Disc1, so
                   ' collection and all-collection searches differ below.
                   Ui.AddDisc(Main, "F:", "Disc2", 1)
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0).Nodes(0)
                   Main.ToolComboBoxSearch.Text = "a.mp3"
                   Main.FindFromCurrentDisc.PerformClick()
                   Main.ListView_Find.Items(0).Selected = True
                   Ui.Raise(Main, "ListView_Find_DoubleClick")
                   ' Before the save below, the disc node still carries the " *" marker.
                   Assert.Equal({"Rock", "Disc1 *"}, {Main.TreeView.SelectedNode.Text, Main.TreeView.SelectedNode.Parent.Parent.Text})
                   ' Saving opens a box, so its OK answer is queued before the click that raises
                   ' it.
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.ToolSaveAll.PerformClick()
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0).Nodes(0)

                   Main.ToolComboBoxSearch.Text = "mp"
                   Assert.False(Main.ToolButtonSearch.Enabled)
                   ' ChrW(13) is Enter. With the two-letter text the button stays off, and the
                   ' list still shows only a.mp3, though song.mp3 also contains mp.
                   Ui.Raise(Main, "ToolComboBoxSearch_KeyPress", New KeyPressEventArgs(ChrW(13)))
                   Assert.Equal({"a.mp3"}, Found(Main))
                   Main.ToolComboBoxSearch.Text = "mp3"
                   Assert.True(Main.ToolButtonSearch.Enabled)
                   Ui.Raise(Main, "ToolComboBoxSearch_KeyPress", New KeyPressEventArgs(ChrW(13)))
                   Assert.Equal({"a.mp3", "song.mp3"}, Found(Main))
                   Assert.Equal(Resources.FromCurrentDisc_CH & " [Disc1]", Main.SearchType.Text)
                   ' The summary counts folders and files apart: no folder and two files match
                   ' mp3.
                   Assert.Equal("0 个" & Resources.Folder_CH & ", 2 个" & Resources.File_CH, Main.SearchReturn.Text)
                   Assert.Same(Main.TabFindResult, Main.TabListView.SelectedTab)

                   Main.ToolComboBoxSearch.Text = "ROCK"
                   Main.FindFromCurrentCollection.PerformClick()
                   ' Matching ignores case by default, and the current collection holds only
                   ' Disc1, so one Rock.
                   Assert.Equal({"Rock"}, Found(Main))
                   Main.FindFromCollections.PerformClick()
                   ' Across all collections, Disc2 adds its own Rock.
                   Assert.Equal({"Rock", "Rock"}, Found(Main))
                   Main.FindMatchCase.PerformClick()
                   Main.FindFromCollections.PerformClick()
                   ' With match case on, ROCK no longer matches Rock; the next click turns it off
                   ' again.
                   Assert.Empty(Found(Main))
                   Main.FindMatchCase.PerformClick()
                   Assert.False(Main.FindMatchCase.Checked)

                   Main.ToolComboBoxSearch.Text = "a.mp3"
                   Main.FindFromCurrentDisc.PerformClick()
                   Main.ListView_Find.Items(0).Selected = True
                   ' Selecting a hit fills the info panel, where 3000 / 1024 is about 2.93 KB.
                   Assert.Equal({"a.mp3", ".mp3", "2.93 KB"}, {Main.InfoName.Text, Main.InfoType.Text, Main.InfoSize.Text})
                   Ui.Raise(Main, "ListView_Find_DoubleClick")
                   ' After the save, the disc node reads Disc1 without the marker.
                   Assert.Equal({"Rock", "Music", "Disc1"}, {Main.TreeView.SelectedNode.Text, Main.TreeView.SelectedNode.Parent.Text, Main.TreeView.SelectedNode.Parent.Parent.Text})
                   Assert.Equal("a.mp3", Main.ListView_Browser.SelectedItems(0).Text)
                   Dim Rock As DiscFolder = NodeToFolder(Main.TreeView.SelectedNode, Main.MyDiscHelper)
                   ' The file's ParentID is the ID of the folder the tree now shows.
                   Assert.Equal(Rock.ID, Rock.Files(0).ParentID)

                   Main.ToolComboBoxSearch.Text = "ROCK"
                   ' With no node selected, Enter still searches and finds a single Rock rather
                   ' than the two across all collections.
                   Main.TreeView.SelectedNode = Nothing
                   Ui.Raise(Main, "ToolComboBoxSearch_KeyPress", New KeyPressEventArgs(ChrW(13)))
                   Assert.Equal({"Rock"}, Found(Main))
               End Sub)
    End Sub

End Class
