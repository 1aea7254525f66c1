Imports MyDiscHelper.MyDiscHelper
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'this partial class contains functions used for TreeView

    '----Get icons in different sizes for TreeView and ListView----
    Private Sub GetOnTimeIcon()
        ' The order of these adds sets the image indices: SCollection 0, SDisc 1, SFolderClose 2
        ' and SFolderOpen 3, as long as these are the first images in the list. The new disc node
        ' below uses index 1 for that reason.
        ImageList_TreeView.Images.Add("SCollection", My.Resources.SCollection)
        ImageList_TreeView.Images.Add("SDisc", My.Resources.SDisc)
        ImageList_TreeView.Images.Add("SFolderClose", My.Resources.SFolderClose)
        ImageList_TreeView.Images.Add("SFolderOpen", My.Resources.SFolderOpen)

        ImageList_ListView_Large.Images.Add("LDisc", My.Resources.LDisc)
        ImageList_ListView_Large.Images.Add("LFolderClose", My.Resources.LFolderClose)

        ImageList_ListView_Small.Images.Add("SDisc", My.Resources.SDisc)
        ImageList_ListView_Small.Images.Add("SFolderClose", My.Resources.SFolderClose)
    End Sub

    '----When the form loads, show images, read data and show it on the TreeView----
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the placeholder texts in the details panel before anything is loaded.
        If TreeView.Nodes.Count = 0 Then
            InfoName.Text = ""
            InfoType.Text = ""
            InfoLabel.Text = ""
            InfoMemo.Text = ""
            InfoSize.Text = ""
            InfoContains.Text = ""
            InfoCreated.Text = ""
            InfoModified.Text = ""
            InfoAccessed.Text = ""
        End If

        GetOnTimeIcon()

        ' The presence of the config file decides whether saved data is loaded or a first run is
        ' set up.
        If IO.File.Exists(Config_File_Path) Then
            'Get the collection names from a file
            MyDiscHelper.MyCollections = MyDiscHelper.ReadCollectionsFile()

            'Read "collections, discs and folders" data file and show it on TreeView control
            For TempInt = 0 To MyDiscHelper.MyCollections.Count - 1
                TreeView.Nodes.Add(MyDiscHelper.MyCollections(TempInt).CollectionName)
                For TempInt2 = 0 To MyDiscHelper.MyCollections(TempInt).Count - 1
                    Dim AddNode As New TreeNode(MyDiscHelper.MyCollections(TempInt).Item(TempInt2).DiscName)
                    AddNode.ImageKey = AddNode.Text
                    AddNode.SelectedImageKey = AddNode.Text
                    TreeView.Nodes(TempInt).Nodes.Add(AddNode)
                    ' TreeView.Nodes(TempInt).Nodes(TempInt2) is the AddNode just added. The
                    ' disc's folder tree is built under it.
                    ShowDirInfo(MyDiscHelper.MyCollections(TempInt).Item(TempInt2).RootFolder, TreeView.Nodes(TempInt).Nodes(TempInt2).Nodes)
                Next

                ' Each collection is expanded after all its discs are added.
                TreeView.Nodes(TempInt).Expand()
            Next
        Else
            'If it the first time this form apper, create a default collection
            IO.Directory.CreateDirectory(System.IO.Path.GetFullPath("Data"))
            Select Case CurrentLang
                Case Language.CH
                    ' The trailing space is part of the default name that is passed on.
                    MyDiscHelper.NewCollection(My.Resources.Untitled_Collection_CH & " ", TreeView)
                Case Language.EN
                    MyDiscHelper.NewCollection(My.Resources.Untitled_Collection_EN & " ", TreeView)
            End Select

            ' This fixed English name is set even when the interface is Chinese.
            MyDiscHelper.MyCollections.CollectionsName = "My Collections"
        End If

        ' Lays out the list panel once after the tree is filled, since no resize event has run
        ' yet.
        TreeView_Resize(sender, e)
        ' The interface is always switched to Chinese after loading, whatever language was set
        ' before.
        ChangeLang(Language.CH)
    End Sub

    '----Backup the TreeNode text----
    Private Sub TreeView_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.BeforeLabelEdit
        ' Removes the two-character " *" marker before editing starts, so the edit box shows the
        ' bare name. For example, "Music *" becomes "Music".
        If Microsoft.VisualBasic.Right(TreeView.SelectedNode.Text, 1) = "*" Then
            TreeView.SelectedNode.Text = Microsoft.VisualBasic.Left(TreeView.SelectedNode.Text, Len(TreeView.SelectedNode.Text) - 2)
        End If
        TempNodeText = TreeView.SelectedNode.Text
    End Sub

    '----Prcess the rename when user renamed the collection names----
    Private Sub TreeView_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView.AfterLabelEdit
        ' A cancelled edit gives e.Label as Nothing, which VB compares equal to "". So a cancelled
        ' edit, an empty name or an unchanged name leaves the collection untouched.
        ' SelectedNode.Index is used as the collection index, which is valid because LabelEdit is
        ' enabled only at level 0.
        If e.Label <> MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Index).CollectionName And e.Label <> "" Then
            MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Index).CollectionName = e.Label
            IsSaved = False
            ' A trailing " *" (space plus asterisk) on a node's text marks unsaved changes.
            ' Every place that clears it cuts exactly two characters, so the marker must stay
            ' two characters long. The edit is cancelled so that the tree does not put the bare
            ' label back over the marked name.
            e.CancelEdit = True
            TreeView.SelectedNode.Text = e.Label & " *"
        ElseIf e.Label = "" Then
            ' An empty name is not committed either, so the node keeps its name (TempNodeText).
            e.CancelEdit = True
        End If
    End Sub

    '----Try to show the next level information of TreeView when user selected a node. The ListView, laber and textbox also change----
    Private Sub TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        ListView_Browser.Items.Clear()
        ' Switches to the browser tab so that the view buttons, which pick a list by the tab text,
        ' act on the list just filled.
        TabListView.SelectedTab = TabListViewBrowser

        '-------------------------Show Detail Information-----------------------------
        Me.Cursor = Cursors.WaitCursor
        MyDiscHelper.FillListView(MyDiscHelper.MyCollections, TreeView.SelectedNode, ListView_Browser)
        Me.Cursor = Cursors.Default

        With TreeView.SelectedNode
            ' The name shown in the details never includes the unsaved marker.
            If Microsoft.VisualBasic.Right(.Text, 1) = "*" Then
                InfoName.Text = Microsoft.VisualBasic.Left(.Text, Len(.Text) - 2)
            Else
                InfoName.Text = .Text
            End If
        End With

        ' Level 0 is a collection, level 1 is a disc, and deeper levels are folders.
        Select Case TreeView.SelectedNode.Level
            Case 0
                ' Only collection names can be edited in place.
                TreeView.LabelEdit = True
                Dim ShowCollection As DiscCollection
                ShowCollection = MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Index)
                PictureBox1.Image = My.Resources.LCollection

                Select Case CurrentLang
                    Case Language.CH
                        InfoType.Text = My.Resources.Collection_CH
                        InfoContains.Text = ShowCollection.Count & " 个" & My.Resources.Disc_CH
                    Case Language.EN
                        InfoType.Text = My.Resources.Collection_EN
                        InfoContains.Text = ShowCollection.Count & " " & My.Resources.Disc_EN & "(s)"
                End Select

                InfoLabelL.Visible = False
                InfoLabel.Visible = False
                InfoSize.Text = ""
                InfoModified.Text = ""
                InfoAccessed.Text = ""
                InfoCreated.Text = ""

                InfoCheckBoxReadOnly.Checked = False
                InfoCheckBoxHidden.Checked = False
                InfoCheckBoxArchive.Checked = False
                ShowCollection = Nothing
            Case 1
                TreeView.LabelEdit = False
                Dim ShowDisc As Disc
                ShowDisc = MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Parent.Index).Item(TreeView.SelectedNode.Index)
                Try
                    PictureBox1.Image = ImageList_ListView_Large.Images.Item(InfoName.Text)
                    ' The result is not used. The call is here only so that a missing image raises
                    ' NullReferenceException, because an image key with no match in the list gives
                    ' Nothing. The catch then shows the generic disc icon.
                    PictureBox1.Image.ToString()
                Catch ex As NullReferenceException
                    PictureBox1.Image = My.Resources.LDisc
                End Try

                Select Case CurrentLang
                    Case Language.CH
                        InfoType.Text = My.Resources.Disc_CH
                        InfoContains.Text = ShowDisc.DiscFileNum & " 个" & My.Resources.File_CH & ", " & ShowDisc.DiscFolderNum & " 个" & My.Resources.Folder_CH
                    Case Language.EN
                        InfoType.Text = My.Resources.Disc_EN
                        InfoContains.Text = ShowDisc.DiscFileNum & " " & My.Resources.File_EN & "(s), " & ShowDisc.DiscFolderNum & " " & My.Resources.Folder_EN & "(s)"
                End Select

                InfoLabelL.Visible = True
                InfoLabel.Visible = True
                InfoLabel.Text = ShowDisc.DiscLabel
                InfoSize.Text = ReturnSize(ShowDisc.DiscSize)
                InfoModified.Text = ""
                InfoAccessed.Text = ""
                InfoCreated.Text = ShowDisc.DiscAddDate

                InfoCheckBoxReadOnly.Checked = False
                InfoCheckBoxHidden.Checked = False
                InfoCheckBoxArchive.Checked = False
                ShowDisc = Nothing
            Case Else
                TreeView.LabelEdit = False
                Dim FolderDetail As New DiscFolder
                ' The new DiscFolder is replaced at once by the looked-up folder.
                FolderDetail = NodeToFolder(TreeView.SelectedNode, MyDiscHelper)
                PictureBox1.Image = My.Resources.LFolderClose
                InfoLabelL.Visible = False
                InfoLabel.Visible = False
                InfoSize.Text = ReturnSize(FolderDetail.FolderSize)

                Select Case CurrentLang
                    Case Language.CH
                        InfoType.Text = My.Resources.Folder_CH
                        InfoContains.Text = FolderDetail.ContainAllFileNum & " 个" & My.Resources.File_CH & ", " & FolderDetail.ContainAllFolderNum & " 个" & My.Resources.Folder_CH
                    Case Language.EN
                        InfoType.Text = My.Resources.Folder_EN
                        InfoContains.Text = FolderDetail.ContainAllFileNum & " " & My.Resources.File_EN & ", " & FolderDetail.ContainAllFolderNum & " " & My.Resources.Folder_EN
                End Select

                InfoModified.Text = ""
                InfoAccessed.Text = ""
                InfoCreated.Text = FolderDetail.CreateDate

                ' Only folders carry attributes. Collections and discs always show the boxes
                ' unchecked.
                InfoCheckBoxReadOnly.Checked = FolderDetail.IsReadOnly
                InfoCheckBoxHidden.Checked = FolderDetail.IsHidden
                InfoCheckBoxArchive.Checked = FolderDetail.IsArchive
        End Select
    End Sub

    '----Change the TreeView height and width----
    Private Sub TreeView_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView.Resize
        ' The list panel sits 3 pixels right of the tree and fills the rest of the width, less the
        ' info panel and 14 pixels. For example, a form width of 1000, a tree width of 250 and an
        ' info width of 300 give 436.
        TabListView.Location = New System.Drawing.Point(TreeView.Size.Width + 3, TreeView.Location.Y)
        TabListView.Size = New System.Drawing.Size(Me.Width - TreeView.Size.Width - TabInfoView.Width - 14, TreeView.Size.Height)
    End Sub

    Private Sub TabControl_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabInfoView.Resize
        TreeView_Resize(sender, e)
    End Sub

    Private Sub FormMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        TreeView_Resize(sender, e)
    End Sub

    '----Show the form that lets user select a folder to scan and add disc----
    Private Sub ToolNewDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNewDisc.Click
        If TreeView.Nodes.Count = 0 Then
            MsgBox("请先添加光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A disc needs a collection to go into, so at least one must exist. With no node
        ' selected, the dialog preselects the first collection.
        Try
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try
        SelectDisc.ShowDialog(Me)
    End Sub

    '----Show the form that lets user input a name for the new collection----
    Private Sub ToolNewCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNewCollection.Click
        InputCollectionName.ShowDialog(Me)
        With InputCollectionName
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                MyDiscHelper.NewCollection(InputCollectionName.TextBox1.Text, TreeView)
                IsSaved = False
                CollectionNum += 1
            End If
        End With
    End Sub

    '----Some functions for Toolbar and Menu bar----
    Private Sub ToolViewTiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolViewTiles.Click
        ' Picks the list by comparing the selected tab's text with the browser tab's text. Any
        ' other tab counts as the find list.
        If TabListView.SelectedTab.Text = TabListViewBrowser.Text Then
            ListView_Browser.View = View.Tile
        Else
            ListView_Find.View = View.Tile
        End If
    End Sub

    Private Sub ToolViewSmallIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolViewSmallIcons.Click
        If TabListView.SelectedTab.Text = TabListViewBrowser.Text Then
            ListView_Browser.View = View.SmallIcon
        Else
            ListView_Find.View = View.SmallIcon
        End If
    End Sub

    Private Sub ToolViewLargeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolViewLargeIcons.Click
        If TabListView.SelectedTab.Text = TabListViewBrowser.Text Then
            ListView_Browser.View = View.LargeIcon
        Else
            ListView_Find.View = View.LargeIcon
        End If
    End Sub

    Private Sub ToolViewList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolViewList.Click
        If TabListView.SelectedTab.Text = TabListViewBrowser.Text Then
            ListView_Browser.View = View.List
        Else
            ListView_Find.View = View.List
        End If
    End Sub

    Private Sub ToolViewDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolViewDetails.Click
        If TabListView.SelectedTab.Text = TabListViewBrowser.Text Then
            ListView_Browser.View = View.Details
        Else
            ListView_Find.View = View.Details
        End If
    End Sub

    '----Save the changed file/collection separately----
    Private Sub ToolSaveDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolSaveDisc.Click
        'Check if the TreeView is empty
        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        'Check if the node is in error
        'The NullReferenceException will be caught if the node is in error
        Try
            ' Assigning the text to itself throws NullReferenceException when no node is selected.
            ' The catch then selects the first collection.
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try

        'Check if the collection is empty
        If Functions.GetCollectionNode(TreeView.SelectedNode, 0).Nodes.Count = 0 Then
            MsgBox("该光盘夹内没有任何光盘！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim CollectionIndex As Short
        CollectionIndex = Functions.GetCollectionNode(TreeView.SelectedNode, 0).Index

        If TreeView.SelectedNode.Level <> 0 Then
            '---------------------------------------From Disc Level-------------------------------------
            'When the selected node is a disc
            'Get the collection and disc Index of the selected disc
            'Object TreeView.Nodes(CollectionIndex).Nodes(DiscIndex) is the disc you want to save
            Dim DiscIndex As Short
            DiscIndex = Functions.GetCollectionNode(TreeView.SelectedNode, 1).Index
            ' Only discs whose node ends in "*" are written. The marker is cut off after writing.
            If Microsoft.VisualBasic.Right(TreeView.Nodes(CollectionIndex).Nodes(DiscIndex).Text, 1) = "*" Then
                MyDiscHelper.SaveDiscFile(MyDiscHelper.MyCollections.Item(CollectionIndex).Item(DiscIndex).DiscName, MyDiscHelper.MyCollections.Item(CollectionIndex).Item(DiscIndex))
                TreeView.Nodes(CollectionIndex).Nodes(DiscIndex).Text = Microsoft.VisualBasic.Left(TreeView.Nodes(CollectionIndex).Nodes(DiscIndex).Text, Len(TreeView.Nodes(CollectionIndex).Nodes(DiscIndex).Text) - 2)
                MsgBox("光盘 " & MyDiscHelper.MyCollections.Item(CollectionIndex).Item(DiscIndex).DiscName & " 信息保存成功！", MsgBoxStyle.Information)
            End If
        Else
            '------------------------------------------From Collection Level----------------------------------------
            'When the selected node is a collection
            'Get the collection index of the selected collection
            'Object TreeView.Nodes(CollectionIndex) is the collection you want to save
            For TempInt = 0 To MyDiscHelper.MyCollections.Item(CollectionIndex).Count - 1
                If Microsoft.VisualBasic.Right(TreeView.Nodes(CollectionIndex).Nodes(TempInt).Text, 1) = "*" Then
                    MyDiscHelper.SaveDiscFile(MyDiscHelper.MyCollections.Item(CollectionIndex).Item(TempInt).DiscName, MyDiscHelper.MyCollections.Item(CollectionIndex).Item(TempInt))
                    TreeView.Nodes(CollectionIndex).Nodes(TempInt).Text = Microsoft.VisualBasic.Left(TreeView.Nodes(CollectionIndex).Nodes(TempInt).Text, Len(TreeView.Nodes(CollectionIndex).Nodes(TempInt).Text) - 2)
                End If
            Next
            MsgBox("光盘集合 " & MyDiscHelper.MyCollections.Item(CollectionIndex).CollectionName & " 所有光盘信息保存成功！", MsgBoxStyle.Information)
        End If
    End Sub

    '----Save all the collection separately----
    Private Sub ToolSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolSaveAll.Click
        ' Walks the tree by position and relies on it matching MyCollections index for index.
        For TempInt = 0 To TreeView.Nodes.Count - 1
            For TempInt2 = 0 To TreeView.Nodes(TempInt).Nodes.Count - 1
                If Microsoft.VisualBasic.Right(TreeView.Nodes(TempInt).Nodes(TempInt2).Text, 1) = "*" Then
                    MyDiscHelper.SaveDiscFile(MyDiscHelper.MyCollections.Item(TempInt).Item(TempInt2).DiscName, MyDiscHelper.MyCollections.Item(TempInt).Item(TempInt2))
                    TreeView.Nodes(TempInt).Nodes(TempInt2).Text = Microsoft.VisualBasic.Left(TreeView.Nodes(TempInt).Nodes(TempInt2).Text, Len(TreeView.Nodes(TempInt).Nodes(TempInt2).Text) - 2)
                End If
            Next
        Next

        ' The collections file is written after the disc files, and IsSaved is set only after
        ' both.
        MyDiscHelper.SaveCollectionsFile(MyDiscHelper.MyCollections)
        IsSaved = True
        Select Case CurrentLang
            Case Language.CH
                MsgBox("所有信息已经保存！", MsgBoxStyle.Information)
            Case Language.EN
                MsgBox("All the collections have been saved.", MsgBoxStyle.Information)
        End Select
    End Sub

    '----Add new disc into the current collection----
    Private Sub ToolOpenDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolOpenDisc.Click
        Dim OpenNewDisc As System.Windows.Forms.DialogResult
        Dim TempDisc As Disc
        Dim DiscFileName As String
        Dim DuplicateFlag As Boolean = False

        ' The disc goes into the selected node's collection, so one must exist; with no node
        ' selected, the first collection is taken, as in the other handlers.
        If TreeView.Nodes.Count = 0 Then
            MsgBox("请先添加光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try

        OpenNewDisc = OpenDiscFile.ShowDialog()

        If OpenNewDisc = Windows.Forms.DialogResult.OK Then
            For TempInt = 0 To OpenDiscFile.FileNames.Length - 1
                DuplicateFlag = False
                ' Only the file name is kept, so "D:\Data\Backup.abc" gives "Backup.abc".
                DiscFileName = IO.Path.GetFileName(OpenDiscFile.FileNames(TempInt))
                ' Duplicates are checked only inside the collection of the selected node, and only
                ' by node text against the name without its extension.
                For TempInt2 = 0 To GetCollectionNode(TreeView.SelectedNode, 0).Nodes.Count - 1
                    If GetCollectionNode(TreeView.SelectedNode, 0).Nodes(TempInt2).Text = Microsoft.VisualBasic.Left(DiscFileName, Len(DiscFileName) - 4) Then
                        DuplicateFlag = True
                        MsgBox("This disc have benn added.", MsgBoxStyle.Information)
                        Exit For
                    End If
                Next
                'Now we add the disc into the current collection
                If Not DuplicateFlag Then
                    ' Left(..., Len - 4) drops a four-character extension including the dot, so
                    ' "Backup.abc" becomes "Backup". A file name shorter than four characters
                    ' makes Left throw ArgumentException. Image indices 1, 1 select SDisc for both
                    ' the normal and the selected state.
                    Dim AddDiscNode As New TreeNode(Microsoft.VisualBasic.Left(DiscFileName, Len(DiscFileName) - 4), 1, 1)
                    GetCollectionNode(TreeView.SelectedNode, 0).Nodes.Add(AddDiscNode)
                    TempDisc = MyDiscHelper.ReadDiscFile(OpenDiscFile.FileNames(TempInt))
                    ' The node goes to the end of the collection node and the record to the end of
                    ' the collection. This keeps tree index and collection index in step.
                    MyDiscHelper.MyCollections.Item(AddDiscNode.Parent.Index).Add(TempDisc)
                    ShowDirInfo(TempDisc.RootFolder, AddDiscNode.Nodes)
                End If
            Next
        End If
    End Sub

    '----Delete a disc from the current collection----
    Private Sub MenuDeleteDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteDisc.Click
        'Check if the TreeView is empty
        If TreeView.Nodes.Count = 0 Then
            MsgBox(" 暂时没有任何光盘！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        'Check if the node is in error
        'The NullReferenceException will be caught if the node is in error
        Try
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try

        Dim DeleteDiscNode As TreeNode
        Dim MsgBoxResult As MsgBoxResult
        ' Collections cannot be deleted here. Level 0 only prompts for a disc.
        If TreeView.SelectedNode.Level = 0 Then
            MsgBox("请选择你要删除的光盘信息！", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' Works at disc level, so with a folder selected, the disc that holds it is the one
            ' removed.
            DeleteDiscNode = Functions.GetCollectionNode(TreeView.SelectedNode, 1)
            MsgBoxResult = MsgBox("你真的要删除光盘信息" & Chr(34) & DeleteDiscNode.Text & Chr(34) & "吗？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If MsgBoxResult = MsgBoxResult.Yes Then
                Dim CollectionNode As TreeNode = GetCollectionNode(DeleteDiscNode, 0)
                MyDiscHelper.MyCollections.Item(CollectionNode.Index).Remove(DeleteDiscNode.Index)
                DeleteDiscNode.Remove()
                If Microsoft.VisualBasic.Right(CollectionNode.Text, 1) <> "*" Then
                    CollectionNode.Text = CollectionNode.Text & " *"
                End If
                MsgBox("光盘信息" & Chr(34) & DeleteDiscNode.Text & Chr(34) & "删除成功！", MsgBoxStyle.Information)
                IsSaved = False
                TreeView.SelectedNode = CollectionNode
            End If
        End If
    End Sub

    '----When you click the ToolBar button, it will show the parent node of current selected node----
    Private Sub ToolButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButtonUp.Click
        If TreeView.Nodes.Count = 0 Then
            Exit Sub
        Else
            Try
                TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
            Catch ex As NullReferenceException
                TreeView.SelectedNode = TreeView.Nodes(0)
            End Try
            TreeView.Focus()
            ' Up stops at collection level.
            If TreeView.SelectedNode.Level > 0 Then
                TreeView.SelectedNode = TreeView.SelectedNode.Parent
            End If
        End If
    End Sub

    '----Show the sponse node of current selected node when it selected double click an item----
    Private Sub ListView_Browser_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Browser.DoubleClick
        ' Only list items whose index is below the child node count have a matching tree node.
        ' Double-clicking other items does nothing.
        If ListView_Browser.SelectedItems(0).Index < TreeView.SelectedNode.Nodes.Count Then
            TreeView.SelectedNode.Expand()
            TreeView.SelectedNode = TreeView.SelectedNode.Nodes(ListView_Browser.SelectedItems(0).Index)
        End If
    End Sub

    Private Sub TempMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TempMenu.Click
    End Sub

    Private Sub Menu_Edit_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Edit.MouseHover
    End Sub

End Class
