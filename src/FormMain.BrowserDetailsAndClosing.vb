' Fills the info panel for whatever is picked in the browser list, and handles the window's
' closing, splitter highlighting and a few toolbar and menu commands. The selection handler reads
' the tree's selected node to decide whether the list shows discs of a collection or the contents
' of a folder. It looks the picked name up in the shared MyDiscHelper data and copies that entry's
' fields into the Info controls. Closing checks the form's IsSaved flag and can route into
' ToolSaveAll_Click or keep the form open. The language menu items hand off to ChangeLang, and the
' exit button reuses MenuExit_Click.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Form Event"
    Private Sub ListView_Browser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_Browser.SelectedIndexChanged
        ' Level 0 is a collection node whose list holds discs; any deeper node is a disc or folder
        ' whose list holds files and subfolders.
        If TreeView.SelectedNode.Level <> 0 Then
            ' With nothing selected, InfoName keeps its previous text, and that older name is the
            ' one looked up below.
            If ListView_Browser.SelectedItems.Count <> 0 Then
                InfoName.Text = ListView_Browser.SelectedItems(0).Text
            End If
            Dim myFolder As New MyDiscHelper.DiscFolder
            ' Turns the selected tree node into the folder data whose Files and Folders are
            ' matched against the picked name.
            myFolder = Functions.NodeToFolder(TreeView.SelectedNode, MyDiscHelper)

            ' Only discs have a label, so the label row is hidden here; the disc branch shows it
            ' again.
            InfoLabelL.Visible = False
            InfoLabel.Visible = False
            ' Files are searched before folders and the first name match exits the sub. If a file
            ' and a folder share a name, the file's details are shown.
            For TempInt = 0 To myFolder.Files.Count - 1
                If myFolder.Files(TempInt).FileName = InfoName.Text Then
                    Dim myFile As MyDiscHelper.DiscFile = myFolder.Files(TempInt)
                    ' GetIconIndex maps the file type to an index into the large image list, so
                    ' the preview matches the list icon.
                    PictureBox1.Image = ImageList_ListView_Large.Images(MyDiscHelper.GetIconIndex(myFile.FileType, ImageList_ListView_Large, ImageList_ListView_Small))
                    InfoType.Text = myFile.FileType
                    InfoSize.Text = Functions.ReturnSize(myFile.Size)
                    InfoContains.Text = ""
                    InfoCreated.Text = myFile.CreatedDate
                    InfoModified.Text = myFile.ModifiedDate

                    InfoCheckBoxReadOnly.Checked = myFile.IsReadOnly
                    InfoCheckBoxHidden.Checked = myFile.IsHidden
                    InfoCheckBoxArchive.Checked = myFile.IsArchive
                    'Set info and exit
                    Exit Sub
                End If
            Next
            For TempInt = 0 To myFolder.Folders.Count - 1
                If myFolder.Folders(TempInt).FolderName = InfoName.Text Then
                    Dim myFolder2 As MyDiscHelper.DiscFolder = myFolder.Folders(TempInt)
                    ' Index 1 of the large image list is the folder icon.
                    PictureBox1.Image = ImageList_ListView_Large.Images(1)
                    InfoSize.Text = Functions.ReturnSize(myFolder2.FolderSize)
                    ' The contents line is built from the recursive totals ContainAllFileNum and
                    ' ContainAllFolderNum, not just the direct children. With 3 files and 2
                    ' folders, the Chinese form reads "3 个" + File_CH + ", 2 个" + Folder_CH.
                    Select Case Functions.CurrentLang
                        Case Functions.Language.CH
                            InfoType.Text = My.Resources.Resources.Folder_CH
                            InfoContains.Text = myFolder.Folders(TempInt).ContainAllFileNum & " 个" & My.Resources.Resources.File_CH & ", " & myFolder.Folders(TempInt).ContainAllFolderNum & " 个" & My.Resources.Resources.Folder_CH
                        Case Functions.Language.EN
                            InfoType.Text = My.Resources.Resources.Folder_EN
                            InfoContains.Text = myFolder.Folders(TempInt).ContainAllFileNum & " " & My.Resources.Resources.File_EN & "(s), " & myFolder.Folders(TempInt).ContainAllFolderNum & " " & My.Resources.Resources.Folder_EN & "(s)"

                    End Select
                    InfoModified.Text = ""
                    InfoAccessed.Text = ""
                    InfoCreated.Text = myFolder2.CreateDate

                    InfoCheckBoxReadOnly.Checked = myFolder2.IsReadOnly
                    InfoCheckBoxHidden.Checked = myFolder2.IsHidden
                    InfoCheckBoxArchive.Checked = myFolder2.IsArchive
                    'Set info and exit
                    Exit Sub
                End If
            Next
        Else
            If ListView_Browser.SelectedItems.Count <> 0 Then
                ' Disc entries may be listed with a trailing marker. When the text ends in "*",
                ' its last two characters are dropped, so "Backup *" (8 chars) becomes Left(…, 6)
                ' = "Backup" before matching.
                If Strings.Right(ListView_Browser.SelectedItems(0).Text, 1) = "*" Then
                    InfoName.Text = Strings.Left(ListView_Browser.SelectedItems(0).Text, Len(ListView_Browser.SelectedItems(0).Text) - 2)
                Else
                    InfoName.Text = ListView_Browser.SelectedItems(0).Text
                End If
            End If

            ' The child count of the collection node serves as the disc count, and the node's
            ' Index selects the matching collection in MyCollections.
            For TempInt = 0 To TreeView.SelectedNode.Nodes.Count - 1
                If MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Index).Item(TempInt).DiscName = InfoName.Text Then
                    Dim myDisc As MyDiscHelper.Disc = MyDiscHelper.MyCollections.Item(TreeView.SelectedNode.Index).Item(TempInt)

                    Try
                        ' ImageCollection.Item(key) returns Nothing for an unknown key, so calling
                        ' ToString throws NullReferenceException. The Catch then falls back to
                        ' image 0 for discs without their own icon.
                        ImageList_ListView_Large.Images.Item(myDisc.DiscName).ToString()
                        PictureBox1.Image = ImageList_ListView_Large.Images(myDisc.DiscName)
                    Catch ex As System.NullReferenceException
                        PictureBox1.Image = ImageList_ListView_Large.Images(0)
                    End Try
                    InfoName.Text = myDisc.DiscName
                    Select Case Functions.CurrentLang
                        Case Functions.Language.CH
                            InfoType.Text = My.Resources.Resources.Disc_CH
                            InfoContains.Text = myDisc.DiscFileNum & " 个" & My.Resources.Resources.File_CH & ", " & myDisc.DiscFolderNum & " 个" & My.Resources.Resources.Folder_CH
                        Case Functions.Language.EN
                            InfoType.Text = My.Resources.Resources.Disc_EN
                            InfoContains.Text = myDisc.DiscFileNum & " " & My.Resources.Resources.File_EN & "(s), " & myDisc.DiscFolderNum & " " & My.Resources.Resources.Folder_EN & "(s)"
                    End Select

                    InfoLabelL.Visible = True
                    InfoLabel.Visible = True
                    InfoLabel.Text = myDisc.DiscLabel
                    InfoSize.Text = Functions.ReturnSize(myDisc.DiscSize)
                    InfoModified.Text = ""
                    InfoAccessed.Text = ""
                    InfoCreated.Text = myDisc.DiscAddDate
                    myDisc = Nothing

                End If
            Next
        End If


    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only while IsSaved is False; otherwise the form closes without
        ' asking.
        If IsSaved = False Then
            Dim TempMessageBox As MsgBoxResult
            Select Case Functions.CurrentLang
                Case Functions.Language.CH
                    TempMessageBox = MsgBox("光盘夹信息尚未保存，你希望保存吗？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
                Case Functions.Language.EN
                    TempMessageBox = MsgBox("Collections information hasn't saved, do you want to save it?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
            End Select
            Select Case TempMessageBox
                Case MsgBoxResult.Yes
                    ' Saving runs synchronously through the toolbar handler; the close then goes
                    ' on, because e.Cancel is left unset.
                    ToolSaveAll_Click(sender, e)
                Case MsgBoxResult.No
                    'Don't save
                Case MsgBoxResult.Cancel
                    ' Cancelling the close event keeps the form and its unsaved data open.
                    e.Cancel = True

            End Select
        End If
    End Sub
    Private Sub Splitter1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseHover
        ' The splitter turns green while hovered, showing it can be dragged; MouseLeave restores
        ' the form's default back colour.
        Splitter1.BackColor = Color.LawnGreen
    End Sub

    Private Sub Splitter1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter1.MouseLeave
        Splitter1.BackColor = FormMain.DefaultBackColor
    End Sub

    Private Sub Splitter2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter2.MouseHover
        Splitter2.BackColor = Color.LawnGreen
    End Sub

    Private Sub Splitter2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter2.MouseLeave
        Splitter2.BackColor = FormMain.DefaultBackColor
    End Sub
#End Region

#Region "ListView_Browser"
    Private Sub ListView_Browser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Browser.Click
        ' Any click in the list brings the Info tab forward, so the details filled by the
        ' selection handler are visible.
        TabInfoView.SelectedTab = TabInfo
    End Sub

#End Region

#Region "Toolbar"
    Private Sub ToolExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolExit.Click
        ' Exit from the toolbar shares the menu's exit path, so both go through the same closing
        ' logic.
        MenuExit_Click(sender, e)
    End Sub
#End Region
#Region "Menu"

    Private Sub MenuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOption.Click
        MsgBox("This function is under construction, you can download the lastest version form http://author-blog.example/", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuLangCH_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuLangCH.Click
        ' Nothing happens when the chosen language is already active. Otherwise the form is hidden
        ' while ChangeLang relabels it and shown again afterwards.
        If Functions.CurrentLang <> Functions.Language.CH Then
            Me.Visible = False
            ChangeLang(Functions.Language.CH)
            Me.Visible = True
        End If
    End Sub
    Private Sub MenuLangEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuLangEN.Click
        If Functions.CurrentLang <> Functions.Language.EN Then
            Me.Visible = False
            ChangeLang(Functions.Language.EN)
            Me.Visible = True
        End If
    End Sub
#End Region

End Class
