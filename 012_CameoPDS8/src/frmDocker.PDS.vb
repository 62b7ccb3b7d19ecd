''' <summary>
''' The Apply buttons of frmDocker's panels that only Pattern Design uses (011's frmDocker lays them
''' out): offset, segment, seam allowance, fold-out and grid send their panel's values to the events of
''' modDockerEvents.
''' </summary>
Partial Public Class frmDocker

    Private Sub cmdOFApply_Click(sender As Object, e As EventArgs) Handles cmdOFApply.Click
        Call OffsetEvent(iOFWidth, iOFStyle, iOFLayer, iOFColor)
    End Sub

    Private Sub cmdSGApply_Click(sender As Object, e As EventArgs) Handles cmdSGApply.Click
        Call SegmentEvent()
    End Sub

    ' 011's handler of the same button checks the allowance; the seam is drawn once it is given
    Private Sub cmdSLApplyPDS_Click(sender As Object, e As EventArgs) Handles cmdSLApply.Click
        If txtSL.Text = "" Or txtSL.Text = "0" Then Exit Sub
        Call SeamAllowanceEvent(bMitreSeam)
    End Sub

    Private Sub optFD_Click(sender As Object, e As EventArgs) Handles optFD0.Click, optFD1.Click, optFD2.Click, optFD3.Click
        iFoldDirection = CInt(CType(sender, Control).Name.Substring(5))
    End Sub

    Private Sub cmdFDApply_Click(sender As Object, e As EventArgs) Handles cmdFDApply.Click
        Call FoldOutEvent(iFoldDirection)
    End Sub

    Private Sub cmdGRApply_Click(sender As Object, e As EventArgs) Handles cmdGRApply.Click
        Call GridEvent(CDbl(txtGRHeight.Text) / udtGlobal.dUnits, CDbl(txtGRWidth.Text) / udtGlobal.dUnits, CInt(txtGRRows.Text), CInt(txtGRSts.Text))
    End Sub

End Class
