''' <summary>
''' Builds raglan-style bodice patterns for a sheath, a dress and a warm-up top, each front on layer
''' 100 and each back on layer 104. A front sub gathers measurements, fixes the armhole depth, draws
''' the raglan seam as two three-point arcs split at a marked notch, then calls its back sub, so one
''' call yields both pieces and an exception from the back is reported under the front sub's name.
''' The warm-up pair also builds sleeve halves on layers 120 and 119, later merged onto 120.
''' Module-level points are scratch state every sub overwrites, and back subs read globals their
''' front sets, such as gdFSideseamLength and gdFShLth.
''' </summary>
Module modSheathRaglanStyles
    ''' <summary>
    ''' Scratch state shared by every sub in the module; values persist between calls, and names
    ''' such as P0 to P4, dpP0 and dpP1 are reused for unrelated points within one sub.
    ''' </summary>
    Dim FLDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim CfAtNeck As Double
    Dim FMidNeck As Point2d
    Dim FArmDepth As Point2d
    Dim BMidNeck As Point2d
    Dim BustAdj As Double
    Dim ArmscyeTop As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BSideWaist As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim TopWristPt As Point2d
    Dim BottomWristPt As Point2d
    Dim BHip As Double
    Dim BChest As Double
    Dim HemAllowance As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim Bsw As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim LegLength As Double
    Dim FUDartPoint As Point2d
    Dim BShHt As Double
    Dim FTopWrist As Point2d

    ''' <summary>
    ''' Fills the measurement fields, then takes the armhole depth as left by CalcSheathSideBustDart
    ''' and adjusts it; gdpFShldPt and gdpFMidNeck are read only after RaglanNecklines has run.
    ''' </summary>
    Friend Sub SheathRaglanFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' With BustAdj at 0.25 the arm depth rises by 0.5 before the 1-unit shift toward
            ' FSideWaist.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            Locate(FArmDepth, FSideWaist, 1, FArmDepth)
            ' The adjusted depth is copied to gdpFArmDepth before RaglanNecklines runs, so
            ' routines reading the global see the same point used here.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance)
            ' Layer 100 and the front colour are set again so the arcs below go onto the front
            ' piece whatever layer RaglanNecklines left active.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' dpP1 is the middle point of the three-point arc from the shoulder to the arm depth:
            ' with the shoulder at (-5, 14) it sits at (-4.875, 13.25).
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            ' The arm length is measured here along this arc, and CalcRaglanSleeveFrontArmhole
            ' recomputes it at the end of this sub. The two distances differ by 0.25: a
            ' length of 10 gives 4 and 3.75.
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, FArmDepth)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, (gdFArmLength / 2) - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, (gdFArmLength / 2) - 1.25, gdpFLowerArm)
            ' The mid-chest point starts halfway between the notch and the neck end of the raglan
            ' line, then is pushed 0.375 sideways by turning a 0.375 step toward the notch through
            ' -gdRAngle, which gives the upper arc its bow; the back uses +gdRAngle to bow the
            ' other way.
            LocateMid(gdpFMidArm, gdpFMidNeck, gdpFMidChest)
            Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            DrawBustPt()
            AddArcBP(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            ' The two stored lengths split the front raglan seam at gdpFMidArm, which is marked
            ' with a filled rectangle; the back marks its notch with a filled circle.
            gdFUpperArmLength = LENGTHOFARC(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            FilledRectangleMarking(gdpFMidArm)
            DrawFrontSideWaist(FSideWaist, FArmDepth, FrontFinLength)
            DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtStyle.Casing = True Then DrawFrontWaistCasing(FChest)
            ' Seams are added for layer 100 only; the back adds its own for layer 104.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The back is drawn inside this Try, so its exceptions are caught here and reported
            ' with this sub's name.
            SheathRaglanBack()
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Runs after the back, replacing the front arm length measured above with the sum of
            ' the two armhole arcs built there.
            CalcRaglanSleeveFrontArmhole(FArmDepth)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try of its own, so it relies on the caller for error reporting. It reads
    ''' gdFSideseamLength and the back shoulder and neck globals, which must already hold this
    ''' pattern's values.
    ''' </summary>
    Friend Sub SheathRaglanBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)
        ' Depth is half the Cb measurement and sets the first arm depth height.
        Depth = udtMeas.Cb / 2
        Bsw = (udtMeas.BWidth / 2) + gdDesignEase
        ' BShHt is the other leg of a right triangle with hypotenuse gdBSlope and base half the
        ' back width, plus half the design ease: slope 10 and width 12 give 8 before ease.
        ' Math.Sqrt returns NaN if half the width exceeds the slope.
        BShHt = (Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2)) + (gdDesignEase / 2)
        ' UarmMid is 2.5 below BShHt and becomes the middle point of the arc from the back
        ' shoulder to the arm depth; both it and ArmscyeTop shift with BChestLevel and drop with
        ' Armdrop.
        UarmMid.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        UarmMid.Y = BShHt - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        ' ArmscyeTop sits 60 percent of the way from BShHt toward Depth: BShHt 16 and Depth 8 give
        ' 11.2 before the settings.
        ArmscyeTop.Y = BShHt - ((BShHt - Depth) * 0.6) + udtSetting.BChestLevel - udtSetting.Armdrop
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The arm depth is re-placed at gdFSideseamLength from the back side waist along the side
        ' line, so the back side seam takes the length held in that global; its starting
        ' coordinates only fix the direction.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' The arm length is measured here along this arc, and CalcRaglanSleeveBackArmhole
        ' recomputes it after the piece is drawn.
        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, BArmDepth)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, (gdBArmLength / 2) - 1, gdpBMidArm)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, (gdBArmLength / 2) - 1.25, gdpBLowerArm)
        LocateMid(gdpBMidArm, gdpBMidNeck, gdpBMidChest)
        Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        ' +gdRAngle mirrors the front's -gdRAngle so the back upper arc bows the opposite way.
        LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        AddArcBP(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
        FilledCircleMarking(gdpBMidArm)
        DrawBackSideWaist(BSideWaist, BArmDepth, BackFinLength)
        DrawSheathBackSkirt(BSideWaist, BHip)
        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' GetSeparatePiecesBackOffset fills dpP0, SeparatePieces gets layer 104 with it, and the X
        ' part is kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        ' Replaces gdBArmLength with the two-arc armhole length once the back piece is finished.
        CalcRaglanSleeveBackArmhole(BArmDepth)
    End Sub


    ''' <summary>
    ''' Same raglan construction as the sheath, but the arm depth comes straight from the
    ''' measurements instead of a side bust dart, and no armhole recalculation follows, so
    ''' gdFArmLength stays the length of the shoulder-to-arm-depth arc.
    ''' </summary>
    Friend Sub DressRaglanFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)
            FArmDepth.X = -FChest
            ' With Cb 16, BustAdj 0.25 and Armdrop 0.5 the depth is 8 + 0.5 - 0.5 = 8, before the
            ' 1-unit shift toward FSideWaist.
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) - udtSetting.Armdrop
            Locate(FArmDepth, FSideWaist, 1, FArmDepth)
            RaglanNecklines(BustAdj, FrontFinLength, BackFinLength, HemAllowance)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, FArmDepth)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, (gdFArmLength / 2) - 1, gdpFMidArm)
            LocatePtArc(FArmDepth, dpP1, gdpFShldPt, (gdFArmLength / 2) - 1.25, gdpFLowerArm)
            LocateMid(gdpFMidArm, gdpFMidNeck, gdpFMidChest)
            Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            ' Here gdpFArmDepth is published after RaglanNecklines, unlike the sheath path.
            gdpFArmDepth.X = FArmDepth.X
            gdpFArmDepth.Y = FArmDepth.Y
            AddArcBP(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFUpperArmLength = LENGTHOFARC(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, FArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, FArmDepth)
            FilledRectangleMarking(gdpFMidArm)
            ' WaistFit 3 moves the side waist under the arm depth, making the side seam vertical;
            ' the global copy below takes the moved point.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            ' ULength 2 draws the side seam to the empire side waist point, yet in both branches
            ' the stored seam length is measured to FSideWaist; DressRaglanBack uses it to size
            ' the back side seam.
            Select Case udtStyle.ULength
                Case Is = 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select
            EmpireFrontWaistline()
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Called inside this Try, so back-piece exceptions are reported under this sub's name.
            DressRaglanBack()
            dpP0.X = gdpFShldPt.X
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors DressRaglanFront on layer 104; it must run after the front because it reads
    ''' gdFSideseamLength, and unlike SheathRaglanBack it does not recompute the armhole length.
    ''' </summary>
    Friend Sub DressRaglanBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        Bsw = (udtMeas.BWidth / 2) + gdDesignEase
        BShHt = (Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2)) + (gdDesignEase / 2)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        UarmMid.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        UarmMid.Y = BShHt - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        ArmscyeTop.Y = BShHt - ((BShHt - Depth) * 0.6) + udtSetting.BChestLevel - udtSetting.Armdrop
        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, BArmDepth)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, (gdBArmLength / 2) - 1, gdpBMidArm)
        LocatePtArc(BArmDepth, UarmMid, gdpBShldPt, (gdBArmLength / 2) - 1.25, gdpBLowerArm)
        LocateMid(gdpBMidArm, gdpBMidNeck, gdpBMidChest)
        Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        ' gdpBArmDepth is published in this dress path; SheathRaglanBack leaves it untouched.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        AddArcBP(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        AddArcBP(gdpBMidArm, gdpBLowerArm, BArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, BArmDepth)
        FilledCircleMarking(gdpBMidArm)
        ' Same side-seam choice as the front: ULength 2 ends at the empire side waist point.
        Select Case udtStyle.ULength
            Case Is = 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select
        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Builds the front bodice on layer 100 and the front half of a sleeve on layer 120 from the
    ''' same neck-shoulder line, so the raglan seam FMidNeck to P2 is drawn on both layers and the
    ''' bodice and sleeve underarm curves both end at P2.
    ''' </summary>
    Friend Sub WarmUpFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' The quarter chest is taken directly: chest 36 with ease 4 gives 10.
            FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            ' The arm depth Y is half of Cb less 2 and less Armdrop.
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' gdpFNeckPt and gdpFShldPt are read right after these two calls.
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            ' CfAtNeck is the Y of the centre-front neck; with Cf 14, FNeckDepth 3 and BustAdj
            ' 0.25 it is 11.5.
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' gdFShLth is also read by WarmUpBack to set the back sleeve length and shoulder
            ' point.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            GetExtensions(FExtension, BExtension)
            DrawCenterFront(FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)
            FMidNeck.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            FMidNeck.Y = CfAtNeck + 0.8125 + udtSetting.FNeckHeight
            ' The neck arc from the neck point to FMidNeck belongs to the sleeve, so it goes on
            ' layer 120; its length starts gdFNeckLength, and the bodice part is added later.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = CfAtNeck + 1.75
            AddArcBP(gdpFNeckPt, dpP1, FMidNeck)
            gdFNeckLength = LENGTHOFARC(gdpFNeckPt, dpP1, FMidNeck)
            ' The top wrist point lies on the neck-to-shoulder line at SleeveLength + 6 + shoulder
            ' length from the neck point: 22 and 5 give 33.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y
            ' The bottom wrist point is half the hem circumference from the top one, first toward
            ' the neck and then turned by -gdRAngle; a hem of 10 puts it 5 away.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            AddLineBP(TopWristPt, BottomWristPt)
            ' P0 is halfway down the side seam, P1 the same distance from the arm depth toward the
            ' bottom wrist, and P2 their midpoint; P2 is then moved halfway back to the arm depth.
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
            LocateMid(P0, P1, P2)
            LegLength = LINELENGTH(FArmDepth, P2)
            Locate(P2, FArmDepth, LegLength / 2, P2)
            Dim dpTop As Point2d
            LocateMid(gdpFNeckPt, TopWristPt, dpTop)
            ' P2 is re-placed (Bicep + 1) / 2 from the midpoint of the neck point and top wrist,
            ' along the line to the old P2: a bicep of 11 gives 6.
            Locate(dpTop, P2, (udtMeas.Bicep + 1) / 2, P2)
            ' P3 is computed on the old P1-P2-P0 arc before P1 and P3 are moved to P2.Y + 0.25 and
            ' P2.Y + 0.31, forming the sleeve underarm curve.
            LocatePtArc(P1, P2, P0, 0.25, P3)
            P1.Y = P2.Y + 0.25
            P3.Y = P1.Y + 0.06
            AddArcBP(P1, P3, P2)
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)
            AddLineBP(BottomWristPt, P1)
            FilledCircleMarking(P1)

            ' Back on layer 100 for the bodice: the centre-front neck arc from (0, CfAtNeck) to
            ' FMidNeck adds its length to gdFNeckLength.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = 0
            dpP0.Y = CfAtNeck
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            AddArcBP(dpP0, dpP1, FMidNeck)
            gdFNeckLength = gdFNeckLength + LENGTHOFARC(dpP0, dpP1, FMidNeck)
            DrawBustPt()
            ' P4 is computed with P1 after its Y was moved.
            LocatePtArc(P0, P2, P1, 0.25, P4)
            AddArcBP(P0, P4, P2)
            AddLineBP(FMidNeck, P2)
            FilledRectangleMarking(P2)
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            ' The side seam stops at P0, halfway down the original side line, where the underarm
            ' curve starts.
            AddLineBP(FSideWaist, P0)
            FilledCircleMarking(P0)

            DrawSheathFrontSkirt(FSideWaist, FHip)
            If udtStyle.Casing Then DrawFrontWaistCasing(FChest)
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Layer 120 is aligned using the neck point and top wrist as reference and two points
            ' on x = 0, (0, FTopWrist.Y) and (0, 0); WarmUpBack uses the same targets for its
            ' sleeve half.
            dpP0.X = 0
            dpP0.Y = FTopWrist.Y
            dpP1.X = 0
            dpP1.Y = 0
            AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)
            ' The grainline runs along x = 0 from FTopWrist.Y - 3 to -5.
            dpP0.X = 0
            dpP0.Y = FTopWrist.Y - 3
            dpP1.X = 0
            dpP1.Y = -5
            DrawGrainline(dpP0, dpP1)
            ' FTopWrist is passed so the back sleeve half is aligned to the same Y as the front
            ' half.
            WarmUpBack(FTopWrist)
        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try; exceptions reach WarmUpFront's handler. It reuses gdFShLth from the front for
    ''' the back sleeve length and shoulder point.
    ''' </summary>
    Friend Sub WarmUpBack(ByVal FTopWrist As Point2d)
        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        BChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        Dim BNeckPt As Point2d
        BNeckPt.X = -gdBodyWidth
        BNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The arm depth uses the same Y formula as the front.
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawCenterBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP1.Y = BNeckPt.Y + udtSetting.BNeckHeight
        ' BMidNeck splits the back neck arc: the first half goes on the back piece, the second
        ' half on the sleeve layer, while gdBNeckLength takes the whole arc to NeckPt.
        LocateMidArc(BNeckPt, dpP1, NeckPt, BMidNeck)
        AddArcBP(BNeckPt, dpP1, BMidNeck)
        gdBNeckLength = LENGTHOFARC(BNeckPt, dpP1, NeckPt)

        ' Layer 119 holds the back sleeve half until it is aligned, then ChangeLayers merges it
        ' into the front sleeve layer 120.
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        Dim BMMid As Point2d
        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP0.Y = BNeckPt.Y + udtSetting.BNeckHeight
        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
        dpP1.Y = BNeckPt.Y + udtSetting.BNeckHeight
        LocatePtArc(NeckPt, dpP1, dpP0, 0.25, BMMid)
        AddArcBP(BMidNeck, BMMid, NeckPt)
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        ' The shoulder point is moved to the front shoulder length from the neck, so both sleeve
        ' halves start from equal shoulders.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' +gdRAngle turns the wrist line the opposite way to the front.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
        Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
        LocateMid(P0, P1, P2)
        LegLength = LINELENGTH(BArmDepth, P2)
        Locate(P2, BArmDepth, LegLength / 2, P2)
        Dim BTop As Point2d
        LocateMid(NeckPt, TopWristPt, BTop)
        Locate(BTop, P2, (udtMeas.Bicep + 1) / 2, P2)
        LocatePtArc(P1, P2, P0, 0.25, P3)
        P1.Y = P2.Y + 0.25
        P3.Y = P1.Y + 0.06
        AddArcBP(P1, P3, P2)
        AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)
        'EASE CALC GOES HERE
        Dim BEsP2, BEsP1, BEsP3, BEsP4 As Point2d
        Dim LineLth As Double
        ' BEsP1 is a quarter of the wrist line from the bottom wrist and BEsP2 half a unit less: a
        ' 5-unit line gives 1.25 and 0.75. BEsP3 and BEsP4 are defaults that the cases below
        ' replace or ignore.
        LineLth = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, LineLth / 4, BEsP1)
        Locate(BottomWristPt, TopWristPt, (LineLth / 4) - 1 / 2, BEsP2)
        Locate(BEsP1, TopWristPt, 1, BEsP3)
        Locate(BEsP1, TopWristPt, 1.5, BEsP4)
        ' Tailored draws one 4.5-long slit turned square to the wrist; Bias Bound draws a 3-long
        ' slit plus two legs ending 0.125 either side of BEsP1, the negative distance stepping the
        ' other way, with an ease marking at one end.
        Select Case udtStyleText.SleevePlacket
            Case Is = "Tailored"
                Dim LegWth As Double = 4.5
                Locate(BEsP1, TopWristPt, LegWth, BEsP3)
                LinePt(BEsP1, BEsP3, LegWth, gdRAngle, BEsP3)
                DrawDartLeg(BEsP1, BEsP3)
            Case Is = "Bias Bound"
                Locate(BEsP1, TopWristPt, 3, BEsP3)
                LinePt(BEsP1, BEsP3, 3, gdRAngle, BEsP3)
                Locate(BEsP1, BottomWristPt, 0.125, BEsP2)
                DrawDartLeg(BEsP3, BEsP2)
                FilledEaseCircleMarking(BEsP2)
                Locate(BEsP1, BottomWristPt, -0.125, BEsP2)
                DrawDartLeg(BEsP3, BEsP2)
                DrawDartLeg(BEsP1, BEsP3)
            ' With no named placket, cuff code 2 draws the same shape as Bias Bound; the listed
            ' codes, any other code and codes of 0 or less draw nothing.
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case Is = 2
                            Locate(BEsP1, TopWristPt, 3, BEsP3)
                            LinePt(BEsP1, BEsP3, 3, gdRAngle, BEsP3)
                            Locate(BEsP1, BottomWristPt, 0.125, BEsP2)
                            DrawDartLeg(BEsP3, BEsP2)
                            FilledEaseCircleMarking(BEsP2)
                            Locate(BEsP1, BottomWristPt, -0.125, BEsP2)
                            DrawDartLeg(BEsP3, BEsP2)
                            DrawDartLeg(BEsP1, BEsP3)
                    End Select
                End If
        End Select
        ' The back bodice underarm curve, side seam and markings repeat the front construction on
        ' layer 104.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        LocatePtArc(P0, P2, P1, 0.25, P4)
        AddArcBP(P0, P4, P2)
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BSideWaist, P0)
        FilledCircleMarking(P0)

        DrawSheathBackSkirt(BSideWaist, BHip)
        If udtStyle.Casing Then DrawBackWaistCasing(BChest)
        dpP0.X = 0
        dpP0.Y = FTopWrist.Y
        dpP1.X = 0
        dpP1.Y = 0
        ' The back sleeve half is aligned to the same x = 0 axis and front top-wrist Y as the
        ' front half, then labelled and merged onto layer 120.
        AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)

        dpP0.X = -1
        dpP0.Y = -8
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        ChangeLayers(119, 120, colUSleeve)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = udtMeas.Cb / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
        ' After the back is offset, the merged sleeve layer is placed using 1.5 times FHip: FHip
        ' 10 gives x 15 with y 10.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = FHip * 1.5
        dpP0.Y = 10
        SeparatePieces(120, dpP0)
    End Sub

    ''' <summary>
    ''' Measures without drawing: a two-arc armhole from the front shoulder through points offset
    ''' from it down to the given arm depth. It overwrites module fields ShoulderPt, UarmMid,
    ''' ArmscyeTop and LArmMid, and replaces gdFArmLength with the top plus bottom arc lengths.
    ''' </summary>
    Friend Sub CalcRaglanSleeveFrontArmhole(ByVal FArmDepth As Point2d)
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
        ' ArmscyeTop is halfway between shoulder and arm depth heights, shifted by FChestLevel:
        ' shoulder Y 14 and depth Y 8 give 11; its X is 0.375 right of the shoulder less
        ' FChestWidth.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
    End Sub

    ''' <summary>
    ''' Back mirror of the front calculation: the offsets change sign and BChestWidth is added
    ''' instead of subtracted, with the results stored in gdBArmTop, gdBArmBot and gdBArmLength.
    ''' </summary>
    Friend Sub CalcRaglanSleeveBackArmhole(ByVal BArmDepth As Point2d)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
    End Sub

End Module
