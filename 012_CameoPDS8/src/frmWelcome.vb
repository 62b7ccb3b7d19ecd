' Runs the welcome screen, where each button opens another form, starts Explorer or exits the
' application. Load records this form's name in the shared gsFormFlag and gsHelpFlag globals,
' applies the global skin and resets giWelcomeFlag, which the learning buttons later set from
' their Tag. The create and settings buttons dispose this form before showing their target as an
' MDI child of frmMain. Exit saves settings and may relaunch Cameo8.exe.
Imports DevExpress.XtraEditors

Public Class frmWelcome
    Private bIsloading As Boolean
    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' bIsloading stays True only while Load runs; the Finally block clears it even when an
            ' error is reported.
            bIsloading = True

            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            giWelcomeFlag = 0
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            bIsloading = False
        End Try

    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CenterMainPanel()
    End Sub

    Private Sub CenterMainPanel()
        Dim iLeft As Integer = Me.Width - panelMain.Width
        Dim iTop As Integer = Me.Height - panelMain.Height
        ' The / operator divides as Double and the result is rounded back to Integer, so a spare
        ' width of 401 gives 200; a panel wider than the form gives a negative offset.
        iLeft /= 2
        iTop /= 2

        panelMain.Location = New Point(iLeft, iTop)
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Process.Start("explorer.exe", udtFilePaths.BackUpPath)
            Process.Start("explorer.exe", gsSystemPath)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            If gbShowHelp Then
                frmHelp.Close()
            End If

            UpdateSettings()


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            ' This runs even if closing help or UpdateSettings fails, and And evaluates all three
            ' conditions, so the process check runs even when gbExitToSysMgr is False.
            If gbExitToSysMgr And Not CheckIfRunning("Cameo8.exe") And System.IO.File.Exists(gsSystemPath & "\Cameo8.exe") Then
                Process.Start(gsSystemPath & "\Cameo8.exe")
            End If
            System.Windows.Forms.Application.Exit()
        End Try
    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        Me.Dispose()
        frmPatterns.MdiParent = frmMain
        frmPatterns.WindowState = FormWindowState.Maximized
        frmPatterns.Show()
    End Sub

    Private Sub btnRecent_Click(sender As Object, e As EventArgs) Handles btnRecent.Click
        ' Behind the evaluation check that Open has on the drafting screen.
        If gbRetailMode = False Then
            CustomBox("This program is running in evaluation mode.  A sample file has been provided.", MsgBoxStyle.OkCancel)
            Exit Sub
        End If
        udtGlobal.OpenPDSFromWelcome = True
        frmOpen.ShowDialog()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Dispose()
        frmSettings.MdiParent = frmMain
        frmSettings.Show()
    End Sub

    Private Sub btnLearning_Click(sender As Object, e As EventArgs) Handles btnLearning.Click
        ' The clicked button's Tag is stored as an integer; Load resets this flag to 0.
        giWelcomeFlag = CType(DirectCast(sender, SimpleButton).Tag, Integer)
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub lblReleaseMode_Click(sender As Object, e As EventArgs) Handles lblReleaseMode.Click
        Try
            If gbReleaseMode Then
                ' A cancelled or non-numeric entry makes CInt throw, which leaves both flags below
                ' unchanged.
                Dim iAdminValue As Integer = CInt(InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle))
                If iAdminValue <> 1961 Then Exit Sub
            End If

            gbShowAllFiles = True
            gbReleaseMode = False

        Catch ex As Exception

        End Try


    End Sub
End Class
