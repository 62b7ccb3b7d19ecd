' Welcome screen that launches the rest of the program. On load it records its name in shared
' global flags and applies the skin. Most buttons hand control on by setting gsFormFlag and
' calling ShowForm, or by opening the settings or help forms. The other buttons open folders or
' exit. Errors go to GeneralError or GeneralErrorNoDialog, tagged with the current method's name.
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Reflection
Public Class frmWelcome
    ''' <summary>
    ''' Set true only while Load runs, and cleared in its Finally block.
    ''' </summary>
    Dim bIsloading As Boolean = False

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            bIsloading = True
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            giGarmentType = 2
            giWelcomeFlag = 0

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gbHideForm = False
        Catch ex As Exception
            Dim s As String = ""
            s = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        Finally
            ' Finally runs even when Load throws, so both flags are always reset.
            gbLoadStyle = False
            bIsloading = False
        End Try

    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        CenterMainPanel()
    End Sub

    Private Sub CenterMainPanel()
        Dim x As Integer = Me.Width - panelMain.Width
        Dim y As Integer = Me.Height - panelMain.Height
        ' Halving the leftover space centres the panel: a form width of 1000 and a panel width of
        ' 600 give x = 200. A panel wider than the form gives a negative offset.
        x = CInt(x / 2)
        y = CInt(y / 2)
        panelMain.Location = New Point(x, y)
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        frmHelp.Show()

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            ' Both folders open inside one Try, so if the first Start throws, the second folder is
            ' not opened.
            Process.Start("explorer.exe", udtFilePaths.BackUpPath)
            Process.Start("explorer.exe", gsSystemPath)
        Catch ex As Exception
            Dim s As String = ""
            s = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(s, ex)
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            If gbShowHelp Then
                frmHelp.Dispose()
            End If
            UpdateSettings()
        Catch ex As Exception
            Dim s As String = ""
            s = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(s, ex)
        Finally
            ' Cameo8.exe starts only if gbExitToSysMgr is set, it is not already running, and it
            ' exists in gsSystemPath. Since this is Finally, Application.Exit runs even if the
            ' steps above failed.
            If gbExitToSysMgr And Not CheckIfRunning("Cameo8.exe") And File.Exists(gsSystemPath & "\Cameo8.exe") Then
                Process.Start(gsSystemPath & "\Cameo8.exe")
            End If
            Application.Exit()
        End Try
    End Sub

    Private Sub btnEditor_Click(sender As Object, e As EventArgs) Handles btnEditor.Click
        Try
            udtGlobal.OpenPDS = False
            UpdateSettings()

            'make sure to dispose
            Me.Dispose()

            ' ShowForm reads gsFormFlag to choose the form to show.
            gsFormFlag = "frmEditor"
            ShowForm()
        Catch ex As Exception
            Dim s As String = ""
            s = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(s, ex)
        End Try
    End Sub

    Private Sub btnBodyType_Click(sender As Object, e As EventArgs) Handles btnChildren.Click, btnWomen.Click, btnMen.Click
        Dim btn As SimpleButton = CType(sender, SimpleButton)
        ' Tag holds a bwBodyType value. A value matching none of the three cases still unloads the
        ' previous form but shows no new one.
        udtGlobal.BodyType = CInt(btn.Tag)
        gsPrevFormLoadedFlag = gsFormFlag
        UnloadPrevFormLoaded()

        Select Case udtGlobal.BodyType
            Case bwStructures.bwBodyType.bwWomen
                gsFormFlag = "frmWDesigner"
                ShowForm()
            Case bwStructures.bwBodyType.bwMen
                gsFormFlag = "frmMDesigner"
                ShowForm()
            Case bwStructures.bwBodyType.bwChildren
                gsFormFlag = "frmCDesigner"
                ShowForm()
        End Select

    End Sub

    Private Sub btnSettings_Click_1(sender As Object, e As EventArgs) Handles btnSettings.Click
        Me.Dispose()
        ' Settings opens as an MDI child of frmMain.
        frmSettings.MdiParent = frmMain
        frmSettings.Show()
    End Sub

    Private Sub btnLearning_Click(sender As Object, e As EventArgs) Handles btnLearning.Click
        Dim btn As SimpleButton = CType(sender, SimpleButton)
        ' The learning button's Tag is stored before help is shown. BringToFront raises the help
        ' form if it is already open.
        giWelcomeFlag = CInt(btn.Tag)
        frmHelp.Show()
        frmHelp.BringToFront()

    End Sub

End Class
