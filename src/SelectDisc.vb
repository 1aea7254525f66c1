' Lets the user pick an optical drive, name the disc in it and add it to one of the main form's
' collections. LoadDisc fills the list with one item per drive from GetCDROMDrive, keyed by volume
' label, and keeps each drive's large and small icons in two arrays. OK checks the typed name and
' the drive's label against the discs already in the chosen collection. If the disc is added, OK
' copies the icons into the main form's image lists, builds a tree node from the drive, records
' the disc through MyDiscHelper.NewDisc and marks the collection as changed. Refresh reruns
' LoadDisc and resets the selection state.
Imports System.IO
Imports System.Runtime.InteropServices
Public Class SelectDisc

    Private TempInt As Integer = 0
    ''' <summary>
    ''' Drive letter with colon, such as "D:", set by OK from the selected item's text and readable
    ''' from outside after the dialog closes.
    ''' </summary>
    Public SelectDrive As String
    Private SelectDriveName As String

    ''' <summary>
    ''' Large and small drive icons, sized by LoadDisc to the drive count and read by OK at the
    ''' selected item's list position.
    ''' </summary>
    Private TempLIcon As Icon()
    Private TempSIcon As Icon()

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim IsAdd As Boolean = False
        Dim IsAsked As Boolean = False

        SelectDriveName = ListView.SelectedItems(0).Text
        ' Item text ends in " (X:)", so the two characters before the closing bracket are the
        ' drive: "MyDisc (D:)" has length 11, Mid starts at 9 and takes "D:".
        SelectDrive = Mid(SelectDriveName, Len(SelectDriveName) - 2, 2)

        ' The combo index picks the collection here and the matching top-level tree node further
        ' down.
        For Each TempDisc As MyDiscHelper.Disc In FormMain.MyDiscHelper.MyCollections(ComboBox1.SelectedIndex)
            ' A name already used in the collection aborts the add before DialogResult is set, so
            ' the dialog stays open for another name.
            If TempDisc.DiscName = TextBoxDiscName.Text Then
                Select Case CurrentLang
                    Case Language.CH
                        MsgBox(My.Resources.NameUsed_CH, MsgBoxStyle.Exclamation)
                    Case Language.EN
                        MsgBox(My.Resources.NameUsed_EN, MsgBoxStyle.Exclamation)
                End Select
                Exit Sub
            End If

            ' Item Name is the volume label key set in LoadDisc, so this matches a recorded disc
            ' whose label equals the drive's; IsAsked limits it to one question.
            If TempDisc.DiscLabel = ListView.SelectedItems(0).Name And Not IsAsked Then
                Dim Result As MsgBoxResult

                Select Case CurrentLang
                    Case Language.CH
                        Result = MsgBox(My.Resources.MayAdded_CH, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
                    Case Language.EN
                        Result = MsgBox(My.Resources.MayAdded_EN, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
                End Select
                ' Yes leaves IsAdd False, so the disc is still added once later discs are checked
                ' for name clashes, without asking again. No sets IsAdd and skips the adding
                ' block, yet the dialog still closes with OK. Cancel keeps the dialog open.
                Select Case Result
                    Case MsgBoxResult.Yes
                        IsAsked = True
                    Case MsgBoxResult.No
                        IsAdd = True
                        Exit For
                    Case MsgBoxResult.Cancel
                        Exit Sub
                End Select

            End If
        Next


        If Not IsAdd Then
            FormMain.ImageList_TreeView.Images.Add(TextBoxDiscName.Text, TempSIcon(ListView.SelectedItems(0).Index))
            FormMain.ImageList_ListView_Large.Images.Add(TextBoxDiscName.Text, TempLIcon(ListView.SelectedItems(0).Index))
            FormMain.ImageList_ListView_Small.Images.Add(TextBoxDiscName.Text, TempSIcon(ListView.SelectedItems(0).Index))
            ' Images.Count - 1 is the small icon just appended, used as both the normal and the
            ' selected image.
            Dim TempNode As New TreeNode(TextBoxDiscName.Text & " *", FormMain.ImageList_TreeView.Images.Count - 1, FormMain.ImageList_TreeView.Images.Count - 1)

            Dim TempDir As New DirectoryInfo(SelectDrive)
            ' ShowDirInfo is given the drive root and the new node's child collection.
            ShowDirInfo(TempDir, TempNode.Nodes)

            With FormMain.MyDiscHelper
                ' Dir with FileAttribute.Volume returns the drive's volume label, passed with the
                ' drive and the typed name.
                .NewDisc(.MyCollections(ComboBox1.SelectedIndex), SelectDrive, TextBoxDiscName.Text, "", Dir(SelectDrive, FileAttribute.Volume), "")
            End With

            With FormMain.TreeView.Nodes(ComboBox1.SelectedIndex)
                ' Checking the last character keeps an already marked collection from gaining a
                ' second " *".
                If Strings.Right(.Text, 1) <> "*" Then
                    .Text = .Text & " *"
                End If
                .Nodes.Add(TempNode)
                .Expand()
            End With

            ' The browser list gets the new disc only while the collection it went into is the
            ' selected top-level node in the tree.
            If FormMain.TreeView.SelectedNode.Level = 0 And FormMain.TreeView.SelectedNode.Index = ComboBox1.SelectedIndex Then
                FormMain.ListView_Browser.Items.Add(TempNode.Text, TextBoxDiscName.Text)
            End If

            TempDir = Nothing
            ' Only an added disc makes the catalogue unsaved.
            FormMain.IsSaved = False
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadDisc()
        ListView.Items.Clear()
        ' Items take their drive's icon by index, so the icons of an earlier load go too.
        ImageList.Images.Clear()

        Dim TempDrive As String() = GetCDROMDrive()
        Dim TempFileIcon As New SHFILEINFO
        ' Both arrays are resized to the drive count; slots for empty drive strings are not
        ' rewritten.
        ReDim Preserve TempLIcon(TempDrive.Length - 1)
        ReDim Preserve TempSIcon(TempDrive.Length - 1)
        For TempInt = 0 To TempDrive.Length - 1
            If TempDrive(TempInt) <> "" Then

                Dim TempStr As String
                TempStr = TempDrive(TempInt) & ":\"
                ' SHGFI_ICON alone asks the shell for the large icon of the drive root; the second
                ' call adds SHGFI_SMALLICON for the small one.
                SHGetFileInfo(TempStr, FILE_ATTRIBUTE_NORMAL, TempFileIcon, Marshal.SizeOf(TempFileIcon), SHGFI_ICON)
                ' The shell's icon handle is copied, then destroyed.
                TempLIcon(TempInt) = Icon.FromHandle(TempFileIcon.hIcon).Clone()
                DestroyIcon(TempFileIcon.hIcon)
                ImageList.Images.Add(TempDrive(TempInt) & ":\", TempLIcon(TempInt))

                TempStr = TempDrive(TempInt) & ":\"
                SHGetFileInfo(TempStr, FILE_ATTRIBUTE_NORMAL, TempFileIcon, Marshal.SizeOf(TempFileIcon), SHGFI_ICON Or SHGFI_SMALLICON Or SHGFI_USEFILEATTRIBUTES)
                TempSIcon(TempInt) = Icon.FromHandle(TempFileIcon.hIcon).Clone()
                DestroyIcon(TempFileIcon.hIcon)
                ' The key is the volume label, read by OK's label check; the text is the label
                ' plus " (X:)", which OK and SelectedIndexChanged parse from the end.
                ListView.Items.Add(Dir(TempDrive(TempInt) & ":", FileAttribute.Volume), Dir(TempDrive(TempInt) & ":", FileAttribute.Volume) & " (" & TempDrive(TempInt) & ":)", TempInt)

            End If
        Next
        TempFileIcon = Nothing

        ' Label2 shows the pick prompt in black, or a red not-found message when no drive produced
        ' an item.
        If ListView.Items.Count > 0 Then
            Select Case CurrentLang
                Case Language.CH
                    Label2.Text = My.Resources.SelectDisc_CH
                Case Language.EN
                    Label2.Text = My.Resources.SelectDisc_EN
            End Select
            Label2.ForeColor = Color.Black
        Else
            Select Case CurrentLang
                Case Language.CH
                    Label2.Text = My.Resources.NotFoundDisc_CH
                Case Language.EN
                    Label2.Text = My.Resources.NotFoundDisc_EN
            End Select
            Label2.ForeColor = Color.Red
        End If

    End Sub

    Private Sub SelectDisc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form keeps a copy of the icon, so GetHicon's handle is destroyed.
        Dim IconHandle As IntPtr = My.Resources.SDisc.GetHicon
        Me.Icon = Icon.FromHandle(IconHandle).Clone()
        DestroyIcon(IconHandle)
        Me.Opacity = 0.8

        ' OK stays disabled until a drive is selected.
        OK_Button.Enabled = False
        Select Case CurrentLang
            Case Language.CH
                Me.Text = My.Resources.New_Disc_CH
                OK_Button.Text = My.Resources.OK_CH
                Cancel_Button.Text = My.Resources.Cancel_CH
                LabelDiscName.Text = My.Resources.Disc_CH & My.Resources.Name_CH & "："
                LabelAddTo.Text = My.Resources.AddTo_CH
                Refresh_Button.Text = My.Resources.Refresh_CH
            Case Language.EN
                Me.Text = My.Resources.New_Disc_EN
                OK_Button.Text = My.Resources.OK_EN
                Cancel_Button.Text = My.Resources.Cancel_EN
                LabelDiscName.Text = My.Resources.Disc_EN & My.Resources.Name_EN & ":"
                LabelAddTo.Text = My.Resources.AddTo_EN
                Refresh_Button.Text = My.Resources.Refresh_EN
        End Select
        TextBoxDiscName.Text = ""

        ComboBox1.Items.Clear()
        ' Combo items follow MyCollections order, so one index addresses both a collection and its
        ' top-level tree node.
        For Each TempColl As MyDiscHelper.DiscCollection In FormMain.MyDiscHelper.MyCollections
            ComboBox1.Items.Add(TempColl.CollectionName)
        Next
        ' The combo starts on the collection node that GetCollectionNode finds for the tree's
        ' current selection.
        ComboBox1.SelectedIndex = GetCollectionNode(FormMain.TreeView.SelectedNode, 0).Index

        LoadDisc()

    End Sub

    Private Sub ListView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView.GotFocus
        ' Focus returning to a list that still has a selection re-enables OK.
        If ListView.SelectedItems.Count = 0 Then Exit Sub
        OK_Button.Enabled = True
    End Sub

    Private Sub ListView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView.MouseMove
        ' Moving over a list with nothing selected disables OK.
        If ListView.SelectedItems.Count = 0 Then
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub ListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView.SelectedIndexChanged

        ' OK needs a selected drive; deselecting one disables it again.
        OK_Button.Enabled = ListView.SelectedItems.Count = 1

        If ListView.SelectedItems.Count = 1 Then
            ' Dropping the last five characters removes " (X:)": "MyDisc (D:)" becomes "MyDisc" as
            ' the suggested name.
            TextBoxDiscName.Text = Strings.Left(ListView.SelectedItems(0).Text, Len(ListView.SelectedItems(0).Text) - 5)
        End If
    End Sub

    Private Sub Refresh_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refresh_Button.Click
        LoadDisc()
        ' The rebuilt list has no selection, so OK and the name box are reset to match.
        OK_Button.Enabled = False
        TextBoxDiscName.Text = ""
    End Sub
End Class
