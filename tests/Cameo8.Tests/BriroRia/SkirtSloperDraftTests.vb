Imports Xunit

Namespace Global.BriroRia.Tests

    ''' <summary>A known piece drafted through the geometry module: the skirt sloper of the slopers screen.</summary>
    <Collection("BriroRia")>
    Public Class SkirtSloperDraftTests

        <Fact>
        Public Sub SkirtSloper_SideSeamDropLengthensTheWaistAndEasesTheDarts()
            ChildrenStart.OpenGarmentForm("frmSlopers")
            Dim oldMeas = udtMeas, oldShell = udtShell, iOldType = giGarmentType, dOldWidth = gdBodyWidth
            Try
                giGarmentType = 8
                udtMeas.HipCir = 28 : udtMeas.WaistCir = 22
                udtShell.LowWaist = 0 : udtShell.WaistEase = 1 : udtShell.HipEase = 2 : udtShell.SsMove = 0
                udtShell.FinLength = 20 : udtShell.HipDepth = 6
                udtShell.FDartPosition = 3 : udtShell.BDartPosition = 3
                udtShell.NumFWaistDarts = 1 : udtShell.NumBWaistDarts = 1
                udtShell.CfDrop = 0 : udtShell.CbDrop = 0 : udtShell.SsDrop = 0.5
                gdBodyWidth = 20
                Dim Cf, Cb, FSideWaist, BSideWaist, FSideHip, BSideHip As modStructures.Point2d
                Dim FCwd, BCwd, FWaist, BWaist, FDart, BDart As Double
                GetSkirtSloperDimensions(Cf, Cb, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

                ' Quarter hip (28 + 2) / 4 = 7.5, six below the waist line at the finished length 20.
                Assert.Equal(-7.5, FSideHip.X, 6)
                Assert.Equal(14.0, FSideHip.Y, 6)
                ' The side waist sits the side dart (3.5 * 0.4 / 2 = 0.7) inside the hip, at (-6.8, 20), and the
                ' drop moves it 0.5 down the side seam towards the hip: (-6.8 - 0.5 * 0.7 / 6.0407, 20 - 0.5 * 6 / 6.0407).
                Assert.Equal(-6.858, FSideWaist.X, 3)
                Assert.Equal(19.503, FSideWaist.Y, 3)
                Assert.Equal(-13.142, BSideWaist.X, 3)
                ' Each half waist line grows from 6.8 to 6.8759, so the waist grows by 4 * 0.0759 and the
                ' darts are taken again from the smaller hip-waist difference.
                Assert.Equal(22.304, udtShell.LowWaist, 3)
                Assert.Equal(1.004, FDart, 3)
                Assert.Equal(1.004, BDart, 3)
            Finally
                udtMeas = oldMeas : udtShell = oldShell : giGarmentType = iOldType : gdBodyWidth = dOldWidth
            End Try
        End Sub

    End Class

End Namespace
