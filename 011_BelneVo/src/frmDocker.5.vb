' Runs CloseDocker whenever the form starts closing, and declares three public labels whose events
' can be handled.
Partial Public Class frmDocker
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents lblNull3 As Label
    Public WithEvents lblNull2 As Label
    Public WithEvents lblNull1 As Label

    Private Sub frmDocker_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs before the close completes; e.Cancel stays unset, so the form still closes.
        CloseDocker()
    End Sub
End Class
