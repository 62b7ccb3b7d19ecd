Option Strict Off
Option Explicit On

Imports GarviNia.modLayerConstants

''' <summary>
''' Drafts the front pieces of wrap dresses (empire length) and wrap sheaths (skirt length). Each
''' public Sub draws one dart style from start to finish.
''' </summary>
Module modDressWrap

    ''' <summary>
    ''' These are module-level fields shared by every Sub here, so each drawing overwrites the last
    ''' one's values. Anything a Sub does not assign keeps the value from the previous run.
    ''' </summary>
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d

    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim BChest As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim LegLength As Double

    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

    Dim FrontFinLength As Double
    Dim BackFinLength As Double

    Dim FWDart As Double
    Dim FHip As Double

    Dim BHip As Double
    Dim BustAdj As Double
    Dim BWaist As Double
    Dim HemAllowance As Double
    Dim CfHem As Point2d
    Dim RFSideWaist As Point2d

    Dim iLayerNum As Integer
    Dim colLayerColor As System.Drawing.Color

    '-------------------------------------------------------------------------------------
    'Sub	:	DressWrapSideDartFront
    'Purpose:	Draw Front pattern with side bust curve dart.
    '-------------------------------------------------------------------------------------
    Friend Sub DressWrapSideDartFront()

        Try
            ' This is set only in the side dart versions, before the first layer is fetched.
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)

            GetDressWaistLength(FrontFinLength, BackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetFrontDartPoint(FUDartPoint, FLDartPoint) 'bust point coordinates
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetWaist(FWaist, BWaist) '1/2 waist at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices

            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations
            ' The depth is two thirds of Cf, so Cf = 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)  'draw dart and front sideseam.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' The angle is taken from the side dart points returned just above. The upper darts
            ' and the armhole rotation use it.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' This runs after the side dart and side seam points are fixed but before
            ' CalcFrontArmhole, so only the armhole uses the shifted depth. BustAdj = 0.25 moves
            ' it 0.5.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' This comes after CalcEmpireFrontDarts, so only the steps below, such as the hem line
            ' at p5, see the length it gives.
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations


            'draw front shoulder darts
            Select Case udtStyle.FDarts
                ' Only FDarts 4 to 7 compute shoulder dart points here. Other styles keep whatever
                ' ShoulderLeft and ShoulderRight already held.
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
            End Select

            DrawBustPt()

            dpP0.X = 0 : dpP0.Y = 0
            ' Centre front runs from Y = 0 to half of Cf.
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)
            ' NeckPt is both the start point and the result, so the neck point is replaced. The
            ' shoulder line and the neck arc below use the moved point.
            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid) 'calculate front armhole curve
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist) 'draw the sideseam of front pattern

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)


            EmpireFrontWaistline()
            Dim p3, p5 As Point2d
            ' FSideWaist.X is negative, so this mirrors the side waist across centre front, 1 unit
            ' short. FSideWaist.X = -14 gives p3.X = 13.
            p3.X = - (FSideWaist.X + 1)
            p3.Y = FSideWaist.Y

            ' This is the middle point of the neck arc. FNeckWidth = 2, FNeckHeight = 1 and Cf =
            ' 15 give (3, 8.5).
            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, p3)
            ' This is a fixed 4, not the length of the arc just drawn.
            gdFNeckLength = 4

            p5.X = p3.X
            p5.Y = FrontFinLength

            dpP0.X = 0
            dpP0.Y = p5.Y
            AddLineBP(dpP0, p5)

            ' Seams for piece 100 are added only after all of its lines exist.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance

            'text locations
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100) 'Label Side Front Pattern

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' The failure is reported with the method's name. Nothing drawn before the exception
            ' is undone here.
            GeneralError(strProc, ex)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------
    'Sub	:	DressWrapNoDartsFront
    'Purpose:	Draws the front bodice for dress styles
    '           without darts.  New sub for empire waist dress.
    '-------------------------------------------------------------------------------------
    Friend Sub DressWrapNoDartsFront()

        Try
            Dim DepthBody As Double
            Dim SW As Double
            GetLayer(iLayerNum, colLayerColor, 1)

            GetDressWaistLength(FrontFinLength, BackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices
            GetWaist(FWaist, BWaist)
            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern

            ' A throwaway value that only feeds the next line.
            DepthBody = Depth + 1 - udtMeas.Cb / 2
            ' Folding the two lines together leaves Depth = Cb / 2 - 0.625, so Cf no longer
            ' affects it. With Cb = 16, DepthBody is 10 + 1 - 8 = 3 and Depth is 10 - 2.625 =
            ' 7.375.
            Depth = Depth - (DepthBody - 0.375)

            SideDartAngle = 0#
            dpP0.X = - FChest
            dpP0.Y = Depth
            dpP1.X = - FHip
            dpP1.Y = FrontFinLength
            ' The armhole depth point is taken along the line from the chest at Depth to the hip
            ' at the hem.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            'the y value is decremented to lower  the length of the front
            'sideseam relates to the legnth of the
            'super dart placement and the actual placement of the princess
            'dart, the top end of the sideseam and super darts are 1/2"
            'below the end point of the dart.
            FArmDepth.Y = FArmDepth.Y + 0.5

            'generally, the front side waist point x,y coordinates are
            'used as reference for drawing the final dress bodice
            'skirt which is the pattern piece drawn next
            If udtStyle.NumFTorsoDarts > 0 Then SW = GetFrontDartWidth(FWaist, FHip)
            If udtStyle.NumFTorsoDarts = 0 Then
                FSideWaist.X = - FWaist
            Else
                ' Each torso dart widens the side waist by SW. FWaist = 7, SW = 0.75 and two darts
                ' give X = -8.5. SW is only set when there are darts.
                FSideWaist.X = - (FWaist + (SW * udtStyle.NumFTorsoDarts))
            End If
            ' The side waist Y comes only from the blousing setting.
            FSideWaist.Y = - udtSetting.Blousing
            gdpFSideWaist.X = FSideWaist.X
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations

            DrawBustPt()

            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)

            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid) 'calculate front armhole curve

            ' WaistFit 2 gives the side waist the same X as the armhole depth point, so the side
            ' seam drawn next is vertical.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If
            ' This is set again after the WaistFit 2 override, so the global holds the final side
            ' waist.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()
            RFSideWaist.X = - (FSideWaist.X + 1)
            RFSideWaist.Y = FSideWaist.Y

            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, RFSideWaist)
            gdFNeckLength = 4

            CfHem.X = RFSideWaist.X
            CfHem.Y = FrontFinLength

            dpP0.X = 0
            dpP0.Y = CfHem.Y
            AddLineBP(dpP0, CfHem)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance

            'text locations
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100) 'Label Side Front Pattern


        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------
    'Sub	:	DressWrapArmscyePrincessFront
    'Purpose:	Creates lower bodice front pattern piece with princess darts.
    '-------------------------------------------------------------------------------------
    Friend Sub DressWrapArmscyePrincessFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)

            GetDressWaistLength(FrontFinLength, BackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetFrontDartPoint(FUDartPoint, FLDartPoint) 'bust point coordinates
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetWaist(FWaist, BWaist) '1/2 waist at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices

            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)  'draw dart and front sideseam.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern

            'distribute the waist dart on the front bodice in equal pleats
            'from the armhole side seam to the princess dart.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'bottom of the front side waist point
            'side waist point x,y coordinate
            gdpFSideWaist.X = FSideWaist.X

            ' These are copied right after CalcEmpireFrontDarts. The dart markings and the
            ' waistline below read these copies.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations

            ' Each point is recomputed from FUDartPoint at its own distance using SideDartAngle.
            ' This must run after CalcFrontArmhole and before the lower armhole is drawn.
            ' ArmscyeTop stays as it is; LArmMid and FArmDepth are replaced in place.
            LegLength =  LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength =  LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength =  LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)

            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line
            'side seam from shoulder on princess darts
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            AddLineBP(ArmscyeTop, FUDartPoint)
            ' These markings sit 2 units from the bust point along each dart leg.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            DrawBustPt()

            'RFSideWaist is the temporary scratch pad for
            'the gored shape of the neckline for princess
            'empire bodice.  The x value is the back neckline
            'and the y values are determined by trial and
            'error and used to draw an arc
            RFSideWaist.X = - (FSideWaist.X + 1)
            RFSideWaist.Y = FSideWaist.Y

            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, RFSideWaist)
            gdFNeckLength = 4
            CfHem.X = RFSideWaist.X
            CfHem.Y = FrontFinLength

            dpP0.X = 0
            dpP0.Y = CfHem.Y
            AddLineBP(dpP0, CfHem)

            ' Everything drawn after this call goes on the layer fetched with 7 instead of 1.
            GetLayer(iLayerNum, colLayerColor, 7)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid) 'calculates and draws the lower front armhole

            Locate(FUDartPoint, ArmscyeBottom, 2, P0)  'bust dart line and front
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 sits on the same leg as P1 but 0.25 closer to the bust point. The arc from P0
            ' through P2 to P1 therefore curves toward the dart point.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'grainline of the side front pattern
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' This comes after the grainline, so the grainline position does not depend on
            ' WaistFit.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
                gdpFSideWaist.X = FSideWaist.X
            End If

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            'text locations
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'text locations
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Piece numbers 100 and 102 match the labels drawn above. Seams are added only after
            ' both outlines are complete.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True) 'add seam allowance

            'Cut out the mirror image and separate the SFrontMirror by its boundaries
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


    '-------------------------------------------------------------------------------------
    'Sub	:	SheathWrapSideDartFront
    'Purpose:	Draw Front pattern with side bust curve dart.
    '-------------------------------------------------------------------------------------
    Friend Sub SheathWrapSideDartFront()

        Try
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetFrontDartPoint(FUDartPoint, FLDartPoint) 'bust point coordinates
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetWaist(FWaist, BWaist) '1/2 waist at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist) 'front side waist calculations

            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)  'draw dart and front sideseam.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2


            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations

            'draw front shoulder darts
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ' Without upper darts the armhole has no dart gap, so both armhole points are
                    ' made equal before DrawFrontArmhole uses them.
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt()

            ' The sheath versions start centre front at half the finished length instead of 0.
            dpP0.X = 0 : dpP0.Y = FrontFinLength / 2
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)

            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid) 'calculate front armhole curve
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist) 'draw the sideseam of front pattern

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            Dim p3 As Point2d
            p3.X = - (FSideWaist.X + 1)
            p3.Y = FSideWaist.Y

            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, p3)
            gdFNeckLength = 4

            Dim p5 As Point2d
            p5.X = p3.X
            p5.Y = FrontFinLength

            'if skirt style is pegged then additional hem lines are required.
            Select Case udtStyle.HemShape
                Case 6
                    ' Pegged hem: the curve's middle point depends on the hem length against half
                    ' the knee depth. KneeDepth = 22 gives a limit of 11, so a length of -9 uses
                    ' the point at X = -2.75 on the hem line.
                    If Math.Abs(FrontFinLength) < CDbl(udtSetting.KneeDepth / 2) Then
                        P0.X = - 2.75 : P0.Y = FrontFinLength
                    Else
                        P0.X = p3.X : P0.Y = p3.Y - 0.25
                    End If
                    P1.X = - 3.0 : P1.Y = FrontFinLength
                    ' In the pegged case no straight hem, hemline or hem seam lines are drawn.
                    AddArcBP(p3, P0, P1)
                Case Else
                    AddLineBP(p3, p5)
                    dpP0.X = 0
                    dpP0.Y = p5.Y
                    DrawHemline(dpP0, p5)
                    If udtSetting.SeamAll > 0 Then
                        ' The hem seam lines sit SeamAll outside the edge and HemAllowance above
                        ' the hem. SeamAll = 0.625, HemAllowance = 1.5 and a hem at 40 give X =
                        ' p3.X + 0.625 and a crosswise line at 38.5.
                        dpP0.X = p3.X + udtSetting.SeamAll
                        dpP0.Y = p3.Y
                        dpP1.X = p3.X + udtSetting.SeamAll
                        dpP1.Y = p5.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = p5.Y - HemAllowance
                        dpP1.X = p3.X + udtSetting.SeamAll
                        dpP1.Y = p5.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts() 'front waistline dart calculations
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance

            'text locations
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100) 'Label Side Front Pattern
        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub


    '-------------------------------------------------------------------------------------
    'Sub	:	SheathWrapNoDartsFront
    'Purpose:	Draws the front bodice for dress styles, jackets and coats
    '			without darts.
    '-------------------------------------------------------------------------------------
    Friend Sub SheathWrapNoDartsFront()

        Try
            Dim DepthBody As Double

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices
            GetWaist(FWaist, BWaist)
            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern

            ' Folding the two lines together leaves Depth = Cb / 2 - 0.625, so Cf no longer
            ' affects it. With Cb = 16 and Cf = 15, Depth becomes 7.375.
            DepthBody = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (DepthBody - 0.375)

            SideDartAngle = 0#
            dpP0.X = - FChest
            dpP0.Y = Depth
            dpP1.X = - FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The side waist sits 0.75 inside the hip at Y = 0, with no waist shaping. FHip = 10
            ' gives X = -9.25.
            FSideWaist.X = - (FHip - 0.75)
            FSideWaist.Y = 0
            ' The length is taken before anything is drawn, from the side waist just set.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations

            DrawBustPt()

            dpP0.X = 0S
            dpP0.Y = FrontFinLength / 2
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)

            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid) 'calculate front armhole curve

            AddLineBP(FArmDepth, FSideWaist)
            RFSideWaist.X = - (FSideWaist.X + 1)
            RFSideWaist.Y = FSideWaist.Y

            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, RFSideWaist)
            gdFNeckLength = 4

            CfHem.X = RFSideWaist.X
            CfHem.Y = FrontFinLength
            'if skirt style is pegged then additional hem lines
            'are required.
            'else standard hemline and mark seam allowance and
            'hemline seam allowances.
            Select Case udtStyle.HemShape
                Case 6
                    If Math.Abs(FrontFinLength) < CDbl(udtSetting.KneeDepth / 2) Then
                        P0.X = - 2.75 : P0.Y = FrontFinLength
                    Else
                        P0.X = RFSideWaist.X : P0.Y = RFSideWaist.Y - 0.25
                    End If
                    P1.X = - 3.0 : P1.Y = FrontFinLength
                    AddArcBP(RFSideWaist, P0, P1)
                Case Else
                    AddLineBP(RFSideWaist, CfHem)
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y
                    DrawHemline(dpP0, CfHem)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP0.Y = RFSideWaist.Y
                        dpP1.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            'if there are darts defined for the waistline of the pattern
            'then draw the optional connector line for the darts
            'from the sideseam to allow for better fitting of the
            'the skirt piece to the sideseam.
            'else draw just the side waist line
            'end if
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts() 'front waistline dart calculations
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance

            'text locations
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100) 'Label Side Front Pattern


        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    '-------------------------------------------------------------------------------------
    'Sub	:	SheathWrapArmscyePrincessFront
    'Purpose:	Creates lower bodice front pattern piece with princess darts.
    '-------------------------------------------------------------------------------------
    Friend Sub SheathWrapArmscyePrincessFront()

        Try


            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength) 'fin length of pattern
            GetHemAllowance(HemAllowance) 'amount of hem allowance

            BustCupAdjustment(BustAdj) 'cup adjustment
            GetFrontDartPoint(FUDartPoint, FLDartPoint) 'bust point coordinates
            GetChest(FChest, BChest) '1/2 chest at center of front and back bodices
            GetWaist(FWaist, BWaist) '1/2 waist at center of front and back bodices
            GetHip(FHip, BHip) '1/2 hip at center of front and back bodices
            FWDart = GetFrontDartWidth(FWaist, FHip)

            CalcNeckline() 'neck line calculations
            CalcNeckShoulderPoints(BustAdj) 'shoulder point calculations
            Depth = udtMeas.Cf / 3 * 2 'front waistline length from waist to side seam at top of dress pattern
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)  'draw dart and front sideseam.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            'adjust x coordinates to follow the two dart line, spaced a half a dart width on either side of the princess line
            'or underarm dart point.
            'unlike the wasitway princess dart, these points overlap the original underarm dart line slightly allowing
            'for a more gradual curve over the hip curve to follow.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2) : WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) : WaistLeftDart.Y = 0

            ' This runs before the armhole is computed, so the side seam length and the side waist
            ' line later on use the straightened X.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
            End If

            CalcFrontShoulderPt(NeckPt, ShoulderPt) 'front shoulder point calculations
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom) 'front armhole calculations

            ' Each point is recomputed from FUDartPoint at its own distance using SideDartAngle.
            ' This must run after CalcFrontArmhole and before DrawLowerFrontArmhole. ArmscyeTop
            ' stays as it is; the other three are taken from it or replaced in place.
            LegLength =  LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength =  LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength =  LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            dpP0.X = 0 : dpP0.Y = FrontFinLength / 2
            dpP1.X = 0 : dpP1.Y = udtMeas.Cf / 2
            DrawCF(dpP0, dpP1)

            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt) 'back shoulder line calculations
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft) 'draw the front shoulder line
            DrawBustPt()
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)  'calculate front armhole curve

            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' The notch points 0.25 toward the side of its own leg. The left leg's notch points
            ' the other way.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            RFSideWaist.X = - (FSideWaist.X + 1)
            RFSideWaist.Y = FSideWaist.Y

            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, RFSideWaist)
            gdFNeckLength = 4

            CfHem.X = RFSideWaist.X
            CfHem.Y = FrontFinLength
            Select Case udtStyle.HemShape
                Case 6

                    If Math.Abs(FrontFinLength) < CDbl(udtSetting.KneeDepth / 2) Then
                        P0.X = - 2.75 : P0.Y = FrontFinLength
                    Else
                        P0.X = RFSideWaist.X : P0.Y = RFSideWaist.Y - 0.25
                    End If

                    P1.X = - 3.0 : P1.Y = FrontFinLength
                    AddArcBP(RFSideWaist, P0, P1)
                Case Else
                    AddLineBP(RFSideWaist, CfHem)

                    dpP0.X = 0
                    dpP0.Y = CfHem.Y
                    DrawHemline(dpP0, CfHem)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP0.Y = RFSideWaist.Y
                        dpP1.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = RFSideWaist.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
            End Select

            GetLayer(iLayerNum, colLayerColor, 7)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid) 'calculates and draws the lower front armhole

            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'draw the sideseam of front pattern
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' WaistFit 1 and 3 draw the side seam. WaistFit 2 draws none and collapses the side
            ' waist onto the armhole depth point before the skirt uses it. Other values do
            ' neither.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 2 Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            End If


            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()  'front waistline dart calculations
            ' The skirt receives FSideWaist as changed by the WaistFit branch above.
            If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

            'text locations
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front" 'Label Front Pattern
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front" 'Label Side Front Pattern
            DrawText(dpP0, 102)

            ' Garment type 5 gets neither skirt nor seams.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'add seam allowance
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True) 'add seam allowance


            'Cut out the mirror image and separate the SFrontMirror by its boundaries
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)


        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try
    End Sub

End Module
