' Shows the style list and lets the user leave for the report screen, the help form or the welcome
' screen. Loading fills the viewer arrays and the list, then sets fixed column widths. Navigation
' disposes this form, stores the target form's name in gsFormFlag and calls ShowForm. In retail
' mode, the report button first writes a Viewer.DOCX and points the global report settings at it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting

Public Class frmViewer
    Private bIsLoading As Boolean = True
    Private sFileName As String = ""

    Private strSQL As String
    Private bSaveGrid As Boolean

    Private Connection As New SqlServerCe.SqlCeConnection(gsStylesData)
    Private SourceDataSet As DataSet = New DataSet()

    Private Sub frmViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            gsFormFlag = Me.Name

            LoadViewerArrays()

            LoadStyleViewerListBox()

            ' Widths are set by column index, so the list needs at least 15 columns; any error
            ' here goes to GeneralError.
            lvwStyles.Columns(0).Width = 200
            lvwStyles.Columns(1).Width = 98
            lvwStyles.Columns(2).Width = 100
            lvwStyles.Columns(3).Width = 85
            lvwStyles.Columns(4).Width = 90
            lvwStyles.Columns(5).Width = 90
            lvwStyles.Columns(6).Width = 65
            lvwStyles.Columns(7).Width = 65
            lvwStyles.Columns(8).Width = 82
            lvwStyles.Columns(9).Width = 80
            lvwStyles.Columns(10).Width = 65
            lvwStyles.Columns(11).Width = 75
            lvwStyles.Columns(12).Width = 100
            lvwStyles.Columns(13).Width = 75
            lvwStyles.Columns(14).Width = 75
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Cleared in Finally so bIsLoading ends False even when loading fails.
            bIsLoading = False
        End Try

    End Sub

    Private Sub btnReport_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btrnReport.ItemClick

        Try
            'sounds like we need to go back to the report screen, but let's set that flag now just in case it wasn't set
            gbLandscapeMode = True

            ' Outside retail mode no file is built and the report globals keep their earlier
            ' values.
            If gbRetailMode = True Then
                GetReportsFilePath("Viewer", udtFilePaths.ReportCurrPath, "")

                sFileName = udtFilePaths.ReportCurrPath & "Viewer.DOCX"

                'make report if needed
                PrintViewerRTF(sFileName)

                gsReportName = "Style Viewer"
                gsReportDocLoad = sFileName
                ' The report loads from and saves to the same Viewer.DOCX.
                gsReportDocSave = gsReportDocLoad
            End If

            ' The flag is set after Dispose; ShowForm then opens the form whose name it holds.
            Me.Dispose()
            gsFormFlag = "frmReport"
            ShowForm()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        ' Shown modeless and raised so it stays visible over this form.
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnDone_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.ItemClick
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        ShowForm()
    End Sub


End Class
