' Builds, saves and loads disc catalogues and shows them in Windows Forms controls. A disc is
' scanned from a directory into a Disc object and appended to a collection. Each disc is written
' to its own .DHF file under a Data folder, while all collections go into one file at
' Config_File_Path, and the reader of that file stops at end of stream because no count is
' written. FillListView turns a tree node's depth into a view of a collection, a disc or a folder,
' batching large folders into AddRange calls. GetIconIndex supplies shell icons cached by
' extension in two parallel image lists on FormMain.
Imports System.IO

Namespace MyDiscHelper

    Public Class DiscHelper

        ''' <summary>
        ''' The in-memory catalogue. NewCollection sets MyCollectionsIndex to the position of the
        ''' collection it has just added.
        ''' </summary>
        Public MyCollections As New DiscCollections
        Public MyCollectionsIndex As Int32 = 0
        ''' <summary>
        ''' Starts as an empty folder, so SearchResultFolder is not Nothing before anything assigns
        ''' it.
        ''' </summary>
        Private MySearchResultFolder As New DiscFolder

#Region "Property"
        Public Property SearchResultFolder() As DiscFolder
            Get
                Return MySearchResultFolder
            End Get
            Set(ByVal Value As DiscFolder)
                MySearchResultFolder = Value
            End Set
        End Property
#End Region

