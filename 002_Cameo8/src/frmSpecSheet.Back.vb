Partial Public Class frmSpecSheet
    ' Back returns to the spec sheet set-up screen
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Me.Dispose()
        gsFormFlag = "frmSpecs"
        ShowForm()
    End Sub
End Class
