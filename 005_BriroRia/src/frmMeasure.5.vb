' Routes the measure form's help item and its four buttons to separate handlers, each click
' calling one routine with no arguments and using no return value.
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        ' Show alone may leave an already open help window behind other windows, so it is also
        ' raised to the front.
        frmHelp.BringToFront()
    End Sub

    Private Sub btnUnits_Click(sender As Object, e As EventArgs) Handles btnUnits.Click
        MeasureUnitsBtn()
    End Sub

    Private Sub btnDB_Click(sender As Object, e As EventArgs) Handles btnDB.Click
        MeasureDBBtn()
    End Sub

    Private Sub btnInCm_Click(sender As Object, e As EventArgs) Handles btnInCM.Click
        MeasureInCmBtn()
    End Sub

    Private Sub btnCmIN_Click(sender As Object, e As EventArgs) Handles btnCmIn.Click
        MeasureCmInBtn()
    End Sub

End Class
