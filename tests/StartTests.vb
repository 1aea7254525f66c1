''' <summary>
''' Starts the program twice in one working folder. The first start creates the Data folder and an
''' untitled collection, adds Disc1 from E: and saves. The second start reads that saved catalogue
''' back with its disc, folders, icon and counts.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartMakesDataAndAnUntitledCollection_LaterStartLoadsTheCatalogue()
        Dim Folder As String = Ui.NewFolder()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Assert.True(IO.Directory.Exists("Data"))
                   ' A new collection shows two spaces and a star until saved; after loading, only
                   ' one space remains.
                   Assert.Equal({Resources.Untitled_Collection_CH & "  *"}, Ui.Texts(Main.TreeView.Nodes))
                   Assert.Equal(Resources.Menu_File_CH, Main.Menu_File.Text)
                   Ui.MakeDrive("E:")
                   Main.TreeView.SelectedNode = Main.TreeView.Nodes(0)
                   Ui.AddDisc(Main, "E:", "Disc1")
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.ToolSaveAll.PerformClick()
               End Sub, Folder)
        ' Passing the same Folder to both runs lets the second start find the Data files the first
        ' one saved.
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Assert.Equal({Resources.Untitled_Collection_CH & " "}, Ui.Texts(Main.TreeView.Nodes))
                   Dim DiscNode As TreeNode = Main.TreeView.Nodes(0).Nodes(0)
                   Assert.Equal("Disc1", DiscNode.Text)
                   Assert.Equal({"Docs", "Empty", "Music"}, Ui.Texts(DiscNode.Nodes).OrderBy(Function(Text) Text))
                   ' The image list holds an entry keyed by the disc name.
                   Assert.NotNull(Main.ImageList_TreeView.Images("Disc1"))
                   Assert.Equal(4, Main.MyDiscHelper.MyCollections(0)(0).DiscFileNum)
               End Sub, Folder)
    End Sub

End Class
