Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>
    ''' The upper garments draft whole pieces (issue 27): the front (layer 100) and back (104) are closed
    ''' outlines (shoulder, armhole, side seam, hem and neckline meet end to end, no curve a circle) and the
    ''' armhole lengths the drafts work out lie within the chart's plausible values and grow with a bigger chart.
    ''' </summary>
    <Collection("p005")>
    Public Class ChildrenUpperDraftTests

        ''' <summary>
        ''' Opens the screen from the welcome screen, checks its front and back pieces (PieceAssert) and returns
        ''' the armhole lengths (front + back).
        ''' </summary>
        Private Shared Function DraftedArmhole(ByVal sButton As String) As Double
            Dim frm As Form = ChildrenStart.OpenFromWelcome(sButton)
            PieceAssert.AssertClosedPieces(CType(frm.Controls.Find("CAD1", True)(0), CADEngine.NET.CADControl), sButton, 100, 104)
            For Each d In {gdFArmLength, gdBArmLength}
                Assert.InRange(d, udtMeas.ChestCir / 5, udtMeas.ChestCir / 3)
            Next
            Return gdFArmLength + gdBArmLength
        End Function

        <Theory>
        <InlineData("btnBlouses")>
        <InlineData("btnDresses")>
        <InlineData("btnJackets")>
        <InlineData("btnJumpsuits")>
        Public Sub UpperGarment_DraftsClosedBodicesWhoseArmholeFollowsTheChart(sButton As String)
            ChildrenStart.Boxes.Clear()
            Dim dSample As Double = DraftedArmhole(sButton)
            ChildrenStart.SaveAndLoadChart("p005 Bigger", "10", 34, 30, 36)
            Try
                Assert.True(DraftedArmhole(sButton) > dSample)
            Finally
                ChildrenStart.DropChart("p005 Bigger")
            End Try
            Assert.Empty(ChildrenStart.Boxes)
        End Sub

        <Theory>
        <InlineData("btnToddlers", "3 T")>
        <InlineData("btnInfants", "12 mo")>
        Public Sub ToddlerAndInfant_DraftClosedBodices(sButton As String, sAge As String)
            ChildrenStart.SaveAndLoadChart("p005 Little", sAge, 22, 21, 22)
            Try
                DraftedArmhole(sButton)
            Finally
                For Each f As Form In My.MyProject.Forms.frmMain.MdiChildren
                    If f.Name <> "frmWelcome" Then f.Close()
                Next
                ChildrenStart.DropChart("p005 Little")
            End Try
        End Sub

    End Class

End Namespace