#Region "Collection"
        ''' <summary>
        ''' The index is read from Count before Add, so after Add it points at the new collection.
        ''' The tree node is appended at the end with a trailing " *", which keeps node positions in
        ''' the same order as MyCollections; SaveCollectionsFile removes the "*" later.
        ''' </summary>
        Public Sub NewCollection(ByVal CollectionName As String, ByVal TempTreeView As TreeView)
            MyCollectionsIndex = MyCollections.Count
            Dim TempCollection As New DiscCollection
            MyCollections.Add(TempCollection)
            MyCollections.Item(MyCollectionsIndex).CollectionName = CollectionName
            TempTreeView.Nodes.Add(MyCollections.Item(MyCollectionsIndex).CollectionName & " *")
        End Sub
#End Region

#Region "Disc"
        ''' <summary>
        ''' Building the DirectoryInfo does not touch the disk. DiscInfoToDisc turns it and the
        ''' label fields into a Disc, which is appended to the given collection and also returned.
        ''' </summary>
        Public Function NewDisc(ByVal MyCollection As DiscCollection, ByVal DiscPath As String, ByVal DiscName As String, ByVal DiscMemo As String, ByVal DiscCoverText As String, ByVal DiscCoverPic As String) As Disc
            Dim TempDisc As New Disc
            Dim DRInfo As New DirectoryInfo(DiscPath)
            TempDisc = DiscInfoToDisc(DRInfo, DiscName, DiscMemo, DiscCoverText, DiscCoverPic)
            MyCollection.Add(TempDisc)

            Return TempDisc
        End Function

        ''' <summary>
        ''' Reads one disc file in the layout DiscToFile writes, with the path resolved against the
        ''' current directory. A missing file throws from the FileStream constructor. The streams
        ''' are closed also when FileToDisc throws.
        ''' </summary>
        Public Function ReadDiscFile(ByVal FilePath As String) As Disc
            Dim TempFileStream As New System.IO.FileStream(Path.GetFullPath(FilePath), FileMode.Open, FileAccess.Read)
            Dim TempBin As New BinaryReader(TempFileStream)

            Dim TempDisc As New Disc

            Try
                TempDisc = FileToDisc(TempBin)
            Finally
                ' Closing the reader also closes its FileStream, so the second Close has no
                ' further effect.
                TempBin.Close()
                TempBin = Nothing
                TempFileStream.Close()
                TempFileStream = Nothing
            End Try

            Return TempDisc
        End Function

        ''' <summary>
        ''' Writes Data\&lt;FilePath&gt;\&lt;FilePath&gt;.DHF relative to the current directory, but
        ''' only when that file is absent. If the file already exists, nothing is rewritten,
        ''' including the icons.
        ''' </summary>
        Public Sub SaveDiscFile(ByVal FilePath As String, ByVal TempDisc As Disc)
            If Not System.IO.File.Exists(Path.GetFullPath("Data\" & FilePath & "\" & FilePath & ".DHF")) Then
                ' CreateDirectory does not fail when the folder already exists.
                Directory.CreateDirectory(System.IO.Path.GetFullPath("Data\" & FilePath))
                Directory.CreateDirectory(System.IO.Path.GetFullPath("Data\" & FilePath & "\Icon"))
                ' Each icon is looked up in one of FormMain's image lists, using the disc name as
                ' the key, and saved under Data\<DiscName>\Icon with an L or S prefix.
                FormMain.ImageList_ListView_Large.Images(TempDisc.DiscName).Save(System.IO.Path.GetFullPath(System.IO.Path.Combine("Data", TempDisc.DiscName, "Icon", "L" & TempDisc.DiscName & ".ico")), System.Drawing.Imaging.ImageFormat.MemoryBmp)
                FormMain.ImageList_ListView_Small.Images(TempDisc.DiscName).Save(System.IO.Path.GetFullPath(System.IO.Path.Combine("Data", TempDisc.DiscName, "Icon", "S" & TempDisc.DiscName & ".ico")), System.Drawing.Imaging.ImageFormat.MemoryBmp)

                ' CreateNew throws if the file exists, which the check above rules out. DiscToFile
                ' defines the layout that ReadDiscFile later reads back through FileToDisc.
                Dim TempFileStream As New System.IO.FileStream(Path.GetFullPath("Data\" & FilePath & "\" & FilePath & ".DHF"), FileMode.CreateNew)
                Dim TempBin As New BinaryWriter(TempFileStream)
                Try
                    DiscToFile(TempBin, TempDisc)
                Finally
                    TempBin.Close()
                    TempBin = Nothing
                    TempFileStream.Close()
                    TempFileStream = Nothing
                End Try
            End If
        End Sub
#End Region

#Region "Collections File"
        ''' <summary>
        ''' The layout is the collections name as a BinaryWriter string, then each collection in
        ''' order through DiscCollectionToFile, with no count. ReadCollectionsFile relies on end of
        ''' stream to know when to stop, and FileMode.Create replaces any earlier file.
        ''' </summary>
        Public Sub SaveCollectionsFile(ByVal TempCollections As DiscCollections)
            Dim TempFileStream As New FileStream(Config_File_Path, FileMode.Create)
            Dim TempBin As New BinaryWriter(TempFileStream)
            TempBin.Write(TempCollections.CollectionsName)
            Dim I As Int16
            Dim TempNode As TreeNode
            For I = 0 To (TempCollections.Count - 1)
                TempNode = FormMain.TreeView.Nodes.Item(I)
                If Right(TempNode.Text, 1) = "*" Then
                    TempNode.Text = Left(TempNode.Text, Len(TempNode.Text) - 1)
                End If
                TempNode = Nothing
                DiscCollectionToFile(TempBin, TempCollections.Item(I))
            Next
            TempFileStream.Close()
            TempFileStream = Nothing
            TempBin.Close()
            TempBin = Nothing
        End Sub
        ''' <summary>
        ''' Mirrors SaveCollectionsFile: reads the name, then reads collections until a read reaches
        ''' the end of the file. A missing file makes the FileStream constructor throw.
        ''' </summary>
        Public Function ReadCollectionsFile() As DiscCollections
            Dim TempCollections As New DiscCollections
            Dim TempFileStream As New FileStream(Config_File_Path, FileMode.Open, FileAccess.Read)
            Dim TempBin As New BinaryReader(TempFileStream)

            Try
                With TempCollections
                    .CollectionsName = TempBin.ReadString
                    Try
                        ' The loop has no exit of its own; it ends when FileToDiscCollection
                        ' throws EndOfStreamException, which is then swallowed. Example: a name
                        ' followed by two collections gives two Adds, and the third call fails on
                        ' its first read. A collection cut off partway is dropped, because Add is
                        ' never reached for it.
                        Do
                            .Add(FileToDiscCollection(TempBin))
                        Loop
                    Catch ex As EndOfStreamException
                    End Try
                End With
            Finally
                TempFileStream.Close()
                TempFileStream = Nothing
                TempBin.Close()
                TempBin = Nothing
            End Try

            Return TempCollections
        End Function
#End Region

