' Handles the main form's cross-collection search, the search-result list, the menu commands and
' the switch between Chinese and English captions. A search clears the shared
' MyDiscHelper.SearchResultFolder, refills it through Find and shows it in ListView_Find. The
' selection and double-click handlers then map a row back into that same folder, reading folders
' first and then files. CurrentLang is set only by ChangeLang, and the search and info handlers
' read it to choose the language of the text they build at run time. Deleting a collection clears
' IsSaved, and GetRealName strips the unsaved marker from disc node names so they can be compared
' with stored IDs.
Imports System.IO.Directory
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a search over every collection, starting from the selected tree node. With no nodes at
    ''' all it warns and stops, because the fallback below needs a first node to exist.
    ''' </summary>
    Private Sub FindFromCollections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindFromCollections.Click
        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            ' Assigning Text to itself changes nothing. It only reads SelectedNode, so that a
            ' missing selection raises NullReferenceException and the Catch can fall back to the
            ' first collection node.
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try
        ' Both the visible list and the shared result folder are emptied before Find runs, so the
        ' counts and the row-to-result mapping used by the other handlers describe only this
        ' search.
        ListView_Find.Items.Clear()
        MyDiscHelper.SearchResultFolder.Folders.Clear()
        MyDiscHelper.SearchResultFolder.Files.Clear()
        Find(TreeView.SelectedNode, ToolComboBoxSearch.Text, FindType.FindCollections, FindMatchCase.Checked)
        ' The selection and double-click handlers expect rows in this list to come folders first,
        ' then files, matching the order of the two collections in SearchResultFolder.
        MyDiscHelper.FillListView(MyDiscHelper.SearchResultFolder, ListView_Find)
        TabListView.SelectedTab = TabFindResult
        ' Builds the summary line from the two result counts. For example, 2 folders and 3 files
        ' give in English "2 ", Folder_EN, "(s), 3 ", File_EN, "(s)". A language other than CH or
        ' EN leaves both labels unchanged.
        Select Case CurrentLang
            Case Language.CH
                SearchType.Text = My.Resources.FromCollections_CH
                SearchReturn.Text = MyDiscHelper.SearchResultFolder.Folders.Count & " 个" & My.Resources.Folder_CH & ", " & MyDiscHelper.SearchResultFolder.Files.Count & " 个" & My.Resources.File_CH
            Case Language.EN
                SearchType.Text = My.Resources.FromCollections_EN
                SearchReturn.Text = MyDiscHelper.SearchResultFolder.Folders.Count & " " & My.Resources.Folder_EN & "(s), " & MyDiscHelper.SearchResultFolder.Files.Count & " " & My.Resources.File_EN & "(s)"
        End Select
        TabInfoView.SelectedTab = TabSearchInfo
    End Sub

    ''' <summary>
    ''' Flips the match-case flag by hand on every click; FindFromCollections passes this Checked
    ''' value to Find as its case option.
    ''' </summary>
    Private Sub FindMatchCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindMatchCase.Click
        If FindMatchCase.Checked = False Then
            FindMatchCase.Checked = True
        Else : FindMatchCase.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Jumps from a search hit to its place in the disc tree and the browser list, using the ID and
    ''' ParentID stored with the result.
    ''' </summary>
    Private Sub ListView_Find_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Find.DoubleClick
        Dim FullPath() As String
        Dim ID As String
        Dim ParentID As String
        Dim TempInt2 As Integer
        ' A row index at or past the folder count is a file, and subtracting the folder count
        ' gives its file index. For example, with 2 folders, row 3 gives 3 + 1 = 4 > 2, so it is
        ' file 3 - 2 = 1.
        If ListView_Find.SelectedItems(0).Index + 1 > MyDiscHelper.SearchResultFolder.Folders.Count Then
            ID = MyDiscHelper.SearchResultFolder.Files(ListView_Find.SelectedItems(0).Index - MyDiscHelper.SearchResultFolder.Folders.Count).ID
            ParentID = MyDiscHelper.SearchResultFolder.Files(ListView_Find.SelectedItems(0).Index - MyDiscHelper.SearchResultFolder.Folders.Count).ParentID
        Else
            ID = MyDiscHelper.SearchResultFolder.Folders(ListView_Find.SelectedItems(0).Index).ID
            ParentID = MyDiscHelper.SearchResultFolder.Folders(ListView_Find.SelectedItems(0).Index).ParentID
        End If
        ' ParentID is matched against a disc node's name, without its unsaved marker (GetRealName).
        ' Parts 1 to Length-2 of the ID are child indexes walked down from that disc, and the last
        ' part is the item's row in ListView_Browser. Part 0 is not used in the walk.
        FullPath = Split(ID, ".")
        ' Scans every disc under every collection for the one whose name, without the unsaved
        ' marker, equals ParentID.
        For Each CollectionNode As TreeNode In TreeView.Nodes
            For Each DiscNode As TreeNode In CollectionNode.Nodes
                If GetRealName(DiscNode.Text) = ParentID Then
                    CollectionNode.Expand()
                    DiscNode.Expand()
                    For TempInt2 = 1 To FullPath.Length - 2
                        DiscNode.Nodes(CInt(FullPath(TempInt2))).Expand()
                        DiscNode = DiscNode.Nodes(CInt(FullPath(TempInt2)))
                    Next
                    ' The tree selection moves to the target folder first; only after that is the
                    ' browser row, taken from the last ID part, selected.
                    TreeView.SelectedNode = DiscNode
                    ListView_Browser.Items(CInt(FullPath(TempInt2))).Selected = True
                    ' Exit For leaves only the inner disc loop; the outer loop still goes on
                    ' through the remaining collections.
                    Exit For
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Fills the info panel for the selected hit: the result at the selected row, which lists
    ''' folders before files. With nothing selected, the first result named InfoName is shown.
    ''' </summary>
    Private Sub ListView_Find_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Find.SelectedIndexChanged
        ' Always switches to the info tab, even when the selection has just been cleared.
        TabInfoView.SelectedTab = TabInfo
        ' With no row selected, InfoName keeps its earlier text, and the loops below then show the
        ' first result with that name.
        If ListView_Find.SelectedItems.Count <> 0 Then
            InfoName.Text = ListView_Find.SelectedItems(0).Text
        End If
        ' TempFolder ends up referring to the shared search results, the same folder the list was
        ' filled from.
        Dim TempFolder As New MyDiscHelper.DiscFolder
        Dim TempFile As MyDiscHelper.DiscFile
        TempFolder = MyDiscHelper.SearchResultFolder
        ' Disc label lines are hidden because search hits are files or folders, not discs.
        InfoLabelL.Visible = False
        InfoLabel.Visible = False
        ' Files are checked first. A row matches when both the name and the position agree, so two
        ' hits with the same name resolve to the clicked one. For example, with 2 folders, row 4
        ' is file index 2.
        For TempInt = 0 To TempFolder.Files.Count - 1
            If TempFolder.Files(TempInt).FileName = InfoName.Text And (ListView_Find.SelectedItems.Count = 0 OrElse ListView_Find.SelectedItems(0).Index = TempFolder.Folders.Count + TempInt) Then
                TempFile = TempFolder.Files(TempInt)
                PictureBox1.Image = ImageList_ListView_Large.Images(MyDiscHelper.GetIconIndex(TempFile.FileType, ImageList_ListView_Large, ImageList_ListView_Small))
                InfoType.Text = TempFile.FileType
                InfoSize.Text = ReturnSize(TempFile.Size)
                ' Files have no contents count, so that line is blanked.
                InfoContains.Text = ""
                InfoCreated.Text = TempFile.CreatedDate
                InfoModified.Text = TempFile.ModifiedDate
                InfoCheckBoxReadOnly.Checked = TempFile.IsReadOnly
                InfoCheckBoxHidden.Checked = TempFile.IsHidden
                InfoCheckBoxArchive.Checked = TempFile.IsArchive
                Exit Sub
            End If
        Next TempInt
        Dim TempFolder2 As MyDiscHelper.DiscFolder
        ' Folder rows come first, so a folder's list index equals its row index directly.
        For TempInt = 0 To TempFolder.Folders.Count - 1
            If TempFolder.Folders(TempInt).FolderName = InfoName.Text And (ListView_Find.SelectedItems.Count = 0 OrElse ListView_Find.SelectedItems(0).Index = TempInt) Then
                TempFolder2 = TempFolder.Folders(TempInt)
                ' Every folder shows the same fixed large image, whatever its contents.
                PictureBox1.Image = ImageList_ListView_Large.Images(1)
                InfoSize.Text = ReturnSize(TempFolder2.FolderSize)
                Select Case CurrentLang
                    Case Language.CH
                        InfoType.Text = My.Resources.Folder_CH
                        ' The contents line lists files before folders, the reverse of the search
                        ' summary.
                        InfoContains.Text = TempFolder.Folders(TempInt).ContainAllFileNum & " 个" & My.Resources.File_CH & ", " & TempFolder.Folders(TempInt).ContainAllFolderNum & " 个" & My.Resources.Folder_CH
                    Case Language.EN
                        InfoType.Text = My.Resources.Folder_EN
                        InfoContains.Text = TempFolder.Folders(TempInt).ContainAllFileNum & " " & My.Resources.File_EN & "(s), " & TempFolder.Folders(TempInt).ContainAllFolderNum & " " & My.Resources.Folder_EN & "(s)"
                End Select
                ' Folder results show only a creation date; the modified and accessed lines are
                ' blanked.
                InfoModified.Text = ""
                InfoAccessed.Text = ""
                InfoCreated.Text = TempFolder2.CreateDate
                InfoCheckBoxReadOnly.Checked = TempFolder2.IsReadOnly
                InfoCheckBoxHidden.Checked = TempFolder2.IsHidden
                InfoCheckBoxArchive.Checked = TempFolder2.IsArchive
                Exit Sub
            End If
        Next TempInt
    End Sub


