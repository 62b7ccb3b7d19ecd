' Drafts the flat pattern pieces for teddy styles. Each of the three front routines builds bust,
' shoulder and armhole points from shared measurement routines and draws its upper pieces and the
' body front on separate layers. Each one then adds the lower front through TeddyPantsFront and
' calls TeddyBack, which in turn calls TeddyPantsBack. The routines share module-level points and
' lengths, and the front leaves gdFSideseamLength for TeddyBack to size the back side seam, so the
' back only makes sense after a front has run. Pieces are identified by layer number (100 body
' front, 102 lace or bra top, 131 bra bottom, 104 back), which the AddSeams and SeparatePieces
' calls use. The side waist sits on y 0 with heights rising toward the shoulder, centre front on x
' 0 and centre back on x = -gdBodyWidth.
Imports System.Math
Imports CADEngineCameo.ACADEngine
Imports CADEngineShared.ReturnCodes
Imports CADEngineShared.StartupTypes

Module modTeddyStyles

    ''' <summary>
    ''' Module-level drawing state shared by every routine below. Values persist between calls, and
    ''' TeddyPantsFront and TeddyPantsBack reset FinLength and the side waist points, so any code
    ''' placed after those calls sees the pants values.
    ''' </summary>
    Private ShoulderPt As Point2d
    Private NeckPt As Point2d
    Private BArmDepth As Point2d
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    Private FCrotchPt As Point2d
    Private BCrotchPt As Point2d
    Private SideDartCenter As Point2d
    Private SideBustAngle As Double
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private ShoulderDartAngle As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private FArmDepth As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' Scratch points reused for almost every line, marking and text position. Each use assigns
    ''' both X and Y first, so earlier values never carry into a new shape.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private WaistDartAngle As Double
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    ''' <summary>
    ''' Bottom edge height of the body pieces. It is 0 normally, or -2 - WaistbandWidth when
    ''' udtStyle.Casing is set, so a width of 1 gives -3.
    ''' </summary>
    Private FinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private ArmscyeTop As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private SideDartPt As Point2d
    Private BustAdj As Double
    Private BWaist As Double
    Private MidShlth As Point2d

    Friend Sub TeddyStraightFront()
        Try

            ' BustAdj is filled before CalcNeckShoulderPoints takes it and before the arm depth is
            ' later raised by BustAdj * 2.
            BustCupAdjustment(BustAdj)
            '--- measurements
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FinLength = 0
            '--- calculations
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle at FUDartPoint between SideTop and SideBottom is doubled here, while the V
            ' and bra-top fronts scale it by 1.25, so this style passes a larger angle to LinePt.
            SideBustAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            SideBustAngle = SideBustAngle * 2
            FinLength = 0
            If udtStyle.Casing = True Then
                FinLength = -2 - udtSetting.WaistbandWidth
            End If
            ' Depth is half of udtMeas.Cb, so 16 sets the arm depth at y 8. The side waist sits
            ' 0.25 nearer centre front than the hip width.
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -(FHip - 0.25)
            FSideWaist.Y = 0
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            LocateMid(NeckPt, ShoulderPt, MidShlth)
            ArmscyeTop.X = ShoulderPt.X + 0.375 - udtSetting.FChestWidth
            ' Midway between the shoulder and arm-depth heights, plus FChestLevel. With a shoulder
            ' at y 16, arm depth 8 and level 0, this gives 12.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = -1
            dpP1.Y = ArmscyeTop.Y
            ' dpP0 and dpP1 describe the horizontal line y = ArmscyeTop.Y. FindInt takes it
            ' together with the MidShlth–FUDartPoint line and writes ShoulderRight.
            FindInt(dpP0, dpP1, MidShlth, FUDartPoint, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            ' ShoulderLeft comes from LinePt on the FUDartPoint–ShoulderRight leg with
            ' SideBustAngle at the same leg length. ShoulderDartAngle then measures the angle
            ' actually obtained and is reused negated for the lace-panel points.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideBustAngle, ShoulderLeft)
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderRight, ShoulderLeft)
            ' LegLength must be recomputed after this raise, because LinePt writes its result back
            ' into FArmDepth itself.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideBustAngle, FArmDepth)
            ' Two half-unit Locate steps, first toward ShoulderLeft and then toward the side
            ' waist, set the final underarm point. A, a quarter from it toward ShoulderLeft and
            ' lowered 0.1, becomes the armhole arc's middle point.
            Locate(FArmDepth, ShoulderLeft, 0.5, FArmDepth)
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            Dim A As Point2d
            Locate(FArmDepth, ShoulderLeft, 0.25, A)
            A.Y = A.Y - 0.1
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP1.X = -FHip
            dpP1.Y = 0
            LegLength = LINELENGTH(FArmDepth, dpP1)
            Dim B As Point2d
            ' B is a third of the distance from the hip-width point on y 0 toward the underarm. D,
            ' a quarter from B toward FUDartPoint and dropped 0.05, bends the curve between lace
            ' panel and body.
            Locate(dpP1, FArmDepth, LegLength / 3, B)
            Dim D As Point2d
            Locate(B, FUDartPoint, 0.25, D)
            D.Y = D.Y - 0.05
            '-----DRAWING---
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = 0
            dpP1.Y = ArmscyeTop.Y - 9
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            AddLineBP(dpP0, ShoulderRight)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y - 9
            AddLineBP(FUDartPoint, dpP0)
            ' FArmDepth, A, B and D are passed to LinePt about FUDartPoint with
            ' -ShoulderDartAngle, giving the lace copies FArmDepth, A, C and E. B and D themselves
            ' stay for the body piece, so the two sides of the shared curve differ by that angle.
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, -ShoulderDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, A)
            LinePt(FUDartPoint, A, LegLength, -ShoulderDartAngle, A)
            LegLength = LINELENGTH(FUDartPoint, B)
            Dim C As Point2d
            LinePt(FUDartPoint, B, LegLength, -ShoulderDartAngle, C)
            LegLength = LINELENGTH(FUDartPoint, D)
            Dim E As Point2d
            LinePt(FUDartPoint, D, LegLength, -ShoulderDartAngle, E)
            AddArcBP(FArmDepth, A, ShoulderRight)
            AddLineBP(FArmDepth, C)
            ' The side-seam length is reset to the lace part only. The body segment below B is
            ' added once it is drawn, and TeddyBack later reads the total.
            gdFSideseamLength = LINELENGTH(FArmDepth, C)
            AddArcBP(FUDartPoint, E, C)
            ' The notches sit 2 along the centre line and 2 along the curve from FUDartPoint. They
            ' are placed on layer 102 and repeated on layer 100, so each separated piece carries
            ' matching marks.
            Locate(FUDartPoint, dpP0, 2, P1)
            CircleMarking(P1)
            LocatePtArc(C, E, FUDartPoint, 2, P1)
            CircleMarking(P1)
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y + 1
            ' gsPieceName is set just before each DrawText or DrawStyleText call, and those calls
            ' receive only a position and a layer.
            gsPieceName = "Lace Panel"
            DrawText(dpP0, 102)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y - 9
            dpP1.X = 0
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y - 9
            AddLineBP(FUDartPoint, dpP0)
            AddArcBP(B, D, FUDartPoint)
            Locate(FUDartPoint, dpP0, 2, P1)
            CircleMarking(P1)
            LocatePtArc(B, D, FUDartPoint, 2, P1)
            CircleMarking(P1) 'marks

            dpP0.X = -(FHip - 0.25)
            dpP0.Y = FinLength
            AddLineBP(B, dpP0)
            gdFSideseamLength = gdFSideseamLength + LINELENGTH(dpP0, B)
            ' With a casing, two marking lines from x 0 to -FHip bracket the band at y -2 ±
            ' (WaistbandWidth + 0.25) / 2. A width of 1 gives y -2.625 and -1.375.
            If udtStyle.Casing = True Then
                dpP0.X = 0
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
            End If
            dpP0.X = -2
            dpP0.Y = 3
            dpP1.X = -2
            dpP1.Y = -4
            DrawGrainline(dpP0, dpP1)
            ' TeddyPantsFront draws on layer 100 and resets FinLength and FSideWaist, so it comes
            ' after the upper body and before seams are added to that layer.
            TeddyPantsFront()
            dpP0.X = -6
            dpP0.Y = FUDartPoint.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Seam allowances are added to each layer only when SeamAll is positive. They follow
            ' all drawing on that layer, and the lace layer is then separated with offset (0, 5).
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            dpP0.X = 0
            dpP0.Y = 5
            SeparatePieces(102, dpP0)
            ' StrapStyle 1 calls Straps at 10 above ShoulderLeft.Y and 2 calls ShapedStraps. Any
            ' other value draws no strap.
            Select Case udtStyle.StrapStyle
                Case 1
                    Straps(20, ShoulderLeft.Y + 10)
                Case 2
                    ShapedStraps(20)
            End Select
            ' TeddyBack runs last so it can read the gdFSideseamLength this front accumulated. An
            ' exception raised there or in the pants routines lands in this Catch and is reported
            ' under this method's name.
            TeddyBack()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the back body on layer 104 and sizes its side seam from the front's recorded length,
    ''' then adds the back pants and separates the piece. It has no error handler of its own, so the
    ''' calling front's Try covers it.
    ''' </summary>
    Friend Sub TeddyBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        FinLength = 0
        If udtStyle.Casing = True Then
            FinLength = -2 - udtSetting.WaistbandWidth
        End If

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cb / 2
        ' With gdBodyWidth 20, BChest 9 and BHip 10, the underarm starts at x -11.5 after the
        ' extra 0.5, and the side waist is at x -10.25.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.25))
        BSideWaist.Y = 0
        BArmDepth.X = BArmDepth.X - 0.5
        ' BArmDepth is relocated from BSideWaist using the front side-seam length, so a front
        ' routine must set gdFSideseamLength before this runs.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BArmDepth)
        ' The same x as BSideWaist, but at FinLength, so the side line reaches the casing-adjusted
        ' hem.
        dpP0.X = -(gdBodyWidth - BHip + 0.25)
        dpP0.Y = FinLength
        AddLineBP(BArmDepth, dpP0)
        If udtStyle.Casing = True Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
            dpP1.X = -(gdBodyWidth - BHip)
            dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
            DrawMarkings(dpP0, dpP1)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -1
        dpP1.X = -(gdBodyWidth - 2)
        dpP1.Y = -4
        DrawGrainline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = BArmDepth.Y - 4
        DrawFoldlineText(dpP0)
        TeddyPantsBack()
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub
    ''' <summary>
    ''' Variant whose lace panel's centre edge spans only 5 below FUDartPoint. Drawing is
    ''' interleaved with the calculation of ShoulderRight, ShoulderLeft and the arm depth.
    ''' </summary>
    Friend Sub TeddyVFront()
        Try

            '--- calculations
            FinLength = 0
            If udtStyle.Casing = True Then
                FinLength = -2 - udtSetting.WaistbandWidth
            End If
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -(FHip - 0.25)
            FSideWaist.Y = 0
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideBustAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Scaled by 1.25 here instead of 2, so LinePt receives a smaller angle for
            ' ShoulderLeft and the arm depth.
            SideBustAngle = SideBustAngle * 1.25
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            LocateMid(NeckPt, ShoulderPt, MidShlth)
            ArmscyeTop.X = ShoulderPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            '-----DRAWING---
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y
            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y - 5
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = -1
            dpP1.Y = ArmscyeTop.Y
            FindInt(dpP0, dpP1, MidShlth, FUDartPoint, ShoulderRight)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y
            AddLineBP(dpP0, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            ' The notches sit 2 from FUDartPoint along the dart legs. The leg toward the centre
            ' line is marked on both layers so each piece keeps it.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            CircleMarking(P0)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 5
            AddLineBP(FUDartPoint, dpP0) 'Dart line
            Locate(FUDartPoint, dpP0, 2, P1)
            CircleMarking(P1)
            dpP0.X = -3
            dpP0.Y = FUDartPoint.Y
            gsPieceName = "Lace Panel"
            ' The lace label goes through AddText with the fixed size argument 0.125, rather than
            ' through DrawText.
            AddText(dpP0, gsPieceName, 0, 0.125)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 5
            dpP1.X = 0
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 5
            AddLineBP(FUDartPoint, dpP0) 'Dart line
            Locate(FUDartPoint, dpP0, 2, P1)
            CircleMarking(P1)
            ' ShoulderLeft is computed only after layer 100 is active, so the line to it and its
            ' notch belong to the body piece.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideBustAngle, ShoulderLeft)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            CircleMarking(P0)
            AddLineBP(ShoulderLeft, FUDartPoint)
            ' The underarm steps match the straight front, but FArmDepth is not passed back
            ' through -ShoulderDartAngle here, and the armhole arc ends at ShoulderLeft.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideBustAngle, FArmDepth)
            Locate(FArmDepth, ShoulderLeft, 0.5, FArmDepth)
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            Locate(FArmDepth, ShoulderLeft, 0.25, dpP1)
            dpP1.Y = dpP1.Y - 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderLeft)
            ' Measured to FSideWaist at y 0. TeddyBack uses this value for the back seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -(FHip - 0.25)
            dpP0.Y = FinLength
            AddLineBP(FArmDepth, dpP0)
            If udtStyle.Casing = True Then
                dpP0.X = 0
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
            End If
            dpP0.X = -2
            dpP0.Y = 3
            dpP1.X = -2
            dpP1.Y = -4
            DrawGrainline(dpP0, dpP1)
            TeddyPantsFront()
            dpP0.X = -6
            dpP0.Y = FUDartPoint.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            dpP0.X = 0
            dpP0.Y = 7
            SeparatePieces(102, dpP0)
            Select Case udtStyle.StrapStyle
                Case 1
                    Straps(20, ShoulderLeft.Y + 10)
                Case 2
                    ShapedStraps(20)
            End Select
            TeddyBack()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Variant splitting the top into a bra top (layer 102) and a bra bottom (layer 131) above the
    ''' body front. A waist dart angle moves the lower side point before it is drawn.
    ''' </summary>
    Friend Sub TeddyBraTopFront()
        Try

            ' BraLength is the centre-line distance from the origin to SBL. Thirds of it place SBR
            ' and UED, and a quarter places the armhole point used to find X1.
            Dim BraLength As Double
            Dim WaistMaxDartWidth As Double
            Dim ShoulderRightX As Double
            Dim ShoulderRightY As Double
            Dim ArmDepthX As Double
            Dim ArmDepthY As Double
            FinLength = 0
            If udtStyle.Casing = True Then
                FinLength = -2 - udtSetting.WaistbandWidth
            End If
            '--- measurements

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            '--- calculations
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -(FHip - 0.25)
            FSideWaist.Y = 0
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideBustAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            SideBustAngle = SideBustAngle * 1.25
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            LocateMid(NeckPt, ShoulderPt, MidShlth)
            ArmscyeTop.X = ShoulderPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = 0
            dpP1.Y = 0
            Dim SBL As Point2d
            ' SBL lies on the centre line from the origin toward ArmscyeTop.Y, with distance
            ' argument FUDartPoint.Y + 1. SBR is then located from SBL back toward the origin by
            ' BraLength / 3.
            Locate(dpP1, dpP0, FUDartPoint.Y + 1, SBL)
            dpP1.X = 0
            dpP1.Y = 0
            BraLength = LINELENGTH(SBL, dpP1)
            Dim SBR As Point2d
            Locate(SBL, dpP1, BraLength / 3, SBR)
            ' The double negation gives dpP0.X = ShoulderPt.X and dpP1.X = -FChest, with both
            ' heights raised by BustAdj * 2. LocateMid over them replaces the neck-shoulder
            ' MidShlth, so ShoulderRight here comes from the shoulder and raised arm-depth pair.
            ShoulderRightX = -ShoulderPt.X
            ShoulderRightY = ShoulderPt.Y
            ArmDepthX = FChest
            ArmDepthY = Depth
            dpP0.X = -ShoulderRightX
            dpP0.Y = ShoulderRightY + BustAdj * 2
            dpP1.X = -ArmDepthX
            dpP1.Y = ArmDepthY + BustAdj * 2
            LocateMid(dpP0, dpP1, MidShlth)
            dpP0.X = 0
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = -1
            dpP1.Y = ArmscyeTop.Y
            FindInt(dpP0, dpP1, MidShlth, FUDartPoint, ShoulderRight)

            Dim UED As Point2d
            Dim LED As Point2d
            ' UED is BraLength / 3 along the dart leg from ShoulderRight. LED, 1 from SBR toward
            ' UED, is where the bra bottom's line to X1 and its dart arc begin.
            Locate(ShoulderRight, FUDartPoint, BraLength / 3, UED)
            Locate(SBR, UED, 1, LED)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideBustAngle, ShoulderLeft)
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderRight, ShoulderLeft)
            ' The hip width less its 0.25 ease, minus the front waist, split evenly either side of
            ' FUDartPoint.X at y 0. FHip 10 and FWaist 8 give 1.75.
            WaistMaxDartWidth = (FHip - 0.25) - FWaist
            dpP0.X = FUDartPoint.X - WaistMaxDartWidth / 2
            dpP0.Y = 0
            ' The left leg uses distance FUDartPoint.Y / 2 and the right leg udtMeas.BustRadius,
            ' both taken from FUDartPoint.
            Locate(FUDartPoint, dpP0, FUDartPoint.Y / 2, WaistLeftDart)
            dpP0.X = FUDartPoint.X + WaistMaxDartWidth / 2
            dpP0.Y = 0
            Locate(FUDartPoint, dpP0, udtMeas.BustRadius, WaistRightDart)
            dpP1.X = FUDartPoint.X
            dpP1.Y = -udtSetting.HipDepth
            ' Measured at the point below FUDartPoint on the hip line y = -HipDepth. It is later
            ' used negated to move CT about that same point.
            WaistDartAngle = CalcAngle(dpP1, WaistRightDart, WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, -ShoulderDartAngle, WaistLeftDart)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideBustAngle, FArmDepth)
            Locate(FArmDepth, ShoulderLeft, 0.5, FArmDepth)
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            Dim C As Point2d
            Locate(FArmDepth, ShoulderLeft, 0.25, C)
            C.Y = C.Y - 0.1
            ' The length handed to TeddyBack is taken here, before the underarm is passed through
            ' -ShoulderDartAngle.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Dim CT As Point2d
            ' CT is a quarter of the side seam below the underarm. Its copy E, made with
            ' -ShoulderDartAngle, ends the bra-bottom side line.
            Locate(FArmDepth, FSideWaist, LegLength / 4, CT)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, -ShoulderDartAngle, FArmDepth)
            LegLength = LINELENGTH(C, FUDartPoint)
            LinePt(FUDartPoint, C, LegLength, -ShoulderDartAngle, C)
            LegLength = LINELENGTH(CT, FUDartPoint)
            Dim E As Point2d
            LinePt(FUDartPoint, CT, LegLength, -ShoulderDartAngle, E)

            Dim X1 As Point2d
            ' P0 is located BraLength / 4 along the armhole arc ShoulderRight–C–FArmDepth. FindInt
            ' of ShoulderRight–P0 with SBR–UED writes X1, the corner where the bra top's sides
            ' meet.
            LocatePtArc(ShoulderRight, C, FArmDepth, BraLength / 4, P0)
            FindInt(ShoulderRight, P0, SBR, UED, X1)
            '-----DRAWING---
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(SBL, SBR)
            AddLineBP(SBL, ShoulderRight)
            AddLineBP(ShoulderRight, X1)
            AddLineBP(SBR, X1)
            CircleMarking(LED)
            ' The notch 1 from X1 toward SBR is placed on layer 102 and again on layer 131, so
            ' both separated pieces carry it.
            Locate(X1, SBR, 1, P0)
            CircleMarking(P0)
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            AddLineBP(LED, X1)
            Locate(X1, SBR, 1, P0)
            CircleMarking(P0)
            AddArcBP(FArmDepth, C, X1)
            AddLineBP(FArmDepth, E)
            ' The dart arc from LED ends at WaistRightDart, with a middle point 0.25 right of it
            ' and 0.05 above. It is drawn with the same 2-unit notch on layers 131 and 100.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y + 0.05
            AddArcBP(LED, dpP1, WaistRightDart)

            LocatePtArc(LED, dpP1, WaistRightDart, 2, P0)
            CircleMarking(P0)
            AddLineBP(E, WaistRightDart)
            Locate(E, WaistLeftDart, 3, P0)
            CircleMarking(P0) 'side dart mark
            dpP0.X = WaistRightDart.X
            dpP0.Y = LED.Y + 2
            dpP1.X = WaistRightDart.X
            dpP1.Y = LED.Y - 2
            DrawGrainline(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP1.X = SBR.X
            dpP1.Y = FinLength
            AddLineBP(dpP1, SBR)
            AddLineBP(SBR, LED)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y + 0.05
            AddArcBP(LED, dpP1, WaistRightDart)
            LocatePtArc(LED, dpP1, WaistRightDart, 2, P0)
            CircleMarking(P0)
            ' CT is passed to LinePt with -WaistDartAngle about the hip-line point below
            ' FUDartPoint. It is then relocated from FSideWaist, still at y 0 because
            ' TeddyPantsFront runs later, by three quarters of the recorded side-seam length.
            dpP1.X = FUDartPoint.X
            dpP1.Y = -udtSetting.HipDepth
            LegLength = LINELENGTH(CT, dpP1)
            LinePt(dpP1, CT, LegLength, -WaistDartAngle, CT)
            Locate(FSideWaist, CT, gdFSideseamLength * 0.75, CT)
            AddLineBP(WaistRightDart, CT)
            Locate(CT, WaistRightDart, 3, P0)
            CircleMarking(P0)
            dpP0.X = -(FHip - 0.25)
            dpP0.Y = FinLength
            AddLineBP(CT, dpP0)
            If udtStyle.Casing = True Then
                dpP0.X = 0
                dpP0.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 - ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                dpP1.X = -FHip
                dpP1.Y = -2 + ((udtSetting.WaistbandWidth + 0.25) / 2)
                DrawMarkings(dpP0, dpP1)
            End If
            dpP0.X = -2
            dpP0.Y = 3
            dpP1.X = -2
            dpP1.Y = -4
            DrawGrainline(dpP0, dpP1)
            TeddyPantsFront()
            dpP0.X = -6
            dpP0.Y = FUDartPoint.Y - 6
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = -3
            dpP0.Y = SBL.Y + 1
            gsPieceName = "Bra Top"
            DrawText(dpP0, 102)
            dpP0.X = -6
            dpP0.Y = SBL.Y - 1
            gsPieceName = "Bra Bottom"
            DrawText(dpP0, 131)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            dpP0.X = 0
            dpP0.Y = 6
            SeparatePieces(102, dpP0)
            dpP0.X = -3
            dpP0.Y = 5
            SeparatePieces(131, dpP0)
            Select Case udtStyle.StrapStyle
                Case 1
                    Straps(20, ShoulderLeft.Y + 10)
                Case 2
                    ShapedStraps(20)
            End Select
            TeddyBack()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the lower front on layer 100: the side curve from waist to hip, the centre-front curve
    ''' to the crotch point and the leg edge. It resets FinLength and FSideWaist, replacing the
    ''' caller's values.
    ''' </summary>
    Friend Sub TeddyPantsFront()

        FinLength = 0
        If udtStyle.Casing = True Then
            FinLength = FinLength - 2 - udtSetting.WaistbandWidth
        End If
        GetHip(FHip, BHip)
        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        ' The crotch point sits 3.5 right of centre front at y -(gdCrotchDepth + 0.75), so a depth
        ' of 9 gives -9.75. The back adds 2 instead, which places it 1.25 lower.
        FCrotchExt = 3.5
        FSideWaist.X = -(FHip - 0.25)
        FSideWaist.Y = FinLength
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FCrotchPt.X = FCrotchExt
        FCrotchPt.Y = -(gdCrotchDepth + 0.75)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        ' Each arc takes a middle point 0.25 off one end: above the hip for the side, below the
        ' waist for centre front, and beside the hip for the leg edge. The leg edge runs down to
        ' the point 2 below and 0.25 left of the crotch point.
        AddArcBP(FSideWaist, dpP1, FSideHip) 'Side curve
        dpP1.X = CfWaistPt.X
        dpP1.Y = CfWaistPt.Y - 0.25
        AddArcBP(CfWaistPt, dpP1, FCrotchPt) 'CE to crotch point
        dpP0.X = FCrotchPt.X - 0.25
        dpP0.Y = FCrotchPt.Y - 2
        AddLineBP(FCrotchPt, dpP0) 'CBk line
        dpP1.X = FSideHip.X + 0.25
        dpP1.Y = FSideHip.Y
        dpP0.X = FCrotchPt.X - 0.25
        dpP0.Y = FCrotchPt.Y - 2
        AddArcBP(FSideHip, dpP1, dpP0)
    End Sub
    ''' <summary>
    ''' Back counterpart of the lower front, built from centre back at x = -gdBodyWidth with the
    ''' crotch point 3.5 beyond it. It sets layer 104 itself as well.
    ''' </summary>
    Friend Sub TeddyPantsBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        FinLength = 0
        If udtStyle.Casing = True Then
            FinLength = FinLength - 2 - udtSetting.WaistbandWidth
        End If
        GetHip(FHip, BHip)
        BCrotchExt = 3.5
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        BSideWaist.X = -(gdBodyWidth - BHip + 0.25)
        BSideWaist.Y = FinLength
        ' The side hip is 0.25 further from centre back than the side waist, the same flare the
        ' front uses from centre front.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
        BCrotchPt.Y = -(gdCrotchDepth + 2)
        dpP1.X = -gdBodyWidth
        dpP1.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP1) 'CB
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip) 'Side curve
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - 0.25
        AddArcBP(CbWaistPt, dpP0, BCrotchPt) 'CE to crotch point
        ' dpP1 repeats BCrotchPt's coordinates. P0 starts 2 from it toward the centre-back waist
        ' and passes through LinePt with -gdRAngle, then P1 and P2 are built 1.5 out in turn. The
        ' lines dpP1–P1–P2–P0 outline the extension corner where the leg arc ends.
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = -(gdCrotchDepth + 2)
        Locate(BCrotchPt, CbWaistPt, 2, P0)
        LinePt(BCrotchPt, P0, 2, -gdRAngle, P0)
        DrawMarkings(dpP1, P0)
        LinePt(dpP1, P0, 1.5, -gdRAngle, P1)
        LinePt(P1, dpP1, 1.5, -gdRAngle, P2)
        AddLineBP(P1, dpP1) 'adjacent sides to cbk line
        AddLineBP(P1, P2)
        AddLineBP(P2, P0)
        dpP1.X = BSideHip.X - 0.25
        dpP1.Y = BSideHip.Y
        AddArcBP(BSideHip, dpP1, P0) 'crotch extension
    End Sub

End Module
