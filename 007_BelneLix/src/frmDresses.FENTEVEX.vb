Partial Public Class frmDresses
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        SetKnitScreenOptions()
    End Sub
End Class
