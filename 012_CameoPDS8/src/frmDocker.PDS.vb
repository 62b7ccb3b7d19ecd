''' <summary>
''' The Apply buttons of frmDocker's panels that only Pattern Design uses (011's frmDocker lays them
''' out; the panels it shares with Line for Line are joined in 008's frmDocker.LFL.vb): seam
''' allowance, fold-out, slash/spread, slash/pivot, dart transfer and move dart point send their
''' panel's values to the events of modDockerEvents; the direction buttons set the direction the
''' event takes.
''' </summary>
Partial Public Class frmDocker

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

    Private Sub optSSDirection_Click(sender As Object, e As EventArgs) Handles optSSDirection0.Click, optSSDirection1.Click, optSSDirection2.Click, optSSDirection3.Click
        iSlashDirection = CInt(CType(sender, Control).Tag)
    End Sub

    Private Sub cmdSSApply_Click(sender As Object, e As EventArgs) Handles cmdSSApply.Click
        Call SlashSpreadEvent(iSlashDirection)
    End Sub

    Private Sub cmdSVApply_Click(sender As Object, e As EventArgs) Handles cmdSVApply.Click
        Call SlashPivotEvent(iSlashDirection)
    End Sub

    Private Sub optDT_Click(sender As Object, e As EventArgs) Handles optDT0.Click, optDT1.Click
        iRotateDirection = CInt(CType(sender, Control).Tag)
    End Sub

    Private Sub cmdDTApply_Click(sender As Object, e As EventArgs) Handles cmdDTApply.Click
        Call DartTransferEvent(iRotateDirection)
    End Sub

    Private Sub cmdMDApply_Click(sender As Object, e As EventArgs) Handles cmdMDApply.Click
        Call MoveDartPointEvent()
    End Sub

End Class
