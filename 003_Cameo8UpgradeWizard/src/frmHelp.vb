''' <summary>
''' On load, applies the global skin, calls GenerateIndexHelpHTML with empty arguments, then shows
''' the help HTML file in the browser control, or a blank page if that file is missing. Load errors
''' are logged without a dialog. Next closes this window and opens the upgrade form inside the main
''' window; Cancel ends the application.
''' </summary>
Public Class frmHelp

    Private bIsLoading As Boolean = True
    ''' <summary>
    ''' Built when the form is created, so gsSystemPath must already be set by then.
    ''' </summary>
    Private sHTMLName As String = gsSystemPath & "\Contents\HTML\Help.html"

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            GenerateIndexHelpHTML("", "")

            If IO.File.Exists(sHTMLName) Then
                webHelp.Navigate(sHTMLName)
            Else
                webHelp.Navigate("about:blank")
            End If

        Catch ex As Exception
            Dim sMethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sMethodName, ex)
        Finally
            ' Runs in Finally so the flag is cleared even when loading fails.
            bIsLoading = False
        End Try

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dispose()
        frmUpgrade.MdiParent = frmMain
        frmUpgrade.StartPosition = FormStartPosition.CenterParent
        frmUpgrade.Show()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Application.Exit()
    End Sub
End Class
