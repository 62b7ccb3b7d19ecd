' A form offering the next step after a save: print, return home, exit, or open the saved file in
' the editor. Each button disposes this form and frmSave, then sets shared globals (gsFormFlag,
' the style flags, udtGlobal fields) before calling ShowForm or showing frmWelcome, so the target
' form reads that state.
Imports System.Math
Imports DevExpress.XtraEditors


Public Class frmSaveNext

    ''' <summary>
    ''' True only while Load runs; the Finally block clears it even if skinning throws.
    ''' </summary>
    Private bIsLoading As Boolean = False

    Private Sub frmSaveNext_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            gsHelpFlag = Name

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        Finally
            ' Set in Finally so the form stays on top even when Load failed.
            TopMost = True
            bIsLoading = False

        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click

        HideForm()
        ' Must be recorded before gsFormFlag is overwritten with "frmPrint" below.
        gsPrevFormLoadedFlag = gsFormFlag

        ' Only the print flag is true, which selects print mode for the next form.
        gbPrintStyle = True
        gbSaveStyle = False
        gbOpenStyle = False

        Dispose()
        frmSave.Dispose()

        gsFormFlag = "frmPrint"
        ShowForm()

    End Sub

    Private Sub btnHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHome.Click

        frmWelcome.MdiParent = frmMain
        frmWelcome.Show()

        Dispose()
        frmSave.Dispose()

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click

        ' The End in Finally terminates the application whether or not saving settings succeeded;
        ' errors are logged without a dialog.
        Try
            udtFormSettings.WindowState = WindowState

            If gbShowHelp Then
                frmHelp.Dispose()
            End If

            UpdateSettings()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)

        Finally
            End

        End Try
    End Sub

    Private Sub btnPE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPE.Click

        Dim bruntime As Boolean = True

        Try

            ' BodyType 0, 1 or 2 picks the save path; any other value leaves LastCADSavePath
            ' unchanged.
            Select Case udtGlobal.BodyType
                Case 0
                    udtFilePaths.LastCADSavePath = gsWImagesSavePath
                Case 1
                    udtFilePaths.LastCADSavePath = gsMImagesSavePath
                Case 2
                    udtFilePaths.LastCADSavePath = gsCImagesSavePath
            End Select


            ' bruntime is True, so this matches retail mode; demo mode overrides the path and file
            ' name set above.
            Select Case gbRetailMode
                Case False
                    udtFilePaths.LastCADSavePath = gsWImagesSavePath
                    udtGlobal.OpenTDRName = "Demo_Skirt"
                Case bruntime
                    udtGlobal.OpenTDRName = gsSaveFileName
            End Select

            udtGlobal.OpenPDS = True
            udtGlobal.OpenTDRBack = False
            udtGlobal.OpenTDRFront = False

            Dispose()
            frmSave.Dispose()

            gsFormFlag = "frmEditor"
            ShowForm()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

End Class
