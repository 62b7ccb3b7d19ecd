Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Every routine here shares these module-level points and lengths, so a value left by one routine
''' is what the next one sees unless it is reassigned. Back routines read the front's FArmDepth and
''' FSideWaist and the published gdFSideseamLength and gdFShLth, so each front must be drafted
''' before its matching back.
''' </summary>
Module modSeventeenStyles

    Dim CfHem As Point2d
    Dim CbHem, BYokePt As Point2d
    Dim FMidHip, BMidHip, BSideHip As Point2d
    Dim CbWaistPt, CfWaistPt As Point2d

    Dim FLDartPoint As Point2d, FSideHem As Point2d, FShoulderRight, FShoulderLeft As Point2d
    Dim CfNeckPt As Point2d, CbNeckPt As Point2d, BSideHem As Point2d
    Dim BLDartPoint As Point2d, FUDartPoint As Point2d, BArmDepth As Point2d, BackFinLength As Double
    Dim BUDartPoint As Point2d, UarmMid As Point2d, ArmscyeTop As Point2d, FSideHip As Point2d, SideDartAngle As Double, FArmDepth As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d, NeckPt As Point2d, ShoulderPt As Point2d, WaistRightDart As Point2d, WaistLeftDart As Point2d, LArmMid As Point2d

    Dim SideTop As Point2d, SideBottom As Point2d, BSideWaist As Point2d, SideDartCenter As Point2d, SideDartPt As Point2d
    Dim FWDart As Double, FHip As Double, BHip As Double
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FChest As Double, FSw As Double, Depth As Double, Chest As Double, BChest As Double, FWaist As Double, FrontFinLength As Double, FSideWaist As Point2d

    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d, LegLength As Double
    Dim BWDart As Double, BustAdj As Double, BWaist As Double

    ''' <summary>
    ''' Draws the early gown front on layer 100 and the stomacher on 101. SeventeenEarlyGownBack
    ''' relies on the FArmDepth, FSideWaist and side seam length left here.
    ''' </summary>
    Friend Sub SeventeenEarlyGownFront()

        Try
            ' Original Eighteen Century Gown
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Depth for Armhole
            Dim a As Double
            ' Whatever Cf is, this line and the next leave Depth at Cb / 2 - 0.625, because Depth
            ' cancels out: Depth - (Depth + 1 - Cb / 2 - 0.375). With Cb = 16 the armhole depth
            ' becomes 7.375.
            a = Depth + 1 - (udtMeas.Cb / 2) ' To give 3/8 in mag from Cb
            Depth = Depth - (a - 0.375)

            ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            ' FArmDepth lies Armdrop along the line from chest width at Depth toward hip width at
            ' the waist level.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5 ' barely lowers what seems to be the high armhole by a 1/2"

            FSideWaist.X = -FWaist : FSideWaist.Y = FrontFinLength

            ' DEVELOPMENT Fr Waistline
            CfNeckPt.X = 0 : CfNeckPt.Y = FUDartPoint.Y + 2
            CfWaistPt.X = 0 : CfWaistPt.Y = -6

            ' Calculate Neckline
            CalcNeckline()

            ' Calulate Fr ShoulderPt Point
            CalcNeckShoulderPoints(BustAdj)

            ' Get Fr Armhole Key Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Draw Center Front
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            modMarkings.DrawCF(CfNeckPt, CfWaistPt)   ' draws a center front line...
            dpP0.X = 0
            dpP0.Y = 0
            Call modText.DrawPlaceOnFoldText(dpP0, gdRAngle)   ' puts place on fold in text and the grainline angle next to it 
            ' The allowance marks extend the CF line past both ends by SeamAll and are skipped
            ' when there is no allowance.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = CfNeckPt.X : dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                modMarkings.DrawMarkings(CfNeckPt, dpP0)
                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - udtSetting.SeamAll
                modMarkings.DrawMarkings(dpP0, CfWaistPt)
            End If
            'Stomacher
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            AddLineBP(CfNeckPt, dpP0)
            CircleMarking(dpP0)
            LegLength = LINELENGTH(dpP0, CfNeckPt)
            ' The stomacher bottom corner is a third of the top width in from CF and 4 below the
            ' waist, with the arc midpoint 0.05 and 0.25 further. With NeckPt.X = -4 the top width
            ' is 6, giving the corner (-2, -4) and the midpoint (-1.95, -4.25).
            dpP0.X = -(LegLength / 3) : dpP0.Y = -4
            dpP1.X = -(LegLength / 3 - 0.05) : dpP1.Y = -4.25
            AddArcBP(dpP0, dpP1, CfWaistPt)

            'Bring in line 2 x next to neckpoint - temp stomacher comes out
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -(LegLength / 3) : dpP1.Y = -4     ' puts third point on arc
            AddLineBP(dpP0, dpP1)
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -(LegLength / 3) : dpP1.Y = -4
            ' P0 lies 2 in from the lower stomacher corner toward the top edge.
            Locate(dpP1, dpP0, 2, P0)
            CircleMarking(P0)
            dpP0.X = -3 : dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)

            ' Draw Shoulder Line
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            AddLineBP(NeckPt, dpP0)
            CircleMarking(dpP0)
            AddLineBP(dpP0, P0)
            CircleMarking(P0)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' Borrowed armhole code from wl8 gown script
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'Adds the grainline to the armhole strap
            dpP0.X = FArmDepth.X : dpP0.Y = FArmDepth.Y - 1
            dpP1.X = FArmDepth.X : dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            ' DEVELOPMENT Fr Underarm Line
            dpP0.X = FSideWaist.X + 0.25 : dpP0.Y = FSideWaist.Y
            ' P0 still holds the point set on the stomacher edge above, so the underarm arc ends
            ' where the shoulder strap line ends. Reassigning P0 between those steps would break
            ' that join.
            AddArcBP(FSideWaist, dpP0, P0)

            gdpFSideWaist.X = FSideWaist.X
            ' The back routines slide their arm depth so the back side seam matches this length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' This back routine has no Try block, so an error goes to the caller instead of GeneralError.
    ''' </summary>
    Friend Sub SeventeenEarlyGownBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' A zero BackFinLength puts the waist on Y = 0 for the neckline and dart routines below.
        BackFinLength = 0

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' Back X values count in from centre back at -gdBodyWidth. With gdBodyWidth 20 and BChest
        ' 9, the arm depth sits at X -11.
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        ' The side waist uses BHip less 0.75, not BWaist.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = 0

        'Draw Back Neckline 
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' New Calc
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        ' Move Armdepth down to account for sideseam length
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth) 'Bringing back armdepth to original height

        ' The Locate above slid BArmDepth along the side seam so the back seam equals the front's
        ' gdFSideseamLength. Blousing lowers BSideWaist only after that, so the back side seam
        ' ends about the blousing amount longer than the front.
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        ' Draw Back Shoulderline
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        'Armscye Points
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        'Overwrites back armscye points to adjust for cloak
        CalcBackArmscyePrincessDarts(ArmscyeTop)

        ' Get short Dart Leg Length
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' Adjust Back UArmsTop
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim LegLength3 = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        ' Both armscye points are moved along the dart curve to the mean of the two arc lengths,
        ' so the back and side back edges of the princess seam sew to the same length. With arcs
        ' of 5 and 4, both end at 4.5.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - LegLength3) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - LegLength3) / 2), ArmscyeBottom)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw From Underarm to Sideseam
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)

        'Draw Back Sideseam
        EmpirePrincessBackWaistline()

        ' Alignment uses the FArmDepth and FSideWaist left in the shared fields by the front
        ' routine, so the front must be drawn first. The side back is matched to them and moved
        ' onto the front layer before seams are added below.
        AlignPieces(105, BArmDepth, BSideWaist, FArmDepth, FSideWaist)
        ChangeLayers(105, 100, colUFront)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' Separate Pieces
        dpP0.X = 5 : dpP0.Y = 3
        SeparatePieces(101, dpP0)
        dpP0.X = -5 : dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the front on layer 100 and the side front on 102, and publishes gdFShLth and
    ''' gdFSideseamLength for SeventeenMidGownBack.
    ''' </summary>
    Friend Sub SeventeenMidGownFront()

        ' This is a one piece bodice with no CF opening.
        ' DEVELOPING a Fr (the real hard one)
        ' IMPORTANT 6 steps in Fr Neck/Shoulder
        ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Get the front and back waistline 
            FWDart = GetFrontDartWidth(FWaist, FHip)

            FrontFinLength = -udtSetting.FinLength
            BackFinLength = -udtSetting.FinLength

            ' Calculate Depth for Armhole
            Depth = udtMeas.Cf / 3 * 2

            Chest = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth

            ' CalcSheathSideBustDart sets SideTop, SideBottom, FSideWaist and FArmDepth.
            ' SideDartAngle is then taken at FUDartPoint between SideTop and SideBottom, and every
            ' later pivot uses it, so it must exist before any LinePt call.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Calc Dart Angle
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Adjust Armsdepth up or down depth for size
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            ' Calc Side Seam Stay Tape
            FSideWaist.X = -FWaist

            ' The waist dart is centred under the bust point. An apex X of -4 and FWDart 2 give
            ' legs at -3 and -5.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0

            'Draw Front Neckline
            CalcNeckline()

            'Calculate Shoulder Tab Point and Draw Fr Shoulder Line
            CalcNeckShoulderPoints(BustAdj)

            '6 Get Fr Armhole Key Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Undo Shoulder for Darts
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder dart sits at half the shoulder plus ShoulderDartPos. A 5 in shoulder
            ' with 0.5 puts it 3 from the neck.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'Draw Front Armhole Up to Dart Points
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Each LinePt keeps the point's distance from FUDartPoint (the length passed in) and
            ' swings it by SideDartAngle. This closes the side bust dart by pivoting the armhole,
            ' underarm and shoulder points around the bust point.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            ' Move Under Arm & Waist
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' GENERAL NOTE:  If there is a BACK Waist Dart, there is no FRONT SIDE Waist Dart, etc.
            ' Always double check that code you copied back can go both ways, ie FRONT SIDE Waist Dart also has to work THERE

            ' Make Shoulder equal on back armhole 
            ArmscyeTop.X = ArmscyeBottom.X : ArmscyeTop.Y = ArmscyeBottom.Y

            ' ArmscyeTop was just set to the pivoted ArmscyeBottom, so the upper front and side
            ' front armholes meet at one point.
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderLeft is the pivoted copy of ShoulderRight and forms the other leg of the
            ' shoulder dart. The next line then sets it gdFShLth out from the pivoted ShoulderPt.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(ShoulderPt, ShoulderLeft, gdFShLth, ShoulderLeft)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Necessary explanation for the last line
            'The above lines allowed the angle of the bodice to stay the same and adjust to the "new" sideseam length
            'its an alternative to the blousing variable, and it worked like a charm.
            'But, for there to be a difference between the angle of the wasit darts and the shoulder darts the calulations for the armhole distance were changed
            'so that, while the angle is the same, the two points that define the angle are further apart on the princess line.
            'But for the neckline to remain as perfect slash on the CF fold line the shoulder line* was unchanged which lead to a slightly inaccurate shoulder length.
            'Originally this wasnt big of a deal but as patterns has developed the accuracy of the shoulder length became an issue.
            'So instead of changing the shoulder length like this instead of doing the above calulations, which would increase the angle of the bodice and
            'therefore force us to do that "adjust armdepth to hem" crap that everyone despises.
            'But no, instead it was much easier to just add a single line that extends the shoulder length back to where it needs to be.
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' Republish the front shoulder length as drawn, because the back routines lay the back
            ' shoulder out to gdFShLth.
            gdFShLth = LINELENGTH(ShoulderLeft, ShoulderPt)
            '*from now on all the points on the princess dart line, I wrote the the shoulder line code to not account for the angle, so
            'if there was any changes made to the angle of the bodice those later would points would need to accounted for by changing the shoulder line code

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)               ' FArmMidseam

            ' Match marks sit 2 in from the apex on the shoulder and waist legs, and the arc
            ' through the 1.75 point joins them.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 2, P1)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)   ' 1.75in up to the dart

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)                           ' for easy alignment put the line into the dart

            'adds the side seam length variable
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The side seam length is published before the skirt is added; the back later moves
            ' its arm depth to match it.
            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = FSideWaist.X + 1 : dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X : dpP1.Y = FrontFinLength + 3   ' to give it that little extra room
            DrawGrainline(dpP0, dpP1)

            SheathSidePrincessFlaredSkirtFront(FUDartPoint, WaistLeftDart, FSideWaist, FHip)

            ' Draw Text
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            'Add Seam Allowance
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the back on layer 104 and the side back on 105. It reads gdFSideseamLength from
    ''' SeventeenMidGownFront, so that front must run first.
    ''' </summary>
    Friend Sub SeventeenMidGownBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' get back terms
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        BackFinLength = -udtSetting.FinLength

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0

        ' get waist termts
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0 'locking in the left hand dart point
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0 'locking in the right hand dart point

        'Draw Back Neckline 
        DrawNecklineBack(BackFinLength, 104, colUBack)

        ' Draw Back Shoulderline
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y

        'Calculate the back armhole depth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        'Armscye Points
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        'Overwrites back armscye points to adjust for cloak
        CalcBackArmscyePrincessDarts(ArmscyeTop)

        'draws the back shoulder line
        AddLineBP(NeckPt, ShoulderPt)

        ' Get short Dart Leg Length
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' Adjust Back UArmsTop
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim LegLength3 = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        ' Same averaging as in SeventeenEarlyGownBack, so both princess seam edges come out the
        ' same length.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - LegLength3) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - LegLength3) / 2), ArmscyeBottom)

        ' UarmMid is overwritten after CalcBackArmhole with a fixed point 0.125 in and 0.75 down
        ' from the shoulder point.
        UarmMid.X = ShoulderPt.X - 0.125 : UarmMid.Y = ShoulderPt.Y - 0.75

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        ' add waist darts
        AddLineBP(BUDartPoint, WaistLeftDart)

        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25 : dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw From Underarm to Sideseam
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)

        ' add waist darts
        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25 : dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        ' Draw the side seam
        AddLineBP(BArmDepth, BSideWaist)

        'drawing the grainline
        dpP0.X = BArmDepth.X - 2 : dpP0.Y = BArmDepth.Y
        dpP1.X = dpP0.X : dpP1.Y = BackFinLength + 3   ' to give it that little extra room
        DrawGrainline(dpP0, dpP1)

        ' Development from Flared Back Skirt
        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        ' Back Text
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Draw Text
        dpP0.X = BUDartPoint.X + 2 : dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Separate Pieces
        dpP0.X = -(udtSetting.HemFlare * 2) : dpP0.Y = 0
        ' The side back shifts left by twice HemFlare so its flared skirt clears the back, and the
        ' back goes 10 further. With HemFlare 4 the offsets are -8 and -18, and both are stored
        ' for later layout.
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 10 : dpP0.Y = 0
        ' Separate Pieces
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub MantuaBodiceLiningFront()

        'Bodice Lining Front Base 
        Try

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Get Waist Lengths
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5 ' barely lowers what seems to be the high armhole by a 1/2"

            FSideWaist.X = -FWaist : FSideWaist.Y = FrontFinLength

            ' DEVELOPMENT Fr Waistline
            CfNeckPt.X = 0 : CfNeckPt.Y = FUDartPoint.Y + 2
            CfWaistPt.X = 0 : CfWaistPt.Y = -udtSetting.CfWaistDepth

            ' Calculate Neckline
            CalcNeckline()

            ' Calulate Fr ShoulderPt Point
            CalcNeckShoulderPoints(BustAdj)

            ' Get Fr Armhole Key Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Stomacher
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            dpP0.X = NeckPt.X
            dpP0.Y = CfNeckPt.Y
            LegLength = LINELENGTH(dpP0, CfNeckPt)
            P0.X = -(LegLength / 3) : P0.Y = -4
            dpP2.X = NeckPt.X : dpP2.Y = CfNeckPt.Y
            ' P1 is where the line from NeckPt to the stomacher corner P0 crosses the horizontal
            ' through CfNeckPt, so the stomacher top edge ends on the neckline slope.
            FindInt(NeckPt, P0, CfNeckPt, dpP2, P1)
            AddLineBP(CfNeckPt, P1)
            CircleMarking(P1)

            DrawCF(CfNeckPt, CfWaistPt)
            If udtSetting.SeamAll > 0 Then
                dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)
                dpP1.X = CfWaistPt.X : dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
                DrawCF(CfWaistPt, dpP1)

            End If

            dpP0.X = 0 : dpP0.Y = 0
            DrawPlaceOnFoldText(dpP0, gdRAngle)   ' puts place on fold in text and the grainline angle next to it 

            'Stomacher
            dpP1.X = -(LegLength / 3 - 0.05) : dpP1.Y = -4.25
            AddArcBP(P0, dpP1, CfWaistPt)
            AddLineBP(P1, P0)

            'Bring in line 2 x next to neckpoint - temp stomacher comes out
            dpP0.X = -(LegLength / 3) : dpP0.Y = -4
            ' P0 is reused here: it now lies 3 in from the stomacher corner toward P1, and both
            ' the shoulder line and the underarm arc below end at it.
            Locate(dpP0, P1, 3, P0)
            CircleMarking(P0)
            dpP0.X = -3 : dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)

            ' Draw Shoulder Line
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Borrowed armhole code from early 18th gown script

            AddLineBP(NeckPt, P0)
            CircleMarking(P0)
            CircleMarking(P1)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, FShoulderRight, FShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)

            'Adds the grainline
            dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y - 1
            dpP1.X = FArmDepth.X + 3 : dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            ' DEVELOPMENT Fr Underarm Line
            dpP0.X = FSideWaist.X + 0.25 : dpP0.Y = FSideWaist.Y
            AddArcBP(FSideWaist, dpP0, P0)

            gdpFSideWaist.X = FSideWaist.X
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Front Text
            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Bodice Lining Front"
            DrawStyleText(dpP0, 102)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            ' Separate Pieces
            dpP0.X = -30 : dpP0.Y = 3
            SeparatePieces(102, dpP0)
            dpP0.X = 8 : dpP0.Y = 0
            SeparatePieces(101, dpP0)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Friend Sub SeventeenLateGownFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            '0 Adjustment for sheath
            FrontFinLength = 0
            BackFinLength = 0

            ' Depth here is half of Cb, not two thirds of Cf as in the other fronts.
            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Calc Dart Angle
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The Y set by CalcSheathSideBustDart is replaced by Depth - Armdrop.
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' Calc Side Seam Stay Tape
            FWDart = (FHip - FWaist) / 2
            ' The dart is half the hip-waist difference, and the side waist sits at waist plus
            ' dart so the width between the darts stays FWaist. FHip 10 and FWaist 7 give FWDart
            ' 1.5 and FSideWaist.X -8.5.
            FSideWaist.X = -(FWaist + FWDart)

            CfWaistPt.Y = 0

            CfWaistPt.Y = -4     'as there is no CF opening the stomacher overlaps this depth

            WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = FrontFinLength
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = FrontFinLength

            'Draw Front Neckline
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' The neckline routine gets a depth 4 below the front finish length.
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, (FrontFinLength - 4), 100, colUFront)

            FSw = udtMeas.FWidth / 2 + gdDesignEase
            Chest = FSw - 0.25 + udtSetting.FChestWidth

            ' The base height is halfway from Depth up to Cf, then adjusted by FChestLevel and
            ' Armdrop. With Cf 15 and Cb 16, Depth is 8 and the base height is 11.5.
            ArmscyeTop.X = -Chest : ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop
            Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid) 'puts the upper front point on the line of the shoulder, 0.25 away from it
            UarmMid.Y = UarmMid.Y - 0.05 ' slightly renews the hike in the front strap

            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The shoulder length is published before the pivot below, so the back sees the
            ' unpivoted length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Move Armhole & Waist
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            'because there is no stomacher, solves the issue of the two types marking not aligning 
            WaistRightDart.Y = 0

            ' The two dart legs end at different heights: the right leg on the waist, the left leg
            ' 1 below it.
            WaistLeftDart.Y = -1

            ' fill in the front portion of the waistband down to the waist
            Locate(ShoulderPt, gdpFShldPt, 0.25, P2)
            ' P2 starts 0.25 from ShoulderPt toward gdpFShldPt, which the neckline routine set,
            ' and is raised 0.05 so the strap edge curves.
            P2.Y = P2.Y + 0.05 ' adds the lift for the strap
            AddArcBP(NeckPt, P2, ShoulderPt)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)   ' 2in up to the dart
            Locate(FUDartPoint, WaistRightDart, 2, P1)   'fudging the waist dart value 
            AddArcBP(ShoulderPt, P0, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            dpP0.X = WaistRightDart.X
            dpP0.Y = WaistRightDart.Y - 0.25   ' larger turn on arc for stomacher stitching

            AddArcBP(WaistRightDart, dpP0, CfWaistPt)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Draw From Underarm to Sideseam
            FSideWaist.Y = FrontFinLength

            ' add underarm
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            ' The lower front armhole length is published for later routines.
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            ' add waist darts
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 2, P1)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)   ' 1.75in up to the dart
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)                      ' add line into waist dart
            AddArcBP(P0, P2, P1)                      ' add line into waist dart

            ' add sideseam length
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FSideWaist.X + 0.25
            dpP0.Y = FSideWaist.Y + 0.05
            AddArcBP(WaistLeftDart, dpP0, FSideWaist)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Front Text
            dpP0.X = -3 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Friend Sub SeventeenLateGownBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' get back terms
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BackFinLength = 0

        'as this gown has no cf opening the neck line is unnecessary and the underarm calc is replaced with one similar to the way sheath waistline is calced
        Depth = udtMeas.Cb / 2

        'length of the back waist dart
        BWDart = (BHip - BWaist) / 2

        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        ' The side waist includes the back dart width so the width between the darts stays BWaist.
        ' The dart is half the hip-waist difference.
        BSideWaist.X = -(gdBodyWidth - (BWaist + BWDart)) : BSideWaist.Y = 0

        ' get waist termts
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2) : WaistLeftDart.Y = 0 'locking in the left hand dart point
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2) : WaistRightDart.Y = 0 'locking in the right hand dart point

        ' Draw Back Shoulderline
        ' redraw back shoulder line to allow for back waist dart
        CalcBackShoulderDarts()

        'Draw Back Neckline
        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 104, colUBack)

        ' The armscye points are placed from the stored back shoulder point, not from the arm
        ' depth. ArmscyeTop ends 1.5 below UarmMid.
        UarmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UarmMid.Y = gdpBShldPt.Y - 4 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UarmMid.X - 0.01
        ArmscyeTop.Y = gdpBShldPt.Y - 5.5 + udtSetting.BChestLevel - udtSetting.Armdrop

        AddLineBP(ShoulderPt, NeckPt)
        dpP1.X = ArmscyeTop.X - 0.25 : dpP1.Y = ArmscyeTop.Y - 0.1
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, 0.25, dpP1)
        AddArcBP(ShoulderPt, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP0.X = -(gdBodyWidth) : dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw Back Sideseam
        ' Move Armdepth down to account for sideseam length
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' BArmDepth was just reset from the front side seam length after the upper back was drawn,
        ' so only the lower armhole and side seam use the new value.
        dpP1.X = UarmMid.X : dpP1.Y = UarmMid.Y - 1
        AddLineBP(dpP1, ArmscyeTop)

        gdBArmLine = LINELENGTH(dpP1, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
        'DrawArmhole
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        ' gdBArmTop is not set in this routine, so the sum uses the value last stored by another
        ' routine.
        gdBArmLength = gdBArmTop + gdBArmBot
        ' add waist darts
        AddLineBP(BUDartPoint, WaistRightDart)

        dpP0.X = UarmMid.X : dpP0.Y = UarmMid.Y - 1
        dpP1.X = UarmMid.X - 0.25 : dpP1.Y = UarmMid.Y - 1.1
        AddArcBP(dpP0, dpP1, BUDartPoint) ' darts in unisse to go with the front
        AddLineBP(WaistRightDart, BSideWaist)
        ' drawing the grainline
        dpP0.X = BArmDepth.X : dpP0.Y = BArmDepth.Y - 0.5
        dpP1.X = BArmDepth.X : dpP1.Y = BSideWaist.Y + 0.5   ' back waist dart lengthened sideseam
        DrawGrainline(dpP0, dpP1)

        ' Back Text
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Draw Text
        dpP0.X = BUDartPoint.X + 2 : dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Front/Back"
        DrawText(dpP0, 105)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' SeventeenLateGownFront must run first. Its layer 102 piece and its FArmDepth and
        ' FSideWaist are matched to this back side and moved onto layer 105, hence the "Side
        ' Front/Back" label.
        AlignPieces(102, FArmDepth, FSideWaist, BArmDepth, BSideWaist)
        ChangeLayers(102, 105, colUSBack)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Separate Pieces
        dpP0.X = -6 : dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        ' The back sits 6 beyond the side piece, -12 in total.
        dpP0.X = dpP0.X - 6 : dpP0.Y = 0

        ' Separate Pieces
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub SeventeenMidGownFront1()

        ' COMPLETE REWRITE BECAUSE THE IDEA OF FRONT SHOULDER PADS IS TO LIFT THE ARMHOLE
        ' ONLY MOVE NECK AND SHOULDER UP NOT SHOULDERLINE LENGTH

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            '0 Adjustment for empire
            FrontFinLength = 0
            BackFinLength = 0

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Calc Dart Angle
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Adjust Armsdepth up or down depth for size
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            'code from the empire gowns meaning to put the waist darts into the empire line                              
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            'lowers the sideseam so the center front of the gown will now be lower than the sideseam
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' get waist termts
            WaistRightDart.X = gdpEmpireFRDart.X : WaistRightDart.Y = gdpEmpireFRDart.Y    'locking in the right hand dart point
            ' These values come from the globals CalcEmpireFrontDarts set just above, so they can
            ' only be read after that call.
            WaistLeftDart.X = gdpEmpireFLDart.X : WaistLeftDart.Y = gdpEmpireFLDart.Y   'locking in the left hand dart point

            ' The fin lengths are replaced only after the darts were placed using the zero values
            ' set earlier.
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            'function to draw the front neckline
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' 6 Get Fr Armhole Key Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Undo Shoulder for Darts
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            'Locate C.s. ShoulderRight - This is the same as finding the MID POINT of the Shoulder Line
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Move Under Arm & Waist
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)


            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            AddLineBP(ArmscyeTop, FUDartPoint)

            Locate(FUDartPoint, ArmscyeTop, 2, P0)   ' 2in up to the dart
            Locate(FUDartPoint, WaistRightDart, 2, P1)   ' 2in up to the dart
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)


            Locate(FUDartPoint, ArmscyeBottom, 2, P0)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 2, P1)   ' 2in up to the dart
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)   ' 1.75in up to the dart
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)                           ' for easy alignment put the line into the dart

            ' add sideseam length
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' P1 is the point 2 in from the apex toward the left waist dart.
            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            ' Front Text
            dpP0.X = -3 : dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Friend Sub SeventeenMidGownBack1()

        ' get back terms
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
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        'Code from empire gowns to bring the back sideseam in line with the front
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        'bringing back armdepth to original height
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' Same ordering as SeventeenEarlyGownBack: blousing is applied after the side seam match.
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        ' Draw Back Shoulderline
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' To Be Moved to Proc Start
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' ArmscyeTop and ArmscyeBottom start at the same point, halfway between shoulder and arm
        ' depth height plus BChestLevel. They are separated only by the arc averaging below.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ArmscyeBottom.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeBottom.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        'Overwrites back armscye points to adjust for cloak
        CalcBackArmscyePrincessDarts(ArmscyeTop)

        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' Get short Dart Leg Length
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' Adjust Back UArmsTop
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)
        Dim LegLength3 = LENGTHOFARC(ArmscyeBottom, dpP1, BUDartPoint)
        ' Same averaging as in SeventeenEarlyGownBack, so both princess seam edges come out the
        ' same length.
        LocatePtArc(BUDartPoint, dpP1, ArmscyeTop, LegLength - ((LegLength - LegLength3) / 2), ArmscyeTop)
        LocatePtArc(BUDartPoint, dpP1, ArmscyeBottom, LegLength - ((LegLength - LegLength3) / 2), ArmscyeBottom)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        'draw back armhole and overwrite princess dart
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw From Underarm to Sideseam
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        'drawing the grainline
        dpP0.X = BArmDepth.X : dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X : dpP1.Y = BSideWaist.Y + 1   ' back waist dart lengthened sideseam
        DrawGrainline(dpP0, dpP1)

        'code from the empire gowns meaning to put the waist darts into the empire line
        'doesnt draw anything but is needed to make sure everything is drawn right in the gown
        EmpirePrincessBackWaistline()

        ' Back Text
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Draw Text
        dpP0.X = BUDartPoint.X + 2 : dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' The front's layer 102 piece is matched to this back and moved to layer 105, so the front
        ' must be drafted first.
        AlignPieces(102, FArmDepth, FSideWaist, BArmDepth, BSideWaist)
        ChangeLayers(102, 105, colUSBack)
        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Separate Pieces
        dpP0.X = -5 : dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' Separate Pieces
        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub Stomacher()
        Try


            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            ' CENTER FRONT
            ' Get Waist Lengths
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Get Finished Dimensions
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Depth for Armhole
            Dim a As Double
            a = Depth + 1 - (udtMeas.Cb / 2) ' To give 3/8 in mag from Cb
            ' As in the early gown front, Depth ends as Cb / 2 - 0.625.
            Depth = Depth - (a - 0.375)

            ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist
            dpP0.X = -FChest : dpP0.Y = Depth

            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            'draws a new armsdpeth
            FArmDepth.Y = FArmDepth.Y + 0.5

            FSideWaist.X = -FWaist : FSideWaist.Y = FrontFinLength

            ' DEVELOPMENT Fr Waistline

            'sets the cf neck point and cf waist point
            CfNeckPt.X = 0 : CfNeckPt.Y = FUDartPoint.Y + 2
            CfWaistPt.X = 0

            ' Only the exact style text "17th Mantua" gets the fixed 5 in drop; every other style
            ' uses the finished length.
            Select Case udtStyleText.UStyle
                Case "17th Mantua"
                    ' get cf waist point with hem flare disabled
                    CfWaistPt.Y = -5 'as there is no cf opening the stomacher overlaps this depth
                Case Else
                    CfWaistPt.Y = -udtSetting.FinLength
            End Select

            ' Calculate Neckline
            CalcNeckline()

            'Calulate Fr ShoulderPt Point
            CalcNeckShoulderPoints(BustAdj)

            'get front armhole key points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Draw Center Front
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            DrawCF(CfNeckPt, CfWaistPt)
            dpP0.X = 0 : dpP0.Y = 0
            DrawPlaceOnFoldText(dpP0, gdRAngle)   ' puts place on fold in text and the grainline angle next to it 
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0 : dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(dpP0, CfNeckPt)
                dpP0.Y = CfWaistPt.Y - udtSetting.SeamAll
                DrawCF(dpP0, CfWaistPt)

            End If

            'Stomacher - scaled down
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            AddLineBP(CfNeckPt, dpP0)
            LegLength = LINELENGTH(dpP0, CfNeckPt)
            ' This stomacher uses half the top width and 3 below the waist, against a third and 4
            ' in the gown fronts.
            dpP0.X = -(LegLength / 2) : dpP0.Y = -3
            dpP1.X = -(LegLength / 2 - 0.05) : dpP1.Y = -3.25
            AddArcBP(dpP0, dpP1, CfWaistPt)

            'Bring in line 2 x next to neckpoint - temp stomacher comes out
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -(LegLength / 2) : dpP1.Y = -3    ' puts third point on arc
            AddLineBP(dpP0, dpP1)
            dpP0.X = NeckPt.X - 2 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -(LegLength / 2) : dpP1.Y = -3
            Locate(dpP1, dpP0, 2, P0)
            CircleMarking(P0)
            dpP0.X = -3 : dpP0.Y = CfNeckPt.Y - 2
            gsPieceName = "Stomacher"
            DrawText(dpP0, 101)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            '12 For less amount of change to the original script in the original 18th style 7 is better but this is giving the pattern a perfect square neckline, may change later
            'For any width round neck on cf slash needs to be 7 for 1-1/2 for 2 for this year
            Select Case udtStyleText.UStyle
                ' The stomacher moves right only: 12 for the mantua, 7 for every other style.
                Case "17th Mantua"
                    dpP0.X = 12 : dpP0.Y = 0
                Case Else
                    dpP0.X = 7 : dpP0.Y = 0
            End Select
            SeparatePieces(101, dpP0)
        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)


        End Try

    End Sub

    Friend Sub SeventeenMantuaFront()

        Try

            ' FRONT HALF
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Get Waist Lengths
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Depth for Armhole
            Dim a As Double
            a = Depth + 1 - (udtMeas.Cb / 2) ' To give 3/8 in mag from Cb
            ' As in the early gown front, Depth ends as Cb / 2 - 0.625.
            Depth = Depth - (a - 0.375)

            ' DEVELOPMENT Fr Waistline
            CfWaistPt.X = 0
            ' The waist is at Y = 0 and CfHem is placed at -FinLength below it.
            CfWaistPt.Y = 0

            'drop point for the horizontal CF line to Hem
            CfHem.X = 0
            'getting the cf point back to the original location
            CfHem.Y = (-udtSetting.FinLength)

            ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5 ' slightly lowers the armhole

            ' want enough side seam to get a base for the front gathers and the side front should
            FSideWaist.X = -FWaist : FSideWaist.Y = FrontFinLength


            ' Calculate Neckline
            CalcNeckline()

            'Calulate Fr ShoulderPt Point
            CalcNeckShoulderPoints(BustAdj)

            ' Get Fr Armhole Key Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ' 1 additional inch on the front shoulders so when gathered it looks correct
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) + 1
            ' The extra inch carries into the back, which lays its shoulder out to gdFShLth.
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


            AddLineBP(NeckPt, CfWaistPt)
            'draw the front top of boddice             '8 there are three settings for the front, the top of the pleats "top", the depth of the pleats "down" the width of the pleats
            'Pleat Width Setting = the distance from the edge of the shoulder to the inner fold of the pleats.
            ' code 1. moves the position of the top, front of bodice over by: (number of pleats times width of pleat + extra inch) otherwise the bodice edge is too close to the edge of the sholer
            ShoulderPt.X = ShoulderPt.X - ((udtSetting.PleatWidth * 2) + 1)
            ' Together with ShoulderPt above, every armhole and side point moves out by twice the
            ' pleat width plus 1, for example 4 for a 1.5 pleat width. NeckPt stays put, so the
            ' shoulder line widens by the same amount to hold the pleats.
            UarmMid.X = UarmMid.X - ((udtSetting.PleatWidth * 2) + 1)
            ArmscyeTop.X = ArmscyeTop.X - ((udtSetting.PleatWidth * 2) + 1)
            LArmMid.X = LArmMid.X - ((udtSetting.PleatWidth * 2) + 1)
            FArmDepth.X = FArmDepth.X - ((udtSetting.PleatWidth * 2) + 1)
            FSideWaist.X = FSideWaist.X - ((udtSetting.PleatWidth * 2) + 1)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)

            Locate(NeckPt, ShoulderPt, 1, P0)            'find shoulder point going down 4
            Locate(NeckPt, ShoulderPt, (1 + (udtSetting.PleatWidth)), P1)            'find shoulder point going down 4
            LocateMid(P0, P1, P2)                      ' find mid point so when neck changes the depth of the pleat will stay the same 
            ' The notch is 0.25 above the midpoint of P0 and P1, so a larger PleatWidth widens the
            ' notch but never deepens it.
            P2.Y = P2.Y + 0.25

            Locate(ShoulderPt, NeckPt, 1, P3)            'find shoulder point going down 4
            Locate(ShoulderPt, NeckPt, (1 + (udtSetting.PleatWidth)), P4)            'find shoulder point going down 4
            LocateMid(P3, P4, P5)                      ' find mid point so when neck changes the depth of the pleat will stay the same
            ' Same notch mirrored from the shoulder end, with P3 and P4 at 1 and 1 + PleatWidth in
            ' from ShoulderPt.
            P5.Y = P5.Y + 0.25

            AddLineBP(NeckPt, P0)
            AddLineBP(P0, P2)
            AddLineBP(P1, P2)

            AddLineBP(P1, P4)
            ' LegLength is the flat run between the two pleats and sets the spacing of the fold
            ' markings below.
            LegLength = LINELENGTH(P1, P4)
            AddLineBP(P4, P5)
            AddLineBP(P5, P3)

            AddLineBP(P3, ShoulderPt)
            dpP0.X = -(2) : dpP0.Y = 0
            ' Fold markings run from each pleat edge to the waist line at Y = 0, at X = -2, -(2 +
            ' w), -(2 + w + L) and -(2 + 2w + L). With w = 1.5 and L = 3 they land at -2, -3.5,
            ' -6.5 and -8.
            DrawMarkings(P0, dpP0)

            dpP0.X = -(2 + udtSetting.PleatWidth) : dpP0.Y = 0
            DrawMarkings(P1, dpP0)
            dpP0.X = -(2 + udtSetting.PleatWidth + LegLength) : dpP0.Y = 0
            DrawMarkings(P4, dpP0)
            dpP0.X = -(2 + (udtSetting.PleatWidth * 2) + LegLength) : dpP0.Y = 0
            DrawMarkings(P3, dpP0)

            'made sure that sideseam would come out to right measurment
            ' gdinstead of unique lines around and draws shoulderline I am just lengthing the sheathfrontbodice as thats what the shoulderlinesbody is.
            gdpFSideWaist.X = FSideWaist.X
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' add cf waist line down so the sides can hem individually and the centers hem attached like a drawstring

            AddLineBP(CfWaistPt, CfHem)

            ' code for the mantua skirt

            ' 9 Sloper Fr Hip Fullness Base on (Slopers) Mantua of 1/2 Hip Meas
            FSideHip.X = -(FHip + ((udtSetting.PleatWidth * 2) + 1)) : FSideHip.Y = -udtSetting.HipDepth

            ' FSideHip carries the same pleat shift as the bodice side. FMidHip sits 0.25 above it
            ' so the waist-to-hip arc bulges slightly.
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25
            FSideHem.X = FSideHip.X : FSideHem.Y = -udtSetting.FinLength
            AddArcBP(FSideWaist, FMidHip, FSideHip)
            AddLineBP(FSideHip, FSideHem)

            dpP1.X = 0
            dpP1.Y = (-udtSetting.FinLength)
            AddLineBP(CfHem, FSideHem)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            dpP0.X = FSideHip.X : dpP0.Y = FSideWaist.Y
            dpP1.X = FSideHip.X : dpP1.Y = FSideHem.Y
            AddLineBP(dpP0, dpP1)
            ' The side front on layer 112 is a right triangle. Its vertical edge runs at hip width
            ' from the waist level down to the hem, its hem edge is FinLength + HipDepth long, and
            ' a diagonal joins them. FinLength 40 and HipDepth 8 give a 48 hem edge.
            dpP0.X = FSideHip.X - (udtSetting.FinLength + udtSetting.HipDepth) : dpP0.Y = FSideHem.Y
            dpP1.X = FSideHip.X : dpP1.Y = FSideWaist.Y
            AddLineBP(dpP0, dpP1)
            dpP0.X = FSideHip.X - (udtSetting.FinLength + udtSetting.HipDepth) : dpP0.Y = FSideHem.Y
            dpP1.X = FSideHip.X : dpP1.Y = FSideHem.Y
            AddLineBP(dpP0, dpP1)

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

            ' Front Text
            dpP0.X = -(4) : dpP0.Y = -2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FSideHip.X - 6 : dpP0.Y = FSideHem.Y + 4
            gsPieceName = "Side Front"
            DrawText(dpP0, 112)
            dpP0.X = -4 : dpP0.Y = 0
            SeparatePieces(112, dpP0)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try


    End Sub

    Friend Sub SeventeenMantuaBack()


        ' BACK HALF
        ' Get Waist Lengths
        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' Get back terms
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Call CalcNeckline()        ' DEVELOPMENT1 CalcNeckline()
        ' BustAdj is not fetched in this routine; it holds whatever the last front routine stored.
        Call CalcNeckShoulderPoints(BustAdj)        ' DEVELOPMENT2 CalcNeckShoulderPoints()

        Depth = udtMeas.Cf / 3 * 2        ' 2 thirds of Slopers Fr Waist length

        'code does not use place on fold approach but instead is lined up good for printing so you just have to fold the fabric in half and line up the CF lines. 8 bring the back piece around so cb is on the cf line same as the front.
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0

        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = 0
        ' The CB hem extends past the finished length by TrainLength.
        CbHem.X = -gdBodyWidth : CbHem.Y = -(udtSetting.FinLength + udtSetting.TrainLength)

        ' Move Armdepth down to account for sideseam length
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' Draw Back Neckline 
        DrawNecklineBack(BackFinLength, 132, colYBack)

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        ' Draw Back Shoulderline
        Dim NeckPt As Point2d
        ' This local NeckPt hides the module field, so the module's NeckPt keeps the value left by
        ' the front routine.
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder length comes from the front's gdFShLth, including the inch added for
        ' gathers in SeventeenMantuaFront.
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' ArmscyeTop sits halfway between ShoulderPt and BArmDepth in height, plus BChestLevel.
        ' With a shoulder Y of 16 and an arm depth of 10 it lands at 13.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The yoke seam runs horizontally from CB at the height of ArmscyeTop.
        BYokePt.X = CbNeckPt.X
        BYokePt.Y = ArmscyeTop.Y

        ' Yoke Back
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(CbNeckPt, BYokePt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        ' gdBArmTop and gdBArmBot are published for later routines, and gdBArmLength is their sum.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        AddLineBP(BYokePt, ArmscyeTop)

        dpP0.X = CbNeckPt.X + 0.5 : dpP0.Y = CbNeckPt.Y - 0.5
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        'lowering Yoke, cbwaist, cbhem
        BYokePt.X = -(gdBodyWidth + 8) : CbHem.X = BYokePt.X
        ' The yoke line and CB hem were just moved 8 further out from centre back, adding the
        ' fullness that the seven fold markings below take up. Each marking runs from the yoke
        ' line down to the waist at Y = 0.
        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

        AddLineBP(BYokePt, ArmscyeTop)
        ' New Marking procedure
        P0.X = BYokePt.X + 2 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 3 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 5 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 6 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 8 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 9 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)
        P0.X = BYokePt.X + 11 : P0.Y = BYokePt.Y : P1.X = P0.X : P1.Y = 0
        DrawMarkings(P0, P1)

        AddLineBP(BYokePt, CbHem)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        Call AddLineBP(BArmDepth, BSideWaist)

        ' 9 Sloper Bk Hip Fullness Base on Sloper Mantua of 1/2 Hip Meas
        BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25
        BSideHem.X = -(gdBodyWidth - BHip) : BSideHem.Y = CbHem.Y

        AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideHip, BSideHem)

        dpP1.X = CbHem.X + 1 : dpP1.Y = CbHem.Y
        AddLineBP(CbHem, BSideHem)

        ' Back Text
        dpP0.X = -(gdBodyWidth) : dpP0.Y = BYokePt.Y - 2 : gsPieceName = "Back"
        DrawText(dpP0, 104)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        '8 there is a reason for this moving the back piece over so far its because other wise when it makes the skirt the side piece will come out the back of the skirt and other weird things.
        dpP0.X = -(udtMeas.HipCir + 28) : dpP0.Y = 3
        SeparatePieces(104, dpP0)
        dpP0.X = -(udtMeas.HipCir + 28) : dpP0.Y = 10
        SeparatePieces(132, dpP0)
        ' The yoke offset is stored both as gdSloperXOffset and as gdBackXOffset.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub MantuaBodiceLiningFront2()

        'Bodice Lining Front Base
        Try

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Get Waist Lengths
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' Get Bust Adjustment
            BustCupAdjustment(BustAdj)

            ' Get Finished Dimensions
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' Get Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Calculate Depth
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Depth for Armhole
            Dim a As Double
            a = Depth + 1 - (udtMeas.Cb / 2) ' To give 3/8 in mag from Cb
            ' As in the early gown front, Depth ends as Cb / 2 - 0.625.
            Depth = Depth - (a - 0.375)

            CfWaistPt.X = 0
            ' CfWaistPt sits at the front finish length, so the lining ends at the waist line.
            CfWaistPt.Y = FrontFinLength


            ' DEVELOPMENT Fr Armhole, side seam Stay Tape & Waist
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FrontFinLength
            'code to equal the depth with the back armdepth, its the middle of the difference I believe it also lowers the neckline a smudge
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5 ' slightly lowers the armhole

            FSideWaist.X = -FWaist : FSideWaist.Y = FrontFinLength

            ' Calculate Neckline
            CalcNeckline()

            'Calulate Fr ShoulderPt Point
            CalcNeckShoulderPoints(BustAdj)

            'now for the fun part the actual bodice
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            'Draw Shoulder Line
            AddLineBP(NeckPt, ShoulderPt)
            'draw the front top of boddice
            AddLineBP(NeckPt, CfWaistPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            'draws the sideseam line
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(CfWaistPt, FSideWaist)

            ' Add Seams
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y + 4

            gsPieceName = "Front"
            DrawStyleText(dpP0, 102)

            dpP0.X = -30 : dpP0.Y = 0
            SeparatePieces(102, dpP0)

        Catch ex As Exception

            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub


    Friend Sub MantuaBodiceLiningBack()

        ' get back terms

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)


        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        CalcNeckline()        ' DEVELOPMENT1 CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)        ' DEVELOPMENT2 CalcNeckShoulderPoints()

        Depth = udtMeas.Cf / 3 * 2        ' 2 thirds of Slopers Fr Waist length

        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = BackFinLength

        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = BackFinLength
        ' CbHem equals CbWaistPt, so the centre back line stops at the waist and the lining has no
        ' skirt.
        CbHem.X = -gdBodyWidth : CbHem.Y = BackFinLength

        ' Move Armdepth down to account for sideseam length
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)



        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Draw Back Shoulderline
        Dim NeckPt As Point2d
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        BYokePt.X = CbNeckPt.X
        BYokePt.Y = ArmscyeTop.Y

        LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

        AddLineBP(BYokePt, ArmscyeTop)

        'center back
        AddLineBP(BYokePt, CbHem)

        'drawing the armhole
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        'drawing the sideseam
        AddLineBP(BArmDepth, BSideWaist)

        'drawing the bottom of the bodice
        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = CbWaistPt.X + 3 : dpP0.Y = CbWaistPt.Y + 3
        gsPieceName = "Back"
        DrawText(dpP0, 105)

        ' Add Seams
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        ' The lining back is shifted left by the hip circumference.
        dpP0.X = -udtMeas.HipCir : dpP0.Y = 0
        SeparatePieces(105, dpP0)

    End Sub

End Module
