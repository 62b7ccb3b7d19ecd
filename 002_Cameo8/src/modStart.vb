''' <summary>
''' Opens one child window inside the main window, picked by the form name held in the shared flag
''' gsFormFlag. Callers set that flag first and then call ShowForm. Each matching case attaches the
''' form's default instance to frmMain as an MDI child and shows it, most of them maximized. Any
''' error is passed to GeneralError along with this method's name.
''' </summary>
Module modStart
    Friend Sub ShowForm()
        Try
            ' The flag is matched as an exact string. A value with no matching case shows nothing
            ' and raises no error.
            Select Case gsFormFlag
                Case "frmWelcome"
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case "frmSettings"
                    frmSettings.MdiParent = frmMain
                    frmSettings.WindowState = FormWindowState.Maximized
                    frmSettings.Show()
                Case "frmMeasure"
                    frmMeasure.MdiParent = frmMain
                    frmMeasure.WindowState = FormWindowState.Maximized
                    frmMeasure.Show()
                Case "frmClients"
                    frmClients.MdiParent = frmMain
                    frmClients.WindowState = FormWindowState.Maximized
                    frmClients.Show()
                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()
                Case "frmLicense"
                    ' The license and module windows keep the size set on the form rather than
                    ' being maximized, as do the pattern and spec setup windows below.
                    frmLicense.MdiParent = frmMain
                    frmLicense.Show()
                Case "frmLicense1"
                    frmLicense1.MdiParent = frmMain
                    frmLicense1.Show()
                Case "frmModules"
                    frmModules.MdiParent = frmMain
                    frmModules.Show()
                Case "frmStyles"
                    frmStyles.MdiParent = frmMain
                    frmStyles.WindowState = FormWindowState.Maximized
                    frmStyles.Show()
                Case "frmPatterns"
                    ' The key here is "frmPatterns" but the window opened is frmPatternSetup, so a
                    ' caller that sets the class name as the flag matches no case.
                    frmPatternSetup.MdiParent = frmMain
                    frmPatternSetup.Show()
                Case "frmMaterials"
                    frmMaterials.MdiParent = frmMain
                    frmMaterials.WindowState = FormWindowState.Maximized
                    frmMaterials.Show()
                Case "frmSpecs"
                    ' The same applies here: the key "frmSpecs" opens frmSpecSetup.
                    frmSpecSetup.MdiParent = frmMain
                    frmSpecSetup.Show()
                ' The sheets and vendors store their own name as the previous form (gsPrevFormLoadedFlag).
                Case "frmSpecSheet"
                    frmSpecSheet.MdiParent = frmMain
                    frmSpecSheet.WindowState = FormWindowState.Maximized
                    frmSpecSheet.Show()
                Case "frmSewingSpecSheet"
                    frmSewingSpecSheet.MdiParent = frmMain
                    frmSewingSpecSheet.WindowState = FormWindowState.Maximized
                    frmSewingSpecSheet.Show()
                Case "frmCosting"
                    frmCosting.MdiParent = frmMain
                    frmCosting.WindowState = FormWindowState.Maximized
                    frmCosting.Show()
                Case "frmPatternSpecSheet"
                    frmPatternSpecSheet.MdiParent = frmMain
                    frmPatternSpecSheet.WindowState = FormWindowState.Maximized
                    frmPatternSpecSheet.Show()
                Case "frmVendors"
                    frmVendors.MdiParent = frmMain
                    frmVendors.WindowState = FormWindowState.Maximized
                    frmVendors.Show()


            End Select
        Catch ex As Exception
            ' The name is read by reflection, so the error report carries "ShowForm" without a
            ' hard-coded string.
            Dim MethodName As String = Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(MethodName, ex)
        End Try
    End Sub

End Module
