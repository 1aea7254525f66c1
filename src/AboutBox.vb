''' <summary>
''' Dialog that, on load, fills its logo, version and website from resources and its title, button
''' and labels in the current language; the OK button closes it with an OK result, which ShowDialog
''' returns to the caller.
''' </summary>
Public Class AboutBox
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBoxLogo.Image = My.Resources.LLogo
        LabelVersion.Text = "V" & My.Application.Info.Version.ToString
        LabelWebSite.Text = My.Resources.WebSite

        ' Only CH and EN set these texts; any other CurrentLang leaves the designer text, while
        ' the logo, version and website above are always set.
        Select Case CurrentLang
            Case Language.CH
                Me.Text = My.Resources.AboutMDH_CH
                OK_Button.Text = My.Resources.OK_CH
                LabelProductName.Text = My.Resources.ProductName_CH
                LabelDescription.Text = My.Resources.Description_CH
                LabelDescription2.Text = My.Resources.Description2_CH
                LabelAuthor.Text = My.Resources.Author_CH
                LabelCopyright.Text = My.Resources.Copyright_CH
                LabelCompanyName.Text = My.Resources.CompanyName_CH
            Case Language.EN
                Me.Text = My.Resources.AboutMDH_EN
                OK_Button.Text = My.Resources.OK_EN
                LabelProductName.Text = My.Resources.ProductName_EN
                LabelDescription.Text = My.Resources.Description_EN
                LabelDescription2.Text = My.Resources.Description2_EN
                LabelAuthor.Text = My.Resources.Author_EN
                LabelCopyright.Text = My.Resources.Copyright_EN
                LabelCompanyName.Text = My.Resources.CompanyName_EN
        End Select
    End Sub
End Class
