Partial Public Class frmSkirts

    ' The hem sweep buttons (Straight, Flared, Tapered), which 005's skirt drafts read (DrawSkirt flares the straight
    ' and gored skirts, CalcFrontSkirtHemline tapers the side hem). 004 links frmSkirts.Code.vb and routes the hem sweep to
    ' its activewear screen's controls, which its Skirts screen lacks; so they are joined here, in a piece only 005 compiles.
    Private Sub optHemSweep_Click(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

End Class
