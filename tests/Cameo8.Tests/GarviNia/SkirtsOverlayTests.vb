Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' Show Overlay on the Jumpsuits and the Skirts (the slopers modSloperStyles.3 places by enumGarmentTypes), and
    ''' the Skirts opened after another screen.
    ''' </summary>
    <Collection("Daywear")>
    Public Class SkirtsOverlayTests

        Private Const LAYER_SLOPER_FRONT As Integer = 197
        Private Const LAYER_SLOPER_BACK As Integer = 198

        <Fact>
        Public Sub ShowOverlay_TheJumpsuitsPantsAndTheSkirtsBackSloperLieOnTheirPieces()
            For Each sForm In {"frmJumpsuits", "frmSkirts"}
                DaywearStart.OpenForm(sForm)
                Dim tb = If(sForm = "frmSkirts", My.MyProject.Forms.frmSkirts.tbSloper, My.MyProject.Forms.frmJumpsuits.tbSloper)
                tb.PerformClick()
                Application.DoEvents()
                Try
                    Dim front = SheathOptionTests.Drawn(LAYER_SLOPER_FRONT)
                    Dim back = SheathOptionTests.Drawn(LAYER_SLOPER_BACK)
                    ' The skirt sloper within the skirt, the pants sloper below the jumpsuit's waist (Y 0), each back on its back.
                    Assert.True(front.Max(Function(e) e.Bottom) < If(sForm = "frmSkirts", SheathOptionTests.Drawn(SkirtBack).Max(Function(e) e.Bottom), 0.5F), sForm & ": the sloper lies above its piece")
                    Assert.True(back.Min(Function(e) e.Top) > SheathOptionTests.Drawn(If(sForm = "frmSkirts", SkirtBack, LAYER_UBACK)).Min(Function(e) e.Top) - 3, sForm & ": the back sloper lies below the back")
                Finally
                    If udtGlobal.ShowSloper Then tb.PerformClick()
                    Application.DoEvents()
                End Try
            Next
        End Sub

        ''' <summary>The Jumpsuits' pants sloper: the back has its waist line as the front has.</summary>
        <Fact>
        Public Sub ShowOverlay_TheJumpsuitsBackPantsSloperHasItsWaistLine()
            DaywearStart.OpenForm("frmJumpsuits")
            Dim tb = My.MyProject.Forms.frmJumpsuits.tbSloper
            tb.PerformClick()
            Application.DoEvents()
            Try
                Dim back = SheathOptionTests.Drawn(LAYER_SLOPER_BACK)
                ' The waist line runs across from centre back to the side waist, level with the tops of its seams.
                Dim dWaist As Single = back.Where(Function(e) e.Width < 1).Max(Function(e) e.Bottom)
                Assert.True(back.Any(Function(e) e.Height < 0.01 AndAlso e.Width > 3 AndAlso e.Bottom > dWaist - 0.01), "the back sloper has no waist line")
            Finally
                If udtGlobal.ShowSloper Then tb.PerformClick()
                Application.DoEvents()
            End Try
        End Sub

        <Fact>
        Public Sub Skirts_AfterTopsTheBacksHemAllowanceEndsAtCentreBack()
            For Each btn In {My.MyProject.Forms.frmWelcome.btnBlouses, My.MyProject.Forms.frmWelcome.btnSkirts}
                DaywearStart.OpenForm("frmWelcome")
                btn.PerformClick()
                Application.DoEvents()
            Next
            ' No line of the back runs past its centre back seam (its leftmost upright).
            Dim back = SheathOptionTests.Drawn(SkirtBack)
            Dim dCb As Single = back.Where(Function(e) e.Width = 0).Min(Function(e) e.Left)
            Dim dAllowance As Single = back.Where(Function(e) e.Height = 0 AndAlso e.Width > 1).Min(Function(e) e.Left)
            Assert.True(dAllowance >= dCb - 0.01, String.Format("the hem allowance runs {0:F3} past centre back", dCb - dAllowance))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
