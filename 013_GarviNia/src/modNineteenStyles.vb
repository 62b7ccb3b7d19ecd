''' <summary>
''' Drafts the bodice pieces for several nineteenth-century gown styles (mid, early and late
''' variants, plus an early lining) by computing points from the measurements and drawing lines,
''' arcs and markings onto numbered CAD layers through gActiveCAD and the shared drafting helpers.
''' All routines write into the same private module fields, and those values persist between calls.
''' Each back routine reads gdFSideseamLength, and several also read FArmDepth, FSideWaist, CbNeckPt
''' or udtSetting.FinLength as an earlier front routine left them, so the matching front routine has
''' to run first. Points share one frame: centre front is at X = 0, centre back at X = -gdBodyWidth,
''' and the side seams lie between them. Most routines add seam allowances when SeamAll is positive,
''' and the back and late routines then move pieces apart with SeparatePieces, storing the resulting
''' X offsets in globals.
''' </summary>
Module modNineteenStyles
    Private SideBUDartPoint As Point2d
    Private SideWaistRightDart As Point2d
    Private SideWaistLeftDart As Point2d
    Private CfWaistPt As Point2d
    Private CfNeckPt As Point2d
    Private BLDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BUDartPoint As Point2d
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private WaistDartCenter As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private CbWaistPt As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private CbNeckPt As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double

    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private BWDart As Double
    Private FLDartPoint As Point2d

    Friend Sub NineteenMidGownBodiceFront2()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The fin lengths fetched here are overwritten later by GetEmpireFinLength before the
            ' neckline is drawn. Until then they only feed CalcEmpireFrontDarts.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Armhole depth is two thirds of the Cf measurement. For example, Cf 15 gives Depth
            ' 10.
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' The side dart angle is measured at the bust point between the two side dart legs. It
            ' is used below to rotate the side-front armhole points.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Raises the arm depth by twice the bust cup adjustment. For example, BustAdj 0.5
            ' lifts FArmDepth.Y by 1.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Blousing lowers the side waist only after CalcEmpireFrontDarts has used it, so the
            ' dart calculation sees the unlowered point.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            ' The empire dart legs come back through the globals gdpEmpireFRDart and
            ' gdpEmpireFLDart, so they can only be read after CalcEmpireFrontDarts.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Both shoulder ends start as copies of ShoulderPt. Only ShoulderLeft is rotated
            ' below, so ShoulderRight stays on the front piece (layer 100) and ShoulderLeft moves
            ' with the side front (layer 102).
            ShoulderRight.X = ShoulderPt.X
            ShoulderRight.Y = ShoulderPt.Y

            ShoulderLeft.X = ShoulderPt.X
            ShoulderLeft.Y = ShoulderPt.Y


            ' Each armhole point is recomputed by LinePt from its current distance to FUDartPoint
            ' and from SideDartAngle. The result for ArmscyeTop is written into ArmscyeBottom,
            ' which replaces the value CalcFrontArmhole produced.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' After this copy, ArmscyeTop and ArmscyeBottom hold the same rotated point. That
            ' point is where the upper and lower armhole curves meet.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderLeft)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle, ShoulderLeft)

            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)

            'NOTE THE FRONTUDARTPOINT HAS TO BE BEFORE THE WAISTRIGHTDART AND WAISTLEFTDART 
            'IN THIS INSTANCE OTHERWISE A NULL RESULT OCCURS FOR THE WAISTRIGHTDART

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            DrawUpperFrontArmhole(NeckPt, ShoulderLeft, UarmMid, ArmscyeTop)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 is taken at 1.75 on the waist side and used as the middle point of the arc from
            ' P0 to P1. This rounds the seam over the bust instead of leaving a point.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' This front side seam length is stored globally because the back routines re-place
            ' their arm depth with it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawMarkings(FArmDepth, FSideWaist)

            ' The grainline runs vertically 3 units to the right of the arm depth, from arm-depth
            ' height down to 3 past the front fin length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            DrawGrainline(dpP0, dpP1)

            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            ' Labels are positioned relative to the arm depth. The front label sits left of centre
            ' front and the side front label 4 to the right of the arm depth.
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Seam allowances are added only when SeamAll is greater than zero, so zero or
            ' negative values leave the pieces net.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            ' The current method's name is passed so GeneralError can report which style routine
            ' failed. The back routines have no Try block, so their exceptions go to the caller.
            Dim source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try


    End Sub

    Friend Sub NineteenMidGownBodiceBack2()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)


        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Uses the same two-thirds-of-Cf arm depth as the front, so both sides start from one
        ' height.
        Depth = udtMeas.Cf / 3 * 2

        ' The back side point sits BChest in from centre back, which is at -gdBodyWidth. For
        ' example, gdBodyWidth 20 and BChest 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' BArmDepth is moved along the line from BSideWaist to the length measured by the front
        ' routine, so the back side seam matches the front one.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' The back neckline is drawn against the fin length minus the centre back waist depth.
        DrawNecklineBack(BackFinLength - udtSetting.CbWaistDepth, 104, colUBack)

        ' The back shoulder and neck points come from the globals gdpBShldPt and gdpBNeckPt, which
        ' are read only after DrawNecklineBack.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


        CalcBackArmscyePrincessDarts(ArmscyeTop)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Overrides the UarmMid that CalcBackArmhole produced, placing it 0.125 in and 0.75 below
        ' the shoulder point.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' The arc middle point is offset 0.1 across and 0.25 above the back dart point, giving a
        ' slight bow to the curve into the dart point.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' The expression LegLength - (LegLength - tempLength) / 2 equals the mean of the two arc
        ' lengths. For example, 4 and 3 give 3.5. That one length is used to relocate both
        ' ArmscyeTop and ArmscyeBottom along their arcs to the dart point.
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)

        Dim tempLength As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)

        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - tempLength) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - tempLength) / 2), ArmscyeBottom)

        ' The upper armhole and its arc to the dart point belong to the back on layer 104. The
        ' lower armhole on layer 105 forms the side back.
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        ' The same arc middle point is rebuilt because the side back arc must curve to the dart
        ' point the same way as the back edge.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25


        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        EmpirePrincessBackWaistline()


        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' AlignPieces reads FArmDepth and FSideWaist from the module fields, which hold whatever
        ' the front routine computed. The side back is aligned against the front side seam.
        AlignPieces(105, BArmDepth, BSideWaist, FArmDepth, FSideWaist)

        ' Layer 105 is handed to layer 102 in the side-front colour before seams are added, so the
        ' later seam pass on 102 runs after this change.
        ChangeLayers(105, 102, colUSFront)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, True)
        End If

        dpP0.X = -3
        dpP0.Y = 0

        ' SeparatePieces is given dpP0 and its X is read back afterwards. The side back offset is
        ' stored, and the back is placed 5 further left of it.
        SeparatePieces(102, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub NineteenMidGownBodiceFront1()

        Try


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)


            ' Fin lengths are zero here, so the waist lies at Y = 0 and centre front runs from
            ' there.
            FrontFinLength = 0
            BackFinLength = 0

            Depth = udtMeas.Cf / 3 * 2

            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The side waist is set to the full front waist width left of centre front. It is
            ' rotated by the side dart angle further down.
            FSideWaist.X = -FWaist

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The front waist dart is centred under the bust point, half its width on each side.
            ' For example, FWDart 1.5 puts the legs at FUDartPoint.X ± 0.75.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            dpP1.X = FSideWaist.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            ' The side waist and the left dart leg are rotated by the negative side dart angle
            ' about the bust point, keeping their distance from it.
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)


            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)


            LinePt(FUDartPoint, WaistLeftDart, LegLength, -SideDartAngle, WaistLeftDart)

            ' The dart centre is taken between the two legs after the left leg has moved, so
            ' TrueWaistDartEnd works on the rotated position.
            LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

            AddLineBP(FArmDepth, FSideWaist)

            DrawMarkings(FUDartPoint, WaistRightDart)
            DrawMarkings(FUDartPoint, WaistLeftDart)

            TrueWaistDartEnd(FUDartPoint, WaistDartCenter, WaistRightDart, WaistLeftDart)

            AddLineBP(CfWaistPt, WaistRightDart)
            AddLineBP(WaistLeftDart, FSideWaist)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The side seam length is stored for the back routines, and it is measured only after
            ' the side waist has been rotated.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 2
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try


    End Sub

    Friend Sub NineteenMidGownBodiceBack1()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        DrawNecklineBack(BackFinLength, 104, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y


        DrawBackShoulderLine(NeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        CalcBackArmscyePrincessDarts(ArmscyeTop)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim tempLength As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)

        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - tempLength) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - tempLength) / 2), ArmscyeBottom)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25


        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        dpP0.X = -5
        dpP0.Y = 0

        SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub NineteenEarlyGownFront()

        Try
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' CInt rounds the raised waist to a whole number with banker's rounding. For example,
            ' 2.5 becomes 2 and 3.5 becomes 4.
            FrontFinLength = CInt(udtSetting.RaiseWaist)
            BackFinLength = CInt(udtSetting.RaiseWaist)

            Depth = udtMeas.Cf / 3 * 2

            ' With Ease = Depth + 1 - Cb/2, the new Depth simplifies to Cb/2 - 0.625, whatever the
            ' Cf value. For example, Cb 16 gives 7.375.
            Dim Ease As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (Ease - 0.375)

            'Get Center Front Points
            CfNeckPt.X = 0
            ' The neck depth is taken down from the Cf height, then raised by twice the bust
            ' adjustment.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            ' FArmDepth is located Armdrop along the line from the chest point at Depth toward the
            ' hip point at waist level, then lifted by 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The side waist shares the arm depth X, so the side seam is vertical.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength


            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


            ' Gathering width is added to the right of the drafted centre front. The fold line is
            ' drawn at X = BodiceGathers, and the neck and waist lines are extended out to it. For
            ' example, BodiceGathers 4 puts the fold 4 units right of X = 0.
            dpP0.X = udtSetting.BodiceGathers
            dpP0.Y = CfNeckPt.Y
            dpP1.X = udtSetting.BodiceGathers
            dpP1.Y = FrontFinLength

            AddLineBP(CfNeckPt, dpP0)

            DrawCF(dpP0, dpP1)

            AddLineBP(CfWaistPt, dpP1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawMarkings(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)

            dpP0.X = udtSetting.BodiceGathers - 0.125
            dpP0.Y = FrontFinLength + 2
            DrawPlaceOnFoldText(dpP0, gdRAngle)

            ' Short markings of seam-allowance length are drawn inward from the neck and waist
            ' ends of the fold line.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = udtSetting.BodiceGathers
                dpP0.Y = CfNeckPt.Y
                dpP1.X = udtSetting.BodiceGathers
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawMarkings(dpP0, dpP1)

                dpP0.X = udtSetting.BodiceGathers
                dpP0.Y = FrontFinLength
                dpP1.X = udtSetting.BodiceGathers
                dpP1.Y = FrontFinLength - udtSetting.SeamAll
                DrawMarkings(dpP0, dpP1)

            End If

            dpP0.X = -4
            dpP0.Y = FrontFinLength + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try


    End Sub

    Friend Sub NineteenEarlyGownBack()

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Rounds exactly as the front does, so the front and back waists sit at the same height.
        BackFinLength = CInt(udtSetting.RaiseWaist)


        Depth = udtMeas.Cf / 3 * 2


        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth


        'Get Center Back Points
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength


        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        ' The back arm depth is moved to match the front side seam length, which the front routine
        ' has to have stored first.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' The back shoulder point is re-placed at distance gdFShLth from the neck point before the
        ' shoulder line is drawn.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        ' The back gathering width extends left past centre back. The neck, centre back and waist
        ' lines are drawn out to -(gdBodyWidth + BodiceGathers).
        dpP0.X = -(gdBodyWidth + udtSetting.BodiceGathers)
        dpP0.Y = CbNeckPt.Y

        AddLineBP(CbNeckPt, dpP0)

        dpP0.X = -(gdBodyWidth + udtSetting.BodiceGathers)
        dpP0.Y = CbNeckPt.Y

        dpP1.X = -(gdBodyWidth + udtSetting.BodiceGathers)
        dpP1.Y = CbWaistPt.Y

        ' Closure codes 3 and 20 draw the extended centre back as markings. Any other code draws
        ' it as a solid line.
        If udtStyle.UClosure = 3 Or udtStyle.UClosure = 20 Then
            DrawMarkings(dpP0, dpP1)

        Else
            AddLineBP(dpP0, dpP1)
        End If

        dpP1.X = -(gdBodyWidth + udtSetting.BodiceGathers)
        dpP1.Y = BackFinLength

        AddLineBP(dpP1, CbWaistPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        CalcBackArmscyePrincessDarts(ArmscyeTop)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim tempLength As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)

        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - tempLength) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - tempLength) / 2), ArmscyeBottom)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        ' A straight line drops from the back dart point to the waist, splitting the back from the
        ' side back.
        WaistLeftDart.X = BUDartPoint.X
        WaistLeftDart.Y = BackFinLength

        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(WaistLeftDart, CbWaistPt)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' FArmDepth and FSideWaist here are the values the front routine left in the module
        ' fields.
        DrawLowerBackArmhole(ArmscyeBottom, FArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)

        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(FSideWaist, WaistLeftDart)

        ' Layer 105 is handed to layer 100 in the front colour before seams are added to layers
        ' 104 and 100.
        ChangeLayers(105, 100, colUFront)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If

        dpP0.X = -5
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub NineteenEarlyLiningFront()

        Try
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FrontFinLength = 0
            BackFinLength = 0

            Depth = udtMeas.Cf / 3 * 2

            ' Same ease reduction as the gown front, so Depth again equals Cb/2 - 0.625.
            Dim Ease As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (Ease - 0.375)

            'Get Center Front Points
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength

            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength


            ' The lining front is drawn on layer 102. Its centre front is a single straight line
            ' with no gathering extension.
            DrawNecklineFront(0, FrontFinLength, BustAdj, 102, colUSFront)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            AddLineBP(CfNeckPt, CfWaistPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            DrawMarkings(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)

            dpP0.X = -4
            dpP0.Y = FrontFinLength + 4
            gsPieceName = "Lining Front"
            DrawText(dpP0, 102)

        Catch ex As Exception
            Dim source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

    Friend Sub NineteenEarlyLiningBack()

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The waist sits at Y = 0 to match the lining front, whose fin lengths are also zero.
        BackFinLength = 0

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth


        'Get Center Back Points
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength


        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        DrawNecklineBack(BackFinLength, 106, colUSSBack)
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)


        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        CalcBackArmscyePrincessDarts(ArmscyeTop)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim tempLength As Double = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)

        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - tempLength) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - tempLength) / 2), ArmscyeBottom)

        ' CbNeckPt is not assigned in this routine, so this line uses the value set by an earlier
        ' call such as NineteenEarlyGownBack.
        AddLineBP(CbNeckPt, CbWaistPt)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)


        WaistLeftDart.X = BUDartPoint.X
        WaistLeftDart.Y = BackFinLength

        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(WaistLeftDart, CbWaistPt)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 106)

        ' The lower armhole and side panel go on layer 107, which is then handed to layer 102 with
        ' the lining front.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        DrawLowerBackArmhole(ArmscyeBottom, FArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        AddLineBP(FSideWaist, WaistLeftDart)

        ChangeLayers(107, 102, colUSFront)
        If udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(102, colUSFront, True)
        End If

        ' Both lining pieces are moved up to Cf + 5, with the back placed 5 to the left.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + 5

        SeparatePieces(102, dpP0)

        dpP0.X = -5
        dpP0.Y = udtMeas.Cf + 5

        SeparatePieces(106, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub NineteenLateGownBodiceFront()

        Try
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'QUILTED SHEATH BODICE
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' This writes udtSetting.FinLength itself, rounded hip depth.
            ' NineteenLateGownBodiceBack reads it later, so this front routine has to run first.
            udtSetting.FinLength = CInt(udtSetting.HipDepth)

            ' The fin lengths are negative, below the waist. For example, HipDepth 8.4 gives
            ' FinLength 8, and with CfWaistDepth 0.5, CInt(-8.5) gives -8 under banker's rounding.
            FrontFinLength = CInt(-(udtSetting.FinLength + udtSetting.CfWaistDepth))
            BackFinLength = CInt(-(udtSetting.FinLength + udtSetting.CbWaistDepth))

            Depth = udtMeas.Cf / 3 * 2


            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)


            ' The difference between hip and waist, with 0.75 of hip ease removed, is held as the
            ' front dart amount. For example, FHip 10 and FWaist 7.5 give 1.75.
            FWDart = FHip - 0.75 - FWaist

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' The same arc from the shoulder point through 0.25 above the bust point is drawn on
            ' both layer 100 and layer 102, so the front and side front share this seam edge.
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y + 0.25

            AddArcBP(ShoulderPt, dpP0, FUDartPoint)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y + 0.25

            AddArcBP(ShoulderPt, dpP0, FUDartPoint)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' The side waist is placed at hip width less 0.75 and rotated by the negative side
            ' dart angle about the bust point.
            dpP1.X = -(FHip - 0.75)
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 2
            dpP1.X = dpP0.X
            ' The side front grainline runs from 2 below the arm depth down to half the fin length
            ' below the waist.
            dpP1.Y = -(udtSetting.FinLength / 2)

            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            HistoricSheathFrontDartsForWaist(SideDartAngle)
            HistoricSheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)


            ' The pieces are moved to a height of CInt(udtDefault.FinLength * 1.75), with the side
            ' front placed 5 left of the front.
            dpP0.X = 0
            dpP0.Y = CInt(udtDefault.FinLength * 1.75)
            SeparatePieces(100, dpP0)

            dpP0.X = -5
            dpP0.Y = CInt(udtDefault.FinLength * 1.75)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

    Friend Sub NineteenLateGownBodiceBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'QUILTED SHEATH BODICE
        BackFinLength = -udtSetting.FinLength

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        DrawNecklineBack(CInt(BackFinLength - udtSetting.CbWaistDepth), 104, colUBack)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0


        ' Half of the back hip-minus-waist excess goes to each of two darts. For example, BHip 10
        ' and BWaist 7 give 1.125, so each dart's legs sit 0.5625 either side of its centre.
        BWDart = (BHip - 0.75 - BWaist) / 2


        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0



        ' The side darts mirror the centre dart 3 units to its right and share the dart point
        ' height.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - (BWDart / 2)
        SideWaistLeftDart.Y = 0

        SideWaistRightDart.X = BUDartPoint.X + 3 + (BWDart / 2)
        SideWaistRightDart.Y = 0


        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y

        ' CalcBackArmDepth uses the front side seam length, and the X is then reassigned, so only
        ' the Y it produced is kept.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        BArmDepth.X = -(gdBodyWidth - BChest)

        ' CalcBackShoulderDarts fills gdpBShldPt, gdpBShoulderDtPt, gdpLeftBackDt and
        ' gdpRightBackDt, which are read below.
        CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        ' Layer 104 holds the centre back piece, bounded by the neck-to-shoulder-dart lines, the
        ' arc to the dart point and the left waist dart leg.
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)

        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        ' Waist notches sit 0.25 outward from each dart leg: left on the back, right on the centre
        ' panel.
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y

        DrawNotch(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)


        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y

        DrawNotch(WaistRightDart, dpP0)

        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        ' The line from the armhole to the side dart point is drawn on both layers 105 and 106, so
        ' the centre panel and side back share this seam.
        AddLineBP(ArmscyeTop, SideBUDartPoint)

        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        FilledCircleMarking(ArmscyeTop)


        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BArmDepth.X - 1
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 3

        DrawGrainline(dpP0, dpP1)

        HistoricNineteenLateGownSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)



        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 106)


        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If

        ' The back pieces are moved left beyond the hip width plus 5, each 5 further left. The
        ' side back and back offsets are stored in globals.
        dpP0.X = -(FHip + 5)
        dpP0.Y = CInt(udtDefault.FinLength * 1.75)
        SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 5

        SeparatePieces(105, dpP0)


        dpP0.X = dpP0.X - 5

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
