' Draws front pattern pieces for sheath dress styles and a belt piece: a front with stitched
' pleats, a front with an inset yoke, and a belted front with a flared side seam. Each piece is
' built from measurement and setting records as 2D points, which drawing helpers turn into lines,
' arcs, markings, seams and labels on CAD layers. The front routines share one order: pick a
' layer, fetch lengths and chest, waist and hip widths, compute neck, shoulder and armhole points,
' draw the outline, then add seams and labels. All working points are module-level, so values
' persist between calls, and DiamondBelt reads FChest left by an earlier front routine.
Option Explicit On

Module modSheathsPleated

    ''' <summary>
    ''' Receives the result of gActiveCAD.Last in DiamondBelt and decides whether the mirror-line
    ''' data is attached.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim CfNeckPt As modStructures.Point2d, SideFrontFinLength As Double, SideBackFinLength As Double, FrontFinLength As Double, BackFinLength As Double
    Dim FUDartPoint As modStructures.Point2d, FSideHem As modStructures.Point2d, FLDartPoint As modStructures.Point2d, FArmDepth As modStructures.Point2d, ArmscyeTop As modStructures.Point2d, ArmscyeBottom As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d, ShoulderRight As modStructures.Point2d, NeckPt As modStructures.Point2d, ShoulderPt As modStructures.Point2d, LArmMid As modStructures.Point2d, UarmMid As modStructures.Point2d
    Dim SideDartAngle As Double, SideDartCenter As modStructures.Point2d, SideDartPt As modStructures.Point2d, SideTop As modStructures.Point2d, SideBottom As modStructures.Point2d, BChest As Double
    Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Module-level, so every routine overwrites these; FChest in particular is read by DiamondBelt
    ''' without being set there.
    ''' </summary>
    Dim FChest As Double, Depth As Double, FWaist As Double, FSideWaist As modStructures.Point2d, LegLength As Double, P0 As modStructures.Point2d, FHip As Double, BHip As Double
    Dim dAngle As Double, BustAdj As Double, BWaist As Double, HemAllowance As Double, FExtension As Double, BExtension As Double
    Dim iLayerNum As Integer, colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' Draws a front whose center section has two stitched pleats out to a fold edge. The neck and
    ''' shoulder are handled by the shared helpers, and the side seam and skirt come from the sheath
    ''' side seam and skirt helpers.
    ''' </summary>
    Friend Sub SheathStitchedPleatsFront()
        Dim c As Double, a As Double, b As Double
        Try
            b = udtMeas.Cb

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetHemAllowance(HemAllowance)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, _
                                   SideBackFinLength)
            Call GetFrontDartPoint(FUDartPoint, dpP0)

            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)

            ' The next three lines cancel Cf out: Depth ends at Cb/2 - 0.625, so Cb = 16 gives 15
            ' inches of Cb × ½ = 8, minus 0.625, or 7.375.
            Depth = udtMeas.Cf / 3 * 2

            c = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (c - 0.375) ' Subtract out the difference from 5/8's of shoulder length and page coordinates

            dpP0.X = -FChest
            dpP0.Y = Depth

            ' Hip-width point at hem level; together with the chest point at Depth it gives the
            ' line that Locate measures the arm drop along.
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            ' WaistFit 2 keeps the side waist straight under the armhole point; any other value
            ' sets it 0.75 inside the hip width, so FHip = 10 puts it at X = -9.25.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If

            FArmDepth.Y = FArmDepth.Y + 0.5 'add 1/2 inch for armscye seam above hip dart
            FSideWaist.Y = 0 'waist to 0,0. all waist dart calculations based on this point
            ' Side seam length is measured after the half-inch raise but before the bust lift on
            ' the next lines, so BustAdj does not change it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Top edge height of the pleated panel, raised by twice the bust adjustment to match
            ' the armhole lift; Cf = 30 and BustAdj = 0.5 give 28.
            a = udtMeas.Cf - 3 + BustAdj * 2

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' Right (fold) edge of the panel at 2.5 pleat widths. It leaves room for the two
            ' pleats and their 1-inch spacers marked below; for example PleatWidth 2 gives 5.
            b = udtSetting.PleatWidth * 2.5
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'draw shoulderline
            dpP1.X = NeckPt.X + 1
            dpP1.Y = a
            Call AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1)

            ' Left edge of the pleat panel, one inch right of the neck point and at the panel top.
            CfNeckPt.X = NeckPt.X + 1
            CfNeckPt.Y = a

            dpP1.X = b
            dpP1.Y = a
            Call AddLineBP(CfNeckPt, dpP1)

            'draw right sideseam to waist
            dpP0.X = b
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = dpP0.X
            dpP1.Y = a
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = b - 0.125 'place on fold text
            dpP0.Y = a / 2
            Call DrawPlaceOnFoldText(dpP0, gdRAngle)

            dpP0.X = 0
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = b
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            Call DrawHemline(dpP0, dpP1)

            ' Pleat markings run from the panel top down to one inch above the upper dart point.
            ' Open circles mark fold lines, and filled circles mark pleat centers. With PleatWidth
            ' 2 the lines sit at CfNeckPt.X + 0, 1, 2, 3, 4, 5 and 6, so each pleat is 2 wide and
            ' a 1-inch gap separates them.
            dpP1.X = CfNeckPt.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawMarkings(CfNeckPt, dpP1)
            Call CircleMarking(CfNeckPt)
            Call CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth / 2
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawPleatCenter(dpP0, dpP1)
            Call FilledCircleMarking(dpP0)
            Call FilledCircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawMarkings(dpP0, dpP1)
            Call CircleMarking(dpP0)
            Call CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth + 1
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawMarkings(dpP0, dpP1)
            Call CircleMarking(dpP0)
            Call CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth + 1 + udtSetting.PleatWidth / 2
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawPleatCenter(dpP0, dpP1)
            Call FilledCircleMarking(dpP0)
            Call FilledCircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth + 1 + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawMarkings(dpP0, dpP1)
            Call CircleMarking(dpP0)
            Call CircleMarking(dpP1)

            dpP0.X = CfNeckPt.X + udtSetting.PleatWidth + 2 + udtSetting.PleatWidth
            dpP0.Y = CfNeckPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call DrawMarkings(dpP0, dpP1)
            Call CircleMarking(dpP0)
            Call CircleMarking(dpP1)

            ' Filled circles on the fold edge at the same top and bottom heights, for matching the
            ' pleat end points.
            dpP0.X = b
            dpP0.Y = a
            dpP1.X = dpP0.X
            dpP1.Y = FUDartPoint.Y - 1
            Call FilledCircleMarking(dpP0)
            Call FilledCircleMarking(dpP1)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Waist darts are added only when the style asks for at least one front torso dart.
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' With a seam allowance set, the hem allowance and the fold-edge seam extension are
            ' drawn by hand here before AddSeams offsets the rest of layer 100.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
                dpP1.X = b + udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = b + udtSetting.SeamAll
                dpP0.Y = FrontFinLength - udtSetting.CfExtension
                dpP1.X = b + udtSetting.SeamAll
                dpP1.Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = FUDartPoint.X - 1
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws a front with a yoke seam across the upper chest. The side bust dart is closed by
    ''' rotating the armhole and shoulder points about the upper dart point, which moves that
    ''' shaping into a shoulder dart. The yoke goes on its own layer and is moved apart at the end.
    ''' </summary>
    Friend Sub InsetYokeSheathFront()
        'yoke seam across front, front waist dart
        '4 front bust shape darts around armscye - center front dart, side bust dart (for shirt style set up front neck area for clo set)
        'straps at underarm point
        Try
            Call GetLayer(iLayerNum, colLayerColor, 9)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, _
                                   SideBackFinLength)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetExtensions(FExtension, BExtension)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            ' Computes the side bust dart legs, side waist and arm depth. The angle between the
            ' two dart legs is the amount each upper point is rotated by below.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' The component flag is switched to 7 only for the yoke neckline on layer 131 and
            ' restored right after, so later drawing sees the caller's flag.
            giTempComponentFlag = giComponentFlag
            giComponentFlag = 7
            Call DrawNecklineFront(0, FUDartPoint.Y - 2, BustAdj, 131, colYFront)
            giComponentFlag = giTempComponentFlag

            Call GetLayer(iLayerNum, colLayerColor, 9)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'locate point
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' Shoulder dart position is half the shoulder length plus the dart offset setting, so
            ' a 5-inch shoulder with offset 0.5 puts it 3 inches from the neck.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each following pair keeps a point's distance from the upper dart point and turns it
            ' through the side dart angle, closing the side dart into the shoulder.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The upper armhole point is set to the same rotated position as the lower one, so
            ' both armhole points coincide.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            ' The rotated copy goes into ShoulderLeft while ShoulderRight keeps its unrotated
            ' place. The two become the legs of the shoulder dart drawn to the upper dart point.
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Call AddLineBP(NeckPt, ShoulderRight)
            Call AddLineBP(ShoulderRight, FUDartPoint)

            ' Yoke seam runs from center front, 2 inches above the upper dart point, out to the
            ' dart point. A rectangle marks its center-front end and a circle marks its dart end.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 2

            Call AddLineBP(dpP0, FUDartPoint)
            Call CircleMarking(FUDartPoint)
            Call RectangleMarking(dpP0)

            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' The lower front's center edge is pushed out by twice the yoke gathers setting, so
            ' gathers 1 moves it to X = 2 to give fullness to gather into the yoke.
            CfNeckPt.X = udtSetting.YokeGathers * 2
            CfNeckPt.Y = FUDartPoint.Y - 2
            Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, 100, colUFront)

            Call AddLineBP(FUDartPoint, CfNeckPt)
            Call CircleMarking(FUDartPoint)
            Call RectangleMarking(CfNeckPt)
            Call DrawFrontShoulderLine(ShoulderLeft, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Shoulder length adds the two segments on either side of the dart and leaves out the
            ' dart opening.
            gdFShLth = LINELENGTH(NeckPt, ShoulderRight) + LINELENGTH(ShoulderLeft, ShoulderPt)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            Call AddLineBP(ShoulderLeft, FUDartPoint)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(100, colUFront, True)
            End If

            ' Place-on-fold text is added only for closure types 0 and 5.
            If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                dpP0.X = CfNeckPt.X - 0.125  'place on fold text
                dpP0.Y = FUDartPoint.Y - 4
                Call DrawPlaceOnFoldText(dpP0, gdRAngle)
            End If

            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = Depth + 2
            gsPieceName = "Yoke"
            Call DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(131, colYFront, True)
            End If

            ' Moves the yoke layer 131 off by (5, 5) so it does not overlap the front.
            dpP0.X = 5
            dpP0.Y = 5
            Call SeparatePieces(131, dpP0)
        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the sheath front from the bodice helpers. The side seam is then swung outward by the
    ''' hem flare and carried down to the hem, with a curved hemline.
    ''' </summary>
    Friend Sub SheathBeltedFront()

        Try
            '---------------------------------------------------------------------------------------
            ' Procedure		: SheathBeltedFront
            ' DateTime	    : 04/06/2007 10:35
            ' Comments      : This draws the front from the Bodice component DrawFrontBodice
            '               : makes modification for a sheath (no front seam or dart)
            '               : and connects to the original side seam and front width
            ' Modifications : Created from Bodice front drawing and original straight skirt side seam
            '               : ammended by extending the sides to the knee line
            '---------------------------------------------------------------------------------------

            ' Make necessary global variable assignments.
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' Fin length is stored negative because the waist sits at Y = 0 and the hem lies below
            ' it; the back uses the same value.
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = FrontFinLength
            HemAllowance = udtSetting.HemWidth

            Depth = udtMeas.Cf / 3 * 2

            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' Draw front neckline.
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            ' Draw basic armhole for sheath front.
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            Call DrawBustPt()  'no changes to center and side front points or sideseam and dart - only to shoulder, armscye and hemline

            ' Draw shoulderline.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Draw armhole and adjustment to shoulderline.
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'choose the maximum of hemline. 
            'warn in the FitSheath suggestion program
            'NEED FLARE OUT OF IDULAR OR WOULD HAVE REAR CROSSOVER INSTEAD OF OPENING

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf

            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            ' Side waist directly under the arm depth point; its distance to the upper dart point
            ' is the radius used for both rotations below.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            ' P0 is the side waist turned back through the side dart angle and is used only to
            ' measure the side seam length before the flare is applied.
            Call LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            ' Turning the same point through the flare angle gives the flared side seam direction.
            ' Because FrontFinLength is negative, the Locate distance is seam length plus fin
            ' length, so 8 plus 22 puts the side hem 30 along that line.
            Call LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)  'side hem
            Call Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem) 'fSideHem is centerfront point of hem
            Call AddLineBP(FArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            ' Arc length is measured from a point at the global center-front hem X on the
            ' fin-length level, through center front at the hem, to the side hem. The hemline
            ' extension is then added to it.
            dpP0.X = gdpCfHem.X
            dpP0.Y = FrontFinLength

            dpP1.X = 0
            dpP1.Y = FrontFinLength

            Call DrawHemlineCurve(gdpCfHem, dpP1, FSideHem)

            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt

            ' The flared hem seam is drawn specially before AddSeams handles the rest of layer
            ' 100.
            If udtSetting.SeamAll > 0 Then
                Call DrawSheathFlaredFrontHemline(FArmDepth, FSideHem, FrontFinLength)
                Call AddSeams(100, colUFront, True)
            End If

            ' Grainline runs 2 inches left of center front, from the dart point level down to 2
            ' inches above the hem.
            dpP0.X = -2
            dpP0.Y = FUDartPoint.Y
            dpP1.X = -2
            dpP1.Y = FrontFinLength + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            Call SheathGathersBack()

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws two belt pieces on their own layers, each moved apart after drawing. It has no error
    ''' handler, and the chest width comes from FChest as left by an earlier front routine.
    ''' </summary>
    Friend Sub DiamondBelt()
        'diamond shape for belt on drop waist only strapless
        'draws belt on a separate piece. CF doesn't need to be 30 inches
        'just dottel enough to draw cf of a 3 in wide doubled front and bakc belt and ruffle strips

        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        'draw cf
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf - 4 - udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        ' Mirror-line data is attached to the line just drawn only when the CAD call returns its
        ' handle.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

        'cf to hip dart
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 4
        dpP1.X = -(FChest - 0.25)
        dpP1.Y = udtMeas.Cf - 8
        dpP2.X = -FChest
        dpP2.Y = udtMeas.Cf - 8

        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -FChest
        dpP0.Y = udtMeas.Cf - 8
        dpP1.X = -FChest
        dpP1.Y = udtMeas.Cf - 6

        Call AddLineBP(dpP0, dpP1)

        'draw back shape
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = -(FChest - 0.25)
        dpP1.Y = udtMeas.Cf - 6
        dpP2.X = -FChest
        dpP2.Y = udtMeas.Cf - 6

        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -2
        dpP0.Y = udtMeas.Cf - 3

        gsPieceName = "Belt Front"
        Call DrawText(dpP0, 143)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(143, colStraps, True)
        End If

        ' The belt layer is moved right by the chest width plus 4 so it clears the other pieces.
        dpP0.X = FChest + 4
        dpP0.Y = 0
        Call SeparatePieces(143, dpP0)


        'draw ruffle strips
        'not enough in Cap allow. to keep ruffle strips separate.
        'label edge to be sewn around the neckline and waist edge

        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        ' A closed 2 by 20 inch rectangle hanging from the Cf level, drawn as four separate lines.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 2
        dpP1.Y = udtMeas.Cf
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf - 20
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = udtMeas.Cf - 20
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf - 20
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = udtMeas.Cf
        dpP1.X = 2
        dpP1.Y = udtMeas.Cf - 20
        Call AddLineBP(dpP0, dpP1)


        dpP0.X = 1
        dpP0.Y = udtMeas.Cf - 2
        gsPieceName = "Belt Back"
        Call DrawText(dpP0, 142)
        ' Seams are added here with the last flag False, unlike the True used for every other
        ' AddSeams call in this file.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(142, colRuffle, False)
        End If

        dpP0.X = 8
        dpP0.Y = -10
        Call SeparatePieces(142, dpP0)

    End Sub
End Module
