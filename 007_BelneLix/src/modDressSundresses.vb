''' <summary>
''' Drafts the bodice pieces of a sundress on CAD layers: a plain front and back, and a yoked
''' variant that also draws separate front and back yoke pieces. Each front routine gathers body
''' measures, works out the side bust dart and empire darts, draws the center front, the neckline or
''' yoke, the side seam and the waistline, and then calls its matching back routine. The
''' module-level fields are scratch points and lengths shared by all four routines, so a value left
''' by one step can be read by the next. The front stores its side seam length in gdFSideseamLength,
''' and the back passes that value to Locate, so each back must be drafted after its front.
''' </summary>
Friend Module modDressSundresses

    ''' <summary>
    ''' Height of the yoke seam at center: the Y of the armhole arc midpoint, lowered by the yoke
    ''' depth setting unless YokeStyle is 1 or 4.
    ''' </summary>
    Dim YokeDepth As Double
    Dim BNeckPt, FLDartPoint, BLDartPoint, BArmDepth, BUDartPoint As Point2d
    Dim ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BackFinLength As Double
    Dim SideDartCenter, SideDartPt As Point2d
    Dim SideTop, SideBottom As Point2d
    Dim SideTopLength, SideBottomLength As Double
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' dpP0 and dpP1 are scratch endpoints, overwritten before each drawing call that uses them.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest, BChest, Depth, FWaist As Double
    Dim FSideWaist, FUDartPoint As Point2d
    Dim LegLength As Double
    ''' <summary>
    ''' P0 and P1 are the two ends of the yoke top edge, at center and at the armhole; P0.Y is read
    ''' again later to place the yoke label.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim FrontFinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' Angle in radians from INCHtoRAD, used to rotate armhole points about the side waist point
    ''' for yoke gathers.
    ''' </summary>
    Dim dAngle As Double
    Dim FArmDepth As Point2d
    ''' <summary>
    ''' Cup size adjustment; the yoked front passes it to CalcNeckShoulderPoints, and the plain
    ''' front does not read it again.
    ''' </summary>
    Dim BustAdj As Double
    Dim BWaist, FExtension, BExtension As Double

    ''' <summary>
    ''' Drafts the plain front on layer 100 and then the back; any exception, including one raised
    ''' in the back, is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub DressSundressFront()
        Dim CornerPt As Point2d
        Try
            'Get Waist Length
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' Get the new dart placement points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Get the cup size adjustment    
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Arm depth sits at half the Cb measure; for example, a Cb of 16 gives Depth = 8.
            Depth = udtMeas.Cb / 2.0#
            ' The front chest is reduced by 0.5 before it sets FArmDepth.X; a chest value of 9
            ' puts the arm depth point at X = -8.5.
            FChest = FChest - 0.5
            ' Draw the front side bust dart
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Calc the front side waist dart point
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Blousing lowers the side waist point: with Blousing 1, a side waist at Y = 0 moves
            ' to Y = -1.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            'Get the proper length for the fin
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Only necklines 3 and 22 are drawn here; any other value is overwritten with 3 in the
            ' shared style, so code that runs later also sees 3.
            If (udtStyle.FNeckline <> 3) And (udtStyle.FNeckline <> 22) Then udtStyle.FNeckline = 3
            'Draw the Neckline/Center Front
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            ' CornerPt is the neckline corner between center front and armhole, found by Locate
            ' from FUDartPoint and gdpFNeckPt at 1.25 times the bust radius; a radius of 4 gives a
            ' distance of 5.
            Locate(FUDartPoint, gdpFNeckPt, udtMeas.BustRadius * 1.25, CornerPt)
            Dim CFPt As Point2d
            CFPt.X = 0.0#
            ' Neckline 22 raises the center front top 2 above arm depth; with Depth 8 it sits at Y
            ' = 10, while other necklines keep it at 8.
            Select Case udtStyle.FNeckline
                Case 22
                    CFPt.Y = FArmDepth.Y + 2.0#
                Case Else
                    CFPt.Y = FArmDepth.Y
            End Select
            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CFPt, FrontFinLength, FExtension, 100, colUFront)
            ' Mark "P" and draw bustpoint elipse
            DrawBustPt()
            ' Neckline 22 draws one arc from center front, through a point 0.25 to its left, down
            ' to arm depth; the other neckline draws two straight lines that meet at CornerPt.
            Select Case udtStyle.FNeckline
                Case 22
                    dpP0.X = 0.0#
                    dpP0.Y = CFPt.Y
                    dpP1.X = -0.25
                    dpP1.Y = CFPt.Y
                    AddArcBP(dpP0, dpP1, FArmDepth)
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = CFPt.Y
                    AddLineBP(dpP0, CornerPt)
                    AddLineBP(CornerPt, FArmDepth)
            End Select
            'Draw the upper closure line
            Select Case udtStyle.UClosure
                ' Closures 3 and 4 run the top edge on past center front out to FExtension.
                Case 3, 4
                    dpP0.X = 0.0#
                    dpP0.Y = CFPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CFPt.Y
                    AddLineBP(dpP0, dpP1)
            End Select
            ' Add the upper front darts
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight,
                                            ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth)
            ' Draw waist lines
            Select Case udtStyle.FDarts
                ' Dart styles 1 and 2 split the side seam around the side bust dart, so the stored
                ' seam length is the sum of the segment above the dart and the segment below it.
                Case 1
                    ' WaistFit 3 makes the lower seam vertical by placing the side waist directly
                    ' below SideBottom.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case 2
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    ' With an unbroken side seam, WaistFit 3 instead places the side waist
                    ' straight below FArmDepth.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    ' FDarts 11 moves the front hem side out by 3. This comes after the length is
                    ' measured, so the length does not include it.
                    If udtStyle.FDarts = 11 Then FSideWaist.X = FSideWaist.X - 3.0#
                    AddLineBP(FArmDepth, FSideWaist)
            End Select
            ' The final side waist point is stored globally before EmpireFrontWaistline runs.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            ' Add waist curve
            EmpireFrontWaistline()
            ' Add the piece name
            dpP0.X = -4.0#
            dpP0.Y = FArmDepth.Y - 1.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            ' ULength 2 adds the front belt piece.
            If udtStyle.ULength = 2 Then BeltFront()

            ' Called last, so that gdFSideseamLength has already been set for the back.
            DressSundressBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the plain back on layer 104 and reuses the module fields; it has no handler of its
    ''' own, so when DressSundressFront calls it, its exceptions are caught there.
    ''' </summary>
    Friend Sub DressSundressBack()
        'Get Waist Length
        GetDressWaistLength(FrontFinLength, BackFinLength)
        ' Get the new dart placement points
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        Depth = udtMeas.Cb / 2.0#
        ' The back is drawn from center back at X = -gdBodyWidth; with a body width of 20 and
        ' BChest 9, arm depth is at X = -(20 - 8.5) = -11.5.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        ' With back torso darts, the side waist uses the hip value less 0.75; without them, it
        ' uses the back waist value.
        If udtStyle.NumBTorsoDarts > 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0.0#
        ' only for completely fitted dresses
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        ' BArmDepth is repositioned by Locate using the front side seam length, so its result
        ' depends on the front having been drafted first.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        Dim CenterBack As Point2d
        CenterBack.X = -gdBodyWidth
        ' The center back top sits 2 above arm depth.
        CenterBack.Y = BArmDepth.Y - 2.0#
        ' Draw the center back line    
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CenterBack, BackFinLength, BExtension, 104, colUBack)

        'draw side arc drape and side seam line
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CenterBack.Y
        ' One arc runs from center back, through a point 0.25 inside it, down to arm depth.
        AddArcBP(CenterBack, dpP1, BArmDepth)
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        ' FDarts 11 moves the back side waist out by 3, the mirror of the front's shift of -3.
        If udtStyle.FDarts = 11 Then BSideWaist.X = BSideWaist.X + 3.0#
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)
        'Create the waistline
        EmpireBackWaistline()
        If udtStyle.ULength = 2 Then BeltBack()
        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)

        'Add the piece name
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y - 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The offset from GetSeparatePiecesBackOffset is applied to layer 104, and its X is kept
        ' in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the front bodice under a yoke on layer 100 and the front yoke on layer 131, then
    ''' drafts the yoked back; errors are reported through GeneralError.
    ''' </summary>
    Friend Sub DressSundressYokedFront()
        Dim CurveMid, YLegMid As Point2d
        Try

            'Get Waist Length
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' Get the new dart placement points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Get the cup size adjustment    
            BustCupAdjustment(BustAdj)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Calc the front side waist dart point
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' The armhole is built from the front shoulder point; with the shoulder at Y = 16, arm
            ' depth at Y = 8 and FChestLevel 0, ArmscyeTop.Y = 16 - 4 = 12.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2.0#) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Draw the front armscye
            LocateMidArc(ArmscyeTop, LArmMid, FArmDepth, CurveMid)
            LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' Determine the yoke depth
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    YokeDepth = CurveMid.Y
                Case Else
                    YokeDepth = CurveMid.Y - udtSetting.FYokeDepth
            End Select
            'Draw the yoke side
            Dim CenterNeck As Point2d
            CenterNeck.X = 0.0#
            CenterNeck.Y = udtMeas.Cf - udtSetting.FNeckDepth
            Dim CorePt As Point2d
            Dim YPt1 As Point2d
            YPt1.X = 0.0#
            YPt1.Y = FrontFinLength - udtSetting.CfExtension
            ' CorePt is where the yoke seam meets center front.
            CorePt.X = 0.0#
            CorePt.Y = YokeDepth
            'Add the yoke center
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            P0.X = 0.0#
            ' The yoke top follows the same rule as the yoke seam: at ArmscyeTop for styles 1 and
            ' 4, and FYokeDepth lower for the others.
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    P0.Y = ArmscyeTop.Y
                Case Else
                    P0.Y = ArmscyeTop.Y - udtSetting.FYokeDepth
            End Select
            Select Case udtStyle.UClosure
                ' Closure 2 draws center front as a plain line; other closures use DrawCF.
                Case 2
                    AddLineBP(P0, CorePt)
                Case Else
                    DrawCF(P0, CorePt)
            End Select
            Select Case udtStyle.UClosure
                ' Closures 3 and 4 add the extension outline out to FExtension along the yoke's
                ' center edge.
                Case 3, 4
                    ' lines from yoke lower corners to x2
                    dpP0.X = FExtension
                    dpP0.Y = CorePt.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0.0#
                    dpP0.Y = P0.Y
                    dpP1.X = FExtension
                    dpP1.Y = P0.Y
                    AddLineBP(dpP0, dpP1)
                    'line from yoke lower left corner to yoke point
                    dpP0.X = 0.0#
                    dpP0.Y = YokeDepth
                    dpP1.X = FExtension
                    dpP1.Y = YokeDepth
                    AddLineBP(dpP0, dpP1)

            End Select
            'Draw the armscye
            P1.X = ArmscyeTop.X + 1.0#
            P1.Y = ArmscyeTop.Y
            AddLineBP(ArmscyeTop, P1)
            ' YokeStyle 2 curves the top edge through a point 0.25 left of center; other styles
            ' draw it straight.
            Select Case udtStyle.YokeStyle
                Case 2
                    'Draw the Yoke top
                    dpP1.X = -0.25
                    dpP1.Y = P0.Y
                    AddArcBP(P1, dpP1, P0)
                Case Else
                    'Draw the Yoke top
                    AddLineBP(P0, P1)
            End Select
            ' Add the Yoke arm curve
            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, LegLength / 2.0# - 0.25, YLegMid)
            AddArcBP(ArmscyeTop, YLegMid, CurveMid)

            ' Add the inner Yoke arm curve
            Select Case udtStyle.YokeStyle
                Case 2
                    'Draw the Yoke Center Front
                    dpP1.X = -0.25
                    dpP1.Y = CorePt.Y
                    AddArcBP(CurveMid, dpP1, CorePt)
                Case Else
                    'Draw the Yoke Center Front
                    AddLineBP(CorePt, CurveMid)
            End Select

            ' Change to the UFRONT LAYER
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Get the armscye
            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, LegLength / 2.0# + 0.25, YLegMid)

            ' Gathers: WaistFit 3 shifts the three armhole points left by YokeGathers, while other
            ' fits rotate them about FSideWaist by an angle that INCHtoRAD derives from
            ' YokeGathers.
            Select Case udtStyle.WaistFit
                Case 3
                    ' Shift the entire finished size waist length to the side bottom
                    ' and increase the arc by the amount indicated
                    CurveMid.X = CurveMid.X - udtSetting.YokeGathers
                    YLegMid.X = YLegMid.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers
                Case Else
                    ' For each point, its distance from FSideWaist is measured first and then
                    ' passed to LinePt together with dAngle.
                    dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)
                    LegLength = LINELENGTH(CurveMid, FSideWaist)
                    LinePt(FSideWaist, CurveMid, LegLength, dAngle, CurveMid)
                    LegLength = LINELENGTH(YLegMid, FSideWaist)
                    LinePt(FSideWaist, YLegMid, LegLength, dAngle, YLegMid)
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)
            End Select

            'Draw the Yoke right side
            Select Case udtStyle.UClosure
                Case 3, 4
                    dpP0.X = 0.0#
                    dpP0.Y = CorePt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CorePt.Y
                    AddLineBP(dpP0, dpP1)
            End Select
            'Draw the Yoke right side
            DrawAlternateCenterFront(CorePt, FrontFinLength, FExtension, 100, colUFront)

            Select Case udtStyle.YokeStyle
                Case 2
                    'Draw the Yoke top
                    dpP1.X = -0.25
                    dpP1.Y = CorePt.Y
                    AddArcBP(CurveMid, dpP1, CorePt)
                Case Else
                    'Draw the Yoke top
                    AddLineBP(CorePt, CurveMid)
            End Select

            ' The lower armhole arc is drawn after the gather shift, so it runs through the moved
            ' points.
            AddArcBP(FArmDepth, YLegMid, CurveMid)
            ' Add the DOGS lines
            If udtSetting.StretchType > 2 Then
                dpP0.X = ArmscyeTop.X + 1.0#
                dpP0.Y = ArmscyeTop.Y + 3.0#
                dpP1.X = -2.0#
                dpP1.Y = ArmscyeTop.Y + 3.0#
                DrawDOGS(dpP0, dpP1)
            End If
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
            ' As in the plain front, the seam length is measured before the FDarts 11 shift of -3.
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
            If udtStyle.FDarts = 11 Then FSideWaist.X = FSideWaist.X - 3
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            AddLineBP(FSideWaist, FArmDepth)
            EmpireFrontWaistline()
            ' Add the piece name
            dpP0.X = -4.0#
            dpP0.Y = FArmDepth.Y - 2.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = -4.0#
            dpP0.Y = P0.Y - 0.25
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)
            If udtSetting.SeamAll > 0.0# Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0.0# Then AddSeams(131, colYFront, True)
            dpP0.X = 0.0#
            dpP0.Y = 4.0#
            ' Only the yoke layer is moved, 4 up from where it was drafted.
            SeparatePieces(131, dpP0)

            DressSundressYokedBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back bodice on layer 104 and the back yoke on layer 132, mirroring the yoked
    ''' front with its X offsets reversed and its rotation at -dAngle; it has no handler of its own.
    ''' </summary>
    Friend Sub DressSundressYokedBack()
        Dim CurveMid, YLegMid As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Depth = udtMeas.Cb / 2.0#
        ' Unlike the plain back, BChest is not reduced by 0.5 here.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        If udtStyle.NumBTorsoDarts > 0 Then
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        Else
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If
        BSideWaist.Y = 0.0#
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder point is located from the back neck point using the front shoulder
        ' length gdFShLth.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2.0#) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        LocateMidArc(ArmscyeTop, LArmMid, BArmDepth, CurveMid)
        LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' Determine the yoke depth
        Select Case udtStyle.YokeStyle
            Case 1, 4
                YokeDepth = CurveMid.Y
            Case Else
                YokeDepth = CurveMid.Y - udtSetting.BYokeDepth
        End Select
        ' only for completely fitted dresses
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        ' Uses gdFSideseamLength, which the yoked front sets before it calls this method.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        'Draw the Yoke side
        Dim CenterNeck As Point2d
        CenterNeck.X = -gdBodyWidth
        CenterNeck.Y = YokeDepth
        Dim CenterBottom As Point2d
        CenterBottom.X = -gdBodyWidth
        CenterBottom.Y = BackFinLength - udtSetting.CbExtension
        Dim CorePt As Point2d
        CorePt.X = -gdBodyWidth
        CorePt.Y = YokeDepth
        ' Add the yoke center
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        P0.X = -gdBodyWidth
        Select Case udtStyle.YokeStyle
            Case 1, 4
                P0.Y = ArmscyeTop.Y
            Case Else
                P0.Y = ArmscyeTop.Y - udtSetting.BYokeDepth
        End Select
        'Draw the Yoke right side
        Select Case udtStyle.BClosure
            Case 1
                AddLineBP(P0, CorePt)
            Case Else
                DrawCB(P0, CorePt)
        End Select
        'Draw the armscye
        P1.X = ArmscyeTop.X - 1.0#
        P1.Y = ArmscyeTop.Y
        AddLineBP(ArmscyeTop, P1)
        Select Case udtStyle.YokeStyle
            Case 2
                'Draw the Yoke top
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                AddArcBP(P1, dpP1, P0)
            Case Else
                'Draw the Yoke top
                AddLineBP(P0, P1)
        End Select

        LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, LegLength / 2.0# - 0.25, YLegMid)
        AddArcBP(ArmscyeTop, YLegMid, CurveMid)
        ' Add the inner Yoke arm curve
        Select Case udtStyle.YokeStyle
            Case 2
                'Draw the Yoke Center Back
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = CorePt.Y
                AddArcBP(CurveMid, dpP1, CorePt)
            Case Else
                'Draw the Yoke Center Back
                AddLineBP(CorePt, CurveMid)
        End Select

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        LocatePtArc(ArmscyeTop, LArmMid, BArmDepth, LegLength / 2.0# + 0.25, YLegMid)
        Select Case udtStyle.WaistFit
            Case 3
                ' Shift the entire finished size waist length to the side bottom
                ' and increase the arc by the amount indicated
                CurveMid.X = CurveMid.X + udtSetting.YokeGathers
                YLegMid.X = YLegMid.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                ' Y is reset to Depth after the shift, so only X changes.
                BArmDepth.Y = Depth
            Case Else
                dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)
                LegLength = LINELENGTH(CurveMid, BSideWaist)
                ' The rotation uses -dAngle because the back lies on the opposite side of the side
                ' waist.
                LinePt(BSideWaist, CurveMid, LegLength, -dAngle, CurveMid)
                LegLength = LINELENGTH(YLegMid, BSideWaist)
                LinePt(BSideWaist, YLegMid, LegLength, -dAngle, YLegMid)
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)
        End Select

        'Draw the Back closure line
        DrawAlternateCenterBack(CorePt, BackFinLength, BExtension, 104, colUBack)
        Select Case udtStyle.YokeStyle
            Case 2
                'Draw the Yoke top
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = CorePt.Y
                AddArcBP(CurveMid, dpP1, CorePt)
            Case Else
                'Draw the Yoke top
                AddLineBP(CorePt, CurveMid)
        End Select
        AddArcBP(CurveMid, YLegMid, BArmDepth)

        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
        If udtStyle.FDarts = 11 Then BSideWaist.X = BSideWaist.X + 3.0#
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        AddLineBP(BArmDepth, BSideWaist)
        'Create the styled waistline
        EmpireBackWaistline()
        'Add the piece name
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = BArmDepth.Y - 2.0#
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = P0.Y - 0.25
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0.0# Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0.0# Then AddSeams(132, colYBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' dpP0 keeps the X used for the back layer; only Y is set to 4 for the yoke layer, and
        ' that X is then kept in gdBackXOffset.
        dpP0.Y = 4.0#
        SeparatePieces(132, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
