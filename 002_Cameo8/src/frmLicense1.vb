''' <summary>
''' The evaluation notice StartProgram opens when no licence is found: the program runs in
''' evaluation mode (sheets cannot be saved). Continue goes on to the welcome screen, Activate to
''' the activation screen (frmModules).
''' </summary>
Public Class frmLicense1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblInfo As Label
    Friend WithEvents btnContinue As Button
    Friend WithEvents btnActivate As Button

    Public Sub New()
        Text = "Cameo v8 - Evaluation"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(460, 170)
        MaximizeBox = False
        MinimizeBox = False
        lblInfo = New Label With {.Location = New Point(15, 15), .Size = New Size(430, 90)}
        btnContinue = New Button With {.Text = "Continue Evaluation", .Location = New Point(150, 120), .Width = 140}
        btnActivate = New Button With {.Text = "Activate", .Location = New Point(305, 120), .Width = 140}
        Controls.AddRange({lblInfo, btnContinue, btnActivate})
    End Sub

    Private Sub frmLicense1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblInfo.Text = udtGlobal.ProgramTitle & vbCrLf & vbCrLf &
            "No licence was found, so the program runs in evaluation mode: style, pattern, material and spec sheets can be viewed but not saved." & vbCrLf &
            "To activate a licence, choose Activate."
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Me.Dispose()
        gsFormFlag = "frmModules"
        ShowForm()
    End Sub

End Class
