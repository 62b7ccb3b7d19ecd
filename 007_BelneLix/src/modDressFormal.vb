''' <summary>
''' Builds upper-body pattern pieces for several dress styles: off-shoulder, Asian, off-shoulder
''' armscye princess, ballerina and cross panel. It computes points from the body measurements and
''' style settings, then draws lines, arcs, notches and markings into the active CAD document, with
''' each piece on its own layer and colour. Each sub selects a layer, fetches finished lengths, dart
''' points, chest, waist and hip, derives arm depth, side waist and armscye points, and draws the
''' outline and darts. It then adds text and optional seam allowance and can move a piece apart from
''' the others. All points and measurements are module-level fields shared by every sub, so values
''' one call leaves behind, including negated X coordinates, are still there for the next call. The
''' back subs read gdFSideseamLength, which the front subs store, so a style's front has to be drawn
''' before its back; DressBallerinaFront calls DressBallerinaBack itself.
''' </summary>
Module modDressFormal
    ''' <summary>
    ''' Right-front copies of arm depth and side waist, with X negated and Y kept, which
    ''' DressBallerinaFront uses to draw the right half of the front.
    ''' </summary>
    Dim RFArmDepth As modStructures.Point2d
    Dim RFSideWaist As modStructures.Point2d

    ''' <summary>
    ''' Left-back points that DressBallerinaBack builds for the second back half, placed beyond
    ''' -gdBodyWidth instead of by negating X.
    ''' </summary>
    Dim LBArmDepth As modStructures.Point2d
    Dim LBSideWaist As modStructures.Point2d

    ''' <summary>
    ''' X-negated ArmscyeTop taken while DressBallerinaFront draws the right half.
    ''' </summary>
    Dim RArmscyeTop As modStructures.Point2d

    ''' <summary>
    ''' Only X is assigned to these, as the negated X of UarmMid and LArmMid.
    ''' </summary>
    Dim RUArmMid As modStructures.Point2d
    Dim RLArmMid As modStructures.Point2d

    ''' <summary>
    ''' Centre-front Y at the neckline, computed as Cf minus FNeckDepth plus twice the bust
    ''' adjustment. For example, Cf 15, FNeckDepth 3 and BustAdj 0.25 give 12.5.
    ''' </summary>
    Dim CfAtNeck As Double

    ''' <summary>
    ''' Filled together with the front and back lengths and the hem allowance by GetSkirtFinLength.
    ''' </summary>
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Back construction points; BArmDepth sits on the negative X side, left of the front.
    ''' </summary>
    Dim BLDartPoint As modStructures.Point2d
    Dim BArmDepth As modStructures.Point2d
    Dim BNeckPt As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Front construction points. ArmscyeTop and LArmMid are also reused by the back subs for the
    ''' back armscye.
    ''' </summary>
    Dim FArmDepth As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d
    Dim ArmscyeBottom As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d
    Dim ShoulderRight As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d

    Dim LArmMid As modStructures.Point2d
    Dim UarmMid As modStructures.Point2d

    ''' <summary>
    ''' Side bust dart geometry. SideDartAngle is the turn used when the cross panel closes the side
    ''' dart into the shoulder.
    ''' </summary>
    Dim SideDartAngle As Double
    Dim SideDartCenter As modStructures.Point2d
    Dim SideDartPt As modStructures.Point2d
    Dim SideTop As modStructures.Point2d
    Dim SideBottom As modStructures.Point2d

    ''' <summary>
    ''' Waist dart legs, placed at FUDartPoint.X minus and plus half the dart width, at the waist Y.
    ''' </summary>
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d

    Dim BChest As Double

    Dim BSideWaist As modStructures.Point2d

    ''' <summary>
    ''' Scratch points overwritten at nearly every step for text anchors, notch ends, grainline ends
    ''' and arc control points, so no value survives from one step to the next.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d


    Dim FChest As Double

    ''' <summary>
    ''' Half of the Cb measurement; it is used as the back arm depth Y and as a text anchor Y.
    ''' </summary>
    Dim Depth As Double

    Dim FWaist As Double


    Dim FSideWaist As modStructures.Point2d

    Dim FUDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Scratch length used for arc lengths and for distances along lines.
    ''' </summary>
    Dim LegLength As Double

    ''' <summary>
    ''' Guide points found at fixed distances (2 and 1.75) from the bust dart apex along the
    ''' princess seams.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d

    ''' <summary>
    ''' Finished front and back lengths. They keep their last value between subs, so a sub that
    ''' reads one before setting it sees what an earlier call left.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double

    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim SideBottomLength As Double
    Dim SideTopLength As Double
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim HemAllowance As Double
    Dim BExtension As Double
    Dim BWDart As Double
    Dim FLDartPoint As modStructures.Point2d

    '-------------------------------------------------------------------------------
    '    CREATED: 10/28/15
    '
    '    PURPOSE: FORMAL FRONT OF THE DRESS STYLE 
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressOffShoulderFront()
        ' Any exception raised while drawing ends the sub and is reported through GeneralError
        ' with this sub's name.
        Try

            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            ' 0 marks the left body half; the subs that draw a mirrored right half set 1 first.
            giFBodySide = 0

            'moved up top
            GetDressWaistLength(FrontFinLength, BackFinLength)

            'moved from DressFormalFrontWaistDarts
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' BustAdj is later added twice over (BustAdj * 2) to the Y of the arm depth and the
            ' armscye top.
            BustCupAdjustment(BustAdj)  'only call once'

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' Supplies the side dart ends, side waist, arm depth and dart centre and point; the
            ' steps below adjust them.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            Depth = udtMeas.Cb / 2

            ' Raises arm depth by twice the bust adjustment, so BustAdj 0.25 moves it up by 0.5.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' Runs before GetEmpireFinLength, so the empire darts see the FrontFinLength that
            ' GetDressWaistLength gave.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Blousing lowers the side waist by the blousing amount.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            CalcNeckline()
            ' Must follow CalcNeckline and come before ArmscyeTop, because ArmscyeTop is based on
            ' gdpFShldPt.
            CalcNeckShoulderPoints(BustAdj)
            '-------------------------------------------------------------
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' Y is the midpoint between the shoulder and the already raised arm depth, plus
            ' FChestLevel, plus the bust adjustment again. With shoulder Y 17, FArmDepth.Y 8.5
            ' (after a 0.5 raise), FChestLevel 0 and BustAdj 0.25, this gives 17 - 4.25 + 0.5 =
            ' 13.25.
            ArmscyeTop.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel + BustAdj * 2

            ' LArmMid is kept 0.25 directly below the armscye top.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The off-shoulder neckline starts at ArmscyeTop, so there is no shoulder line or
            ' upper armhole on this piece.
            OffShoulderFrontNeckline(ArmscyeTop, FrontFinLength, CAMEO.tagLayerID.L_UFront, colUFront)

            DrawBustPt()

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            '-------------------------------------------------------------

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            '-----------------------------------------------------------------------------------
            'DRAW FRONT SIDE SEAM
            '-----------------------------------------------------------------------------------
            Select Case udtStyle.FDarts
                ' With FDarts 1 or 2, the side bust dart splits the side seam into two segments.
                ' The stored seam length is the sum of both, and the back subs match their side
                ' seam to that total.
                Case 1, 2
                    'DO BOTH
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    'ugly code to get around having either darts or side seam. SideSeamLength must be set to correspond to the sheer
                    gdFSideseamLength = SideTopLength + SideBottomLength

                ' For every other FDarts value, the side seam is one straight line from arm depth
                ' to side waist.
                Case Else
                    'just define the line when side bust darts are not used
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            ' Published in the global before EmpireFrontWaistline runs next.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()


            'ENG NOTE 
            'MAIN PIECES IS DRAWN SUCH THAT DARTS DON'T EXTEND
            '------------------------------------------------------------------------------

            dpP0.X = FArmDepth.X + 3
            ' Text anchor 3 units right of the arm depth, at the same height.
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, CAMEO.tagLayerID.L_UFront)

            ' Seam allowance is added only when SeamAll is positive; zero or a negative value adds
            ' none.
            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_UFront, colUFront, True)
            End If


            ' ULength 2 adds a belt piece.
            If udtStyle.ULength = 2 Then
                BeltFront()
            End If

        Catch ex As Exception
            ' The method name comes from reflection, so the report names this sub even when the
            ' exception came from a call inside it.
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '    CREATED: 10/28/15
    '
    '    PURPOSE: FORMAL BACK OF THE DRESS STYLE 
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressOffShoulderBack()

        ' This sub has no Try, so exceptions pass to the caller. It reads gdFSideseamLength and
        ' gdpBShldPt, which have to be set before it runs.
        gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UBack)
        gActiveCAD.SetColor(-1, colUBack)

        ' 0 marks the left back half.
        giBBodySide = 0

        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        ' The back side waist is derived from the back chest, waist and hip.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb / 2

        ' The back lies on the negative X side. For example, body width 12 and BChest 9 put arm
        ' depth at X = -3.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' BackFinLength is read here before GetEmpireFinLength runs below, so it holds whatever
        ' value the field already had, such as the one left by the front sub.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist) 'OLD AND SLOPPY

        ' Given the front side seam length, Locate puts the back arm depth at that distance from
        ' BSideWaist, so the back and front side seams match.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'NEW DEDAPTED FOR EMPIRE

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        '-------------------------------------------------------------
        ArmscyeTop.X = gdpBShldPt.X - 0.375 + udtSetting.BChestWidth
        ' Mirrors the front formula: minus 0.375 and plus BChestWidth, because X grows toward
        ' centre back. The back gets no bust adjustment.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        ' As on the front, the neckline begins at ArmscyeTop and no shoulder line is drawn.
        OffShoulderBackNeckline(ArmscyeTop, BackFinLength, CAMEO.tagLayerID.L_UBack, colUBack)

        'strapless has no shoulder dart
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' WaistFit 3 puts the side waist straight below the arm depth.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If

        ' FDarts 11 moves the back side waist 3 units to the right.
        If udtStyle.FDarts = 11 Then
            BSideWaist.X = BSideWaist.X + 3
        End If

        ' Published before EmpireBackWaistline runs.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()

        'ENG NOTE
        'BACK PIECE DRAWN BY DEFAULT WITHOUT DARTS FROM BLDART POINT TO BSIDEWAIST
        '------------------------------------------------------------------------------
        dpP0.X = -(gdBodyWidth - 4)
        ' Text anchor 4 units in from -gdBodyWidth and 2 below the arm depth line.
        dpP0.Y = Depth - 2


        gsPieceName = "Back"
        DrawText(dpP0, CAMEO.tagLayerID.L_UBack)

        If udtSetting.SeamAll > 0 Then
            AddSeams(CAMEO.tagLayerID.L_UBack, colUBack, True)
        End If

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If

        ' The offset is filled first, then the back layer is moved by it. Its X is kept in
        ' gdBackXOffset for later placement.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(CAMEO.tagLayerID.L_UBack, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 06/11/14
    '
    '    PURPOSE: FORMAL FRONT OF THE DRESS STYLE 
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressAsianFront()
        ' Draws a left front half, then an X-negated right half and a separate upper front yoke on
        ' its own layer, all inside one Try.
        Try

            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            ' Gives front, back and side lengths and the hem allowance in one call.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            'moved from DressFormalFrontWaistDarts
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)  'only call once'

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)


            ' The arm depth is raised by the bust adjustment before the necklines and the armscye
            ' use it.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2

            ' After this call, the neck and shoulder points are read from gdpFNeckPt and
            ' gdpFShldPt.
            AsianSheathNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            '-------------------------------------------------------------
            UarmMid.X = ShoulderPt.X + 0.125
            ' The upper armhole mid point is 0.125 outward from the shoulder and 0.75 below it.
            UarmMid.Y = ShoulderPt.Y - 0.75

            ' X works out to shoulder X plus 0.375 minus FChestWidth, the same as the off-shoulder
            ' front. Y is the shoulder-to-arm-depth midpoint plus FChestLevel, with no extra bust
            ' term.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            '-------------------------------------------------------------
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)


            '-----------------------------------------------------------------------------------
            'DRAW FRONT SIDE SEAM AND HORIZ AT WAIST
            '-----------------------------------------------------------------------------------
            ' This runs before the side seam is drawn and measured, so the stored seam length
            ' includes this change to FSideWaist.Y. The waist line drawn below also uses it.
            If udtStyle.FWaistStyle = 1 Then
                FSideWaist.Y = FrontFinLength
            End If

            ' The side seam is always split at the side dart here. The sum of the two segments
            ' below is what the back side seam will match.
            AddLineBP(FArmDepth, SideTop)
            AddLineBP(SideBottom, FSideWaist)

            'ugly code to get around having either darts or side seam. SideSeamLength must be set to correspond to the sheer
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength

            ' Horizontal waist line from the centre front (X = 0) out to the side waist.
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            dpP0.X = -3
            ' The text goes at X = -3, on the side the right half will occupy.
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, CAMEO.tagLayerID.L_UFront)
            ' The text took the text colour: the right half goes on in the front's, which its seam allowance follows
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)


            '-------------------------------------------------------
            giFBodySide = 1

            ' From here on, giFBodySide is 1 and the right half is drawn by negating X of the
            ' shared points while keeping Y. The negated values stay in the module fields after
            ' the sub ends.
            DrawBustPt()


            ' NeckPt and ShoulderPt are not negated here; the right half replaces the shoulder
            ' with a straight neckline edge from the centre front.
            ArmscyeTop.X = -ArmscyeTop.X

            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' Centre-front neck height, computed with the same bust term used on the arm depth.
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2



            ' The right half's upper edge runs straight from the centre front at neck height to
            ' the negated armscye top.
            dpP0.X = 0
            dpP0.Y = CfAtNeck

            AddLineBP(dpP0, ArmscyeTop)
            ' Lower armhole from the armscye top, through the point 0.25 below it, to the arm
            ' depth.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)


            FilledRectangleMarking(ArmscyeTop)


            AddLineBP(FArmDepth, SideTop)

            ' Gets the unmirrored gdpFNeckPt while the other points are negated.
            DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)

            AddLineBP(SideBottom, FSideWaist)

            ' Waist darts are added only when at least one torso dart is set.
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)


            ' The upper front yoke is drawn on its own layer and colour, so its seams and
            ' separation act on it alone.
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_YFront)
            gActiveCAD.SetColor(-1, colYFront)

            ' Negated copies of the global neck and shoulder points for the yoke.
            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'NECK DETAILS
            '0.6875,0.8125 are x,y of pt at center of neck detail, 0.25, 1.75 are pts at right end just below x line.
            '------------------------------------------------------------
            '// Create neck const line
            '------------------------------------------------------------

            dpP0.X = NeckPt.X - 0.6875 - udtSetting.FNeckWidth
            ' Neck detail point, 0.6875 beyond the neck point in X and 0.8125 above the
            ' centre-front neck, shifted by FNeckWidth and FNeckHeight.
            dpP0.Y = CfAtNeck + 0.8125 + udtSetting.FNeckHeight

            dpP1.X = NeckPt.X - 0.25
            ' Control point 0.25 inside the neck point and 1.75 above the centre-front neck.
            dpP1.Y = CfAtNeck + 1.75

            AddArcBP(dpP0, dpP1, NeckPt)
            ' The length of the first neck arc is kept so it can be added to the second.
            LegLength = LENGTHOFARC(dpP0, dpP1, NeckPt)


            ' The second arc runs from the centre front at neck height, through a point 0.25 along
            ' the same height, to the neck detail point computed again with the same formula.
            dpP0.X = 0
            dpP0.Y = CfAtNeck


            dpP1.X = 0.25
            dpP1.Y = CfAtNeck


            dpP2.X = NeckPt.X - 0.6875 - udtSetting.FNeckWidth
            dpP2.Y = CfAtNeck + 0.8125 + udtSetting.FNeckHeight

            AddArcBP(dpP0, dpP1, dpP2)

            ' The stored front neck length is the sum of both arcs, from the centre front to the
            ' neck point.
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength
            '/////////////////////////////////////////////////////////////////////////
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2
            dpP0.X = 0
            dpP0.Y = CfAtNeck

            ' The same centre-front-to-armscye line as on the front piece, now on the yoke layer,
            ' so the two pieces share this edge.
            AddLineBP(dpP0, ArmscyeTop)

            NeckPt.X = -gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = -gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Yoke shoulder line, then the upper armhole arc from the shoulder through UarmMid to
            ' the armscye top.
            AddLineBP(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            '-----------------------------------------------------





            dpP0.X = 3
            ' Text anchor 3 units right of the centre line and 2 above the neck.
            dpP0.Y = CfAtNeck + 2

            gsPieceName = "Upper Front"
            DrawText(dpP0, CAMEO.tagLayerID.L_YFront)


            ' Each layer gets its own seam allowance pass when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_UFront, colUFront, True)

            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_YFront, colYFront, True)
            End If

            ' The yoke is moved by a fixed offset of 4 units in Y.
            dpP0.X = 0
            dpP0.Y = 4

            SeparatePieces(CAMEO.tagLayerID.L_YFront, dpP0)


        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 07/29/16
    '
    '    PURPOSE: CREATE FRONT AND SIDEFRONT PIECES FOR an offshoulder Armscye Princess
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressOffShoulderArmscyePrincessFront()
        ' Draws the centre front and side front princess pieces. The seam runs from the armscye
        ' top to the bust dart apex and down the waist dart legs.
        Try

            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            'VB6T FSideWaist is not a ptr in vb6 and the code was not changed. Called from multiple places

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'moved here
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)  'only call once'

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' The side dart is computed here, but the side seam below is drawn as one line from
            ' arm depth to side waist.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2


            ' Dart width at the waist from the front waist and hip. The legs sit symmetrically
            ' about the apex X: apex X 3.5 and width 1 give legs at 4 and 3.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = FrontFinLength

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = FrontFinLength

            CalcNeckline()
            ' Must run before ArmscyeTop, which is based on gdpFShldPt.
            CalcNeckShoulderPoints(BustAdj)
            '-------------------------------------------------------------
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' Same formula as the off-shoulder front, including the second bust term.
            ArmscyeTop.Y = gdpFShldPt.Y - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel + BustAdj * 2

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            OffShoulderFrontNeckline(ArmscyeTop, FrontFinLength, CAMEO.tagLayerID.L_UFront, colUFront)

            ' On the centre front piece, the princess seam goes from the armscye top straight to
            ' the apex.
            AddLineBP(ArmscyeTop, FUDartPoint)

            '-------------------------------------------------------------
            'DRAW DART LINES AND LOCATE POINTS FOR MINOR GUIDELINE
            '-------------------------------------------------------------
            AddLineBP(WaistRightDart, FUDartPoint)
            ' The notch is 0.25 right of the right dart leg at the waist.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            '-------------------------------------------------------------

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' Guide points 2 units from the apex toward the armscye top and toward the right waist
            ' leg, marked with filled rectangles.
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            '-------------------------------------------------------------
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Centre front waist from the right dart leg to X = 0.
            dpP0.X = 0
            dpP0.Y = WaistRightDart.Y
            AddLineBP(WaistRightDart, dpP0)

            'DRAW THE SIDE FRONT PIECE
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_USFront)
            gActiveCAD.SetColor(-1, colUSFront)

            'ADD WAIST BLOUSING
            If udtStyle.FWaistStyle = 1 Then
                ' The side front waist is set to FrontFinLength only for FWaistStyle 1; otherwise
                ' it keeps the value from CalcSheathSideBustDart.
                FSideWaist.Y = FrontFinLength
            End If


            ' The side front's armhole uses the same ArmscyeTop and FArmDepth as the front.
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            '-------------------------------------------------------------
            'DRAW ARMSCYE DART LEG
            '-------------------------------------------------------------
            AddLineBP(FArmDepth, FSideWaist)

            '-------------------------------------------------------------
            'LOCATE POINTS FOR MINOR GUIDELINE AND DRAW WAIST LINE.
            '-------------------------------------------------------------
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' On the side front, the guide points are 2 units toward the armscye top and the left
            ' waist leg, plus one 1.75 toward the left leg. That third point is the middle of the
            ' arc that rounds the edge past the apex.
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            '-------------------------------------------------------------
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            '-------------------------------------------------------------
            AddLineBP(ArmscyeTop, P0)
            ' The side front edge runs from the armscye top to P0, curves through P2 to P1, then
            ' follows the left dart leg to the waist, with a notch 0.25 outward.
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            '-------------------------------------------------------------
            'DRAW WAISTDART AND SIDESEAM.
            AddArcBP(P0, P2, P1)
            '-------------------------------------------------------------
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            '-------------------------------------------------------------
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The side seam length is stored before the waist line. The back sub matches this
            ' single-line length.
            AddLineBP(WaistLeftDart, FSideWaist)

            '-------------------------------------------------------------
            'DRAW WAIST AND GRAINLINE
            '-------------------------------------------------------------
            dpP0.X = FArmDepth.X + 3
            ' Grainline 3 units right of the arm depth, from arm depth height down to 3 past the
            ' finished length.
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)


            '-------------------------------------------------------------
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            '-------------------------------------------------------------
            '########END SHAPE CODE########
            '#############################################################

            '-------------------------------------------------------------
            'ADD TEXT
            '-------------------------------------------------------------
            dpP0.X = FUDartPoint.X + 1
            ' Front text anchor 1 right of the apex and 1 below arm depth; the side front anchor
            ' is 4 right of arm depth.
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, CAMEO.tagLayerID.L_UFront)
            '-------------------------------------------------------------
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            DrawText(dpP0, CAMEO.tagLayerID.L_USFront)

            'ADD SEAMS IF NECESSARY

            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_UFront, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_USFront, colUSFront, True)
            End If

            ' Only the side front layer is moved; the front stays in place.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(CAMEO.tagLayerID.L_USFront, dpP0)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 07/29/16
    '
    '    PURPOSE: CREATE BACK AND SIDEBACK PIECES FOR an offshoulder, Armscye Princess
    '             NOTE: THERE IS NO SHOULDER DART
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressOffShoulderArmscyePrincessBack()
        '-------------------------------------------------------------
        'ENG NOTE OVERVIEW
        'BACK IS DRAWN FIRST SO THAT SIDE BACK SHOULDER DART POINTS CAN BE USED
        'TO ALTER FRONT SHOULDER DART POINTS
        '-------------------------------------------------------------

        gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UBack)
        ' Draws the back and side back princess pieces from one set of points. The two pieces
        ' share ArmscyeTop, BUDartPoint and the waist dart legs, and differ in their curve control
        ' points and layers.
        gActiveCAD.SetColor(-1, colUBack)

        ' This sub sets its own finished lengths instead of relying on values left by the front.
        GetDressWaistLength(FrontFinLength, BackFinLength)
        'ugly old code making empire css from sheath css styles.. hacking and slashing.. no one wants to fix.

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' Measurements and dart point have to be known before the side waist and dart width below.
        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb / 2

        BWDart = GetBackDartWidth(BWaist, BHip)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' The back waist sits at Y = 0, and the dart legs are half the back dart width either side
        ' of the apex X.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        CalcBackShoulderDarts()

        '-------------------------------------------------------------
        ArmscyeTop.X = gdpBShldPt.X - 0.375 + udtSetting.BChestWidth
        ' Back armscye top: the midpoint between the back shoulder and arm depth, shifted by 0.375
        ' and BChestWidth, with no chest level term.
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25


        'NOTE: BACK IS DRAWN FIRST SO THAT SIDE BACK SHOULDER DART POINTS CAN BE USED
        'TO ALTER FRONT SHOULDER DART POINTS

        'IMPORTANT:
        OffShoulderBackNeckline(ArmscyeTop, BackFinLength, CAMEO.tagLayerID.L_UBack, colUBack)

        'DRAW BACK SHOULDER DART LEG
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' The back piece's princess curve runs from the armscye top to the apex, bending through a
        ' point 0.25 left of and 0.1 below the top.
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        'locate and mark at darts
        FilledCircleMarking(BUDartPoint)


        'DRAW WAIST LINE
        dpP0.X = WaistLeftDart.X - 0.25
        ' The notch is 0.25 left of the left dart leg.
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)



        ' Garment type 3 draws the back waist to -gdBodyWidth unless ULength is 4; type 5 draws it
        ' only when ULength is 1. Other types draw no back waist line here.
        Select Case giGarmentType
            Case 3

                If udtStyle.ULength <> 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If

            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)


                End If
        End Select


        'DRAW SIDE BACK WAIST LINE
        gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_USBack)
        ' The side back is drawn on its own layer.
        gActiveCAD.SetColor(-1, colUSBack)

        ' The back arm depth is set from the front side seam length and the back side waist.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' X is then replaced so the side back is 0.25 wider than the back chest: width 12 and
        ' BChest 9 give -2.75 instead of -3.
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        'LOCATE DART POINTS AND DRAW DARTS
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart) 'draw dart leg


        ' The side back's curve bends through a point 0.25 above the apex, unlike the back piece's
        ' control point.
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        'mark at darts
        FilledCircleMarking(BUDartPoint)

        'DRAW WAIST LINE
        dpP0.X = WaistRightDart.X + 0.25
        ' The notch is 0.25 right of the right dart leg.
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 puts the side waist straight under the arm depth, at waist height 0.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        End If


        AddLineBP(BArmDepth, BSideWaist)

        'DRAW GRAINLINE


        dpP0.X = BArmDepth.X - 3
        ' Grainline 3 units left of the arm depth, from arm depth height to 3 past the back
        ' length.
        dpP0.Y = BArmDepth.Y


        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' Side back waist from the right dart leg to the side waist.
        AddLineBP(WaistRightDart, BSideWaist)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        '----------------------    ADD TEXT

        dpP0.X = -(gdBodyWidth - 1)
        ' Back text is 1 unit in from -gdBodyWidth at arm depth height; side back text is 2 right
        ' and 1 above the apex.
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, CAMEO.tagLayerID.L_UBack)


        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1


        gsPieceName = "Side Back"
        DrawText(dpP0, CAMEO.tagLayerID.L_USBack)

        'ADD SEAMS IF NECESSARY
        If udtSetting.SeamAll > 0 Then
            AddSeams(CAMEO.tagLayerID.L_UBack, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(CAMEO.tagLayerID.L_USBack, colUSBack, True)
        End If


        '*************************
        'SEPARATE THE BACK PIECES
        '*************************

        GetSeparatePiecesBackOffset(dpP0)
        ' The side back is moved first and its X kept. The back piece then goes 3 units further
        ' left with no Y shift.
        SeparatePieces(CAMEO.tagLayerID.L_USBack, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0


        SeparatePieces(CAMEO.tagLayerID.L_UBack, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 8/7/16              LAST UPDATED: 8/7/16
    '
    '    PURPOSE: CREATE FRONT AND SIDE FRONT PIECES FOR THE DRESS BALLERINA STYLE
    '             THISSTYLE HAS NO FRONT WAIST DARTS AND HAS ONLY ONE SIDE FRONT DART
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressBallerinaFront()
        Try
            ' The whole front, and the back through the call at the end, runs inside this Try. An
            ' error in DressBallerinaBack is therefore reported under this sub's name.
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)  'only call once'

            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' Depth is set here but only read by the back sub.
            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)


            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Blousing lowers the side waist before the side seam is measured.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' With a positive ShoulderLength, the shoulder is first raised 0.25. The negated
            ' ShoulderLength is then passed to Locate between the shoulder and neck points, and
            ' the result is written back into ShoulderPt.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' This shoulder length is reused by DressBallerinaBack to place the back shoulder.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The upper armhole mid point is 0.125 outward and 0.75 below the shoulder.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            'EVALUATE MACROS
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            'NEW CODE FOR SPECIAL PROBLEM TES10PCU3
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' LArmMid is kept 0.25 below the armscye top.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' FDarts 4 to 6 compute the upper darts. Any other value makes the armscye bottom
            ' coincide with the top, so the armhole has no dart opening.
            Select Case udtStyle.FDarts
                Case 4 To 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)


                Case Else
                    'USED FOR Dress Ballerina
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y

            End Select

            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)

            ' Stored before the right half is drawn; DressBallerinaBack reads it for its side
            ' seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '---------------------------------------------------------
            ' Draw the SideFront RIGHT BODY
            '---------------------------------------------------------
            'DRAW THE RIGHT BODY
            giFBodySide = 1

            ' The right half starts at giFBodySide = 1, with X negated and Y kept.
            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y

            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y


            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X


            'DRAW ARMSCYE

            Locate(RFSideWaist, RFArmDepth, (gdFSideseamLength + udtSetting.Blousing) / 3, RFArmDepth)

            ' The right arm depth is placed a third of (side seam + blousing) from the right side
            ' waist toward it: a side seam of 9 with blousing 0.75 gives 3.25. The neckline arc
            ' then runs from the left neck point, through a point 0.25 left and 0.05 above, to
            ' this lowered point.
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, RFArmDepth)

            ' The right side seam goes up to the lowered arm depth. The waist line then joins the
            ' left and right side waists across the whole front.
            AddLineBP(RFArmDepth, RFSideWaist) '////////////////

            '-----------------------------------------------------------------------------------
            'DRAW FRONT WAIST LINE
            '-----------------------------------------------------------------------------------
            AddLineBP(FSideWaist, RFSideWaist)

            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_UFront, colUFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            DrawStyleText(dpP0, CAMEO.tagLayerID.L_UFront)

            ' The back is drawn last, after gdFSideseamLength and gdFShLth are set above.
            DressBallerinaBack()

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ProcName, ex)

        End Try

    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 8/7/16             LAST UPDATED: 8/12/17
    '
    '    PURPOSE: CREATE BACK AND SIDE BACK PIECES FOR THE DRESS BALLERINA STYLE
    '             THIS STYLE HAS NO WAIST OR SHOULDER DARTS
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressBallerinaBack()
        ' Draws both back halves: the right at the normal back position and the left placed around
        ' -gdBodyWidth. It depends on gdFSideseamLength and gdFShLth from the front.
        gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UBack)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)

        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BWDart = GetBackDartWidth(BWaist, BHip)


        Depth = udtMeas.Cb / 2

        '-------------------------------------------------------------
        '      CREATE ARM DEPTH POINTS
        '-------------------------------------------------------------
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'SET THE START POINTS
        BSideWaist.Y = -udtSetting.Blousing

        ' The side waist is first lowered by the blousing, then set at the front side seam length
        ' from the arm depth.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' After the empire darts, the arm depth is set again at the front side seam length from
        ' the side waist.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        '  ShoulderPt ------------------------------------------------
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The back shoulder is placed at the front shoulder length from the back neck point.
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' This lowers the shared global itself by 0.25, so each call lowers it further, and later
        ' readers see the lowered value.
        gdpBNeckPt.Y = gdpBNeckPt.Y - 0.25
        AddLineBP(gdpBNeckPt, ShoulderPt)


        ' The back upper armhole mid point is 0.125 inward and 0.75 below the shoulder, mirroring
        ' the front.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' Back armscye top: the shoulder-to-arm-depth midpoint plus BChestLevel.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)

        '==========CREATE LEFT BODY SIDEBACK AT OFFSET
        '-------------------------------------
        giBBodySide = 1

        ' The left half's arm depth is the right half's reflected about X = -gdBodyWidth: width 12
        ' and BChest 9 give -21, against -3 for the right half.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' The left side waist uses the back hip less 0.75 instead of the right half's side waist
        ' X.
        LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
        LBSideWaist.Y = BSideWaist.Y

        ' As on the front, the left arm depth sits a third of (side seam + blousing) from the side
        ' waist, lowering that side for the one-shoulder neckline.
        Locate(LBSideWaist, LBArmDepth, (gdFSideseamLength + udtSetting.Blousing) / 3, LBArmDepth)

        ' The neckline arc runs from the lowered back neck, through a point 0.25 right and 0.05
        ' above, to the left arm depth. The waist line then joins both side waists.
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)

        '-----------------------------------------------------------------------------------

        AddLineBP(BSideWaist, LBSideWaist)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, CAMEO.tagLayerID.L_UBack)

        'ADD SEAMS IF NECESSARY
        If udtSetting.SeamAll > 0 Then
            AddSeams(CAMEO.tagLayerID.L_UBack, colUBack, True)
        End If

        ' The back layer is moved and its X kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(CAMEO.tagLayerID.L_UBack, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    '-------------------------------------------------------------------------------
    '    CREATED: 10/4/16
    '
    '    PURPOSE: CREATE FRONT AND SIDEFRONT PATTERN PIECE FOR THE 
    '            DRESS CROSSPANEL STYLE
    '
    '-------------------------------------------------------------------------------
    Friend Sub DressCrossPanelFront()

        ' Exceptions end the sub and go to GeneralError. The reset of giFBodySide to 0 at the end
        ' is reached only when no exception occurs.
        Try
            '-------------------------------------------------------------
            '     GET SHEATH WAIST LIMITS
            '         this macro establishes the arm depth, waist,
            ' neckpoint, shoulder point, across front,
            '        across back, and shoulder length   ******************
            '-------------------------------------------------------------

            GetDressWaistLength(FrontFinLength, BackFinLength)

            '****SHAPE DRAWING OF FRONT 

            '-------------------------------------------------------------

            BustCupAdjustment(BustAdj)

            'moved from DressFormalFrontWaistDarts
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            '-------------------------------------------------------------
            '     GET MEASUREMENTS
            '-------------------------------------------------------------
            GetChest(FChest, BChest)

            ' Measurements come before the dart width and side dart, which depend on them.
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            FWDart = GetFrontDartWidth(FWaist, FHip)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' HemAllowance is set to the seam allowance setting rather than to a skirt hem.
            Depth = udtMeas.Cb / 2

            HemAllowance = udtSetting.SeamAll

            ' Waist dart legs at the front length, half the dart width either side of the apex.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = FrontFinLength

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = FrontFinLength

            ' WaistFit 3 aligns the side waist under the arm depth. This is repeated further down
            ' because the arm depth moves when the dart is closed.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            ' The darts use the pre-empire FrontFinLength, and GetEmpireFinLength replaces it
            ' afterward.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            Dim TFNLTH As Double = 0

            ' TFNLTH is a local that receives one extension value, and BExtension receives the
            ' other.
            GetExtensions(TFNLTH, BExtension)

            CalcNeckline()

            CalcNeckShoulderPoints(BustAdj)

            ' The layer is chosen only now, so the computations above draw nothing.
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' With a positive ShoulderLength, the shoulder is raised 0.25 before Locate is given
            ' the negated length along the neck-shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' This front shoulder length goes into the shared global.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            'EVALUATE MACROS
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            'NEW CODE FOR SPECIAL PROBLEM TES10PCU3
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel


            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Shoulder Line
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart position is half the shoulder length plus ShoulderDartPos from the
            ' neck: length 5 and position 0.25 give 2.75.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each armhole and shoulder point is placed again at its own distance from FUDartPoint
            ' with SideDartAngle, which moves the side dart's width into the shoulder.
            ' ArmscyeBottom receives the moved armscye top.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' From here the armscye top is the moved point, so the armhole drawn below uses moved
            ' points only.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            ' ShoulderLeft is ShoulderRight moved by the dart angle. The gap between the two is
            ' the shoulder dart.
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)


            ' The centre panel edge runs from the neck to ShoulderRight, then straight down to the
            ' apex.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            'DRAW THE SIDE FRONT PIECE
            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_USFront)
            ' The side front starts at the moved shoulder dart leg and runs out to the moved
            ' shoulder point.
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, ShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'ADDED DART
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            ' Guide points 2 units from the apex toward ShoulderLeft and the left waist leg, with
            ' a middle point at 1.75. The arc through them rounds the side front edge past the
            ' apex.
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            AddLineBP(ShoulderLeft, P0)

            AddArcBP(P0, P2, P1)

            ' Repeated because the arm depth was moved by the dart angle above.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            ' The side seam length is stored for the back sub.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)

            ' GRAINLINE
            dpP0.X = FArmDepth.X + 3
            ' Grainline 3 units right of the arm depth, from arm depth height to 3 past the front
            ' length.
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' Uses the lower guide point and the apex to draw the empire waist for this princess
            ' cut.
            EmpirePrincessFrontWaistline(P1, FUDartPoint)


            'ADD TEXT
            dpP0.X = ShoulderRight.X + 3

            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"
            DrawStyleText(dpP0, CAMEO.tagLayerID.L_UFront)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Side Front"
            DrawText(dpP0, CAMEO.tagLayerID.L_USFront)


            gActiveCAD.SetLayer(-1, CAMEO.tagLayerID.L_UFront)
            gActiveCAD.SetColor(-1, colUFront)

            ' A second grainline runs on the centre front from the finished length up to apex
            ' height.
            dpP0.X = 0
            dpP0.Y = FrontFinLength


            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y


            DrawGrainline(dpP0, dpP1)

            '-------------------------

            'DRAW THE RIGHT BODY

            giFBodySide = 1

            ' The right half is drawn by negating X of the shared points. NeckPt is left
            ' unchanged, so the panel line crosses from the left neck to the right apex.
            ArmscyeTop.X = -ArmscyeTop.X

            FArmDepth.X = -FArmDepth.X
            SideTop.X = -SideTop.X
            SideBottom.X = -SideBottom.X
            SideDartPt.X = -SideDartPt.X
            SideDartCenter.X = -SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            FLDartPoint.X = -FLDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            ' Only the right waist leg is negated; WaistLeftDart keeps its left-side X.
            WaistRightDart.X = -WaistRightDart.X

            dpP0.X = udtSetting.DartPtHorz
            dpP0.Y = udtSetting.DartPtVert

            ' The cross panel edge runs from the left neck down to the negated apex, then straight
            ' down to the side waist height at the negated right leg X.
            AddLineBP(NeckPt, FUDartPoint)
            dpP1.X = WaistRightDart.X
            dpP1.Y = FSideWaist.Y
            AddLineBP(FUDartPoint, dpP1)

            'BELTLOOP
            dpP0.X = 0
            ' The waist line runs from the centre front to that same negated leg position.
            dpP0.Y = FSideWaist.Y
            dpP1.X = WaistRightDart.X
            dpP1.Y = FSideWaist.Y
            AddLineBP(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_UFront, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(CAMEO.tagLayerID.L_USFront, colUSFront, True)
            End If

            ' ULength 2 adds a belt piece.
            If udtStyle.ULength = 2 Then
                BeltFront()
            End If


            '*************************
            '     SEPARATE THE FRONT PIECES
            '*************************
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only the side front layer is moved; the front keeps both halves in place.
            SeparatePieces(CAMEO.tagLayerID.L_USFront, dpP0)

            ' The body side returns to the left half for whatever is drawn next.
            giFBodySide = 0
        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
        '-------------------------------------------------------------
    End Sub

End Module
