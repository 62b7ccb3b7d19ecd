' Drafts the bodice pieces of strapped dresses by computing points from the current measurements
' and drawing lines, arcs and markings into numbered CAD layers (100 front, 102 side front, 104
' back, 105 side back). The variants are a plain front, an armhole-dart front, a waist-dart front,
' armhole-princess front and back, gathered front and back, and a plain back. The routines share
' the module's private points and lengths as scratch state and re-read the measurements at their
' start. The dart, waist-dart, princess and gathered fronts store their side-seam length in
' gdFSideseamLength, and the backs read it to size their own side seam, so a front must be drafted
' before its back; the gathered front calls the gathered back itself. Every routine ends by
' optionally adding seams and a belt, then drawing a label.
Imports CADEngineCameo
Imports GarviNia.modLayerConstants
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStandardMeasurements
Imports GarviNia.modStructures

Module modStrappedDressBodices

    ''' <summary>
    ''' Filled by GetLayer(…, 1) in StrappedDressFront and StrappedDressFrontDarts.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As Color
    ''' <summary>
    ''' Module-level points and lengths are shared scratch state; each routine recomputes the
    ''' measurement-derived ones at its start instead of relying on a previous call.
    ''' </summary>
    Private FUDartPoint, FLDartPoint, BLDartPoint, BUDartPoint As Point2d
    Private BackFinLength As Double
    Private BNeckPt As Point2d
    Private FSideHem, BSideHem As Point2d
    Private BArmDepth As Point2d
    Private DartPt As Point2d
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
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    ''' <summary>
    ''' Scratch points reused within one routine for strap ends, label positions, grainline ends and
    ''' hem-arc points, overwritten many times.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private BChest As Double
    Private BSideWaist As Point2d
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private LegLength As Double
    ''' <summary>
    ''' Working points for notches and princess-seam curve points, and a provisional side-waist
    ''' point in the gathered front.
    ''' </summary>
    Private P0, P1, P2 As Point2d
    Private FrontFinLength As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Rotation angle applied to the side seam of the gathered pieces to give the hem flare.
    ''' </summary>
    Private dAngle As Double
    Private BustAdj As Double
    Private BWaist As Double

    ''' <summary>
    ''' Drafts the plain strapped front on the layer from GetLayer: measurements and dart points,
    ''' side bust dart and empire darts, neckline and strap, the armhole in two parts, side seam,
    ''' upper darts and empire waistline; errors go to GeneralError under this routine's name.
    ''' </summary>
    Friend Sub StrappedDressFront()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Armhole depth is (Cf / 3) * 2, so a Cf of 15 gives a Depth of 10.
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Angle at the bust point between the two legs of the side bust dart, passed on to the
            ' neckline routine.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Puts the armhole top at the same X as the strap's armhole intersection, so the
            ' connecting line drawn next is vertical.
            ArmscyeTop.X = gdpFArmscyeInt.X
            DrawBustPt()
            ' Middle point 1/8 from the shoulder point in X and 0.75 in Y, used only to measure
            ' gdFArmTop as a three-point arc; the arc is not drawn, only the straight line to the
            ' strap.
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 0.75
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            ' Strap end: a horizontal line StrapWidth long from the armhole intersection toward
            ' +X.
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            ' The stored front waist length is the FWaist measurement, not a length measured off
            ' the drawn waistline.
            gdFWaistLength = FWaist

            ' A SeamAll of 0 or less leaves the piece without seam allowance; ULength 2 adds the
            ' belt piece.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Then Call BeltFront()
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FUDartPoint.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Front that closes the side bust dart and reopens it in the armhole: the lower armhole points
    ''' are swung around the bust point by the side dart angle, and both dart legs run from the
    ''' armhole to the computed dart end.
    ''' </summary>
    Friend Sub StrappedDressFrontDarts()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Each LINELENGTH/LinePt pair passes the point's own distance from FUDartPoint with
            ' SideDartAngle, giving a point at the same distance with its direction turned;
            ' ArmscyeBottom is ArmscyeTop swung this way, and the gap between them is the armhole
            ' dart.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' LArmMid and FArmDepth are both input and output, so the lower armhole and the top of
            ' the side seam move with the dart.
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            DrawBustPt()
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 0.75
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)
            ' The lower armhole is drawn directly as an arc through the swung points, and its
            ' length is added to the upper part: a gdFArmTop of 4.5 plus a gdFArmBot of 3.25 gives
            ' a gdFArmLength of 7.75.
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)
            ' DartPt is derived from both dart-leg points, the arm depth and the bust point; both
            ' legs end there.
            TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)
            DrawDartLeg(ArmscyeTop, DartPt)
            DrawDartLeg(ArmscyeBottom, DartPt)
            ' WaistFit 2 removes the waist shaping: the side waist takes the arm depth's X, so the
            ' side seam is vertical.
            If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
            AddLineBP(FArmDepth, FSideWaist)
            ' The back routines read this to size their side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            gdFWaistLength = FWaist

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Then Call BeltFront()
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FUDartPoint.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the plain strapped back on layer 104, left of the origin, using gdFSideseamLength
    ''' from a front drafted earlier. It has no Try/Catch, so errors reach the caller rather than
    ''' GeneralError; it ends by moving the piece and storing the X offset used in gdBackXOffset.
    ''' </summary>
    Friend Sub StrappedDressBack()
        GActiveCAD.SetLayer(-1, 104)                     '   Draw in this layer
        GActiveCAD.SetColor(-1, colUBack)                  'Draw in this colour

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2

        ' Back X values are negated offsets from the body width: a gdBodyWidth of 20 and a BChest
        ' of 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' With no back torso darts the side waist takes the full back waist width; the WaistFit 2
        ' line comes after it, so a straight side seam wins when both apply.
        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)
        If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
        gdpBSideWaist.X = BSideWaist.X
        ' Receives the front side-seam length, so the back arm depth depends on a front having
        ' been drafted first.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        StrappedBackNecklines(BackFinLength, 104, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = gdpBArmscyeInt.X
        ' Armhole top is halfway between shoulder and arm depth in Y, plus BChestLevel: a shoulder
        ' Y of 16, an arm depth Y of 10 and a level of 0 give 16 - 3 = 13.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
        ' The back strap end mirrors the front one, running StrapWidth toward -X.
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y
        AddLineBP(gdpBArmscyeInt, dpP0)
        ' Resets X to the chest position after CalcBackArmDepth and keeps whatever Y it left.
        BArmDepth.X = -(gdBodyWidth - BChest)
        LArmMid.X = ArmscyeTop.X
        ' Guide point for the lower armhole, at the armhole top's X and 0.25 less in Y.
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)
        EmpireBackWaistline()
        gdBWaistLength = BWaist
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = ArmscyeTop.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtStyle.ULength = 2 Then Call BeltBack()
        ' gdBackXOffset keeps the X offset that was actually applied to layer 104.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Front that moves the side bust dart to the waist: the side waist and the left empire dart
    ''' point are swung around the bust point by minus the side dart angle, and the waistline is
    ''' drawn through them.
    ''' </summary>
    Friend Sub StrappedDressWaistFront()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Moves the arm depth by twice the bust-cup adjustment (a BustAdj of 0.25 shifts Y by
            ' 0.5); this must come before CalcFrontArmhole, which takes FArmDepth.
            FArmDepth.Y += BustAdj * 2
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GActiveCAD.SetLayer(-1, 100)                     '   Draw in this layer
            GActiveCAD.SetColor(-1, colUFront)                  'Draw in this colour
            Depth = udtMeas.Cf / 3 * 2
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 0.75
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            ' Keeps the side waist in the global before FSideWaist is swung below.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            ' The negative angle turns these points the opposite way from the armhole-dart fronts,
            ' so the side dart's width ends up at the waist between the swung points.
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)
            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            ' Stored for the back, which sizes its side seam from it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistlineForWaistDart(FSideWaist, WaistLeftDart)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Then Call BeltFront()
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FUDartPoint.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the front into a centre front (layer 100) and a side front (layer 102) along a seam
    ''' from the armhole through the bust area to the empire waist darts. The armhole points are
    ''' swung as in StrappedDressFrontDarts, notches go 2 from the bust point on each seam edge, and
    ''' only the side front is moved at the end.
    ''' </summary>
    Friend Sub StrappedDressArmscyePrincessFront()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Same bust-cup shift of the arm depth as in StrappedDressWaistFront, before the
            ' armhole is computed.
            FArmDepth.Y += BustAdj * 2
            Depth = udtMeas.Cf / 3 * 2
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Copies the empire dart points read from the globals after CalcEmpireFrontDarts: the
            ' right point bounds the centre front's seam and the left point bounds the side
            ' front's.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GActiveCAD.SetLayer(-1, 100)                     '   Draw in this layer
            GActiveCAD.SetColor(-1, colUFront)                  'Draw in this colour

            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 0.75
            ' Everything drawn before the layer switch below belongs to the centre front: armhole
            ' top, strap, the seam line from the armhole to the bust point, and its notches.
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)

            FilledRectangleMarking(ArmscyeTop)
            DrawBustPt()
            AddLineBP(ArmscyeTop, FUDartPoint)
            ' Notches 2 from the bust point, toward the armhole top and toward the right waist
            ' dart point.
            Locate(FUDartPoint, ArmscyeTop, 2.0#, P0)
            Locate(FUDartPoint, WaistRightDart, 2.0#, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' From here the lower armhole, side seam and the side front's half of the princess
            ' seam go to layer 102.
            GActiveCAD.SetLayer(-1, 102)                     '   Draw in this layer
            GActiveCAD.SetColor(-1, colUSFront)                  'Draw in this colour
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P0 and P1 are 2 from the bust point toward ArmscyeBottom and the left dart point;
            ' P2, at 1.75 toward the dart, is the arc's middle point, so the side-front seam
            ' curves from P0 to P1 instead of reaching the bust point.
            Locate(FUDartPoint, ArmscyeBottom, 2.0#, P0)
            Locate(FUDartPoint, WaistLeftDart, 2.0#, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' Grainline 3 to the right of the arm depth, from arm depth level to 3 past the
            ' finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            EmpirePrincessFrontWaistline(P1, FUDartPoint)
            gdFWaistLength = FWaist
            dpP0.X = FUDartPoint.X + 1 / 2
            dpP0.Y = FUDartPoint.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtStyle.ULength = 2 Then Call BeltFront()
            ' Only layer 102 is moved; the centre front stays where it was drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the back into a back (104) and a side back (105) with a curved seam from the armhole
    ''' top to the back dart point. The arm depth is set from gdFSideseamLength, so a front must be
    ''' drafted first; there is no Try/Catch here.
    ''' </summary>
    Friend Sub StrappedDressArmscyePrincessBack()

        GActiveCAD.SetLayer(-1, 104)                     '   Draw in this layer
        GActiveCAD.SetColor(-1, colUBack)                  'Draw in this colour
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' Starting side waist from the hip: a gdBodyWidth of 20 and a BHip of 10 give -(20 - 9.25)
        ' = -10.75 at Y 0, before CalcEmpireBackDarts receives it.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
        ' Places the arm depth gdFSideseamLength from the side waist toward the old arm depth,
        ' making the back side seam as long as the front one.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        StrappedBackNecklines(BackFinLength, 104, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = gdpBArmscyeInt.X
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y
        AddLineBP(gdpBArmscyeInt, dpP0)
        ' Princess seam is a three-point arc from the armhole top through a point offset 0.1 and
        ' 0.25 from the dart point; the same arc is drawn again on layer 105 so both pieces share
        ' that edge.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        ' The lower armhole, the side seam and the second copy of the seam arc go to the side back
        ' layer.
        GActiveCAD.SetLayer(-1, 105)                     '   Draw in this layer
        GActiveCAD.SetColor(-1, colUSBack)                  'Draw in this colour
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        gdpBSideWaist.X = BSideWaist.X
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)
        EmpirePrincessBackWaistline()
        gdBWaistLength = BWaist
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        If udtStyle.ULength = 2 Then Call BeltBack()
        ' The side back is moved by the offset from GetSeparatePiecesBackOffset and that X is kept
        ' in gdSideBackXOffset; the back is then moved 3 further toward -X with Y 0, so an offset
        ' X of -30 puts it at -33.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Gathered, flared front whose side seam runs from the arm depth to a flared hem point, with a
    ''' hem curve from the centre front. It calls StrappedDressGathersBack at the end inside its
    ''' Try, so an error in the back is reported under this routine's name.
    ''' </summary>
    Friend Sub StrappedDressGathersFront()
        Try
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            GActiveCAD.SetLayer(-1, 100)                     '   Draw in this layer
            GActiveCAD.SetColor(-1, colUFront)                  'Draw in this colour
            Depth = udtMeas.Cf / 3 * 2
            ' Here the bust-cup shift of the arm depth comes after the neckline but still before
            ' CalcFrontArmhole.
            FArmDepth.Y += BustAdj * 2
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawBustPt()
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 0.75
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' Garment type 3 flares by the side dart angle; other types turn HemFlare × 1.3 into
            ' an angle over a vertical line of length Cf from the origin.
            Select Case giGarmentType

                Case 3  'Bellini
                    dAngle = SideDartAngle

                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf

                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)

            End Select

            ' dpP1 is the waist-level point (Y 0) below the arm depth; swinging it by
            ' -SideDartAngle gives P0, and P0's distance from the arm depth is a provisional seam
            ' length used only to place the hem.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            ' The side waist is the same point swung by -dAngle instead. FSideHem is placed on the
            ' line from the arm depth toward it at the provisional length minus FrontFinLength,
            ' and the real seam length is measured after that.
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            ' Hem curve from the centre front at finished length through a point 1/4 toward the
            ' side; gdFHemline is that arc length plus gdFHemlineExt.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -1 / 4
            dpP1.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, FSideHem)
            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtStyle.ULength = 2 Then Call BeltFront()
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FUDartPoint.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' The back is drafted here so it reads the gdFSideseamLength just stored.
            StrappedDressGathersBack()
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gathered, flared back on layer 104, called from StrappedDressGathersFront. The side seam is
    ''' a vertical line at chest width, turned by the flare angle, then shortened to start 1.5 along
    ''' it and made as long as the front side seam.
    ''' </summary>
    Friend Sub StrappedDressGathersBack()

        GActiveCAD.SetLayer(-1, 104)                     '   Draw in this layer
        GActiveCAD.SetColor(-1, colUBack)                  'Draw in this colour

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Armdrop shifts the arm depth: a Depth of 10 and an Armdrop of 0.5 give a Y of 9.5.
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        ' Same flare rule as the non-type-3 front, with the angle taken over the line from the arm
        ' depth to the hem; BSideHem is then swung about BArmDepth by that angle.
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare * 1.3)
        LegLength = LINELENGTH(BArmDepth, BSideHem)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        ' The arm depth moves 1.5 toward the hem first, and the hem point is then measured
        ' gdFSideseamLength from that new start.
        Locate(BArmDepth, BSideHem, 1.5, BArmDepth)
        Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)
        StrappedBackNecklines(BackFinLength, 104, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' This upper-armhole middle point also uses BChestWidth, BChestLevel and Armdrop, unlike
        ' the fixed 0.125 and 0.75 offsets in the other backs.
        UarmMid.X = gdpBShldPt.X - 1 / 2 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = gdpBArmscyeInt.X
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y
        AddLineBP(gdpBArmscyeInt, dpP0)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        AddLineBP(BArmDepth, BSideHem)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength
        ' Hem curve from the centre back at -gdBodyWidth through a point 0.25 toward the side;
        ' gdBHemline adds gdBHemlineExt to the arc length.
        AddArcBP(dpP0, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtStyle.ULength = 2 Then Call BeltBack()
        ' gdBackXOffset records the X offset applied when layer 104 is moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
