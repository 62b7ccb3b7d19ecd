Partial Public Class frmBlouses
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        SetKnitScreenOptions()
    End Sub
End Class
