''' <summary>
''' The wizard's upgrade page: where the old installation is and which version it is, then the
''' upgrade itself with its progress.
''' </summary>
Public Class frmUpgrade

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using dlg As New FolderBrowserDialog
            dlg.Description = "Select the folder of your Cameo v6 or v7 installation"
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtPath.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        ' The old installation must hold a Databases folder.
        Dim sPath As String = txtPath.Text.Trim.TrimEnd("\"c, "/"c)
        If sPath = "" OrElse Not IO.Directory.Exists(sPath & "\Databases") Then
            CustomBox("No Cameo Databases folder was found in the selected folder.  Please select the folder of your Cameo v6 or v7 installation.", 1)
            Exit Sub
        End If

        gsCameoPrevPath = sPath
        gbCameo7 = optCameo7.Checked
        gbCameo6 = optCameo6.Checked

        ' BackupDatabases copies the old databases only into an existing BackUp folder.
        IO.Directory.CreateDirectory(gsSystemPath & "\BackUp")

        btnUpgrade.Enabled = False
        Call BeginUpgrade()
        btnUpgrade.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Application.Exit()
    End Sub
End Class
