Partial Public Class frmSkirts

    ' The hem sweep buttons (Straight, Flared, Tapered), which the skirt drafts read (005's DrawSkirt, also 013's, flares the
    ' straight and gored skirts, CalcFrontSkirtHemline tapers the side hem; 007's knit skirts taper the side hem). 005 compiles
    ' it; 004, 007 and 013 link it.
    Private Sub optHemSweep_Click(sender As Object, e As EventArgs) Handles optHemSweep1.Click, optHemSweep2.Click, optHemSweep3.Click
        If bIsLoading Then Return
        SetStyleFromControl(CType(sender, DevExpress.XtraEditors.CheckEdit))
    End Sub

End Class
