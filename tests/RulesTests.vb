''' <summary>
''' Checks the catalogue rules that sit below the form. These are byte sizes named in binary units,
''' appending one catalogue to another, scanning a folder tree into a disc and writing it to a
''' stream and back, listing a large folder in the browser, and mapping tree nodes to their
''' collection, disc and folder. The scanning tests run inside Ui.Run on folders made by
''' Ui.MakeDrive, whose four files total 8008 bytes. Scanned and read trees are compared line by
''' line through Flatten.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub ReturnSizeNamesEachUnitBand()
        ' Each unit is 1024 of the one below. So 1536 / 1024 gives 1.5 KB, 204800 / 1024 gives 200
        ' KB with no decimals, and 1572864 / 1024 / 1024 gives 1.5 MB.
        Assert.Equal({"500 Bytes", "1.5 KB", "15 KB", "200 KB", "1.5 MB", "1.5 GB", "1.5 TB"},
                     {500L, 1536L, 15360L, 204800L, 1572864L, 1610612736L, 1649267441664L}.Select(Function(Size) ReturnSize(Size)))
    End Sub

    ''' <summary>Each folder and file below Folder, depth first, with its ID, parent, size and counts.</summary>
    Private Shared Function Flatten(ByVal Folder As DiscFolder) As List(Of String)
        Dim Lines As New List(Of String)
        ' Each subfolder is listed before its own contents, and a folder's files come after all
        ' its subfolders. Two trees therefore compare equal only if their order, IDs, parents,
        ' sizes and counts all match.
        For Each SubFolder As DiscFolder In Folder.Folders
            Lines.Add(String.Join("|", SubFolder.ID, SubFolder.ParentID, SubFolder.FolderName, SubFolder.FolderSize, SubFolder.ContainFileNum, SubFolder.ContainFolderNum, SubFolder.ContainAllFileNum, SubFolder.ContainAllFolderNum))
            Lines.AddRange(Flatten(SubFolder))
        Next
        For Each SubFile As DiscFile In Folder.Files
            Lines.Add(String.Join("|", SubFile.ID, SubFile.ParentID, SubFile.FileName, SubFile.FileType, SubFile.Size))
        Next
        Return Lines
    End Function

    <Fact>
    Public Sub AddRangeAppendsEachCollectionOfTheOtherCatalogue()
        Dim Other As New DiscCollections
        Other.Add(New DiscCollection With {.CollectionName = "Music"})
        Other(0).Add(New Disc With {.DiscName = "Disc1"})
        Other.Add(New DiscCollection With {.CollectionName = "Films"})
        Dim Catalogue As New DiscCollections
        ' AddRange takes the other catalogue's collections in their order, each with its discs, as
        ' the second assert reads Disc1 back through the first collection.
        Catalogue.AddRange(Other)
        Assert.Equal({"Music", "Films"}, Catalogue.Cast(Of DiscCollection).Select(Function(Collection) Collection.CollectionName))
        Assert.Equal("Disc1", Catalogue(0)(0).DiscName)
    End Sub

    <Fact>
    Public Sub ADiscWrittenAndReadBackKeepsItsNestedTreeInOrderWithSizesCountsAndIDs()
        Ui.Run(Sub()
                   Ui.MakeDrive("E:")
                   ' New Byte(9) holds 10 bytes, so the disc grows from 8008 to 8018 bytes and
                   ' from 4 to 5 files, while the folder count stays 4.
                   IO.File.WriteAllBytes("E:/Music/Rock/b.mp3", New Byte(9) {})
                   Dim Written As Disc = DiscInfoToDisc(New IO.DirectoryInfo("E:"), "Disc1", "Memo", "", "")
                   Dim Stream As New IO.MemoryStream
                   DiscToFile(New IO.BinaryWriter(Stream), Written)
                   ' The stream is rewound so FileToDisc starts at the first byte DiscToFile
                   ' wrote.
                   Stream.Position = 0
                   Dim Read As Disc = FileToDisc(New IO.BinaryReader(Stream))
                   Assert.Equal({"Disc1", "Memo", "8018", "5", "4"}, {Read.DiscName, Read.DiscMemo, CStr(Read.DiscSize), CStr(Read.DiscFileNum), CStr(Read.DiscFolderNum)})
                   Assert.Equal(Flatten(Written.RootFolder), Flatten(Read.RootFolder))
                   ' Equal flattened lists would also pass if both trees came back empty. The
                   ' count of 9, that is 4 folders plus 5 files, shows the whole tree survived.
                   Assert.Equal(9, Flatten(Read.RootFolder).Count)
                   ' The root folder takes the drive as its name and the disc name as its parent
                   ' ID, and its whole-tree counts match the disc's own.
                   Assert.Equal({"E:", "Disc1", "4", "5"}, {Read.RootFolder.FolderName, Read.RootFolder.ParentID, CStr(Read.RootFolder.ContainAllFolderNum), CStr(Read.RootFolder.ContainAllFileNum)})
               End Sub)
    End Sub

    <Fact>
    Public Sub DiscInfoToDiscCountsEveryFolderAndFileAndAnEmptyFolderHasNone()
        Ui.Run(Sub()
                   Ui.MakeDrive("E:")
                   Dim Scanned As Disc = DiscInfoToDisc(New IO.DirectoryInfo("E:"), "Disc1", "", "", "")
                   ' The four files of MakeDrive give 2 + 5000 + 3000 + 6 = 8008 bytes, and Docs,
                   ' Empty, Music and Rock give 4 folders.
                   Assert.Equal({8008L, 4L, 4L}, {Scanned.DiscSize, CLng(Scanned.DiscFileNum), CLng(Scanned.DiscFolderNum)})
                   ' Sorted by name so the indexes below pick Docs, Empty and Music whatever order
                   ' the scan produced.
                   Dim Folders As DiscFolder() = Scanned.RootFolder.Folders.Cast(Of DiscFolder).OrderBy(Function(Folder) Folder.FolderName).ToArray()
                   Assert.Equal({"Docs", "Empty", "Music"}, Folders.Select(Function(Folder) Folder.FolderName))
                   Assert.Equal({0L, 0L, 0L, 0L, 0L}, {Folders(1).FolderSize, Folders(1).ContainFileNum, Folders(1).ContainFolderNum, Folders(1).ContainAllFileNum, Folders(1).ContainAllFolderNum})
                   ' Music's size takes in its nested Rock: 5000 + 3000 = 8000. The direct counts
                   ' see only song.mp3 and Rock, while the All counts reach a.mp3 as well.
                   Assert.Equal({8000L, 1L, 1L, 2L, 1L}, {Folders(2).FolderSize, Folders(2).ContainFileNum, Folders(2).ContainFolderNum, Folders(2).ContainAllFileNum, Folders(2).ContainAllFolderNum})
                   ' At the root only readme.txt is a direct file, and Docs, Empty and Music are
                   ' the direct folders.
                   Assert.Equal({1, 3}, {Scanned.RootFolder.ContainFileNum, Scanned.RootFolder.ContainFolderNum})
               End Sub)
    End Sub

    <Fact>
    Public Sub FillListViewListsAFolderOfManySubfoldersAndFilesInBatches()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   For Index As Integer = 0 To 24
                       IO.Directory.CreateDirectory("E:/Big/Sub" & Index)
                   Next
                   For Index As Integer = 0 To 209
                       ' New Byte(Index) holds Index + 1 bytes, so File0.dat is 1 byte and
                       ' File209.dat is 210 bytes.
                       IO.File.WriteAllBytes("E:/Big/File" & Index & ".dat", New Byte(Index) {})
                   Next
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.AddDisc(Main, "E:", "Disc1")
                   ' Collection, then disc, then the disc's only top folder, Big, whose contents
                   ' fill the browser.
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0).Nodes(0).Nodes(0)
                   Dim Items As ListViewItem() = Main.ListView_Browser.Items.Cast(Of ListViewItem).ToArray()
                   ' 25 subfolders plus 210 files.
                   Assert.Equal(235, Items.Length)
                   Assert.All(Items.Take(25), Sub(Item) Assert.Equal({"Sub", "0 Bytes"}, {Item.Text.Substring(0, 3), Item.SubItems(1).Text}))
                   ' Folders come first and show 0 Bytes. For a file, Substring(4) of File12.dat
                   ' leaves 12.dat, so its size must read 13 Bytes.
                   Assert.All(Items.Skip(25), Sub(Item) Assert.Equal(CStr(CInt(Item.Text.Substring(4).Replace(".dat", "")) + 1) & " Bytes", Item.SubItems(1).Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub NodesMapToTheirCollectionDiscAndFolderAtEachLevelAndTheMarkerIsCut()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartWithDisc()
                   Dim DiscNode As TreeNode = Main.TreeView.Nodes(0).Nodes(0)
                   Dim MusicNode As TreeNode = DiscNode.Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Music")
                   Dim RockNode As TreeNode = MusicNode.Nodes(0)
                   ' GetCollectionNode climbs from Rock to the ancestor at the given depth: 0 is
                   ' the collection, 1 the disc, 2 Music and 3 Rock itself.
                   Assert.Equal({Main.TreeView.Nodes(0), DiscNode, MusicNode, RockNode}, {0, 1, 2, 3}.Select(Function(Level) GetCollectionNode(RockNode, Level)))
                   Dim Root As DiscFolder = Main.MyDiscHelper.MyCollections(0)(0).RootFolder
                   ' A disc node maps to the very root folder object held in the catalogue.
                   Assert.Same(Root, NodeToFolder(DiscNode, Main.MyDiscHelper))
                   Assert.Equal("Music", NodeToFolder(MusicNode, Main.MyDiscHelper).FolderName)
                   Assert.Equal("a.mp3", NodeToFolder(RockNode, Main.MyDiscHelper).Files(0).FileName)

                   ' GetRealName is private, so it is reached by reflection. It drops the trailing
                   ' " *" marker and leaves an unmarked name unchanged.
                   Dim GetRealName As Reflection.MethodInfo = GetType(FormMain).GetMethod("GetRealName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Assert.Equal({"Disc1", "Disc1"}, {"Disc1 *", "Disc1"}.Select(Function(Name) GetRealName.Invoke(Main, {Name})))
               End Sub)
    End Sub

End Class
