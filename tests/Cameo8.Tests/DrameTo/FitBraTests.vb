Imports Xunit

Namespace Global.DrameTo.Tests

    ''' <summary>
    ''' The women's Bra sloper, picked in the sloper screen's style list, drafts closed pieces (no
    ''' free line end on a piece, no stray line across the pane) on the sample chart and on a bigger
    ''' one.
    ''' </summary>
    <Collection("DrameTo")>
    Public Class FitBraTests

        <Theory>
        <InlineData(False)>
        <InlineData(True)>
        Public Sub Bra_DraftsClosedBandCupAndCentrePiecesOnTheSampleAndABiggerChart(bBigChart As Boolean)
            If bBigChart Then FitStart.SaveAndLoadChart("Fit Chest 42", 42, 36, 46, 42) Else FitStart.Home(eBodyType.Women)
            Try
                My.MyProject.Forms.frmWelcome.btnFitGarments.PerformClick()
                Application.DoEvents()
                Dim frm = My.MyProject.Forms.frmWSlopers
                frm.lstMainStyles.SelectedIndex = frm.lstMainStyles.FindStringExact("Bra")
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.lstMainStyles, {EventArgs.Empty})
                Application.DoEvents()
                Assert.Equal("Bra", udtStyleText.UStyle)
                ' the upper cup (0), the band (1), the lower cup (2), the centre piece (6) and the strap (39)
                AssertClosedPieces(frm.CAD1, "Bra", 0, 1, 2, 6, 39)
                Assert.Equal(If(bBigChart, 42.0, 36.0), udtMeas.ChestCir)
                Assert.Empty(FitStart.Boxes)
            Finally
                If bBigChart Then FitStart.DropChart("Fit Chest 42")
            End Try
        End Sub

    End Class

End Namespace
