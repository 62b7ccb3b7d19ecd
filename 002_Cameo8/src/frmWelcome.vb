''' <summary>
''' Serves as the hub screen from which the user either opens another form inside this program or
''' starts a separate companion executable. Form buttons write the target form's name into the
''' shared gsFormFlag and then call ShowForm, and several of them dispose this form first. Launcher
''' buttons all follow one sequence: warn and stop if the executable is already running, do nothing
''' if the file is missing under gsSystemPath, start it, close help if it is showing, save settings
''' with UpdateSettings, and then end this program with End. Resizing keeps panelMain centred, and
''' clicking lblReleaseMode can clear gbReleaseMode after a numeric code check.
''' </summary>
Public Class frmWelcome

    Private bIsloading As Boolean
    Private sMsg As String

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' The flag is raised for the duration of loading and lowered in Finally, so it is
            ' reset even when a step throws.
            bIsloading = True

            ' Both shared flags take this form's Name, so any code that reads them sees the
            ' welcome screen as the current form.
            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name
            giWelcomeFlag = 0

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            bIsloading = False
        End Try
    End Sub

    Private Sub frmWelcome_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CenterMainPanel()
    End Sub

    Private Sub CenterMainPanel()

        Dim dblHorizontal As Integer
        Dim dblVertical As Integer

        ' The spare space is halved to give an equal margin on each side. For example, a form 1000
        ' wide with a panel 600 wide leaves 400, so the panel sits at x = 200. If the panel is
        ' larger than the form, the offset is negative and the panel overhangs both edges.
        dblHorizontal = Me.Width - panelMain.Width
        dblVertical = Me.Height - panelMain.Height

        ' CInt rounds halves to even. A spare width of 401 gives 200.5, which becomes 200, while
        ' 403 gives 201.5, which becomes 202.
        dblHorizontal = CInt(dblHorizontal / 2)
        dblVertical = CInt(dblVertical / 2)

        panelMain.Location = New Point(dblHorizontal, dblVertical)

    End Sub

    ' Icon Buttons
    Private Sub btnMeasurements_Click(sender As Object, e As EventArgs) Handles btnMeasurements.Click
        ' This form stays open because it is not disposed here. gsFormFlag is set before ShowForm
        ' is called.
        gsFormFlag = "frmMeasure"
        ShowForm()
    End Sub

    Private Sub btnActivation_Click(sender As Object, e As EventArgs) Handles btnActivation.Click
        ' This form is disposed before ShowForm runs. The measurements and clients buttons skip
        ' this step.
        Me.Dispose()
        gsFormFlag = "frmModules"
        ShowForm()
    End Sub

    Private Sub btnClients_Click(sender As Object, e As EventArgs) Handles btnClients.Click
        gsFormFlag = "frmClients"
        ShowForm()
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click

        gsFormFlag = "frmSettings"

        ' The settings form is opened as a child of frmMain only when AdminPassword is empty.
        ' Otherwise no form is opened here, but the welcome form is still disposed below.
        Select Case udtGlobal.AdminPassword
            Case Is = ""
                frmSettings.MdiParent = frmMain
                frmSettings.Show()
            Case Else
        End Select

        Me.Dispose()

    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click

        ' The three report name globals are cleared before the report form is shown.
        gsReportDocLoad = ""
        gsReportDocSave = ""
        gsReportName = ""

        Me.Dispose()

        gsFormFlag = "frmReport"
        ShowForm()

    End Sub


    Private Sub btnFENTEVEX_Click(sender As Object, e As EventArgs) Handles btnFENTEVEX.Click

        ' A second copy is refused with a message box. A missing executable, by contrast, returns
        ' without any message.
        If CheckIfRunning("CameoFENTEVEX8.exe") = True Then
            sMsg = "The Cameo Women's Knits Library v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoFENTEVEX8.exe") = False Then Exit Sub

        Try
            ' GetFullPath turns gsSystemPath plus the file name into an absolute path before the
            ' start.
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoFENTEVEX8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            ' Settings are saved here because End in Finally stops this process straight away. If
            ' Process.Start or UpdateSettings throws, the error is logged without a dialog and the
            ' program still ends.
            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnVELROVEX_Click(sender As Object, e As EventArgs) Handles btnVELROVEX.Click

        ' Same launch sequence as the button above: check it is not running, check the file
        ' exists, start it, close help, save settings, then end this program.
        If CheckIfRunning("CameoVELROVEX8.exe") = True Then
            sMsg = "The Cameo Women's Daywear Library v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoVELROVEX8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoVELROVEX8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnCYVERA_Click(sender As Object, e As EventArgs) Handles btnCYVERA.Click

        ' Same sequence again. This program ends in Finally whether or not the new process
        ' started.
        If CheckIfRunning("CameoCYVERA8.exe") = True Then
            sMsg = "The Cameo Men's Library v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoCYVERA8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoCYVERA8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnBLB_Click(sender As Object, e As EventArgs) Handles btnBLB.Click
        ' Same launch sequence for SolsaNix.exe, with its own already-running message.
        If CheckIfRunning("SolsaNix.exe") = True Then
            sMsg = "The Cameo Women's Bodywear v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\SolsaNix.exe") = False Then Exit Sub
        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\SolsaNix.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnVELSANIA_Click(sender As Object, e As EventArgs) Handles btnVELSANIA.Click
        ' Same launch sequence for CameoVELSANIA8.exe.
        If CheckIfRunning("CameoVELSANIA8.exe") = True Then
            sMsg = "The Cameo Children's Library v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoVELSANIA8.exe") = False Then Exit Sub
        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoVELSANIA8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' BringToFront raises the help window when it is already open behind other windows.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles btnFolder.Click

        Try
            ' Two Explorer windows are opened, first the backup folder and then the system folder.
            ' If the first call throws, the second is skipped and the error is logged without a
            ' dialog.
            System.Diagnostics.Process.Start("explorer.exe", udtFilePaths.BackUpPath)

            System.Diagnostics.Process.Start("explorer.exe", gsSystemPath)
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            ' Help is closed and settings are saved before leaving. Application.Exit sits in
            ' Finally, so the program exits even if saving fails.
            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            Application.Exit()
        End Try
    End Sub

    Private Sub btnStyleSheets_Click(sender As Object, e As EventArgs) Handles btnStyleSheets.Click
        ' The four sheet buttons all dispose this form before passing the target name to ShowForm.
        Me.Dispose()
        gsFormFlag = "frmStyles"
        ShowForm()
    End Sub

    Private Sub btnPatternSheets_Click(sender As Object, e As EventArgs) Handles btnPatternSheets.Click
        Me.Dispose()
        gsFormFlag = "frmPatterns"
        ShowForm()
    End Sub

    Private Sub btnMaterialSheets_Click(sender As Object, e As EventArgs) Handles btnMaterialSheets.Click
        Me.Dispose()
        gsFormFlag = "frmMaterials"
        ShowForm()
    End Sub

    Private Sub btnSpecSheets_Click(sender As Object, e As EventArgs) Handles btnSpecSheets.Click
        Me.Dispose()
        gsFormFlag = "frmSpecs"
        ShowForm()
    End Sub

    Private Sub btnLFL_Click(sender As Object, e As EventArgs) Handles btnLineForLine.Click
        ' Same launch sequence for RalvaNor.exe.
        If CheckIfRunning("RalvaNor.exe") = True Then
            sMsg = "Cameo Line for Line v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\RalvaNor.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\RalvaNor.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnFitGarments_Click(sender As Object, e As EventArgs) Handles btnFitGarments.Click

        ' Same launch sequence for CameoFG8.exe.
        If CheckIfRunning("CameoFG8.exe") = True Then
            sMsg = "Cameo Fit Garments v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoFG8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoFG8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnMLY_Click(sender As Object, e As EventArgs) Handles btnMLY.Click
        ' Same launch sequence for CameoLYT8.exe.
        If CheckIfRunning("CameoLYT8.exe") = True Then
            sMsg = "Cameo Marker Layout v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoLYT8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoLYT8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    ' Pattern Buttons
    Private Sub btnMTF_Click(sender As Object, e As EventArgs) Handles btnMTF.Click
        ' Same launch sequence for BelneVo.exe.
        If CheckIfRunning("BelneVo.exe") = True Then
            sMsg = "Cameo Made to Fit v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\BelneVo.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\BelneVo.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnGRD_Click(sender As Object, e As EventArgs) Handles btnGRD.Click
        ' Same launch sequence for CameoGRD8.exe.
        If CheckIfRunning("CameoGRD8.exe") = True Then
            sMsg = "Cameo Grading v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoGRD8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoGRD8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnPDS_Click(sender As Object, e As EventArgs) Handles btnPDS.Click
        ' Same launch sequence for CameoPDS8.exe.
        If CheckIfRunning("CameoPDS8.exe") = True Then
            sMsg = "Cameo Pattern Design v8  is already running."
            CustomBox(sMsg, 1)
            Exit Sub
        End If

        If System.IO.File.Exists(gsSystemPath & "\CameoPDS8.exe") = False Then Exit Sub

        Try
            Process.Start(System.IO.Path.GetFullPath(gsSystemPath & "\CameoPDS8.exe"))

            If gbShowHelp = True Then
                frmHelp.Close()
            End If

            UpdateSettings()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        Finally
            End
        End Try
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click

        ' ShowDialog is modal, so BringToFront only runs after the about box has been closed.
        frmAbout.ShowDialog()
        frmAbout.BringToFront()

    End Sub

    Private Sub lblReleaseMode_Click(sender As Object, e As EventArgs) Handles lblReleaseMode.Click

        Dim sPassword As String
        Dim iPassword As Integer

        ' The code prompt appears only while gbReleaseMode is True. When it is already False, the
        ' handler just assigns False again.
        If gbReleaseMode = True Then


            sPassword = InputBox("Enter Admin Access Code", udtGlobal.ProgramTitle)
            ' Input that is not an integer, such as "abc" or an empty reply from Cancel, fails
            ' TryParse and leaves release mode unchanged.
            If Not Integer.TryParse(sPassword, iPassword) Then
                Exit Sub
            End If

            ' Only one fixed integer falls through to clear the flag. Any other number exits with
            ' release mode unchanged.
            Select Case iPassword
                Case Is = 1961
                    ' Go on 
                Case Else
                    Exit Sub
            End Select

        End If

        gbReleaseMode = False

    End Sub
End Class
