''' <summary>
''' Checks adding a disc by scanning a drive, opening a saved disc file, saving one disc or all of
''' them, and deleting a disc, including refusals for a used name, a repeated drive and an opened
''' disc already present. OpenFile builds an answer that types a path into the file dialog and
''' presses Open; StartWithTwoDiscs gives the two-disc starting point shared by the save and delete
''' tests. Checks compare both the tree nodes and the stored Disc and DiscFolder objects.
''' </summary>
Public Class DiscTests

    <Fact>
    Public Sub NewDiscScansTheDriveIntoTheCollectionAndRefusesAUsedNameAndAsksOnAKnownLabel()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Ui.MakeDrive("E:")
                   ' The drive made here is found as a CD drive and reported by its letter alone.
                   Assert.Equal("E", GetCDROMDrive()(0))
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.AddDisc(Main, "E:", "Disc1")
                   Assert.Equal({"Disc1 *"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))
                   ' Only folders become child nodes of the disc; readme.txt does not.
                   Assert.Equal({"Docs", "Empty", "Music"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes(0).Nodes).OrderBy(Function(Text) Text))
                   Dim Disc1 As Disc = Main.MyDiscHelper.MyCollections(0)(0)
                   ' 8008 bytes and the counts of 4 files and 4 folders cover the whole tree,
                   ' nested folders included.
                   Assert.Equal({"Disc1", 8008L, 4, 4}, New Object() {Disc1.DiscName, Disc1.DiscSize, Disc1.DiscFileNum, Disc1.DiscFolderNum})
                   Dim Music As DiscFolder = Disc1.RootFolder.Folders.Cast(Of DiscFolder).Single(Function(Folder) Folder.FolderName = "Music")
                   ' IDs are dotted paths from the root "0"; with one subfolder taking ".0",
                   ' Music's first file takes ".1", so folders and files share one numbering under
                   ' a parent.
                   Assert.Equal({"0", Music.ID & ".0", Music.ID & ".1"}, {Music.ParentID, Music.Folders(0).ID, Music.Files(0).ID})
                   Assert.False(Main.IsSaved)

                   ' Reusing the name Disc1 is refused and the dialog is then cancelled; choosing
                   ' the same drive as Disc2 brings the MayAdded question, and No stops it, so the
                   ' collection keeps one disc.
                   Ui.Answer(Ui.ChooseDrive("E:", "Disc1"), Ui.Press(DialogResult.OK), Ui.Press(DialogResult.Cancel))
                   Main.ToolNewDisc.PerformClick()
                   Ui.Answer(Ui.ChooseDrive("E:", "Disc2"), Ui.Press(DialogResult.No))
                   Main.MenuNewDisc.PerformClick()
                   ' The New_Disc titles are filtered out so only the two refusal texts remain, in
                   ' order.
                   Assert.Equal({Resources.NameUsed_CH, Resources.MayAdded_CH}, Ui.Messages.Where(Function(Text) Text <> Resources.New_Disc_CH))
                   Assert.Equal(1, Main.MyDiscHelper.MyCollections(0).Count)

                   Main.TreeView.SelectedNode = Nothing
                   Dim OKEnabled As Boolean = True
                   Ui.Answer(Sub(Box)
                                 Dim Dialog As SelectDisc = CType(Box, SelectDisc)
                                 ' Selecting and then deselecting the drive must leave OK
                                 ' disabled.
                                 Dialog.ListView.Items(0).Selected = True
                                 Dialog.ListView.Items(0).Selected = False
                                 OKEnabled = Dialog.OK_Button.Enabled
                                 Box.DialogResult = DialogResult.Cancel
                             End Sub)
                   Main.ToolNewDisc.PerformClick()
                   Assert.False(OKEnabled)
                   ' With nothing selected beforehand, the first collection ends up selected.
                   Assert.Same(Main.TreeView.Nodes(0), Main.TreeView.SelectedNode)

                   ' Without the drive folder no CD drive is found, and the dialog says so in
                   ' Label2.
                   IO.Directory.Delete("E:", True)
                   Dim Shown As String = Nothing
                   Ui.Answer(Sub(Box)
                                 Shown = CType(Box, SelectDisc).Label2.Text
                                 Box.DialogResult = DialogResult.Cancel
                             End Sub)
                   Main.ToolNewDisc.PerformClick()
                   Assert.Equal(Resources.NotFoundDisc_CH, Shown)
               End Sub)
    End Sub

    ''' <summary>A step that types Path into the open file dialog and presses Open.</summary>
    Private Shared Function OpenFile(ByVal Path As String) As Action(Of Form)
        Return Sub(Box As Form)
                   ' The filename box is picked as the one ComboBox of exactly that type with an
                   ' editable DropDown style, and the button by its "Open" text.
                   Box.Controls.OfType(Of ComboBox).Single(Function(Combo) Combo.GetType() Is GetType(ComboBox) AndAlso Combo.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                   Box.Controls.OfType(Of Button).Single(Function(Button) Button.Text = "Open").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub OpenDiscFileAddsTheSavedDiscUnderItsOwnNameAndRefusesItTwice()
        Ui.Run(Sub()
                   ' Saving first writes Data/Disc1/Disc1.DHF, the file opened below; the "Music"
                   ' collection is added directly, without the dialog.
                   Dim Main As FormMain = Ui.StartWithDisc()
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.ToolSaveAll.PerformClick()
                   Main.MyDiscHelper.NewCollection("Music", Main.TreeView)
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(1)
                   Dim Saved As String = IO.Path.GetFullPath("Data/Disc1/Disc1.DHF")
                   Ui.Answer(OpenFile(Saved))
                   Main.MenuOpenDisc.PerformClick()
                   ' The opened disc keeps its own name, has no marker, and brings its three
                   ' folder nodes and its 8008 bytes.
                   Assert.Equal({"Disc1"}, Ui.Texts(Main.TreeView.Nodes(1).Nodes))
                   Assert.Equal(3, Main.TreeView.Nodes(1).Nodes(0).Nodes.Count)
                   Assert.Equal(8008L, Main.MyDiscHelper.MyCollections(1)(0).DiscSize)

                   ' Opening the same file into the same collection is refused, and the collection
                   ' still holds one disc.
                   Ui.Answer(OpenFile(Saved), Ui.Press(DialogResult.OK))
                   Main.ToolOpenDisc.PerformClick()
                   Assert.Equal("This disc have benn added.", Ui.Messages.Last())
                   Assert.Equal(1, Main.MyDiscHelper.MyCollections(1).Count)

                   Main.TreeView.SelectedNode = Nothing
                   ' With no node selected the disc goes to the first collection, which already
                   ' holds Disc1, so it is refused there too.
                   Ui.Answer(OpenFile(Saved), Ui.Press(DialogResult.OK))
                   Main.ToolOpenDisc.PerformClick()
                   Assert.Equal({"This disc have benn added.", "1"}, {Ui.Messages.Last(), CStr(Main.MyDiscHelper.MyCollections(0).Count)})
               End Sub)
    End Sub

    ''' <summary>Starts with discs Disc1 from E: and Disc2 from F: in the first collection.</summary>
    Private Shared Function StartWithTwoDiscs() As FormMain
        Dim Main As FormMain = Ui.StartWithDisc()
        Ui.MakeDrive("F:")
        ' Yes confirms the question asked after F: is chosen as Disc2, so the second disc is
        ' added.
        Ui.Answer(Ui.ChooseDrive("F:", "Disc2"), Ui.Press(DialogResult.Yes))
        Main.ToolNewDisc.PerformClick()
        Return Main
    End Function

    <Fact>
    Public Sub SaveDiscWritesOnlyTheSelectedChangedDiscThenTheCollectionsOthers()
        Ui.Run(Sub()
                   Dim Main As FormMain = StartWithTwoDiscs()
                   ' Selecting a folder inside Disc1 saves only Disc1 with its large icon, and
                   ' only Disc1 loses its marker.
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0).Nodes(0).Nodes(0)
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.ToolSaveDisc.PerformClick()
                   Assert.Equal({True, False}, {IO.File.Exists("Data/Disc1/Disc1.DHF"), IO.File.Exists("Data/Disc2/Disc2.DHF")})
                   Assert.True(IO.File.Exists("Data/Disc1/Icon/LDisc1.ico"))
                   Assert.Equal({"Disc1", "Disc2 *"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))

                   ' Saving from the collection node writes the remaining changed disc but still
                   ' no catalogue; only save all writes Collections.cfg.
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.MenuSaveDisc.PerformClick()
                   Assert.True(IO.File.Exists("Data/Disc2/Disc2.DHF"))
                   Assert.Equal({"Disc1", "Disc2"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))
                   Assert.False(IO.File.Exists("Data/Collections.cfg"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAllWritesEveryChangedDiscAndTheCatalogueAndDropsTheMarkers()
        Ui.Run(Sub()
                   Dim Main As FormMain = StartWithTwoDiscs()
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   ' One OK answers save all, which writes each disc with its small icon and the
                   ' catalogue, drops every marker and sets IsSaved.
                   Main.MenuSaveAll.PerformClick()
                   For Each Name As String In {"Disc1", "Disc2"}
                       Assert.True(IO.File.Exists("Data/" & Name & "/" & Name & ".DHF"))
                       Assert.True(IO.File.Exists("Data/" & Name & "/Icon/S" & Name & ".ico"))
                   Next
                   Assert.True(IO.File.Exists("Data/Collections.cfg"))
                   Assert.Equal({"Disc1", "Disc2"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))
                   Assert.False(Main.TreeView.Nodes(0).Text.EndsWith("*"))
                   Assert.True(Main.IsSaved)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteDiscAsksAndRemovesThatDiscAlsoAfterSaveAllAndARestart()
        Dim Folder As String = Ui.NewFolder()
        Ui.Run(Sub()
                   Dim Main As FormMain = StartWithTwoDiscs()
                   ' A folder inside Disc2 is selected, so deleting applies to Disc2.
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0).Nodes(1).Nodes(0)
                   Ui.Answer(Ui.Press(DialogResult.No))
                   Main.MenuDeleteDisc.PerformClick()
                   Assert.Equal(2, Main.MyDiscHelper.MyCollections(0).Count)

                   Ui.Answer(Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.OK))
                   ' After Yes and OK only Disc1 remains, still marked, the selection moves up to
                   ' the collection, and the collection gets its marker.
                   Main.MenuDeleteDisc.PerformClick()
                   Assert.Equal({"Disc1 *"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))
                   Assert.Equal("Disc1", Main.MyDiscHelper.MyCollections(0).Cast(Of Disc).Single().DiscName)
                   Assert.Same(Main.TreeView.Nodes(0), Main.TreeView.SelectedNode)
                   Assert.Equal(Resources.Untitled_Collection_CH & "  *", Main.TreeView.Nodes(0).Text)
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.ToolSaveAll.PerformClick()
               End Sub, Folder)
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   ' After saving all and restarting, only Disc1 is read back.
                   Assert.Equal({"Disc1"}, Ui.Texts(Main.TreeView.Nodes(0).Nodes))
               End Sub, Folder)
    End Sub

End Class
