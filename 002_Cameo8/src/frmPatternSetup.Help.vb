' Shows the help window when the pattern set-up screen's Help item is clicked.
Partial Public Class frmPatternSetup
    Private Sub btnHelp_ItemClick(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub
End Class
