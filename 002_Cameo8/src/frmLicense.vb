''' <summary>
''' The licence screen (ShowForm "frmLicense"): shows whether this copy is licensed and leads to
''' the activation screen (frmModules) or back to the welcome screen.
''' </summary>
Public Class frmLicense
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblInfo As Label
    Friend WithEvents btnActivate As Button
    Friend WithEvents btnDone As Button

    ''' <summary>
    ''' Neither button carries a DialogResult, so the form is left only through the two click
    ''' handlers or the title bar's close box.
    ''' </summary>
    Public Sub New()
        Text = "Cameo v8 - License"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(420, 140)
        MaximizeBox = False
        MinimizeBox = False
        lblInfo = New Label With {.Location = New Point(15, 15), .Size = New Size(390, 70)}
        btnActivate = New Button With {.Text = "Activate", .Location = New Point(175, 100), .Width = 110}
        btnDone = New Button With {.Text = "Done", .Location = New Point(295, 100), .Width = 110}
        Controls.AddRange({lblInfo, btnActivate, btnDone})
    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' gbRetailMode decides the message, and the licence ID is shown only for a licensed copy.
        If gbRetailMode Then
            lblInfo.Text = "This copy is licensed (licence ID " & udtGlobal.LicenseID & ")."
        Else
            lblInfo.Text = "This copy is not licensed and runs in evaluation mode."
        End If
    End Sub

    ''' <summary>
    ''' Each button disposes this form first, then sets gsFormFlag to tell ShowForm which screen to
    ''' open next: frmModules here, frmWelcome for Done.
    ''' </summary>
    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Me.Dispose()
        gsFormFlag = "frmModules"
        ShowForm()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub

End Class
