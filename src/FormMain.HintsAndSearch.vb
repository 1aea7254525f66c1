' Drives the main form's status-bar hints and its text search over the disc tree. Most handlers
' react to the pointer entering, hovering over or moving across a menu item, toolbar button, tab
' or group box. They write a short description into the first status-bar item, choosing Chinese or
' English text from CurrentLang, and several menu handlers forward to the matching toolbar handler
' so both controls show the same hint. The search starts from the toolbar combo box: TextChanged
' enables the search button at three or more characters, and Enter or the Find menu items call one
' of the two Find…_Click handlers. Those handlers clear the shared
' MyDiscHelper.SearchResultFolder, call Find, then fill ListView_Find and the search-info labels
' from that folder. The search handlers and the search button's hover handler first make sure a
' tree node is selected, falling back to the first root node.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Show tips method "

    ''' <summary>
    ''' Shows how many top-level nodes the tree has, since TreeView.Nodes holds only the roots;
    ''' three roots in English give "3 " followed by the Collection_EN text and "(s).". Like every
    ''' hint here, a CurrentLang value other than CH or EN matches no case and leaves the previous
    ''' status text in place.
    ''' </summary>
    Private Sub TreeView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = TreeView.Nodes.Count & "个" & My.Resources.Collection_CH & "."

            Case Language.EN

                StatusBar.Items(0).Text = TreeView.Nodes.Count & " " & My.Resources.Collection_EN & "(s)."

        End Select

    End Sub

    ''' <summary>
    ''' MenuNewDisc_MouseEnter forwards to this handler, so changing the text here also changes the
    ''' menu hint.
    ''' </summary>
    Private Sub ToolNewDisc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolNewDisc.MouseHover

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.New_Disc_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.New_Disc_EN

        End Select

    End Sub

    Private Sub ToolNewCollection_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolNewCollection.MouseHover

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.New_Disc_Collection_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.New_Disc_Collection_EN

        End Select

    End Sub

    ''' <summary>
    ''' The open hint is written as literals in both languages rather than read from resources, so
    ''' changing its wording means editing this method.
    ''' </summary>
    Private Sub ToolOpenDisc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolOpenDisc.MouseHover

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = "打开光盘信息文件."

            Case Language.EN

                StatusBar.Items(0).Text = "Open a disc information file."

        End Select

    End Sub

    ''' <summary>
    ''' Chinese takes Save_Disc_CH plus a full stop while English is a literal sentence;
    ''' MenuSaveDisc_MouseEnter shows the same text by calling this handler.
    ''' </summary>
    Private Sub ToolSaveDisc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolSaveDisc.MouseHover

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Save_Disc_CH & "."

            Case Language.EN

                StatusBar.Items(0).Text = "Save disc information item to file."

        End Select

    End Sub

    ''' <summary>
    ''' Shared with MenuSaveAll_MouseEnter, which forwards here.
    ''' </summary>
    Private Sub ToolSaveAll_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolSaveAll.MouseHover

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Save_All_CH & "."

            Case Language.EN

                StatusBar.Items(0).Text = "Save disc collections information."

        End Select

    End Sub

    ''' <summary>
    ''' Menu hints forward to the toolbar handlers with the menu's own sender and arguments; the
    ''' called handlers read neither, so the forwarded values do not matter.
    ''' </summary>
    Private Sub MenuNewDisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuNewDisc.MouseEnter

        ToolNewDisc_MouseHover(sender, e)

    End Sub

    Private Sub MenuOpenDisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOpenDisc.MouseEnter

        ToolOpenDisc_MouseHover(sender, e)

    End Sub

    Private Sub MenuSaveDisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSaveDisc.MouseEnter


        ToolSaveDisc_MouseHover(sender, e)

    End Sub

    Private Sub MenuSaveAll_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSaveAll.MouseEnter

        ToolSaveAll_MouseHover(sender, e)

    End Sub

    ''' <summary>
    ''' The exit hint lives in the menu handler and ToolExit_MouseHover forwards to it, the reverse
    ''' direction of the other menu and toolbar pairs.
    ''' </summary>
    Private Sub MenuExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuExit.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = "退出程序."

            Case Language.EN

                StatusBar.Items(0).Text = "Exit Application."

        End Select

    End Sub

    Private Sub ToolExit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolExit.MouseHover

        MenuExit_MouseEnter(sender, e)

    End Sub

    ''' <summary>
    ''' Runs on every mouse move over the toolbar strip and writes the welcome message. A hint set
    ''' by a button's hover can therefore be replaced as soon as the pointer moves over the strip
    ''' again.
    ''' </summary>
    Private Sub ToolBarMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolBarMain.MouseMove

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.WelcomeMsg_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.WelcomeMsg_EN

        End Select

    End Sub

    ''' <summary>
    ''' The count is read on each mouse move, so it follows whatever the browser list holds at that
    ''' moment; English appends "s" to the item word whatever the count.
    ''' </summary>
    Private Sub ListView_Browser_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView_Browser.MouseMove

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = ListView_Browser.Items.Count & "个" & My.Resources.Item_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = ListView_Browser.Items.Count & " " & My.Resources.Item_EN & "s"

        End Select

    End Sub

    ''' <summary>
    ''' Uses the same resources as ToolNewCollection_MouseHover but writes them out itself instead
    ''' of forwarding.
    ''' </summary>
    Private Sub MenuAddCollection_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuNewCollection.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.New_Disc_Collection_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.New_Disc_Collection_EN

        End Select

    End Sub

    Private Sub MenuChangeCollectionName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuChangeCollectionName.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Change_Collection_Name_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Change_Collection_Name_EN

        End Select

    End Sub

    Private Sub MenuDeleteCollection_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDeleteCollection.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Delete_Collection_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Delete_Collection_EN

        End Select

    End Sub

    ''' <summary>
    ''' Wired to MenuDeleteDisc.MouseEnter only, despite the Tool prefix in its name.
    ''' </summary>
    Private Sub ToolDeleteDisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDeleteDisc.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Delete_Disc_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Delete_Disc_EN

        End Select

    End Sub

    Private Sub MenuAbout_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAbout.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = "关于《光盘信息管理助手》"

            Case Language.EN

                StatusBar.Items.Item(0).Text = "About MyDiscHelper"

        End Select

    End Sub

    Private Sub MenuOption_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuOption.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Option_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.Option_EN

        End Select

    End Sub

    ''' <summary>
    ''' The view-mode buttons copy their own ToolTipText instead of switching on CurrentLang, so
    ''' these hints are in whatever language the tooltip text holds.
    ''' </summary>
    Private Sub ToolViewTiles_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolViewTiles.MouseEnter

        StatusBar.Items(0).Text = ToolViewTiles.ToolTipText

    End Sub

    Private Sub ToolViewSmallIcons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolViewSmallIcons.MouseEnter

        StatusBar.Items(0).Text = ToolViewSmallIcons.ToolTipText

    End Sub

    Private Sub ToolViewLargeIcons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolViewLargeIcons.MouseEnter

        StatusBar.Items(0).Text = ToolViewLargeIcons.ToolTipText

    End Sub

    Private Sub ToolViewList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolViewList.MouseEnter

        StatusBar.Items(0).Text = ToolViewList.ToolTipText

    End Sub

    Private Sub ToolViewDetails_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolViewDetails.MouseEnter

        StatusBar.Items(0).Text = ToolViewDetails.ToolTipText

    End Sub

    Private Sub ToolButtonUp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonUp.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Up_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.Up_EN

        End Select

    End Sub

    ''' <summary>
    ''' Clicking the search button only writes the Search hint, the same text as
    ''' ToolButtonSearch_MouseEnter; the searches below start from the Enter key handler and the
    ''' FindFrom… click handlers.
    ''' </summary>
    Private Sub ToolButtonSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonSearch.Click

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Search_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Search_EN

        End Select

    End Sub

    ''' <summary>
    ''' In both languages the text begins with the literal word "Search", followed by the scope
    ''' resource.
    ''' </summary>
    Private Sub FindFromCurrentDisc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindFromCurrentDisc.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCurrentDisc_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCurrentDisc_EN

        End Select

    End Sub

    Private Sub FindFromCurrentCollection_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindFromCurrentCollection.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCurrentCollection_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCurrentCollection_EN

        End Select

    End Sub

    Private Sub FindFromCollections_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindFromCollections.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCollections_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = "Search" & " " & My.Resources.FromCollections_EN

        End Select

    End Sub

    Private Sub FindMatchCase_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindMatchCase.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.MatchCase_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.MatchCase_EN

        End Select

    End Sub

    ''' <summary>
    ''' Builds a comma-separated list of collection, disc and folder, joined to file by a literal
    ''' "或" in Chinese or "or" in English, then appends the Information word.
    ''' </summary>
    Private Sub TabInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabInfo.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Collection_CH & ", " & My.Resources.Disc_CH _
                                                & ", " & My.Resources.Folder_CH & " 或 " & My.Resources.File_CH _
                                                & " " & My.Resources.Information_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Collection_EN & ", " & My.Resources.Disc_EN _
                                                & ", " & My.Resources.Folder_EN & " or " & My.Resources.File_EN _
                                                & " " & My.Resources.Information_EN

        End Select

    End Sub

    ''' <summary>
    ''' The Chinese text joins the two resources with no separator, while English puts a space
    ''' between them.
    ''' </summary>
    Private Sub TabSearchInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSearchInfo.MouseEnter


        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Search_Result_CH & "" & My.Resources.Information_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.Search_Result_EN & " " & My.Resources.Information_EN

        End Select

    End Sub

    ''' <summary>
    ''' Chinese shows Basic_CH alone, while English adds the Information word after Basic_EN.
    ''' </summary>
    Private Sub InfoGroupBasic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoGroupBasic.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Basic_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.Basic_EN & " " & My.Resources.Information_EN

        End Select

    End Sub

    Private Sub InfoGroupSC_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoGroupSC.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.SizeAndContains_CH & " " & My.Resources.Information_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.SizeAndContains_EN & " " & My.Resources.Information_EN

        End Select

    End Sub

    Private Sub InfoGroupDT_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoGroupDT.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.DateAndTime_CH & " " & My.Resources.Information_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.DateAndTime_EN & " " & My.Resources.Information_EN

        End Select

    End Sub

    Private Sub InfoGroupAttributes_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoGroupAttributes.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items(0).Text = My.Resources.Attributes_CH & " " & My.Resources.Information_CH

            Case Language.EN

                StatusBar.Items(0).Text = My.Resources.Attributes_EN & " " & My.Resources.Information_EN

        End Select

    End Sub

    Private Sub ToolButtonSearch_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonSearch.MouseEnter

        Select Case CurrentLang
            Case Language.CH

                StatusBar.Items.Item(0).Text = My.Resources.Search_CH

            Case Language.EN

                StatusBar.Items.Item(0).Text = My.Resources.Search_EN

        End Select

    End Sub

    ''' <summary>
    ''' Sets up the Find scope choices when the pointer rests on the search button. The current-disc
    ''' scope is disabled for a root (Level 0) node and enabled for any deeper node, and
    ''' FindFromCurrentDisc_Click passes level 1 to GetCollectionNode.
    ''' </summary>
    Private Sub ToolButtonSearch_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButtonSearch.MouseHover

        ' With no nodes the whole block is skipped, leaving both the selection and
        ' FindFromCurrentDisc.Enabled as they were.
        If TreeView.Nodes.Count <> 0 Then
            Try
                ' The self-assignment only dereferences SelectedNode. It throws
                ' NullReferenceException when nothing is selected, and the Catch then selects the
                ' first root node, so the Level test below always has a node.
                TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
            Catch ex As System.NullReferenceException
                TreeView.SelectedNode = TreeView.Nodes(0)
            End Try

            If TreeView.SelectedNode.Level = 0 Then
                FindFromCurrentDisc.Enabled = False
            Else
                FindFromCurrentDisc.Enabled = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' With an empty tree, Enter does nothing at all, so the empty-tree message boxes of the click
    ''' handlers are never shown from the keyboard.
    ''' </summary>
    Private Sub ToolComboBoxSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolComboBoxSearch.KeyPress

        If TreeView.Nodes.Count > 0 Then

            ' Enter starts a search only when at least 3 characters are typed. This
            ' matches the threshold in the TextChanged handler. A collection node, or no node,
            ' searches the whole collection, and a disc or deeper node searches the current disc.
            If e.KeyChar = ControlChars.Cr And ToolComboBoxSearch.Text.Length >= 3 Then
                ' OrElse short-circuits, so Level is read only when a node is selected; with And
                ' the Nothing case would throw. The called handlers receive the KeyPress sender
                ' and arguments, which they do not read.
                If TreeView.SelectedNode Is Nothing OrElse TreeView.SelectedNode.Level = 0 Then
                    FindFromCurrentCollection_Click(sender, e)
                Else
                    FindFromCurrentDisc_Click(sender, e)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Moving the pointer over the combo box takes keyboard focus, so typing goes into the search
    ''' text without a click.
    ''' </summary>
    Private Sub ToolComboBoxSearch_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolComboBoxSearch.MouseEnter

        ToolComboBoxSearch.Focus()

    End Sub

    ''' <summary>
    ''' Len gives 0 for empty text. For example, "ab" (2) disables the button and "abc" (3) enables
    ''' it, the same 3-character threshold the KeyPress handler applies to Enter.
    ''' </summary>
    Private Sub ToolComboBoxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolComboBoxSearch.TextChanged

        If Len(ToolComboBoxSearch.Text) >= 3 Then
            ToolButtonSearch.Enabled = True
        Else
            ToolButtonSearch.Enabled = False
        End If

    End Sub

    Private Sub FindFromCurrentDisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindFromCurrentDisc.Click

        ' The warning text is fixed Chinese whatever CurrentLang is, and returning here leaves the
        ' previous results on screen.
        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Same null check as the hover handler: with no selection the first root node is selected,
        ' so Find and GetCollectionNode below receive a node.
        Try
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As System.NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try

        ' Old results are removed from both the list view and the shared SearchResultFolder before
        ' Find, because FillListView and the counts below read SearchResultFolder after the call.
        ' The order clear, Find, fill has to be kept.
        ListView_Find.Items.Clear()

        Me.MyDiscHelper.SearchResultFolder.Folders.Clear()
        Me.MyDiscHelper.SearchResultFolder.Files.Clear()

        ' FindType.FindDisc sets the scope and FindMatchCase.Checked the case sensitivity. The
        ' text is passed as typed, because the 3-character minimum is applied only by the KeyPress
        ' and TextChanged handlers.
        Call Find(TreeView.SelectedNode, ToolComboBoxSearch.Text, FindType.FindDisc, FindMatchCase.Checked)

        MyDiscHelper.FillListView(MyDiscHelper.SearchResultFolder, ListView_Find)

        ' The result list tab is brought forward here and the search-info tab at the end, so both
        ' panes show this search.
        TabListView.SelectedTab = TabFindResult

        Select Case CurrentLang
            Case Language.CH

                ' The scope label names the node returned by GetCollectionNode with argument 1 for
                ' the selected node, passed through GetRealName; the collection search passes 0
                ' instead.
                SearchType.Text = My.Resources.FromCurrentDisc_CH _
                                    & " [" & GetRealName(GetCollectionNode(TreeView.SelectedNode, 1).Text) & "]"

                ' Counts are read from SearchResultFolder after Find; for example, 2 folders and 5
                ' files give "2 个", Folder_CH, ", 5 个", then File_CH.
                SearchReturn.Text = Me.MyDiscHelper.SearchResultFolder.Folders.Count _
                                    & " 个" & My.Resources.Folder_CH _
                                    & ", " & Me.MyDiscHelper.SearchResultFolder.Files.Count _
                                    & " 个" & My.Resources.File_CH

            Case Language.EN

                SearchType.Text = My.Resources.FromCurrentDisc_EN _
                                    & " [" & GetRealName(GetCollectionNode(TreeView.SelectedNode, 1).Text) & "]"

                ' The English form adds "(s)" after each noun, so 2 folders and 5 files give "2 ",
                ' Folder_EN, "(s), 5 ", File_EN, "(s)".
                SearchReturn.Text = Me.MyDiscHelper.SearchResultFolder.Folders.Count _
                                    & " " & My.Resources.Folder_EN & "(s), " _
                                    & Me.MyDiscHelper.SearchResultFolder.Files.Count _
                                    & " " & My.Resources.File_EN & "(s)"

        End Select

        TabInfoView.SelectedTab = TabSearchInfo

    End Sub

    ''' <summary>
    ''' Mirrors FindFromCurrentDisc_Click with collection scope, passing FindType.FindCollection and
    ''' argument 0 to GetCollectionNode. It accepts a selected node at any level, including the root
    ''' nodes that the KeyPress handler sends here.
    ''' </summary>
    Private Sub FindFromCurrentCollection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindFromCurrentCollection.Click

        If TreeView.Nodes.Count = 0 Then
            MsgBox("暂时没有任何光盘夹！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            TreeView.SelectedNode.Text = TreeView.SelectedNode.Text
        Catch ex As System.NullReferenceException
            TreeView.SelectedNode = TreeView.Nodes(0)
        End Try

        ' Clearing before Find matters here for the same reason as in the disc search, since both
        ' share SearchResultFolder.
        ListView_Find.Items.Clear()

        Me.MyDiscHelper.SearchResultFolder.Folders.Clear()
        Me.MyDiscHelper.SearchResultFolder.Files.Clear()

        Call Find(TreeView.SelectedNode, ToolComboBoxSearch.Text, FindType.FindCollection, FindMatchCase.Checked)

        MyDiscHelper.FillListView(MyDiscHelper.SearchResultFolder, ListView_Find)

        TabListView.SelectedTab = TabFindResult

        Select Case CurrentLang
            Case Language.CH

                SearchType.Text = My.Resources.FromCurrentCollection_CH _
                                    & " [" & GetRealName(GetCollectionNode(TreeView.SelectedNode, 0).Text) & "]"

                SearchReturn.Text = Me.MyDiscHelper.SearchResultFolder.Folders.Count _
                                    & " 个" & My.Resources.Folder_CH & ", " _
                                    & Me.MyDiscHelper.SearchResultFolder.Files.Count _
                                    & " 个" & My.Resources.File_CH


            Case Language.EN

                SearchType.Text = My.Resources.FromCurrentCollection_EN _
                                    & " [" & GetRealName(GetCollectionNode(TreeView.SelectedNode, 0).Text) & "]"

                SearchReturn.Text = Me.MyDiscHelper.SearchResultFolder.Folders.Count _
                                    & " " & My.Resources.Folder_EN & "(s), " _
                                    & Me.MyDiscHelper.SearchResultFolder.Files.Count _
                                    & " " & My.Resources.File_EN & "(s)"

        End Select

        ' Switching the info pane last shows the freshly written SearchType and SearchReturn
        ' labels.
        TabInfoView.SelectedTab = TabSearchInfo

    End Sub

#End Region

End Class
