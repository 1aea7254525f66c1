Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Under Mono a dialog keeps the owner that ShowDialog(Me) gave it, and one left to the
        ''' finalizer lays that owner out after its fonts are gone, which ends the program with an
        ''' exception. The dialogs are disposed here instead, while the program still runs.
        ''' </summary>
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            My.Forms.InputCollectionName = Nothing
            My.Forms.SelectDisc = Nothing
            My.Forms.AboutBox = Nothing
        End Sub

    End Class

End Namespace
