''' <summary>
''' Drives the main form through its menus and tool buttons and checks what it shows: captions in
''' both languages, status-bar hints, the about box, the options message and the exit prompt with
''' unsaved changes. AllTexts collects every caption by walking the control tree and, through a
''' second recursive delegate, every nested tool-strip item, so a language switch can be compared
''' caption by caption in a fixed order. In each test the dialog answers are passed before the click
''' that brings the dialogs up.
''' </summary>
Public Class AppTests

    ''' <summary>The captions of every control, menu item, tool item and column of the form.</summary>
    Private Shared Function AllTexts(ByVal Main As FormMain) As List(Of String)
        ' Found starts with the form's own title, so the title takes part in the language
        ' comparison too.
        Dim Found As New List(Of String) From {Main.Text}
        ' The delegate is declared as Nothing and assigned afterwards because a lambda can only
        ' call itself through a variable that already exists; drop-down items recurse into their
        ' DropDownItems, so submenus are reached at any depth.
        Dim AddItems As Action(Of ToolStripItemCollection) = Nothing
        AddItems = Sub(Items)
                       For Each Item As ToolStripItem In Items
                           Found.Add(Item.Text)
                           If TypeOf Item Is ToolStripDropDownItem Then AddItems(CType(Item, ToolStripDropDownItem).DropDownItems)
                       Next
                   End Sub
        ' Same two-step declaration for the control walk; every child is recursed into whether or
        ' not its own text was taken, so controls nested in panels, tabs and splitters are all
        ' reached.
        Dim AddControls As Action(Of Control) = Nothing
        AddControls = Sub(Parent)
                          For Each Child As Control In Parent.Controls
                              ' Labels named without "Label", and the status bar, show data rather than captions.
                              If Not TypeOf Child Is Label OrElse Child.Name.Contains("Label") Then Found.Add(Child.Text)
                              ' A StatusStrip is also a ToolStrip, but its items hold status data
                              ' such as the collection count, so they are left out to keep the
                              ' comparison about captions only.
                              If TypeOf Child Is ToolStrip AndAlso Not TypeOf Child Is StatusStrip Then AddItems(CType(Child, ToolStrip).Items)
                              ' Column headers are not child controls, so the walk would miss them
                              ' without this line.
                              If TypeOf Child Is ListView Then Found.AddRange(CType(Child, ListView).Columns.Cast(Of ColumnHeader).Select(Function(Column) Column.Text))
                              AddControls(Child)
                          Next
                      End Sub
        AddControls(Main)
        Return Found
    End Function

    ''' <summary>
    ''' True when any character lies in U+4E00..U+9FFF, the CJK Unified Ideographs block, so a
    ''' caption with one ideograph among Latin letters counts as Chinese.
    ''' </summary>
    Private Shared Function IsChinese(ByVal Text As String) As Boolean
        Return Text.Any(Function(Character) Character >= ChrW(&H4E00) AndAlso Character <= ChrW(&H9FFF))
    End Function

    <Fact>
    Public Sub LanguageSwitchesEveryTextAndTheHintsBothWays()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   ' The captions are taken while the form is still in its starting language,
                   ' which the about box test shows is Chinese.
                   Dim Chinese As List(Of String) = AllTexts(Main)
                   Main.MenuLangEN.PerformClick()
                   Assert.Empty(AllTexts(Main).Where(AddressOf IsChinese))
                   Assert.Equal(Resources.ProductName_EN & " V1.0 " & Resources.Beta_EN, Main.Text)
                   Assert.True(Main.MenuLangEN.Checked)
                   ' The tree's hint counts collections; with the one starting collection it reads
                   ' "1 ...(s).".
                   Ui.Raise(Main, "TreeView_MouseEnter")
                   Assert.Equal("1 " & Resources.Collection_EN & "(s).", Main.StatusBar.Items(0).Text)
                   Ui.Raise(Main, "ToolNewDisc_MouseHover")
                   Assert.Equal(Resources.New_Disc_EN, Main.StatusBar.Items(0).Text)

                   Main.MenuLangCH.PerformClick()
                   ' Switching back must give exactly the same list in the same order, which
                   ' proves that every caption is switched both ways.
                   Assert.Equal(Chinese, AllTexts(Main))
                   Assert.Equal({Resources.Menu_File_CH, Resources.Name_CH, Resources.Label_CH & ":"}, {Main.Menu_File.Text, Main.ColumnName.Text, Main.InfoLabelL.Text})
                   Ui.Raise(Main, "MenuDeleteCollection_MouseEnter")
                   Assert.Equal(Resources.Delete_Collection_CH, Main.StatusBar.Items(0).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBoxAndOKClosesIt()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Dim Shown As String() = Nothing
                   Ui.Answer(Sub(Box)
                                 Dim About As AboutBox = CType(Box, AboutBox)
                                 ' The captions are read inside the answer, while the box is open
                                 ' and before OK closes it.
                                 Shown = {About.Text, About.LabelProductName.Text, About.LabelDescription.Text, About.LabelWebSite.Text}
                                 About.OK_Button.PerformClick()
                             End Sub)
                   Main.MenuAbout.PerformClick()
                   Assert.Equal({Resources.AboutMDH_CH, Resources.ProductName_CH, Resources.Description_CH, Resources.WebSite}, Shown)
                   ' The default instance from My.Forms is checked, which is the box the menu
                   ' showed, and it must be hidden after OK.
                   Assert.False(Global.MyDiscHelper.My.MyProject.Forms.AboutBox.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsShowsTheUnderConstructionMessage()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   Ui.Answer(Ui.Press(DialogResult.OK))
                   Main.MenuOption.PerformClick()
                   Assert.StartsWith("This function is under construction", Ui.Messages.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitWithUnsavedChangesAsksAndCancelStaysWhileYesSavesAll()
        Ui.Run(Sub()
                   Dim Main As FormMain = Ui.StartMain()
                   ' Clearing IsSaved is what makes exit ask about saving.
                   Main.IsSaved = False
                   Ui.Answer(Ui.Press(DialogResult.Cancel))
                   Main.MenuExit.PerformClick()
                   ' Cancel at the prompt keeps the form open and writes no catalogue.
                   Assert.True(Main.Visible)
                   Assert.False(IO.File.Exists("Data/Collections.cfg"))

                   ' Yes saves everything and the following OK acknowledges the save, after which
                   ' the form closes.
                   Ui.Answer(Ui.Press(DialogResult.Yes), Ui.Press(DialogResult.OK))
                   Main.ToolExit.PerformClick()
                   Assert.True(IO.File.Exists("Data/Collections.cfg"))
                   Assert.False(Main.Visible)
                   ' The name read back ends in one space, as the starting collection's name does;
                   ' the node text adds " *" only while unsaved.
                   Assert.Equal(Resources.Untitled_Collection_CH & " ", Main.MyDiscHelper.ReadCollectionsFile()(0).CollectionName)
               End Sub)
    End Sub

End Class
