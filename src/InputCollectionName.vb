' Prompts for the name of a new disc collection and prefills a numbered untitled default. OK
' closes the dialog with DialogResult.OK only when the name is non-empty and matches no name in
' FormMain.MyDiscHelper.MyCollections. Otherwise a warning is shown and the dialog stays open.
' Cancel closes it without checks. Captions and messages follow CurrentLang.
Imports MyDiscHelper.MyDiscHelper
Imports MyDiscHelper.My.Resources

Public Class InputCollectionName
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty box shows a warning in the current language and returns before the duplicate
        ' check.
        If TextBox1.Text = "" Then
            Select Case CurrentLang
                Case Language.CH : MsgBox(Resources.PromptInputColName_CH, MsgBoxStyle.Exclamation)
                Case Language.EN : MsgBox(Resources.PromptInputColName_EN, MsgBoxStyle.Exclamation)
            End Select

            Exit Sub
        End If

        ' The first exact match with an existing collection name warns and exits, so
        ' DialogResult.OK is never set here.
        For Each DiscCol As DiscCollection In FormMain.MyDiscHelper.MyCollections
            If DiscCol.CollectionName = TextBox1.Text Then
                Select Case CurrentLang
                    Case Language.CH : MsgBox(Resources.ColNameUsed_CH, MsgBoxStyle.Exclamation)
                    ' Only the English message appends the clashing name.
                    Case Language.EN : MsgBox(Resources.ColNameUsed_EN + " " + TextBox1.Text, MsgBoxStyle.Exclamation)
                End Select

                Exit Sub
            End If
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub InputCollectionName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = 0.8

        TextBox1.Focus()
        ' The form keeps a copy of the icon, so GetHicon's handle is destroyed.
        Dim IconHandle As IntPtr = Resources.SCollection.GetHicon
        Me.Icon = Icon.FromHandle(IconHandle).Clone()
        DestroyIcon(IconHandle)

        ' Any CurrentLang other than CH or EN leaves the designer texts and an empty name box.
        Select Case CurrentLang
            Case Language.CH
                Me.Text = Resources.New_Disc_Collection_CH
                OK_Button.Text = Resources.OK_CH
                Cancel_Button.Text = Resources.Cancel_CH
                Label1.Text = Resources.Collection_CH + Resources.Name_CH + "："
                ' With CollectionNum 3 the default becomes the untitled text followed by " (3)".
                TextBox1.Text = Resources.Untitled_Collection_CH + " (" + CStr(FormMain.CollectionNum) + ")"
            Case Language.EN
                Me.Text = Resources.New_Disc_Collection_EN
                OK_Button.Text = Resources.OK_EN
                Cancel_Button.Text = Resources.Cancel_EN
                Label1.Text = Resources.Collection_EN + " " + Resources.Name_EN + ":"
                TextBox1.Text = Resources.Untitled_Collection_EN + " (" + CStr(FormMain.CollectionNum) + ")"
        End Select
    End Sub
End Class
