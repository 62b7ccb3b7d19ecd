Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>
    ''' The front and back sketches (gsDrawFrontCAD, gsDrawBackCAD) that a pick on a classic screen draws
    ''' beside the pattern: each part of the garment is one symbol of the drawing library, placed by its
    ''' name, once.
    ''' </summary>
    <Collection("Daywear")>
    Public Class SketchTests

        <Fact>
        Public Sub Blouses_TheTieTopIsSketchedAsTheTieBlouseFrontAndBack()
            DaywearStart.OpenForm("frmBlouses")
            lstMainStyles.SelectedIndex = lstMainStyles.FindStringExact("Tie Top")
            DispatcherTests.ClickOn(lstMainStyles)
            Assert.Equal("Tie Top", udtStyleText.UStyle)
            Assert.Equal(1, gsDrawFrontCAD.GetSymbolPlacementCount("TieBlouse"))
            Assert.Equal(1, gsDrawBackCAD.GetSymbolPlacementCount("TieBlouseBack"))
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>Blouson darts (11) at the Empire bodice length: one blouson outline, and on the dress one set of front darts.</summary>
        <Fact>
        Public Sub EmpireBlouson_IsSketchedOnceWithOneSetOfDarts()
            DaywearStart.OpenForm("frmDresses")
            Dim frmD = My.MyProject.Forms.frmDresses
            DispatcherTests.ClickOn(frmD.optBodLength3)
            DispatcherTests.ClickOn(frmD.optFDarts11)
            Try
                Assert.True(udtStyle.ULength = 3 AndAlso udtStyle.FDarts = 11, udtStyle.ULength & "/" & udtStyle.FDarts)
                Assert.Equal(1, gsDrawFrontCAD.GetSymbolPlacementCount("EmpireBlouson"))
                Assert.Equal(1, gsDrawFrontCAD.GetSymbolPlacementCount("FrontDarts"))
            Finally
                DispatcherTests.ClickOn(frmD.optFDarts0)
                DispatcherTests.ClickOn(frmD.optBodLength1)
            End Try

            DaywearStart.OpenForm("frmJumpsuits")
            Dim frmJ = My.MyProject.Forms.frmJumpsuits
            DispatcherTests.ClickOn(frmJ.optBodLength3)
            DispatcherTests.ClickOn(frmJ.optFDarts11)
            Try
                Assert.True(udtStyle.ULength = 3 AndAlso udtStyle.FDarts = 11, udtStyle.ULength & "/" & udtStyle.FDarts)
                Assert.Equal(1, gsDrawFrontCAD.GetSymbolPlacementCount("EmpireBlouson"))
                Assert.Equal(1, gsDrawBackCAD.GetSymbolPlacementCount("EmpireBlouson"))
            Finally
                DispatcherTests.ClickOn(frmJ.optFDarts0)
                DispatcherTests.ClickOn(frmJ.optBodLength1)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

        ''' <summary>
        ''' A Midriff bodice has its empire seam (fitted) and its natural waistline, each once, on the
        ''' front and back sketches.
        ''' </summary>
        <Fact>
        Public Sub MidriffBodice_IsSketchedWithItsWaistlinesOnce()
            DaywearStart.OpenForm("frmDresses")
            Dim frm = My.MyProject.Forms.frmDresses
            DispatcherTests.ClickOn(frm.optBodLength2)
            Try
                DispatcherTests.ClickOn(frm.optWaistFit2)
                Assert.True(udtStyle.ULength = 2 AndAlso udtStyle.WaistFit = 2, udtStyle.ULength & "/" & udtStyle.WaistFit)
                For Each cad In {gsDrawFrontCAD, gsDrawBackCAD}
                    Assert.Equal(1, cad.GetSymbolPlacementCount("UnfittedWaistline"))
                Next
                DispatcherTests.ClickOn(frm.optWaistFit1)
                Assert.Equal(1, udtStyle.WaistFit)
                For Each cad In {gsDrawFrontCAD, gsDrawBackCAD}
                    Assert.Equal(1, cad.GetSymbolPlacementCount("EmpireFittedWaistline"))
                    Assert.Equal(1, cad.GetSymbolPlacementCount("FittedWaistline"))
                Next
            Finally
                DispatcherTests.ClickOn(frm.optWaistFit1)
                DispatcherTests.ClickOn(frm.optBodLength1)
            End Try
            Assert.True(DaywearStart.Messages.Count = 0, String.Join(" || ", DaywearStart.Messages))
        End Sub

    End Class

End Namespace