#Region "Handles Menus"

    ''' <summary>
    ''' Application.Exit closes every form of the application, not just this one.
    ''' </summary>
    Private Sub MenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        Application.Exit()
    End Sub

    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        My.Forms.AboutBox.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The menu items below reuse the toolbar handlers, so both entry points behave the same.
    ''' </summary>
    Private Sub MenuNewDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNewDisc.Click
        ToolNewDisc_Click(sender, e)
    End Sub

    Private Sub MenuAddCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNewCollection.Click
        ToolNewCollection_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Starts an in-place rename of the collection that holds the current selection. The selection
    ''' first moves to the node GetCollectionNode returns, and label editing is switched on before
    ''' BeginEdit.
    ''' </summary>
    Private Sub MenuChangeCollectionName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuChangeCollectionName.Click
        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        TreeView.SelectedNode = GetCollectionNode(TreeView.SelectedNode, 0)
        TreeView.LabelEdit = True
        TreeView.SelectedNode.BeginEdit()
    End Sub


    ''' <summary>
    ''' Deletes the collection of the current selection after a yes/no prompt, then resets the info
    ''' panel if no collections remain.
    ''' </summary>
    Private Sub MenuDeleteCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteCollection.Click
        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘夹！", MsgBoxStyle.Exclamation)
        Else
            Dim TempResult As DialogResult
            Dim TempNode As TreeNode
            Try
                ' Same self-assignment probe as in the search handler; a missing selection falls
                ' back to the first collection node.
                TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
            Catch ex As NullReferenceException
                TreeView.SelectedNode = TreeView.Nodes(0)
            End Try
            TempNode = GetCollectionNode(TreeView.SelectedNode, 0)
            ' MsgBox returns a MsgBoxResult. Its Yes has the same value as DialogResult.Yes, so
            ' the comparison on the next line works.
            TempResult = MsgBox("你真的要删除光盘夹""" & TempNode.Text & """吗？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If TempResult = DialogResult.Yes Then
                ' The data entry is removed by the node's index while the node is still in the
                ' tree. This keeps MyCollections and the top-level nodes in the same order.
                MyDiscHelper.MyCollections.Remove(TempNode.Index)
                TreeView.Nodes.Remove(TempNode)
                ' TempNode still holds its Text after removal, so the confirmation can name the
                ' collection that was deleted.
                MsgBox("光盘夹""" & TempNode.Text & """删除成功！", MsgBoxStyle.Information)
                ' Marks the document as changed, so the deletion counts as unsaved work.
                IsSaved = False
            End If
        End If
        ' Also runs when there were no collections to begin with. Once the tree is empty, every
        ' info field, check box and browser row is cleared so nothing stale stays visible.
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
            InfoCheckBoxReadOnly.Checked = False
            InfoCheckBoxHidden.Checked = False
            InfoCheckBoxArchive.Checked = False
            ListView_Browser.Items.Clear()
        End If
    End Sub

    Private Sub MenuSaveDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveDisc.Click
        ToolSaveDisc_Click(sender, e)
    End Sub

    Private Sub MenuOpenDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpenDisc.Click
        ToolOpenDisc_Click(sender, e)
    End Sub

    Private Sub MenuSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSaveAll.Click
        ToolSaveAll_Click(sender, e)
    End Sub

#End Region

#Region "Other Functions"

    ''' <summary>
    ''' Switches the interface language. It records the choice in CurrentLang, ticks the matching
    ''' menu item and rewrites every caption from the _CH or _EN resource pair. Text built later at
    ''' run time follows CurrentLang. A value other than CH or EN changes nothing.
    ''' </summary>
    Private Sub ChangeLang(ByVal Lang As Language)
        Select Case Lang
            Case Language.CH
                CurrentLang = Language.CH
                MenuLangCH.Checked = True
                MenuLangEN.Checked = False

                Text = "《" & My.Resources.ProductName_CH & "》 V" & Microsoft.VisualBasic.Left(My.Application.Info.Version.ToString, 3) & " " & My.Resources.Beta_CH
                Menu_File.Text = My.Resources.Menu_File_CH
                Menu_Edit.Text = My.Resources.Menu_Edit_CH
                Menu_Tools.Text = My.Resources.Menu_Tool_CH
                Menu_Help.Text = My.Resources.Menu_Help_CH
                MenuNewDisc.Text = My.Resources.New_Disc_CH
                MenuOpenDisc.Text = My.Resources.Open_Disc_CH
                MenuSaveDisc.Text = My.Resources.Save_Disc_CH
                MenuSaveAll.Text = My.Resources.Save_All_CH
                MenuExit.Text = My.Resources.Exit_CH
                MenuNewCollection.Text = My.Resources.New_Disc_Collection_CH
                MenuChangeCollectionName.Text = My.Resources.Change_Collection_Name_CH
                MenuDeleteCollection.Text = My.Resources.Delete_Collection_CH
                MenuDeleteDisc.Text = My.Resources.Delete_Disc_CH
                MenuOption.Text = My.Resources.Option_CH
                MenuAbout.Text = My.Resources.Menu_About_CH
                MenuLang.Text = My.Resources.MenuLang_CH
                MenuLangEN.Text = My.Resources.LangEnglish_CH
                MenuLangCH.Text = My.Resources.LangChinese_CH

                ToolNewDisc.Text = My.Resources.New_Disc_CH
                ToolNewCollection.Text = My.Resources.New_Disc_Collection_CH
                ToolOpenDisc.Text = My.Resources.Open_Disc_CH
                ToolSaveDisc.Text = My.Resources.Save_Disc_CH
                ToolSaveAll.Text = My.Resources.Save_All_CH
                ToolExit.Text = My.Resources.Exit_CH
                ToolLabelSearch.Text = My.Resources.Search_CH
                FindFromCurrentDisc.Text = My.Resources.FromCurrentDisc_CH
                FindFromCurrentCollection.Text = My.Resources.FromCurrentCollection_CH
                FindFromCollections.Text = My.Resources.FromCollections_CH
                FindMatchCase.Text = My.Resources.MatchCase_CH
                ' The search button has no text in Chinese, but "Go" in English.
                ToolButtonSearch.Text = ""
                ToolButtonUp.Text = My.Resources.Up_CH
                ToolLabelView.Text = My.Resources.View_CH & ":"
                ToolViewTiles.Text = My.Resources.Tiles_CH
                ToolViewSmallIcons.Text = My.Resources.SmallIcons_CH
                ToolViewLargeIcons.Text = My.Resources.LargeIcons_CH
                ToolViewList.Text = My.Resources.List_CH
                ToolViewDetails.Text = My.Resources.Details_CH

                ' Both list views have Name, Size and Type columns, so each caption is set twice;
                ' the search result tab and the search info tab share one caption.
                TabListViewBrowser.Text = My.Resources.Browser_CH
                TabFindResult.Text = My.Resources.Search_Result_CH
                TabInfo.Text = My.Resources.Information_CH
                TabSearchInfo.Text = My.Resources.Search_Result_CH
                ColumnName.Text = My.Resources.Name_CH
                ColumnName2.Text = My.Resources.Name_CH
                ColumnSize.Text = My.Resources.Size_CH
                ColumnSize2.Text = My.Resources.Size_CH
                ColumnType.Text = My.Resources.Type_CH
                ColumnType2.Text = My.Resources.Type_CH

                InfoGroupBasic.Text = My.Resources.Basic_CH
                InfoGroupSC.Text = My.Resources.SizeAndContains_CH
                InfoGroupDT.Text = My.Resources.DateAndTime_CH
                InfoGroupAttributes.Text = My.Resources.Attributes_CH
                SearchGroupBasic.Text = My.Resources.Basic_CH

                InfoLabelName.Text = My.Resources.Name_CH & ":"
                InfoLabelType.Text = My.Resources.Type_CH & ":"
                InfoLabelL.Text = My.Resources.Label_CH & ":"
                InfoLabelMemo.Text = My.Resources.Memo_CH & ":"
                InfoLabelSize.Text = My.Resources.Size_CH & ":"
                InfoLabelContain.Text = My.Resources.Contains_CH & ":"
                InfoLabelCreated.Text = My.Resources.Created_CH & ":"
                InfoLabelModified.Text = My.Resources.Modified_CH & ":"
                InfoLabelAccessed.Text = My.Resources.Accessed_CH & ":"
                InfoCheckBoxReadOnly.Text = My.Resources.ReadOnly_CH
                InfoCheckBoxHidden.Text = My.Resources.Hidden_CH
                InfoCheckBoxArchive.Text = My.Resources.Archive_CH
                SearchLabelType.Text = My.Resources.SearchType_CH & ":"
                SearchLabelReturn.Text = My.Resources.Return_CH & ":"

            Case Language.EN
                CurrentLang = Language.EN
                MenuLangEN.Checked = True
                MenuLangCH.Checked = False

                ' The English title omits the 《》 brackets around the product name, but otherwise
                ' uses the same version and beta parts.
                Text = My.Resources.ProductName_EN & " V" & Microsoft.VisualBasic.Left(My.Application.Info.Version.ToString, 3) & " " & My.Resources.Beta_EN
                Menu_File.Text = My.Resources.Menu_File_EN
                Menu_Edit.Text = My.Resources.Menu_Edit_EN
                Menu_Tools.Text = My.Resources.Menu_Tool_EN
                Menu_Help.Text = My.Resources.Menu_Help_EN
                MenuNewDisc.Text = My.Resources.New_Disc_EN
                MenuOpenDisc.Text = My.Resources.Open_Disc_EN
                MenuSaveDisc.Text = My.Resources.Save_Disc_EN
                MenuSaveAll.Text = My.Resources.Save_All_EN
                MenuExit.Text = My.Resources.Exit_EN
                MenuNewCollection.Text = My.Resources.New_Disc_Collection_EN
                MenuChangeCollectionName.Text = My.Resources.Change_Collection_Name_EN
                MenuDeleteCollection.Text = My.Resources.Delete_Collection_EN
                MenuDeleteDisc.Text = My.Resources.Delete_Disc_EN
                MenuOption.Text = My.Resources.Option_EN
                MenuAbout.Text = My.Resources.Menu_About_EN
                MenuLang.Text = My.Resources.MenuLang_EN
                MenuLangEN.Text = My.Resources.LangEnglish_EN
                MenuLangCH.Text = My.Resources.LangChinese_EN

                ToolNewDisc.Text = My.Resources.New_Disc_EN
                ToolNewCollection.Text = My.Resources.New_Disc_Collection_EN
                ToolOpenDisc.Text = My.Resources.Open_Disc_EN
                ToolSaveDisc.Text = My.Resources.Save_Disc_EN
                ToolSaveAll.Text = My.Resources.Save_All_EN
                ToolExit.Text = My.Resources.Exit_EN
                ToolLabelSearch.Text = My.Resources.Search_EN
                FindFromCurrentDisc.Text = My.Resources.FromCurrentDisc_EN
                FindFromCurrentCollection.Text = My.Resources.FromCurrentCollection_EN
                FindFromCollections.Text = My.Resources.FromCollections_EN
                FindMatchCase.Text = My.Resources.MatchCase_EN
                ToolButtonSearch.Text = "Go"
                ToolButtonUp.Text = My.Resources.Up_EN
                ToolLabelView.Text = My.Resources.View_EN & ":"
                ToolViewTiles.Text = My.Resources.Tiles_EN
                ToolViewSmallIcons.Text = My.Resources.SmallIcons_EN
                ToolViewLargeIcons.Text = My.Resources.LargeIcons_EN
                ToolViewList.Text = My.Resources.List_EN
                ToolViewDetails.Text = My.Resources.Details_EN

                TabListViewBrowser.Text = My.Resources.Browser_EN
                TabFindResult.Text = My.Resources.Search_Result_EN
                TabInfo.Text = My.Resources.Information_EN
                TabSearchInfo.Text = My.Resources.Search_Result_EN
                ColumnName.Text = My.Resources.Name_EN
                ColumnName2.Text = My.Resources.Name_EN
                ColumnSize.Text = My.Resources.Size_EN
                ColumnSize2.Text = My.Resources.Size_EN
                ColumnType.Text = My.Resources.Type_EN
                ColumnType2.Text = My.Resources.Type_EN

                InfoGroupBasic.Text = My.Resources.Basic_EN
                InfoGroupSC.Text = My.Resources.SizeAndContains_EN
                InfoGroupDT.Text = My.Resources.DateAndTime_EN
                InfoGroupAttributes.Text = My.Resources.Attributes_EN
                SearchGroupBasic.Text = My.Resources.Basic_EN

                InfoLabelName.Text = My.Resources.Name_EN & ":"
                InfoLabelType.Text = My.Resources.Type_EN & ":"
                InfoLabelL.Text = My.Resources.Label_EN & ":"
                InfoLabelMemo.Text = My.Resources.Memo_EN & ":"
                InfoLabelSize.Text = My.Resources.Size_EN & ":"
                InfoLabelContain.Text = My.Resources.Contains_EN & ":"
                InfoLabelCreated.Text = My.Resources.Created_EN & ":"
                InfoLabelModified.Text = My.Resources.Modified_EN & ":"
                InfoLabelAccessed.Text = My.Resources.Accessed_EN & ":"
                InfoCheckBoxReadOnly.Text = My.Resources.ReadOnly_EN
                InfoCheckBoxHidden.Text = My.Resources.Hidden_EN
                InfoCheckBoxArchive.Text = My.Resources.Archive_EN
                SearchLabelType.Text = My.Resources.SearchType_EN & ":"
                SearchLabelReturn.Text = My.Resources.Return_EN & ":"
        End Select
    End Sub

    ''' <summary>
    ''' Strips the unsaved marker from a disc name. When the last character is "*", the last two
    ''' characters are dropped, so "Disc1 *" becomes "Disc1", but "Disc1*" becomes "Disc". An empty
    ''' name comes back unchanged. A name that is just "*" gives Left a length of -1, which it
    ''' rejects with an exception.
    ''' </summary>
    Private Function GetRealName(ByVal OldName As String) As String
        If Microsoft.VisualBasic.Right(OldName, 1) = "*" Then
            Return Microsoft.VisualBasic.Left(OldName, Len(OldName) - 2)
        Else : Return OldName
        End If
    End Function

#End Region

End Class
