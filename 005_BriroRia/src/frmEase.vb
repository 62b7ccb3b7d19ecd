''' <summary>
''' Form that applies the skin named in udtGlobal.SkinName on load and disposes itself when the done
''' item is clicked.
''' </summary>
Public Class frmEase

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick
        Dispose()
    End Sub

    Private Sub frmEase_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
    End Sub
End Class
