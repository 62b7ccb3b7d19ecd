' Opens the form named by gsFormFlag as a maximized MDI child of frmMain; an unmatched key opens
' nothing, and errors go to GeneralError.
Imports CameoLYT8.modGlobals

Module modStart

    Friend Sub ShowForm()
        Dim sProcName As String
        Dim sKey As String

        Try
            sKey = gsFormFlag

            Select Case sKey
                Case "frmWelcome"
                    ' MdiParent is set before Show so the form opens inside frmMain, not as a
                    ' separate window.
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()
                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()
            End Select
        Catch ex As Exception
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
