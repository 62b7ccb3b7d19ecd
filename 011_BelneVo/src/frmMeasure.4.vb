' Routes the measurement form's ribbon item clicks and button clicks to the Measure helper
' routines, so this part holds only the event wiring. Save and Done both pass bChartSaved to their
' helpers. The three photo Open buttons share one handler that passes the clicked sender and
' sPhotoPath, so one helper can tell which slot was used. The three Clear buttons share a handler
' in the same way. Help shows frmHelp and brings it to the front. The units, database and
' inch/centimetre buttons each call their own helper.
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.ItemClick
        MeasureSaveBtn(bChartSaved)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.ItemClick
        MeasureDeleteBtn()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.ItemClick
        MeasurePrintBtn()
    End Sub

    Private Sub btnReport_ItemClick(sender As Object, e As EventArgs) Handles btrnReport.ItemClick
        MeasureReportBtn()
    End Sub

    Private Sub btnOpenPhoto_Click(sender As Object, e As EventArgs) Handles btnOpen0.Click, btnOpen2.Click, btnOpen1.Click
        MeasureOpenPhotoBtns(sender, sPhotoPath)
    End Sub

    Private Sub btnClearPhoto_Click(sender As Object, e As EventArgs) Handles btnClear0.Click, btnClear2.Click, btnClear1.Click
        MeasureClearPhotoBtns(sender)
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDone.ItemClick
        MeasureDoneBtn(bChartSaved)
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnUnits_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnits.Click
        MeasureUnitsBtn()
    End Sub

    Private Sub btnDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDB.Click
        MeasureDBBtn()
    End Sub

    Private Sub btnInCm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInCM.Click
        MeasureInCmBtn()
    End Sub

    Private Sub btnCmIN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCmIn.Click
        MeasureCmInBtn()
    End Sub

End Class
