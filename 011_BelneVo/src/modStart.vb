''' <summary>
''' Shows one child form inside frmMain, picked by the name held in gsFormFlag. Each case makes that
''' form an MDI child, maximizes it and then shows it. A name that matches no case shows nothing and
''' raises no error.
''' </summary>
Module modStart
    Friend Sub ShowForm()

        Try
            Select Case gsFormFlag
                Case "frmWelcome"
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case "frmMeasure"
                    frmMeasure.MdiParent = frmMain
                    frmMeasure.WindowState = FormWindowState.Maximized
                    frmMeasure.Show()
                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()
            End Select
        Catch ex As Exception
            ' GetCurrentMethod supplies this procedure's name, which GeneralError reports along
            ' with the exception.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

End Module