#Region "Fill Listview"
        ''' <summary>
        ''' Shows the children of a catalogue tree node. Level 0 is a collection, whose discs are
        ''' listed; level 1 is a disc, whose root folder is listed; deeper levels are folders found
        ''' through GetDiscFolder. Size subitems are attached by position through Items.Item(I), so
        ''' the list view must be empty on entry or sizes land on the wrong rows.
        ''' </summary>
        Public Sub FillListView(ByRef TempCollections As DiscCollections, ByVal TempNode As TreeNode, ByRef TempListView As ListView)
            Dim I As Integer, J As Integer = 0
            Dim TempListViewItem() As ListViewItem
            ' Folder rows are sent through AddRange in batches of 20. The file branch below
            ' replaces this value with a size chosen from the file count.
            Dim MaxItem As Short = 20
            Select Case TempNode.Level
                Case 0
                    ' Disc
                    For I = 0 To TempNode.Nodes.Count - 1
                        Try
                            ' This line is only a probe. A key missing from the image list yields
                            ' Nothing, so ToString throws NullReferenceException, and the catch
                            ' then adds the row with image index 0 instead of the disc's own icon
                            ' key.
                            TempListView.SmallImageList.Images.Item(TempCollections.Item(TempNode.Index).Item(I).DiscName).ToString()
                            TempListView.Items.Add(TempNode.Nodes(I).Text, TempCollections.Item(TempNode.Index).Item(I).DiscName)
                            TempListView.Items.Item(I).SubItems.Add(ReturnSize(TempCollections.Item(TempNode.Index).Item(I).DiscSize))
                        Catch Ex As NullReferenceException
                            TempListView.Items.Add(TempNode.Nodes(I).Text, 0)
                            TempListView.Items.Item(I).SubItems.Add(ReturnSize(TempCollections.Item(TempNode.Index).Item(I).DiscSize))
                        End Try
                    Next
                Case 1
                    ' Disc Folder
                    Dim TempDiscFolder As DiscFolder = TempCollections.Item(TempNode.Parent.Index).Item(TempNode.Index).RootFolder
                    ' The loop bounds are the stored ContainFolderNum and ContainFileNum, not the
                    ' lists' Count values.
                    For I = 0 To TempDiscFolder.ContainFolderNum - 1
                        TempListView.Items.Add(TempDiscFolder.Folders.Item(I).FolderName, 1)
                        TempListView.Items.Item(I).SubItems.Add(ReturnSize(TempDiscFolder.Folders.Item(I).FolderSize))
                    Next
                    For I = 0 To TempDiscFolder.ContainFileNum - 1
                        TempListView.Items.Add(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                        TempListView.Items.Item(I + TempDiscFolder.ContainFolderNum).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                    Next
                    TempDiscFolder = Nothing
                Case Else
                    ' Others
                    Dim TempDiscFolder As DiscFolder = GetDiscFolder(TempCollections.Item(GetCollectionNode(TempNode, 0).Index).Item(GetCollectionNode(TempNode, 1).Index), TempNode, TempNode.Level)
                    ' With 20 or more folders, rows are built into an array and added 20 at a
                    ' time; with fewer, they are added one by one.
                    If TempDiscFolder.ContainFolderNum >= MaxItem Then
                        With TempDiscFolder
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To .ContainFolderNum - 1
                                TempListViewItem(J) = New ListViewItem(.Folders.Item(I).FolderName, 1)
                                TempListViewItem(J).SubItems.Add(ReturnSize(.Folders.Item(I).FolderSize))
                                J += 1
                                ' A batch is flushed when it is full or when the last folder is
                                ' reached, and Resize trims the final batch so AddRange gets no
                                ' Nothing slots. Example: 45 folders flush as 20, 20 and 5. Clear
                                ' empties the reused array, and J goes back to 0, which is where
                                ' the file batching below also starts.
                                If J = MaxItem Or I = .ContainFolderNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                        End With
                    Else
                        With TempDiscFolder
                            For I = 0 To .ContainFolderNum - 1
                                TempListView.Items.Add(.Folders.Item(I).FolderName, 1)
                                TempListView.Items.Item(I).SubItems.Add(ReturnSize(.Folders.Item(I).FolderSize))
                            Next
                        End With
                    End If

                    ' Batch size grows with the file count. The Case Is tests run from top to
                    ' bottom and the first match wins, so 700 files fall to Is > 500 and use
                    ' batches of 60: eleven full batches (660 rows) and a final batch of 40. Each
                    ' branch repeats the folder loop's flush logic with a fresh array of MaxItem
                    ' slots.
                    Select Case TempDiscFolder.ContainFileNum
                        Case Is > 10000
                            MaxItem = 1200
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        Case Is > 5000
                            MaxItem = 600
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        Case Is > 2500
                            MaxItem = 300
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        Case Is > 1000
                            MaxItem = 120
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        Case Is > 500
                            MaxItem = 60
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        Case Is > 200
                            MaxItem = 25
                            ReDim TempListViewItem(MaxItem - 1)
                            For I = 0 To TempDiscFolder.ContainFileNum - 1
                                TempListViewItem(J) = New ListViewItem(TempDiscFolder.Files.Item(I).FileName, GetIconIndex(TempDiscFolder.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                TempListViewItem(J).SubItems.Add(ReturnSize(TempDiscFolder.Files.Item(I).Size))
                                J += 1
                                If J = MaxItem Or I = TempDiscFolder.ContainFileNum - 1 Then
                                    System.Array.Resize(TempListViewItem, J)
                                    TempListView.Items.AddRange(TempListViewItem)
                                    System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                                    J = 0
                                End If
                            Next
                            System.Array.Clear(TempListViewItem, 0, TempListViewItem.Length)
                            TempListViewItem = Nothing
                        ' Folders with 200 files or fewer add them one at a time, placing each
                        ' size subitem at row I + ContainFolderNum, after the folder rows.
                        Case Else
                            With TempDiscFolder
                                For I = 0 To .ContainFileNum - 1
                                    TempListView.Items.Add(.Files.Item(I).FileName, GetIconIndex(.Files.Item(I).FileType, FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                                    TempListView.Items.Item(I + .ContainFolderNum).SubItems.Add(ReturnSize(.Files.Item(I).Size))
                                Next
                            End With
                    End Select
                    TempDiscFolder = Nothing
            End Select
        End Sub
        ''' <summary>
        ''' Lists one folder's direct children. Rows are keyed by ID, and subitems are found by that
        ''' key rather than by position, so the list does not have to start empty. IDs must be
        ''' unique across the folders and files shown: Items.Item(key) returns the first row with
        ''' that key, so a repeated ID, such as two records left at "0", puts the size on the
        ''' earlier row.
        ''' </summary>
        Public Sub FillListView(ByRef MyFolder As DiscFolder, ByRef TempListView As ListView)
            Dim TempDiscFile As DiscFile
            Dim TempDiscFolder As DiscFolder
            For Each TempDiscFolder In MyFolder.Folders
                TempListView.Items.Add(TempDiscFolder.ID, TempDiscFolder.FolderName, 1)
                TempListView.Items.Item(TempDiscFolder.ID).SubItems.Add(ReturnSize(TempDiscFolder.FolderSize))
            Next

            For Each TempDiscFile In MyFolder.Files
                TempListView.Items.Add(TempDiscFile.ID, TempDiscFile.FileName, GetIconIndex(UCase(TempDiscFile.FileType), FormMain.ImageList_ListView_Large, FormMain.ImageList_ListView_Small))
                TempListView.Items.Item(TempDiscFile.ID).SubItems.Add(ReturnSize(TempDiscFile.Size))
            Next
            TempDiscFile = Nothing
            TempDiscFolder = Nothing
        End Sub
#End Region

#Region "Get Icon Index"
        ''' <summary>
        ''' Returns the image index for an extension, loading its shell icon the first time it is
        ''' needed. The search uses the small list's keys but is bounded by the large list's count,
        ''' so the two lists must hold the same icons in the same order; each miss appends to both
        ''' under the uppercased extension. An empty extension never matches, so every call with one
        ''' adds a new pair.
        ''' </summary>
        Public Function GetIconIndex(ByVal Ext As String, ByRef TempImgLarge As ImageList, ByRef TempImgSmall As ImageList) As Integer
            Dim i As Integer = 0
            Dim fInfo As Functions.SHFILEINFO
            Dim MyExt As String = UCase(Ext)
            Dim ImgCount As Integer = TempImgLarge.Images.Count

            For i = 0 To ImgCount - 1
                If TempImgSmall.Images.Keys(i) = MyExt And MyExt <> "" Then
                    Return i
                End If
            Next
            fInfo = New Functions.SHFILEINFO
            ' With SHGFI_USEFILEATTRIBUTES the shell answers from the name and
            ' FILE_ATTRIBUTE_NORMAL alone, so no file with that extension has to exist.
            Functions.SHGetFileInfo(Ext, FILE_ATTRIBUTE_NORMAL, fInfo, System.Runtime.InteropServices.Marshal.SizeOf(fInfo), SHGFI_ICON Or SHGFI_SMALLICON Or SHGFI_USEFILEATTRIBUTES)
            Dim eIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(fInfo.hIcon)
            TempImgSmall.Images.Add(MyExt, eIcon)
            ' The list keeps a copy, so the shell's handle is destroyed.
            Functions.DestroyIcon(fInfo.hIcon)
            ' The same fInfo is reused for the large icon; the handle it held earlier was already
            ' destroyed above.
            Functions.SHGetFileInfo(Ext, FILE_ATTRIBUTE_NORMAL, fInfo, System.Runtime.InteropServices.Marshal.SizeOf(fInfo), SHGFI_ICON Or SHGFI_LARGEICON Or SHGFI_USEFILEATTRIBUTES)
            eIcon = System.Drawing.Icon.FromHandle(fInfo.hIcon)
            TempImgLarge.Images.Add(MyExt, eIcon)
            Functions.DestroyIcon(fInfo.hIcon)
            eIcon = Nothing
            fInfo = New Functions.SHFILEINFO

            ' After a complete For loop, i equals ImgCount, which is the index the new icon has
            ' just received. Example: with 5 icons cached, a new extension ends the loop at 5 and
            ' is stored at index 5 in both lists.
            Return i

        End Function

#End Region
    End Class

End Namespace
