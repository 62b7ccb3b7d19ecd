' Drafts raglan-style sheath pattern pieces on the active CAD drawing along two paths.
' SheathRaglanFront calls SheathRaglanBack, and together they draw front and back bodices with
' raglan armscyes and record armhole lengths. WarmUpFront calls WarmUpBack, and together they draw
' front and back bodices with a sleeve half built beside each, then join the sleeve halves on one
' layer. The module-level points and measurements are scratch state that each sub overwrites. The
' back subs depend on values the front subs leave behind, such as gdFSideseamLength, gdFShLth,
' BExtension and the front top-of-wrist point. Only the front subs catch errors, and they report
' them through GeneralError.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraBars

Module modSheathRaglan

    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Extra length added to the sleeve length when placing the top of the wrist: 2 for garment
    ''' types 13 and 14, otherwise 4; both warm-up subs set it first.
    ''' </summary>
    Dim dSleeveCapHeight As Double
    Dim CfNeckPt As modStructures.Point2d, CbNeckPt As modStructures.Point2d, FLDartPoint As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    ''' <summary>
    ''' Set only by GetExtensions in WarmUpFront; WarmUpBack reads BExtension without fetching it
    ''' again.
    ''' </summary>
    Dim FExtension As Double, BExtension As Double
    Dim FMidNeck As modStructures.Point2d, FArmDepth As modStructures.Point2d, BMidNeck As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d, NeckPt As modStructures.Point2d, ShoulderPt As modStructures.Point2d, LArmMid As modStructures.Point2d, UarmMid As modStructures.Point2d, BSideWaist As modStructures.Point2d
    Dim TopWristPt As modStructures.Point2d
    Dim BottomWristPt As modStructures.Point2d, BHip As Double, BChest As Double, HemAllowance As Double
    Dim FrontFinLength As Double, BackFinLength As Double, SideFrontFinLength As Double, SideBackFinLength As Double
    Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d
    Dim FChest As Double, Depth As Double, FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch points reused by every sub for side seam, sleeve cap and placket steps; their
    ''' meaning changes from step to step.
    ''' </summary>
    Dim P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d, P4 As modStructures.Point2d
    ''' <summary>
    ''' Holds two different lengths in turn in the warm-up subs: first the side seam, then the
    ''' distance from the underarm to the provisional cap point.
    ''' </summary>
    Dim LegLength As Double
    Dim FUDartPoint As modStructures.Point2d, FTopWrist As modStructures.Point2d

    'Sheath Raglan
    Friend Sub SheathRaglanFront()

        Try
            ' Fills the hem and body quarter measurements into the module fields by reference; the
            ' back sub fetches them again for itself.
            Call modSheathHemlineShapes.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            ' Armscye depth here is 44% of the centre back length: a Cb of 16 gives 7.04, so with
            ' Cf 15 and no arm drop FArmDepth.Y becomes 7.96.
            Depth = (udtMeas.Cb) * 0.44

            ' Centre front lies on X = 0 and the piece extends toward negative X, so the underarm
            ' sits one front chest quarter left of centre.
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            'Draw Neckline
            Call modNecklines.RaglanNecklines(FrontFinLength, BackFinLength, HemAllowance, 100, colUFront)

            ' Construct Armscye
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            ' dpP1 is the same shoulder offset (0.125 across, 0.75 down) that
            ' CalcRaglanSleeveFrontArmhole uses as UarmMid, so this guide arc has the shape whose
            ' length that sub measures.
            dpP1.X = gdpFShldPt.X + 0.125 : dpP1.Y = gdpFShldPt.Y - 0.75
            ' gdFArmLength is read as it stands at this point, because
            ' CalcRaglanSleeveFrontArmhole only recomputes it at the end of this sub. The two
            ' LocatePtArc calls differ only in distance, by 1/4, giving the sleeve notch point and
            ' a nearby point that becomes the middle of the lower armscye arc.
            Call modFunctionCalls.LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            Call modFunctionCalls.LocatePtArc(FArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            ' The upper raglan curve is bowed. The mid-chest point starts halfway between the
            ' notch and the neck point, and Locate and LinePt then move it 0.375 off that line at
            ' -gdRAngle. The back uses +gdRAngle for the mirrored side.
            Call modCalculations.LocateMid(gdpFMidArm, gdpFMidNeck, gdpFMidChest)
            Call modCalculations.Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            Call modCalculations.LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            Call modFunctionCalls.AddArcBP(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFUpperArmLength = modCalculations.LENGTHOFARC(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            '  Draw lower portion of armscye.
            Call modFunctionCalls.AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFLowerArmLength = modCalculations.LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            ' Draw Sleeve notch at Front Armscye top.
            Call modMarkings.FilledRectangleMarking(gdpFMidArm)
            ' Draw Front Sideseam
            Call modFunctionCalls.AddLineBP(FArmDepth, FSideWaist)
            ' SheathRaglanBack reads this length to set the back underarm height, so it must be
            ' set before the back is drafted.
            gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            ' Draw Front Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                Call modSheathWaistDarts.SheathFrontWaistDarts()
            End If
            ' Draw Front Skirt
            If giGarmentType <> 5 Then
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip)
            End If
            ' Draw Front Casing.
            If udtStyle.Casing = True Then
                Call modSheathHemlineShapes.DrawFrontWaistCasing(FChest)
            End If
            ' Add seam allowance to Front Patternpiece
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
            End If

            ' The back is drafted after the front seams so it can use gdFSideseamLength. It has no
            ' handler of its own, so its errors land in this Catch.
            Call SheathRaglanBack()

            dpP0.X = gdpFShldPt.X : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            ' Runs last because it overwrites the shared ShoulderPt, UarmMid, ArmscyeTop and
            ' LArmMid fields, then refreshes gdFArmTop, gdFArmBot and gdFArmLength from this
            ' FArmDepth.
            Call CalcRaglanSleeveFrontArmhole(FArmDepth)

        Catch excError As Exception

            ' ************************************
            ' Error Handler
            ' ************************************

            Dim strProcName As String
            ' Passes the failing sub's name, taken by reflection, together with the exception to
            ' the shared handler.
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strProcName, excError)

        End Try


    End Sub


    ''' <summary>
    ''' Works in the back frame, where centre back is X = -gdBodyWidth and widths run rightward from
    ''' it. It reads gdFSideseamLength, so the front side seam must already be drawn.
    ''' </summary>
    Friend Sub SheathRaglanBack()

        ' *****************************************************
        ' Calculate Armscye
        ' *****************************************************
        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        Call modDartCalculations.GetBackSideWaist(FChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cb) * 0.44

        ' Below, UarmMid is used only as the middle point of the LocatePtArc guide arc that runs
        ' from the underarm to the shoulder.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop

        ArmscyeTop.X = UarmMid.X
        ' Lies 60% of the way down from shoulder height to Depth: shoulder Y 16 and Depth 7 give
        ' 16 - 9 * 0.6 = 10.6, before the level and arm drop shifts.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The side waist sits BHip less 0.75 in from centre back at waist level Y = 0; a BHip of
        ' 10 puts it 9.25 from centre back.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' Moves BArmDepth gdFSideseamLength from the side waist toward the provisional underarm,
        ' so the back underarm height comes from the front side seam. The next line resets X, so
        ' only the new height is kept.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' As on the front, the two distances differ by 1/4, giving the notch point and the middle
        ' point of the lower armscye arc.
        Call modFunctionCalls.LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        Call modFunctionCalls.LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        Call LocateMid(gdpBMidArm, gdpBMidNeck, gdpBMidChest)
        Call Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        ' Mirrors the front bow by turning +gdRAngle instead of -gdRAngle.
        Call LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        Call AddArcBP(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpBMidNeck, gdpBMidChest, gdpBMidArm)

        ' Draw Lower Armscye.
        Call AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)

        ' Draw Seam mark on Back Armscye.
        Call FilledCircleMarking(gdpBMidArm)

        ' Draw Back Sideseam
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        End If
        Call AddLineBP(BArmDepth, BSideWaist)

        ' Draw Back Waist Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            Call SheathBackWaistDarts()
        End If

        ' Draw Back Skirt
        Select Case giGarmentType
            ' Garment type 5 skips the skirt. With ULength 1, a waistline is drawn from centre
            ' back to the side waist instead.
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth : dpP0.Y = BSideWaist.Y
                    Call AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip)
        End Select

        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        ' Add Seam Allowance to Back Pattern Piece.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
        End If
        ' Fetches the back offset, moves layer 104 by it, and keeps its X in gdBackXOffset.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' Refreshes the back armhole lengths from the final BArmDepth and overwrites the shared
        ' armscye points, as the front counterpart does.
        Call CalcRaglanSleeveBackArmhole(BArmDepth)

    End Sub


    ''' <summary>
    ''' Draws the front bodice and, on layer 120, the front sleeve half, which shares the raglan
    ''' seam and underarm curve with it. It then passes the front top-of-wrist point to WarmUpBack.
    ''' </summary>
    Friend Sub WarmUpFront()

        Try

            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            Select Case giGarmentType
                Case 13, 14 'hospital gowns
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select


            ' Casing width is 2 plus the waistband width for casing style 1, otherwise 0. It is
            ' written into the shared settings, where later drawing code can read it.
            If udtStyle.CasingStyle = 1 Then
                udtSetting.CasingWidth = 2 + udtSetting.WaistbandWidth
            Else
                udtSetting.CasingWidth = 0
            End If

            '1. get info and style elements!
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' The front chest quarter is computed directly rather than through GetChest: a chest
            ' of 36 plus 4 ease gives 10.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)


            '2. get armscye height!
            Depth = (udtMeas.Cf / 3) * 2


            ' Depth is two thirds of the centre front length, so Cf 15 gives 10, and the underarm
            ' sits 2 lower, at 8, before the arm drop.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' With an FHip of 10 the side waist lands at X = -9.25 on the waistline.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            '3. get neckline points to sleeve cap height mid point
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            Call modNecklineCalculations.CalcNeckline()
            Call modNecklineCalculations.CalcNeckShoulderPoints()

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' gdFShLth, the front neck-to-shoulder length, is also used by WarmUpBack to size the
            ' back shoulder and sleeve.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Call GetExtensions(FExtension, BExtension)

            Call modNecklineClosuresFront.DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

            'Next Draw Front Neckline
            FMidNeck.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            ' FMidNeck is where the raglan seam leaves the neckline, offset from the neck point
            ' and centre front depth and adjusted by the neck width and height settings.
            FMidNeck.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight

            ' The neckline segment, wrist line and raglan curves drawn next belong to the sleeve
            ' half on layer 120, not to the bodice.
            Call modLIBGlobals.gActiveCAD.SetLayer(-1, 120)
            Call modLIBGlobals.gActiveCAD.SetColor(-1, colUSleeve)

            dpP1.X = gdpFNeckPt.X + 0.25 : dpP1.Y = CfNeckPt.Y + 1.75

            Call modFunctionCalls.AddLineBP(gdpFNeckPt, FMidNeck)

            '4. top of wrist line
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            ' The top of the wrist lies on the neck-to-shoulder line, extended past the shoulder,
            ' at sleeve length plus cap height plus shoulder length from the neck: for example 22
            ' + 4 + 5 = 31.
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y

            ' BottomWristPt is first placed half the hem circumference back along the sleeve line.
            ' LinePt then re-aims it from TopWristPt at -gdRAngle to that line, forming the wrist
            ' edge; the back uses +gdRAngle.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            '5. Dart start (P2)
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P0 is halfway down the side seam, P1 is the same distance from the underarm toward
            ' the wrist, and P2 is their midpoint pulled halfway back to the underarm. Only P2's
            ' direction survives, because the next step repositions it.
            Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
            P2 = modCalculations.LocateMid1(P0, P1)
            LegLength = LINELENGTH(FArmDepth, P2)
            Locate(P2, FArmDepth, LegLength / 2, P2)

            Dim TempPoint As modStructures.Point2d

            Call modCalculations.LocateMid(gdpFNeckPt, TopWristPt, TempPoint)
            ' P2 ends up half of bicep plus 1 from the midpoint of the neck-to-wrist line, in the
            ' direction of the provisional point; a bicep of 11 gives 6.
            Call modCalculations.Locate(TempPoint, P2, (udtMeas.Bicep + 1) / 2, P2)

            '6. placket (P3/P4)!
            Call modFunctionCalls.LocatePtArc(P1, P2, P0, 1 / 4, P3)
            P1.Y = P2.Y + 1 / 4
            P3.Y = P1.Y + 0.06
            Call modFunctionCalls.AddArcBP(P1, P3, P2)
            ' The raglan seam runs straight from FMidNeck to P2 on the sleeve layer, and it is
            ' drawn again on layer 100 below for the bodice.
            Call modFunctionCalls.AddLineBP(FMidNeck, P2)
            Call modMarkings.FilledRectangleMarking(P2)

            Call modFunctionCalls.AddLineBP(BottomWristPt, P1)
            Call modMarkings.FilledCircleMarking(P1)

            ' Construct Armscye
            Call gActiveCAD.SetLayer(-1, 100)
            Call gActiveCAD.SetColor(-1, colUFront)

            ' Bodice neckline: an arc from centre front through a point 1/4 along, ending at
            ' FMidNeck.
            dpP0.X = 0 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -(1 / 4) : dpP1.Y = CfNeckPt.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, FMidNeck)
            ' P4 is the bodice counterpart of P3, taken from the arc P0-P2-P1, so the bodice
            ' curves from the side seam point P0 up to P2.
            Call modFunctionCalls.LocatePtArc(P0, P2, P1, 1 / 4, P4)
            Call modFunctionCalls.AddArcBP(P0, P4, P2)
            Call modFunctionCalls.AddLineBP(FMidNeck, P2)
            Call modMarkings.FilledRectangleMarking(P2)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            ' The bodice side seam stops at P0, halfway to the underarm, where the curve to P2
            ' takes over.
            Call modFunctionCalls.AddLineBP(FSideWaist, P0)
            Call modMarkings.FilledCircleMarking(P0)

            'FULL/TRAPEZE/SHEATH CODE BLOCK
            ' Draw Front Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            ' Draw Front Skirt
            If giGarmentType <> 5 Then
                Call modSheathSkirts.DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            dpP0.X = gdpFShldPt.X + 2 : dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call modText.DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(100, colUFront, True)
            End If

            ' Aligns the sleeve half on layer 120 by its neck-to-wrist line to two points on X =
            ' 0, running from the top-wrist height down to 0.
            dpP0.X = 0 : dpP0.Y = FTopWrist.Y
            dpP1.X = 0 : dpP1.Y = 0
            Call modMarkings.AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)


            'Grainline
            dpP0.X = 0 : dpP0.Y = FTopWrist.Y - 3
            ' The grainline runs on X = 0 from 3 below the top-wrist height down to Y = -5.
            dpP1.X = 0 : dpP1.Y = -5
            Call modMarkings.DrawGrainline(dpP0, dpP1)

            ' The back uses this front point as the target height when it aligns its own sleeve
            ' half.
            Call WarmUpBack(FTopWrist)

        Catch excError As Exception

            ' ************************************
            ' Error Handler
            ' ************************************

            Dim strProcName As String
            strProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call modErrorCodes.GeneralError(strProcName, excError)

        End Try

    End Sub

    ''' <summary>
    ''' Relies on gdFShLth and BExtension left by WarmUpFront. It draws the back bodice and back
    ''' sleeve half, then aligns the sleeve, joins it to layer 120 and places the pieces.
    ''' </summary>
    Friend Sub WarmUpBack(FTopWrist As modStructures.Point2d)

        Select Case giGarmentType
            Case 13, 14 'hospital gowns
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select

        If udtStyle.CasingStyle = 1 Then
            udtSetting.CasingWidth = 2 + udtSetting.WaistbandWidth
        Else
            udtSetting.CasingWidth = 0
        End If

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' The back chest quarter is computed the same way as the front: (chest + ease) / 4.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        '3. get neckline points to sleeve cap height mid point
        CbNeckPt.X = -gdBodyWidth
        ' Centre back neck lies on X = -gdBodyWidth, BNeckDepth below the centre back length.
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth


        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = (Depth) - 2 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        Call modNecklineClosuresBack.DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)

        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = -(gdBodyWidth - 1 / 2) : dpP1.Y = CbNeckPt.Y
        ' The bodice neckline runs from centre back to BMidNeck, the midpoint of the guide arc.
        ' The rest, up to the neck point, is drawn on sleeve layer 119.
        Call modCalculations.LocateMidArc(CbNeckPt, dpP1, NeckPt, BMidNeck)
        Call modFunctionCalls.LocatePtArc(CbNeckPt, dpP1, NeckPt, 1 / 4, P0)
        Call modFunctionCalls.AddArcBP(CbNeckPt, P0, BMidNeck)

        Call gActiveCAD.SetLayer(-1, 119)
        Call gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = -(gdBodyWidth - 1 / 2) + udtSetting.BNeckWidth
        dpP0.Y = CbNeckPt.Y

        dpP1.X = -(gdBodyWidth - 3 / 4) + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y
        Dim NeckArcPt As modStructures.Point2d
        Call modFunctionCalls.LocatePtArc(NeckPt, dpP1, dpP0, 1 / 4, NeckArcPt)
        Call modFunctionCalls.AddArcBP(BMidNeck, NeckArcPt, NeckPt)

        ' 4. get top of wrist level!
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

        ' Trims ShoulderPt to the front shoulder length from the neck, so the back sleeve half
        ' matches the front; TopWristPt was placed using the same total distance.
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

        ' +gdRAngle turns the wrist edge to the opposite side from the front half.
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)


        '5. Place pts for sleeve cap shape and cap height line!
        LegLength = LINELENGTH(BArmDepth, BSideWaist)

        ' Follows the same provisional cap-point steps as the front, measured from the back
        ' underarm.
        Call Locate(BArmDepth, BSideWaist, LegLength / 2, P0)

        Call Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

        P2 = modCalculations.LocateMid1(P0, P1)

        LegLength = LINELENGTH(BArmDepth, P2)

        Call Locate(P2, BArmDepth, LegLength / 2, P2)

        Dim TempPoint As modStructures.Point2d
        Call LocateMid(NeckPt, TopWristPt, TempPoint)
        Call modCalculations.Locate(TempPoint, P2, (udtMeas.Bicep + 1) / 2, P2)

        '6. get placket marking pts (P3/P4)
        Call LocatePtArc(P1, P2, P0, 1 / 4, P3)

        P1.Y = P2.Y + 1 / 4
        P3.Y = P1.Y + 0.06
        Call AddArcBP(P1, P3, P2)

        Call modFunctionCalls.AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)

        Call modFunctionCalls.AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        '7. get mark spacing! (P7/P8 and P10/P11)
        Dim lenTW As Double
        Dim P7 As modStructures.Point2d, P8 As modStructures.Point2d, P9 As modStructures.Point2d, P10 As modStructures.Point2d
        ' Wrist marks are spaced from the wrist width: a hem circumference of 10 gives lenTW 5,
        ' with P7 1.25 from the bottom corner and P8 0.75 from it.
        lenTW = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, lenTW / 4, P7)
        Call Locate(BottomWristPt, TopWristPt, lenTW / 4 - 1 / 2, P8)
        Call Locate(P7, TopWristPt, 1, P9)
        Call Locate(P7, TopWristPt, 1.5, P10)

        '8. place button pts! (P11/P12/P13)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim tailoredDartLen As Double
                tailoredDartLen = 4.5
                Call Locate(P7, TopWristPt, tailoredDartLen, P9)
                Call LinePt(P7, P9, tailoredDartLen, gdRAngle, P9)
                Call DrawDartLeg(P7, P9)
            Case "Bias Bound"
                Call Locate(P7, TopWristPt, 3, P9)
                Call LinePt(P7, P9, 3, gdRAngle, P9)
                Call Locate(P7, BottomWristPt, 1 / 8, P8)
                Call DrawDartLeg(P9, P8)
                FilledEaseCircleMarking(P8)
                Call Locate(P7, BottomWristPt, -(1 / 8), P8)
                Call DrawDartLeg(P9, P8)
                Call DrawDartLeg(P7, P9)
            Case Else
                Select Case udtStyle.SleeveCuff
                    Case 0
                    Case 2
                        Call Locate(P7, TopWristPt, 3, P9)
                        Call LinePt(P7, P9, 3, gdRAngle, P9)
                        Call Locate(P7, BottomWristPt, 1 / 8, P8)
                        Call DrawDartLeg(P9, P8)
                        FilledEaseCircleMarking(P8)
                        Call Locate(P7, BottomWristPt, -(1 / 8), P8)
                        Call DrawDartLeg(P9, P8)
                        Call DrawDartLeg(P7, P9)
                    Case Else
                End Select
        End Select

        Call gActiveCAD.SetLayer(-1, 104)
        Call gActiveCAD.SetColor(-1, colUBack)

        '9. add back side waist! (P13/P14)
        Call LocatePtArc(P0, P2, P1, 1 / 4, P4)
        Call AddArcBP(P0, P4, P2)

        Call modFunctionCalls.AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        If udtStyle.WaistFit = 3 Then
            'Test if straight seams
            BSideWaist.X = BArmDepth.X
        End If
        Call AddLineBP(BSideWaist, P0)
        FilledCircleMarking(P0)

        ' Back Waist and Hem Darts.
        If udtStyle.NumBTorsoDarts > 0 Then
            Call SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            Call modSheathSkirts.DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        ' The target top is the front's FTopWrist.Y, not this TopWristPt, so both sleeve halves
        ' are aligned to the same height.
        dpP0.X = 0 : dpP0.Y = FTopWrist.Y
        dpP1.X = 0 : dpP1.Y = 0
        Call modMarkings.AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = CbNeckPt.Y / 6
        gsPieceName = "Sleeve"
        Call modText.DrawText(dpP0, 119)

        ' Called after the back half is aligned and before layer 120 gets seam allowance.
        Call modMarkings.ChangeLayers(119, 120, colUSleeve)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbNeckPt.Y / 2
        gsPieceName = "Back"
        Call modText.DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(120, colUSleeve, True)
        End If

        ' The back layer moves by its fetched offset, and its X is kept in gdBackXOffset. The
        ' sleeve layer moves by (FHip * 1.5, 10), so an FHip of 10 gives (15, 10).
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        dpP0.X = FHip * 1.5 : dpP0.Y = 10
        Call modMarkings.SeparatePieces(120, dpP0)


    End Sub


    ''' <summary>
    ''' Measures the front armhole as two three-point arcs from the shoulder to the underarm,
    ''' storing the top, bottom and total lengths. It overwrites the shared ShoulderPt, UarmMid,
    ''' ArmscyeTop and LArmMid fields.
    ''' </summary>
    Friend Sub CalcRaglanSleeveFrontArmhole(ByVal FArmDepth As modStructures.Point2d)


        ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

        UarmMid.X = ShoulderPt.X + 0.125 : UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' Lies halfway between shoulder and underarm height before the chest level and arm drop
        ' shifts: shoulder Y 16 and underarm Y 8 give 12. LArmMid then sits 0.25 lower.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' ***** Calculate Length of Front Armscye ***** '
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

    End Sub

    ''' <summary>
    ''' Mirrors the front calculation for the back frame: the X offsets run the other way (-0.125,
    ''' then -0.25 plus the back chest width).
    ''' </summary>
    Friend Sub CalcRaglanSleeveBackArmhole(ByVal BArmDepth As modStructures.Point2d)


        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125 : UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

    End Sub


End Module
