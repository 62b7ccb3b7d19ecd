Imports Xunit

Namespace Global.GarviNia.Tests

    ''' <summary>Rules the drafts rest on: where the knit pants' grain lines and the back side waist fall.</summary>
    <Collection("Daywear")>
    Public Class DraftRulesTests

        <Fact>
        Public Sub KnitPants_WithStretchTheGrainLinesRunDownTheMiddleOfTheLegs()
            DaywearStart.Start()
            Dim dReduction As Double = udtSetting.StretchReduction
            Try
                udtSetting.StretchReduction = 0.9
                Dim CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch As Point2d
                Dim FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt As Double
                GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt,
                                      FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
                ' The grain lines are drawn at FSideHip.X + FGrain and BSideHip.X - BGrain.
                Assert.Equal((FSideHip.X + CrotchPt.X) / 2, FSideHip.X + FGrain, 6)
                Assert.Equal((BSideHip.X + BCrotchPt.X) / 2, BSideHip.X - BGrain, 6)
            Finally
                udtSetting.StretchReduction = dReduction
            End Try
        End Sub

        <Fact>
        Public Sub FittedWaist_TheBackSideWaistFollowsTheBackTorsoDarts()
            DaywearStart.Start()
            Dim iType As Integer = giGarmentType, iFit As Integer = udtStyle.WaistFit
            Dim iFDarts As Integer = udtStyle.FDarts, iBDarts As Integer = udtStyle.NumBTorsoDarts
            Try
                giGarmentType = 14
                udtStyle.WaistFit = 1
                Dim BSideWaist As Point2d
                ' Front darts but no back torso darts: the back side waist is at the waist.
                udtStyle.FDarts = 1 : udtStyle.NumBTorsoDarts = 0
                GetBackSideWaist(9, 7, 10, BSideWaist)
                Assert.Equal(-(gdBodyWidth - 7), BSideWaist.X, 6)
                ' Back torso darts and no front darts: it is at the hip.
                udtStyle.FDarts = 0 : udtStyle.NumBTorsoDarts = 1
                GetBackSideWaist(9, 7, 10, BSideWaist)
                Assert.Equal(-(gdBodyWidth - (10 - 0.75)), BSideWaist.X, 6)
            Finally
                giGarmentType = iType : udtStyle.WaistFit = iFit
                udtStyle.FDarts = iFDarts : udtStyle.NumBTorsoDarts = iBDarts
            End Try
        End Sub

        <Fact>
        Public Sub OpenSquareNeckline_TheCentreFrontPointsRiseByTheBustCupAdjustment()
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Dim iNeck As Integer = udtStyle.FNeckline, iClosure As Integer = udtStyle.UClosure
            Dim dCup As Double = udtSetting.BustCupAdj
            Try
                udtStyle.FNeckline = 47 : udtStyle.UClosure = 0
                udtSetting.BustCupAdj = 0.375
                modNecklineFrontStyles.DrawFrontOpenSquareNeckline(gdpFNeckPt, 100, colUFront)
                ' The centre-front neck point of neckline 47 is at Cf - 0.5, without the cup.
                Assert.Equal(udtMeas.Cf - 0.5 + 0.375 * 2 - (udtSetting.ButtonWidth + 1) - udtSetting.FNeckDepth, gdpCfWaistPt.Y, 6)
            Finally
                udtStyle.FNeckline = iNeck : udtStyle.UClosure = iClosure
                udtSetting.BustCupAdj = dCup
            End Try
        End Sub

        <Fact>
        Public Sub RightFrontScoopCorner_TheNeckLengthIsTheDrawnLengthWhateverWasStoredBefore()
            DaywearStart.OpenForm("frmWelcome")
            My.MyProject.Forms.frmWelcome.btnToddlers.PerformClick()
            Application.DoEvents()
            Dim iNeck As Integer = udtStyle.FNeckline, dLength As Double = gdFNeckLength
            Dim FNeckPt As Point2d = gdpFNeckPt
            Try
                udtStyle.FNeckline = 58
                gdFNeckLength = 0
                Dim iCount As Integer = DaywearStart.EntityCount(CAD1)
                modNecklineShapesFront.DrawRightFrontNeckline(0, 0)
                Dim dFirst As Double = gdFNeckLength
                ' The scoop and the two lines through the corner stay up at the neck, none runs
                ' down below the centre-front neck point.
                Dim CfNeckPt As Point2d
                GetCfNeckPoint(CfNeckPt)
                Assert.True(DaywearStart.Entities(CAD1).Skip(iCount).All(Function(e) e.YLL > CfNeckPt.Y - 0.1))
                gdpFNeckPt = FNeckPt
                gdFNeckLength = 50
                modNecklineShapesFront.DrawRightFrontNeckline(0, 0)
                Assert.Equal(dFirst, gdFNeckLength, 6)
            Finally
                udtStyle.FNeckline = iNeck : gdFNeckLength = dLength : gdpFNeckPt = FNeckPt
            End Try
        End Sub

        ''' <summary>
        ''' The turn, in radians, of the band's back neck line (from the neck point, gdBNeckLength long) off the line
        ''' from the centre front neck at the extension through the neck point.
        ''' </summary>
        Private Shared Function BandBackNeckTurn(cad As CADEngine.NET.CADControl) As Double
            Dim dFExt, dBExt As Double
            GetExtensions(dFExt, dBExt)
            Dim dx0 As Double = gdpFNeckPt.X - dFExt, dy0 As Double = gdpFNeckPt.Y - (udtMeas.Cf - udtSetting.FNeckDepth)
            Dim lHandle As Long
            Dim bOK As Boolean = cad.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double
                If cad.GetKind(lHandle) = 1 AndAlso cad.GetPoint(lHandle, 0, x0, y0) AndAlso cad.GetPoint(lHandle, 1, x1, y1) Then
                    ' A piece's outline may hold the line either way round.
                    If Math.Abs(x1 - gdpFNeckPt.X) < 0.0001 AndAlso Math.Abs(y1 - gdpFNeckPt.Y) < 0.0001 Then
                        x1 = x0 : y1 = y0
                    ElseIf Math.Abs(x0 - gdpFNeckPt.X) >= 0.0001 OrElse Math.Abs(y0 - gdpFNeckPt.Y) >= 0.0001 Then
                        x1 = Double.NaN
                    End If
                    x1 -= gdpFNeckPt.X : y1 -= gdpFNeckPt.Y
                    If Math.Abs(Math.Sqrt(x1 ^ 2 + y1 ^ 2) - gdBNeckLength) < 0.0001 Then Return Math.Atan2(dx0 * y1 - dy0 * x1, dx0 * x1 + dy0 * y1)
                End If
                bOK = cad.NextValid(lHandle)
            End While
            Return Double.NaN
        End Function

        ''' <summary>
        ''' The band neckline and its facing have no roll: after a Shelley neckline (whose roll is -0.5) their back
        ''' neck line still runs straight on from the centre front neck through the neck point.
        ''' </summary>
        <Fact>
        Public Sub BandNeckline_TheBackNeckTakesNoRollLeftByAShelleyNeckline()
            DaywearStart.OpenForm("frmJackets")
            gActiveCAD = CAD1
            Try
                CAD1.ClearDrawing()
                modShawlCollars.ShelleyNeckline(0, 100, colUFront)
                CAD1.ClearDrawing()
                modShawlCollars.BandNeckline(udtSetting.FinLength, 0)
                Assert.Equal(0.0, BandBackNeckTurn(CAD1), 4)
                modShawlCollars.ShelleyNecklineFacing()
                CAD1.ClearDrawing()
                modShawlCollars.BandNeckFacing()
                Assert.Equal(0.0, BandBackNeckTurn(CAD1), 4)
            Finally
                CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>
        ''' The band neckline's facing (layer 129) with the Round Front hem: its round front corner (the facing's arcs) sits at
        ''' the facing's end, the hem FinLength below the neck line's zero, where the hem line it joins starts, not up by the zero.
        ''' </summary>
        <Fact>
        Public Sub BandNeckFacing_TheRoundFrontTurnsItsCornerAtTheHem()
            DaywearStart.OpenForm("frmJackets")
            gActiveCAD = CAD1
            Dim iHemShape As Integer = udtStyle.HemShape
            Try
                udtStyle.HemShape = 6
                CAD1.ClearDrawing()
                modShawlCollars.BandNeckFacing()
                Dim iArcs As Integer = 0
                For Each e In DaywearStart.Entities(CAD1).Where(Function(x) x.Layer = 129 AndAlso x.Kind = KIND_ARC)
                    iArcs += 1
                    Assert.InRange(e.YLL, -udtSetting.FinLength - 1, -udtSetting.FinLength + 0.5)
                    Assert.InRange(e.YUR, -udtSetting.FinLength + 2, -udtSetting.FinLength + 4)
                Next
                Assert.True(iArcs > 0)
            Finally
                udtStyle.HemShape = iHemShape
                CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>How far the waist of a yoke piece (its lines and arcs on the layer) rises at the side above the centre waist.</summary>
        Private Shared Function YokeWaistRise(lLayer As Long) As Double
            Dim dMinY As Double = Double.MaxValue, dMaxY As Double = Double.MinValue
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                Dim k As Long = CAD1.GetKind(lHandle)
                If CAD1.GetLayer(lHandle) = lLayer AndAlso (k = 1 OrElse k = 8) Then
                    For i = 0 To 2
                        Dim x, y As Double
                        If CAD1.GetPoint(lHandle, i, x, y) Then dMinY = Math.Min(dMinY, y) : dMaxY = Math.Max(dMaxY, y)
                    Next
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            ' The centre edge runs the yoke depth down from the waist to the lowest point.
            Return dMaxY - (dMinY + udtSetting.LYokeDepth)
        End Function

        ''' <summary>
        ''' The yoked pants' back yoke and facing (layer 132) closes the back dart: with the back dart placed and as long
        ''' as the front's, its waist rises at the side as the front yoke's (131) does, and with a back dart twice as long
        ''' (half the angle) about half as much.
        ''' </summary>
        <Fact>
        Public Sub YokedPants_TheBackYokeClosesTheBackDart()
            DaywearStart.OpenForm("frmPants")
            gActiveCAD = CAD1
            Dim dSeam As Double = udtSetting.SeamAll, dPos As Double = udtSetting.BDartPosition, dLength As Double = udtSetting.LBDartLength
            Try
                udtSetting.SeamAll = 0
                udtSetting.BDartPosition = udtSetting.FDartPosition
                udtSetting.LBDartLength = udtSetting.LFDartLength
                CAD1.ClearDrawing()
                StraightDartedYokePantFront()
                StraightDartedYokePantBack()
                Dim dFront As Double = YokeWaistRise(131)
                Assert.True(dFront > 0.25, dFront.ToString())
                Assert.InRange(YokeWaistRise(132), dFront - 0.05, dFront + 0.05)
                udtSetting.LBDartLength = 2 * udtSetting.LFDartLength
                CAD1.ClearDrawing()
                StraightDartedYokePantFront()
                StraightDartedYokePantBack()
                Assert.InRange(YokeWaistRise(132), 0.4 * dFront, 0.6 * dFront)
            Finally
                udtSetting.SeamAll = dSeam : udtSetting.BDartPosition = dPos : udtSetting.LBDartLength = dLength
                CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>The lines (kind 1) on a layer of CAD1: their end points and colour (r,g,b).</summary>
        Private Shared Function LinesOn(lLayer As Long) As List(Of (X0 As Double, Y0 As Double, X1 As Double, Y1 As Double, RGB As String))
            Dim lst As New List(Of (X0 As Double, Y0 As Double, X1 As Double, Y1 As Double, RGB As String))
            Dim lHandle As Long
            Dim bOK As Boolean = CAD1.FirstValid(lHandle)
            While bOK
                Dim x0, y0, x1, y1 As Double, r, g, b As Long
                If CAD1.GetKind(lHandle) = 1 AndAlso CAD1.GetLayer(lHandle) = lLayer AndAlso CAD1.GetPoint(lHandle, 0, x0, y0) AndAlso CAD1.GetPoint(lHandle, 1, x1, y1) Then
                    CAD1.GetColorRGB(lHandle, r, g, b)
                    lst.Add((x0, y0, x1, y1, r & "," & g & "," & b))
                End If
                bOK = CAD1.NextValid(lHandle)
            End While
            Return lst
        End Function

        ''' <summary>
        ''' The cross panel sheath front drafted after another routine of its module (the action pleat back): the front
        ''' panel's shoulder runs from the neck point along the shoulder, half its length plus the dart position.
        ''' </summary>
        <Fact>
        Public Sub CrossPanelSheathFront_ThePanelShoulderRunsAlongTheShoulderAfterAnotherRoutine()
            DaywearStart.OpenForm("frmSheaths")
            gActiveCAD = CAD1
            Dim dLength As Double = udtSetting.ShoulderLength
            Try
                udtSetting.ShoulderLength = 0
                CAD1.ClearDrawing()
                modSheathScrubs.SheathActionPleatBack()
                CAD1.ClearDrawing()
                modSheathScrubs.SheathCrossPanelFront()
                Dim Nk As Point2d = gdpFNeckPt, Sh As Point2d = gdpFShldPt
                Dim dAlong As Double = (LINELENGTH(Nk, Sh) / 2 + udtSetting.ShoulderDartPos) / LINELENGTH(Nk, Sh)
                Dim sPanel As String = Math.Round(Nk.X + (Sh.X - Nk.X) * dAlong, 4) & "," & Math.Round(Nk.Y + (Sh.Y - Nk.Y) * dAlong, 4)
                Dim sNeck As String = Math.Round(Nk.X, 4) & "," & Math.Round(Nk.Y, 4)
                Assert.True(LinesOn(100).Any(Function(l) {Math.Round(l.X0, 4) & "," & Math.Round(l.Y0, 4), Math.Round(l.X1, 4) & "," & Math.Round(l.Y1, 4)}.OrderBy(Function(s) s).SequenceEqual({sNeck, sPanel}.OrderBy(Function(s) s))), "no line " & sNeck & " - " & sPanel)
            Finally
                udtSetting.ShoulderLength = dLength
                CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>
        ''' The skort side panel (straight wrap, seam allowance, no front waist darts): the hem allowance line at the skort hem
        ''' (the marking starting left of the side) ends in the same place whether the darted culottes' front or back ran before.
        ''' </summary>
        <Fact>
        Public Sub SkortSidePanelWithNoFrontDarts_TheHemAllowanceEndsAloneOfTheRoutineBefore()
            DaywearStart.OpenForm("frmPants")
            gActiveCAD = CAD1
            Dim iDarts As Integer = udtStyle.NumFWaistDarts, iWrap As Integer = udtStyle.SkirtWrapShape, dSeam As Double = udtSetting.SeamAll
            Dim HemAllowanceEnd = Function(before As Action)
                                      CAD1.ClearDrawing()
                                      before()
                                      CAD1.ClearDrawing()
                                      modCulottes.SkortFrontPanel()
                                      Return LinesOn(111).Where(Function(l) l.RGB = "0,0,0" AndAlso l.Y0 = l.Y1 AndAlso Math.Abs(l.X1 - l.X0) > 0.3).
                                          OrderBy(Function(l) Math.Min(l.X0, l.X1)).Select(Function(l) Math.Max(l.X0, l.X1)).First()
                                  End Function
            Try
                udtStyle.NumFWaistDarts = 0 : udtStyle.SkirtWrapShape = 1 : udtSetting.SeamAll = 0.625
                Assert.Equal(HemAllowanceEnd(AddressOf modCulottes.DartedCulottes), HemAllowanceEnd(AddressOf modCulottes.DartedCulottesBack), 4)
            Finally
                udtStyle.NumFWaistDarts = iDarts : udtStyle.SkirtWrapShape = iWrap : udtSetting.SeamAll = dSeam
                CAD1.ClearDrawing()
            End Try
        End Sub

        ''' <summary>
        ''' The side placket back skirt with the V-Center hem (4) and a hem treatment: the hem across the underlap is cut in
        ''' the back's colour, as the front's is with a treated hem, not drawn as a hemline marking.
        ''' </summary>
        <Fact>
        Public Sub SidePlacketBackSkirt_ATreatedVCenterHemIsCutAcrossTheUnderlap()
            DaywearStart.OpenForm("frmSheaths")
            gActiveCAD = CAD1
            Dim sStyle As String = udtStyleText.UStyle, iShape As Integer = udtStyle.HemShape, iHem As Integer = udtStyle.HemlineTreatment
            Try
                udtStyleText.UStyle = "Side Placket" : udtStyle.HemShape = 4 : udtStyle.HemlineTreatment = 1
                CAD1.ClearDrawing()
                modSheathSkirts.SheathStraightSkirtBack(gdpBSideWaist, 104, colUBack)
                Dim dWidth As Double = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
                Assert.Equal({colUBack.R & "," & colUBack.G & "," & colUBack.B},
                             LinesOn(104).Where(Function(l) Math.Abs(l.Y1 - l.Y0) < 0.0001 AndAlso Math.Abs(Math.Abs(l.X1 - l.X0) - dWidth) < 0.0001).Select(Function(l) l.RGB))
            Finally
                udtStyleText.UStyle = sStyle : udtStyle.HemShape = iShape : udtStyle.HemlineTreatment = iHem
                CAD1.ClearDrawing()
            End Try
        End Sub

    End Class

End Namespace
