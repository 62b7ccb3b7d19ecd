Partial Public Class frmDresses
    ''' <summary>
    ''' 007's bodice-length and yoke-seam routines set the midriff buttons for dresses (EnableMidriffStyles), which this
    ''' screen lacks: the array takes hidden buttons, as the Tops screen's train buttons.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        For i As Integer = 1 To 4
            MidriffBtns(i) = NewKnitOption(optBodLength1, "optMidriffStyle" & i, i, "", 108)
            MidriffBtns(i).Visible = False
        Next
        MyBase.OnLoad(e)
        SetKnitScreenOptions()
    End Sub
End Class
