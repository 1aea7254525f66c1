''' <summary>
''' Checks creating, renaming and deleting collections: the proposed name, refusal of empty and used
''' names, the " *" marker on unsaved nodes beside bare stored names, and that a deletion survives
''' saving and restarting. NameDialog only casts the shown dialog to the name input form. The delete
''' test runs its two halves against the same Folder, so the second start reads what the first
''' saved.
''' </summary>
Public Class CollectionTests

    Private Shared Function NameDialog(ByVal Box As Form) As InputCollectionName
        Return CType(Box, InputCollectionName)
    End Function

    <Fact>
    Public Sub NewCollectionProposesANameRefusesEmptyAndUsedNamesAndAddsAMarkedNode()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Dim Proposed As String = Nothing
                   ' The answers, in order: empty the proposed name and press OK, acknowledge the
                   ' refusal, enter the first collection's existing name, acknowledge that
                   ' refusal, then enter "Music", which is accepted.
                   Ui.Answer(Sub(Box)
                                 Proposed = NameDialog(Box).TextBox1.Text
                                 NameDialog(Box).TextBox1.Text = ""
                                 NameDialog(Box).OK_Button.PerformClick()
                             End Sub,
                             Ui.Press(DialogResult.OK),
                             Sub(Box)
                                 NameDialog(Box).TextBox1.Text = Main.MyDiscHelper.MyCollections(0).CollectionName
                                 NameDialog(Box).OK_Button.PerformClick()
                             End Sub,
                             Ui.Press(DialogResult.OK),
                             Sub(Box)
                                 NameDialog(Box).TextBox1.Text = "Music"
                                 NameDialog(Box).OK_Button.PerformClick()
                             End Sub)
                   Main.MenuNewCollection.PerformClick()
                   ' With one collection the proposal ends in " (1)"; with two, further down, it
                   ' ends in " (2)".
                   Assert.Equal(Resources.Untitled_Collection_CH & " (1)", Proposed)
                   ' The two refusal messages are the second and fourth entries among the messages
                   ' shown.
                   Assert.Equal({Resources.PromptInputColName_CH, Resources.ColNameUsed_CH}, {Ui.Messages(1), Ui.Messages(3)})
                   ' The node shows the marker while the stored name stays bare, and adding a
                   ' collection clears IsSaved.
                   Assert.Equal("Music *", Main.TreeView.Nodes(1).Text)
                   Assert.Equal("Music", Main.MyDiscHelper.MyCollections(1).CollectionName)
                   Assert.False(Main.IsSaved)

                   ' Cancel in the name dialog adds nothing, so the tree keeps two nodes.
                   Ui.Answer(Sub(Box) Proposed = NameDialog(Box).TextBox1.Text, Ui.Press(DialogResult.Cancel))
                   Main.ToolNewCollection.PerformClick()
                   Assert.Equal(Resources.Untitled_Collection_CH & " (2)", Proposed)
                   Assert.Equal(2, Main.TreeView.Nodes.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameCollectionEditsTheNodeInPlaceAndStoresTheMarkedName()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   ' Saving first removes every marker, so the node text is in its saved form; the
                   ' two OKs answer the save.
                   Ui.Answer(Ui.Press(DialogResult.OK), Ui.Press(DialogResult.OK))
                   Main.ToolSaveAll.PerformClick()
                   Dim Node As TreeNode = Main.TreeView.Nodes(0)
                   Dim SavedText As String = Node.Text
                   Dim SavedName As String = Main.MyDiscHelper.MyCollections(0).CollectionName
                   Main.MenuChangeCollectionName.PerformClick()
                   ' The in-place label edit is the TreeView's child TextBox; ending the edit with
                   ' it empty must leave both the stored name and the node text as they were.
                   Main.TreeView.Controls.OfType(Of TextBox).Single().Text = ""
                   Node.EndEdit(False)
                   Assert.Equal(SavedName, Main.MyDiscHelper.MyCollections(0).CollectionName)
                   Assert.Equal(SavedText, Node.Text)

                   Main.MenuChangeCollectionName.PerformClick()
                   Assert.True(Node.IsEditing)
                   Main.TreeView.Controls.OfType(Of TextBox).Single().Text = "Music"
                   ' A real name is stored bare, shown with " *", and marks the form unsaved.
                   Node.EndEdit(False)
                   Assert.Equal("Music", Main.MyDiscHelper.MyCollections(0).CollectionName)
                   Assert.Equal("Music *", Node.Text)
                   Assert.False(Main.IsSaved)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteCollectionAsksAndRemovesThatOneAlsoAfterARestartAndAnEmptyTreeClearsTheInfo()
        Dim Folder As String = Ui.NewFolder()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Ui.Answer(Sub(Box)
                                 NameDialog(Box).TextBox1.Text = "Music"
                                 NameDialog(Box).OK_Button.PerformClick()
                             End Sub)
                   Main.ToolNewCollection.PerformClick()
                   ' The second node is the "Music" collection just added.
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(1)
                   ' No at the confirmation keeps both collections.
                   Ui.Answer(Ui.Press(DialogResult.No))
                   Main.MenuDeleteCollection.PerformClick()
                   Assert.Equal(2, Main.MyDiscHelper.MyCollections.Count)

                   Ui.Answer(Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.OK), Ui.Press(DialogResult.OK))
                   Main.MenuDeleteCollection.PerformClick()
                   ' The remaining node shows two spaces before "*": one ending the stored default
                   ' name and one before the marker.
                   Assert.Equal({Resources.Untitled_Collection_CH & "  *"}, Ui.Texts(Main.TreeView.Nodes))
                   ' Save all writes the catalogue that the second start reads.
                   Main.ToolSaveAll.PerformClick()
               End Sub, Folder)
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   ' After the restart the same collection appears without the marker.
                   Assert.Equal({Resources.Untitled_Collection_CH & " "}, Ui.Texts(Main.TreeView.Nodes))
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.Answer(Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.OK))
                   Main.MenuDeleteCollection.PerformClick()
                   ' Deleting the last collection leaves none, and the info name and browser list
                   ' are emptied.
                   Assert.Equal(0, Main.MyDiscHelper.MyCollections.Count)
                   Assert.Equal("", Main.InfoName.Text)
                   Assert.Equal(0, Main.ListView_Browser.Items.Count)
                   Main.ToolOpenDisc.PerformClick()
                   ' With no collection left, opening a disc ends in this fixed message, compared
                   ' as a literal rather than a resource.
                   Assert.Equal("请先添加光盘夹！", Ui.Messages.Last())
               End Sub, Folder)
    End Sub

End Class
