' A dialog offering the next step after a style is saved: keep editing, print, open the style in
' the catalog, launch the external pattern design program, return home, or exit. Most handlers
' clear gbSaveStyle, dispose both this dialog and frmSave, set gsFormFlag to the next form and
' call ShowForm, so shared global flags decide which screen appears. The pattern design and exit
' paths save settings, delete temp files and end the application.
Imports DevExpress.XtraEditors

Public Class frmSaveNext

    Private sMsg As String
    Private bIsLoading As Boolean = False

    Private Sub frmSaveNext_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            bIsLoading = True

            Me.LookAndFeel.SetSkinStyle(modStructures.udtGlobal.SkinName)

            gsHelpFlag = Me.Name

        Catch ex As Exception
            ' handle exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' cleanup
            Me.TopMost = True
            bIsLoading = False
        End Try


    End Sub

    Private Sub btnSE_Click(sender As Object, e As EventArgs) Handles btnSE.Click

        ' Cleared before GetFormNameForCreateStyle picks the form to return to.
        gbSaveStyle = False

        MyBase.Dispose()
        frmSave.Dispose()

        UpdateSettings()
        UpdateConfigSettings()

        gsFormFlag = GetFormNameForCreateStyle()

        ShowForm()

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        HideForm()

        ' Keeps the current form flag before it is overwritten with frmPrint below.
        gsPrevFormLoadedFlag = gsFormFlag

        ' Exactly one of the three style mode flags is left True, which selects print mode.
        gbPrintStyle = True
        gbSaveStyle = False
        gbOpenStyle = False

        MyBase.Dispose()
        frmSave.Dispose()
        gsFormFlag = "frmPrint"
        ShowForm()

    End Sub

    Private Sub btnOpenStyle_Click(sender As Object, e As EventArgs) Handles btnOpenStyle.Click

        gbOpenStyle = True
        gbSaveStyle = False
        gbPrintStyle = False

        gbOpenWithStyle = True
        ' The catalog opening uses the name of the style that was just saved.
        gsOpenStyleName = udtStyle.StyleName
        UnloadPrevFormLoaded()

        MyBase.Dispose()
        frmSave.Dispose()

        gsFormFlag = "frmCatalog"
        ShowForm()


    End Sub

    Private Sub btnPE_Click(sender As Object, e As EventArgs) Handles btnPE.Click

        ' Named constant so the Select Case can pair with Case False on the Boolean.
        Const C_TRUE As Boolean = True

        Try

            gbSaveStyle = False

            udtGlobal.OpenPDS = True

            ' With retail mode off, the demo style name is used. With it on, the saved style is
            ' used, and the launch is refused if the pattern program is already running.
            Select Case gbRetailMode

                Case False
                    udtGlobal.OpenStyleName = "Cameo_Demo_Bodice"

                Case C_TRUE
                    udtGlobal.OpenStyleName = udtStyle.StyleName
                    If CheckIfRunning("CameoPDS8") = True Then
                        sMsg = "The Pattern Design module is already open.  " &
                                "Close the Pattern Design module before trying to open this file."
                        CustomBox(sMsg, 1)
                        ' Leaves this dialog open with nothing launched.
                        Exit Sub
                    End If

            End Select

            ' Writes settings before launch, so OpenPDS and OpenStyleName set above are saved
            ' first.
            UpdateSettings()

            ' If the executable is missing nothing happens and the dialog stays open.
            If IO.File.Exists(gsSystemPath & "\CameoPDS8.exe") Then
                Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoPDS8.exe"))
                ' After launching, this application closes itself. The inner Finally exits even
                ' when cleanup throws, and that error is logged without a dialog.
                Try

                    If gbShowHelp = True Then Call frmHelp.Close()

                    UpdateSettings()

                    Call KillTempFiles()
                Catch e1 As Exception
                    Dim sProcName As String

                    sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
                    GeneralErrorNoDialog(sProcName, e1)
                Finally
                    ' cleanup     
                    Application.Exit()
                End Try
            End If

        Catch ex As Exception
            ' handle exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click
        ' Home resets no mode flags and only swaps in the welcome screen inside frmMain.
        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()
        MyBase.Dispose()
        frmSave.Dispose()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try

            ' Same shutdown order as the pattern design launch, plus config settings.
            If gbShowHelp = True Then Call frmHelp.Close()

            UpdateSettings()
            UpdateConfigSettings()
            Call KillTempFiles()
        Catch e1 As Exception
            Dim sProcName As String

            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, e1)
        Finally
            ' cleanup     
            Application.Exit()
        End Try
    End Sub
End Class
