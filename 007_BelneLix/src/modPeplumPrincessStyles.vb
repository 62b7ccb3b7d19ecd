''' <summary>
''' All drafting state lives in module-level fields shared by the eight routines, so any field a
''' routine does not reassign still holds the value the previous routine left in it.
''' </summary>
Module modPeplumPrincessStyles

    ''' <summary>
    ''' Total waist width taken up by darts. The panel routines add the second dart's width to it,
    ''' so there it covers both darts.
    ''' </summary>
    Private dDartWidth As Double
    Private SideFUDartPoint As Point2d
    Private SideBUDartPoint As Point2d
    Private SideWaistLeftDart As Point2d
    Private SideWaistRightDart As Point2d
    Private FLDartPoint As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private ArmscyeTop As Point2d
    Private BNeckPt As Point2d
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private FWDart As Double
    Private FHip As Double, BHip As Double
    Private dpP0 As Point2d, dpP1 As Point2d
    Private FChest As Double, Depth As Double, BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private BWDart As Double
    Private BustAdj As Double
    Private BWaist As Double


    '*** Draw Front Princess Peplum Armscye Pattern ***
    Friend Sub PeplumArmscyePrincessFront()
        Try

            'Set correct layer for front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' FrontFinLength and BackFinLength give the Y of the finished waist used below for
            ' dart ends, side waist, waist lines and grain lines.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            'Calculate points used in the drafting process.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' FArmDepth.Y later moves by twice BustAdj. Example: BustAdj 0.25 moves it by 0.5.
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Example: a Cb of 16 gives Depth 8. The back routines use it for the arm depth level
            ' and the back label.
            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Angle at FUDartPoint between SideTop and SideBottom. It is used below to swing the
            ' armhole points.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Shift the fullness back to the sides.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' The dart is centered on the bust point. Example: FUDartPoint.X -4 and FWDart 1.5
            ' give legs at -4.75 and -3.25.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            'Adjust if extended below waist.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                ' Both dart ends are relocated using FrontFinLength, each along its line from
                ' FUDartPoint. This happens only when belted or when ULength is 2 or 3.
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
            ' Measured after the optional relocation, so dDartWidth is the distance between the
            ' dart ends where they now sit, which need not equal FWDart.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
            ' X = 0 is the center line, and the flat waist below also measures from it, so the
            ' side waist sits FWaist plus the dart width out. Example: FWaist 7 and dDartWidth 1.5
            ' give X = -8.5.
            FSideWaist.X = -(FWaist + dDartWidth)
            FSideWaist.Y = 0
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            ' A raised waist style puts the side waist on the finished waist level instead of
            ' where Locate placed it.
            If (udtStyle.FWaistStyle = 1) Then
                FSideWaist.Y = FrontFinLength
            End If

            ' The dart ends drop to the finished waist level only after dDartWidth was taken, so
            ' the width comes from their earlier position.
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Get Shoulder Point.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Any positive ShoulderLength first raises the shoulder point by 0.25 before it is
            ' moved along the shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25          'High Shoulder
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Get Armscye Points.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between shoulder and arm depth, then moved by FChestLevel. Example:
            ' ShoulderPt.Y 15 and FArmDepth.Y 7 give 11 plus FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Locale shoulder dart point.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' Half the shoulder length plus ShoulderDartPos, measured from NeckPt. Example: a 5
            ' shoulder with ShoulderDartPos 0.25 puts ShoulderRight 2.75 from the neck.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'Get Armscye Points.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Each point is passed with its own distance from FUDartPoint, so the result stays
            ' that far from FUDartPoint while SideDartAngle sets its direction.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            ' LArmMid and FArmDepth are both input and output here, so their unswung values are
            ' gone after these calls. ArmscyeTop.Y above has already used FArmDepth.Y before it
            ' changed.
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            '***Draw the front neckline***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Draw the Front Shoulder Line
            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Draw Upper Front Princess Armholes
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' Upper part of the front armhole length. gdFArmLength below adds the lower arc to it.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            FilledRectangleMarking(ArmscyeTop)


            'Draw Upper Principal Dart Leg
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)

            'Draw Arrow Mark
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw part of grain line.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, WaistRightDart)

            '***DRAW FRONT LOWER PATTERN***
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Draw Lower Princess Armholes.
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            'Place Side waist point
            Select Case udtStyleText.UStyle
                ' For cropped styles the side seam runs straight down from the arm depth point.
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            'Draw Lower Front Side Seam
            AddLineBP(FArmDepth, FSideWaist)

            'Draw Lower Principal Dart Leg
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 is a shorter point on the same leg and serves as the middle point of the dart
            ' width arc.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Arrow Mark 2
            AddLineBP(ArmscyeBottom, P0)

            'Draw Lower Dart Leg
            AddLineBP(WaistLeftDart, P1)

            'Draw Dart width.
            AddArcBP(P0, P2, P1)            'Dart width marker
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The back routines read gdFSideseamLength and take BeltWidth off again when belted,
            ' so the front routine must run first and this belted total must keep the belt width
            ' in it.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            AddLineBP(WaistLeftDart, FSideWaist)

            'Flat Waist Length for empire style.
            If udtStyle.BeltedFront = True Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y

                ' Flat waist from the center line to the side, less the darts. Example:
                ' FSideWaist.X -8.5 and dDartWidth 1.5 give 7.
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If

            'Waist measurement for front.
            gdFWaistLength = FWaist

            'Draw Grain Line
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' ****Draw Front Waist Darts****
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            If udtStyle.BeltedFront = True Then
                BeltFront()
            End If


            'Draw Peplum
            Select Case udtStyleText.PeplumStyle
                ' Matched on the style's display text, and any other text draws no peplum.
                ' Gathered, Flounce, Handkerchief and Waistband have no case in the back routines.
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    Call GatheredPeplum()
                Case "Scarf Hem"
                    ScarfPeplumFront(FSideWaist)
                Case "Flounce"
                    CircularPeplum()
                ' Split drafts the same shape as Straight here.
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Petal"
                    Call PetalPeplumFront(FSideWaist, FHip)
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

            '****write front and side front lables****
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            'Add Side Front label
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            Call DrawText(dpP0, 102)

            'Add seams to Front and Side Front.
            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(102, colUSFront, True)

            'Adding for separate pieces.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            ' Errors are reported with the routine name and not rethrown, so a failure leaves
            ' whatever was already drawn.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        End Try

    End Sub

    '*** Draw Back Princess Peplum Armscye Pattern ***
    Friend Sub PeplumArmscyePrincessBack()

        ' Set to True so that "Case bHasBelt" below matches a belted back.
        Dim bHasBelt As Boolean

        '***DRAW BACK PATTERN***  The upper back is drawn where the armhole
        '   is drawn as if no dart is present.  The dart is then opened and
        '   the back center line is shortened to equal the amount of material
        '   left at the waist after the dart is opened.

        'Set to back pattern layer.
        bHasBelt = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        'Get measurements to determine dart location.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb / 2

        ' X = -gdBodyWidth is the back center, so arm depth sits BChest in from it. Example:
        ' gdBodyWidth 20 and BChest 8 give -12.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        'Adjust if extended below waist.
        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            ' Measured only when the dart ends are relocated. Otherwise dDartWidth keeps the value
            ' the previous routine left in it.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
        End If

        ' The side waist sits BWaist plus the dart width out from the back center. Example:
        ' gdBodyWidth 20, BWaist 6 and dDartWidth 1 give -13.
        BSideWaist.X = -(gdBodyWidth - BWaist - dDartWidth)

        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If
        '***Draw the back neckline***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        'Draw Back Shoulder Line
        DrawBackShoulderLine(NeckPt, ShoulderPt)

        ' CalcBackArmDepth receives the front side seam length. Its X result is replaced on the
        ' next line.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' A quarter unit beyond BChest, wider than the first placement.
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        'Draw Upper Back Pattern with no darts. ****
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        '*** Draw Back Princess Waist Dart ***
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        ' The same arc from ArmscyeTop to BUDartPoint is drawn again on layer 105, so back and
        ' side back share one seam curve.
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)

        FilledCircleMarking(BUDartPoint)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)

        '***DRAW BACK LOWER PATTERN***
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw Lower Back Pattern with no darts. ****
        Select Case udtStyle.BeltedBack
            Case False
                ' Places BArmDepth so the back side seam matches the front one. For a belted back,
                ' the belt width the front added is taken off again.
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bHasBelt
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        '*** Draw Back Princess Waist Dart ***
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)

        FilledCircleMarking(BUDartPoint)

        'Draw Side Seam and Part of Waist Length.
        If udtStyle.NumBTorsoDarts > 0 Then
            'Add dart the back only.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        Else
            'Add additional width for raised waist jacket.
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If

        '*** Raised Waist - Centered Zipper ***
        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If

        ' BArmDepth was placed from the earlier BSideWaist. The recomputed X above only changes
        ' the side seam and the waist drawn here.
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        'Flat Waist Length for empire style.
        If (udtStyle.BeltedBack) Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y

            ' Flat back waist from the back center to the side, less the dart.
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If

        'Waist measurement for back.
        gdBWaistLength = BWaist

        'Draw Grain Line
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3

        DrawGrainline(dpP0, dpP1)

        '*** Draw Back Waist Dart ***
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
        End If

        If (udtStyle.BeltedBack) Then
            BeltBack()
        End If

        ' Back styles not listed here draw no back peplum.
        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Scarf Hem"
                ScarfPeplumBack(BSideWaist)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        '****write back label****

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"

        Call DrawText(dpP0, 104)

        ' Write side label
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        'Add Seams to Back.
        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(105, colUSBack, True)

        'Adding for separate pieces.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        ' Saved before dpP0 shifts, so it holds the side back offset.
        gdSideBackXOffset = dpP0.X         'Save so dart can be centered for right back.
        ' The back piece is placed 3 units further left than the side back.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0

        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X              'Save to align right pattern.

    End Sub

    '*** Draw Front Princess Peplum Shoulder Pattern ***
    Friend Sub PeplumShoulderPrincessFront()

        Try

            'Set correct layer for front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'Calculate points used in the drafting process.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Shift the fullness back to the sides.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Adjust Waist and Hip without Pleats
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            'Adjust if extended below waist.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
            FSideWaist.X = -(FWaist + dDartWidth)
            FSideWaist.Y = 0

            'Locate for bottom of dart shaping.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)

            If (udtStyle.FWaistStyle = 1) Then
                FSideWaist.Y = FrontFinLength
            End If

            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Get Shoulder Point.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25          'High Shoulder
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            'Get Armscye Points.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Measured before ShoulderPt is swung below.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Locale shoulder dart point.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'Get Armscye Points.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' From here ArmscyeTop is the swung point, so the upper armhole drawn on layer 102
            ' starts at the side piece's dart leg.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            ' UarmMid and ShoulderPt are swung too, so the whole armhole and the outer shoulder
            ' belong to the side front.
            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderLeft is the swung copy of ShoulderRight, the other leg of the shoulder dart.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            '***Draw the front neckline***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Draw Front Shoulder
            AddLineBP(NeckPt, ShoulderRight)
            ' The front piece takes the shoulder from the neck to ShoulderRight, then the dart leg
            ' down to the bust point.
            AddLineBP(ShoulderRight, FUDartPoint)

            'Draw additional line to make dart more clear.
            AddLineBP(WaistRightDart, FUDartPoint)

            'Draw Arrow Mark
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw part of grain line.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, WaistRightDart)

            '***DRAW FRONT LOWER PATTERN***
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Draw Front Shoulder
            AddLineBP(ShoulderLeft, ShoulderPt)

            'Draw Upper Front Princess Armholes
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            'Draw Arrow Mark 1.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Upper Dart Leg
            AddLineBP(ShoulderLeft, P0)

            'Draw Point to Waist.
            AddLineBP(WaistLeftDart, P1)

            'Draw Dart width.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Measured before the crop-top change below, so it uses the side waist as Locate
            ' placed it.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            'Place Side waist point
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            'Draw Lower Front Side Seam
            AddLineBP(FArmDepth, FSideWaist)

            'Draw Lower Dart Leg.
            AddLineBP(FSideWaist, WaistLeftDart)

            'Flat Waist Length for empire style.
            If (udtStyle.BeltedFront) Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y

                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If

            'Waist measurement for front.
            gdFWaistLength = FWaist

            'Draw Grain Line
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' ****Draw Front Waist Darts****
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

            If udtStyle.BeltedFront = True Then
                BeltFront()
            End If


            'Draw Peplum
            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    Call GatheredPeplum()
                Case "Scarf Hem"
                    ScarfPeplumFront(FSideWaist)
                Case "Flounce"
                    CircularPeplum()
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Petal"
                    Call PetalPeplumFront(FSideWaist, FHip)
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select


            '****write front and side front lables****
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            Call DrawStyleText(dpP0, 100)

            'Add Side Front label
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            Call DrawText(dpP0, 102)

            'Add seams to Front and Side Front.
            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(102, colUSFront, True)

            'Adding for separate pieces.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        End Try

    End Sub

    '*** Draw Back Princess Peplum Shoulder Pattern ***
    Friend Sub PeplumShoulderPrincessBack()

        Dim bHasBelt As Boolean

        '***DRAW BACK PATTERN***  The upper back is drawn where the armhole
        '   is drawn as if no dart is present.  The dart is then opened and
        '   the back center line is shortened to equal the amount of material
        '   left at the waist after the dart is opened.

        'Set to back pattern layer.
        bHasBelt = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        'Get measurements to determine dart location.
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)

        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth


        'Calculate shoulder darts
        CalcBackShoulderDarts()
        '***Draw the back neckline***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        'Adjust if extended below waist.
        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
        End If

        BSideWaist.X = -(gdBodyWidth - BWaist - dDartWidth)
        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If

        ' Runs after CalcBackShoulderDarts, as do all uses of gdpLeftBackDt, gdpRightBackDt and
        ' gdpBShoulderDtPt.
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)

        '***DRAW BACK LOWER PATTERN***
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side back gets the other leg of the shoulder dart and the outer shoulder.
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(gdpBShldPt, gdpRightBackDt)

        'Draw Upper Back Pattern with no darts. ****
        AddArcBP(gdpBShldPt, UarmMid, ArmscyeTop)
        ' The back armhole length is built from this arc and the lower one below.
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bHasBelt
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        ' The middle point of the lower arc sits a quarter unit below ArmscyeTop.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        'Draw Side Seam and Part of Waist Length.
        If udtStyle.NumBTorsoDarts > 0 Then
            'Add dart the back only.
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        Else
            'Add additional width for raised waist jacket.
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If

        '*** Raised Waist - Centered Zipper ***
        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        'Draw Grain Line
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'Flat Waist Length for empire style.
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If

        'Waist measurement for back.
        gdBWaistLength = BWaist

        If udtStyle.NumBTorsoDarts > 0 Then PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)


        If (udtStyle.BeltedBack) Then
            BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Scarf Hem"
                ScarfPeplumBack(BSideWaist)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        '****write back label****
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"

        Call DrawText(dpP0, 104)

        ' Write side label
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        'Add Seams to Back.
        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(105, colUSBack, True)

        'Adding for separate pieces.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X           'Save so dart can be centered for right back.
        dpP0.X = dpP0.X - 3

        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X              'Save to align right pattern.

    End Sub

    '*** Draw Front Princess Peplum Neckline Pattern ***
    Friend Sub PeplumNecklinePrincessFront()

        Try

            ' Set to Front Layer FL1

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'Calculate points used in the drafting process.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Shift the fullness back to the sides.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            FWDart = GetFrontDartWidth(FWaist, FHip)

            'Adjust Waist and Hip without Pleats
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            'Adjust if extended below waist.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
            FSideWaist.X = -(FWaist + dDartWidth)
            FSideWaist.Y = 0

            'Locate for bottom of dart shaping.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)

            If (udtStyle.FWaistStyle = 1) Then
                FSideWaist.Y = FrontFinLength
            End If

            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength


            'Adjust to see if side seam and bottom waist are straight.
            If (udtStyle.WaistFit = 3) Then
                ' WaistFit 3 makes the side seam vertical below the arm depth.
                FSideWaist.X = FArmDepth.X
            End If


            '***Draw the front neckline***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Get Shoulder Point.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25          'High Shoulder
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            'Get Armscye Points.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' Draw shoulder and underarm darts for A5
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, _
                    SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' Draw the Upper Front Dart Legs
            AddLineBP(FUDartPoint, gdpNeckBottom)
            ' Runs after CalcUpperFrontDarts, as do all uses of gdpNeckBottom and gdpNeckTop.
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Draw the Upper Front Dart Sewing Mark
            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            'Draw part of grain line.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, WaistRightDart)                   'Draw part of grain line.

            ' ***DRAW FRONT LOWER***
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' ***MOVE FRONT SHOULDER LINE TO LOWER PATTERN***
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' *** Draw Front Armscye Dart Tuck
            Select Case udtStyle.ArmholeType
                ' ArmholeType 3 draws the armhole in one call. Other types draw the upper and
                ' lower parts separately on either side of the dart.
                Case 3
                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
                Case Else
                    'Draw Upper Front Armhole
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    'Draw Lower Armhole
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            End Select
            '*** Draw Front Neckline Dart  ***
            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            'Draw Shoulder Mark
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Upper Dart Leg
            AddLineBP(gdpNeckTop, P0)

            'Draw point to waist.
            AddLineBP(WaistLeftDart, P1)

            'Draw Dart width.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Lower Front Pattern
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            'Place Side waist point
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            'Draw Lower Front Side Seam
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(WaistLeftDart, FSideWaist)

            'Flat Waist Length for empire style.
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y

                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - dDartWidth
            End If

            'Waist measurement for front.
            gdFWaistLength = FWaist

            'Draw Grain Line
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' ****Draw Front Waist Darts****
            If udtStyle.NumFTorsoDarts > 0 Then PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)


            If udtStyle.BeltedFront Then
                BeltFront()
            End If

            'Draw Peplum
            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    Call GatheredPeplum()
                Case "Scarf Hem"
                    ScarfPeplumFront(FSideWaist)
                Case "Flounce"
                    CircularPeplum()
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Petal"
                    Call PetalPeplumFront(FSideWaist, FHip)
                Case "Handkerchief"
                    HandkerchiefSkirt()
            End Select


            '****write front and side front labels****
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            'Add Seams to Front and Side Front.
            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(102, colUSFront, True)

            'Adding for separate pieces.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        End Try

    End Sub

    '*** Draw Back Princess Peplum Neckline Pattern***
    Friend Sub PeplumNecklinePrincessBack()

        Dim bHasBelt As Boolean

        '***DRAW BACK PATTERN***  The upper back is drawn where the armhole
        '   is drawn as if no dart is present.  The dart is then opened and
        '   the back center line is shortened to equal the amount of material
        '   left at the waist after the dart is opened.


        'Set to back pattern layer.

        bHasBelt = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        'Get measurements to determine dart location.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        'Adjust if extended below waist.
        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        ' Measured in every case here, unlike the armscye and shoulder back routines.
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        BSideWaist.X = -(gdBodyWidth - BWaist - dDartWidth)
        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If

        '***Draw the back neckline***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        AddLineBP(BUDartPoint, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        FilledCircleMarking(BUDartPoint)

        ' The notch sits a quarter unit toward the back center at the dart leg.
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)

        '***DRAW BACK LOWER PATTERN***
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw Side Pattern.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        AddLineBP(BUDartPoint, gdpRightBackDt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        'Draws prolonged armhole bottom for fully cut lining.
        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bHasBelt
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
            Case Else
                'Draw Upper Back Pattern with no darts. ****
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

                'Draw Lower Back Pattern with no darts. ****
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select


        AddLineBP(BUDartPoint, WaistRightDart)

        FilledCircleMarking(BUDartPoint)

        ' WaistFit 3 makes the side seam vertical from the arm depth.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            If (udtStyle.BWaistStyle = 1) Then
                BSideWaist.Y = BackFinLength
            End If
        End If

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        'Draw Grain Line
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        'Flat Waist Length for empire style.
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y

            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - dDartWidth
        End If

        'Waist measurement for back.
        gdBWaistLength = BWaist

        If udtStyle.NumBTorsoDarts > 0 Then PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)

        If udtStyle.BeltedBack Then
            BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Scarf Hem"
                ScarfPeplumBack(BSideWaist)
        End Select

        '****write back label****
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        'Add Seams to Back.
        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(105, colUSBack, True)

        'Adding for separate pieces.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)

        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    '*** Draw Front Princess Peplum Panel Pattern ***
    Friend Sub PeplumPrincessPanelFront()

        Try

            'Set correct layer for front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Calculate points used in the drafting process.
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            FWDart = GetFrontDartWidth(FWaist, FHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Shift the fullness back to the sides.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            'Adjust Waist and Hip without Pleats
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            'Adjust if extended below waist.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            ' Width of the center dart only. The side dart is added below.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            If udtStyle.WaistFit = 3 Then
                'Adjust to see if side seam and bottom waist are straight.
                FSideWaist.X = FArmDepth.X
            End If

            '****** Figure distance and position for vertical side princess dart for fullness. **********
            SideWaistLeftDart.X = FUDartPoint.X - 3 - (FWDart / 2)
            SideWaistLeftDart.Y = 0
            ' A second dart 3 units toward the side, the same width as the center one. Example:
            ' FUDartPoint.X -4 and FWDart 1.5 give legs at -7.75 and -6.25.
            SideWaistRightDart.X = FUDartPoint.X - 3 + (FWDart / 2)
            SideWaistRightDart.Y = 0
            SideFUDartPoint.X = FUDartPoint.X - 3
            ' Its apex sits UFDartLength plus 1 below the bust point. Example: FUDartPoint.Y 10
            ' and UFDartLength 2 give 7.
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1
            'Adjust if extended below waist.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(SideWaistRightDart, SideFUDartPoint, FrontFinLength, SideWaistRightDart)
                Locate(SideWaistLeftDart, SideFUDartPoint, FrontFinLength, SideWaistLeftDart)
            End If
            ' Now holds both darts, so the side waist allows for both.
            dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)
            ' Replaces any X set by the WaistFit = 3 branch above.
            FSideWaist.X = -(FWaist + dDartWidth)
            FSideWaist.Y = 0

            '***Draw the front neckline***
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Get Shoulder Point.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25          'High Shoulder
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            'Get Armscye Points.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Locale shoulder dart point.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'Get Armscye Points.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)


            'Draw Front Shoulder
            AddLineBP(NeckPt, ShoulderRight)

            'Draw shoulder dart leg.
            AddLineBP(ShoulderRight, FUDartPoint)

            'Draw additional line to make dart more clear.
            AddLineBP(FUDartPoint, WaistRightDart)

            'Draw Arrow Mark
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw part of grain line.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(WaistRightDart, dpP0)           'Draw part of grain line.

            '***DRAW FRONT LOWER PATTERN***
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)


            'Draw Front Shoulder
            AddLineBP(ShoulderLeft, ShoulderPt)
            'Draw Upper Front Armhole
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            'Draw Arrow Mark 1.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Upper Dart Leg
            AddLineBP(ShoulderLeft, P0)

            'Draw Point to Waist.
            AddLineBP(WaistLeftDart, P1)

            'Draw Dart width.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'Draw Grain Line
            dpP0.X = WaistLeftDart.X - 0.5
            dpP0.Y = FArmDepth.Y
            dpP1.X = WaistLeftDart.X - 0.5
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' ***DRAW FRONT MIDDLE***

            AddLineBP(ArmscyeBottom, SideFUDartPoint)                   'Draw Side of Princess Dart.
            ' Middle panel runs from the swung armhole point down the side dart to its waist leg.
            AddLineBP(SideFUDartPoint, SideWaistRightDart)

            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)

            AddLineBP(SideWaistRightDart, WaistLeftDart)
            ' LegLength now holds the middle panel's waist width, used for the empire length
            ' below.
            LegLength = LINELENGTH(SideWaistRightDart, WaistLeftDart)


            ' ***DRAW FRONT SIDE SMALL***
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            ' The same line as on layer 102, so the middle and side pieces share the seam.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)                               'Draw side of princess dart.
            FilledRectangleMarking(SideFUDartPoint)

            AddLineBP(SideFUDartPoint, SideWaistLeftDart)                           'Draw side of princess dart.
            'Draw Lower Armhole
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            'Draw side waist portion of pattern.
            'Locale bottom of side center front.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            ' The side waist level is matched to the side dart's end.
            FSideWaist.Y = SideWaistLeftDart.Y

            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If


            'Place Side waist point
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                'Draw side seam and waist.
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = 3 Then
                'Reset waist reference of armhole
                FSideWaist.X = FArmDepth.X
                ' WaistFit 3 moves the side waist up to arm depth and draws no side seam, so the
                ' dart leg line below runs to arm depth.
                FSideWaist.Y = FArmDepth.Y

            End If


            'Draw dart leg to waist.
            AddLineBP(SideWaistLeftDart, FSideWaist)

            If udtStyle.FWaistStyle = 1 Then
                FSideWaist.Y = FrontFinLength
            End If

            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength


            'Draw small Side Front Grain Line
            dpP0.X = SideWaistLeftDart.X - 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 1
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            '****write front and side front lables****
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"

            Call DrawStyleText(dpP0, 100)

            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"

            Call DrawText(dpP0, 102)

            'Add Side Front label
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            Call DrawText(dpP0, 103)

            'Add seams to Front, Front Center Panel, Side Front.
            If (udtSetting.SeamAll > 0) Then AddSeams(100, colUFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(102, colUSFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(103, colUSSFront, True)

            'Add flat waist length for empire style.
            If udtStyle.BeltedFront Then
                ' The empire waist adds three pieces: the side piece, the front piece from X = 0
                ' to its dart, and the middle panel. Example: 3 + 3.25 + 1.5 = 7.75.
                gdEmpireFWaistLength = LINELENGTH(SideWaistLeftDart, FSideWaist) + Math.Abs(WaistRightDart.X) + LegLength
            End If

            'Waist measurement for front.
            gdFWaistLength = FWaist


            'Adding for separate pieces.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

            ' The side front is placed 3 units further left than the middle panel.
            dpP0.X = dpP0.X - 3
            Call SeparatePieces(103, dpP0)


            If udtStyle.BeltedFront Then
                BeltFront()
            End If

            'Draw Peplum
            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Gathered"
                    Call GatheredPeplum()
                Case "Flounce"
                    CircularPeplum()
                Case "Scarf Hem"
                    ScarfPeplumFront(FSideWaist)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Petal"
                    Call PetalPeplumFront(FSideWaist, FHip)
                Case "Handkerchief"
                    HandkerchiefSkirt()
                Case "Waistband"
                    PeplumWaistband()
            End Select

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)

        End Try

    End Sub

    '*** Draw Back Princess Peplum Panel Pattern***
    Friend Sub PeplumPrincessPanelBack()

        'Set to back pattern layer.

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        'Get measurements to determine dart location.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cb / 2

        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        'Adjust if extended below waist.
        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)


        ' A second dart 3 units further from the back center than BUDartPoint, the same width as
        ' the first.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - (BWDart / 2)
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + (BWDart / 2)
        SideWaistRightDart.Y = 0
        SideBUDartPoint.X = BUDartPoint.X + 3
        ' Its apex sits UBDartLength below BUDartPoint, with no extra drop as in the front panel.
        SideBUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        'Adjust if extended below waist.
        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(SideWaistRightDart, SideBUDartPoint, BackFinLength, SideWaistRightDart)
            Locate(SideWaistLeftDart, SideBUDartPoint, BackFinLength, SideWaistLeftDart)
        End If
        ' Covers both back darts.
        dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)

        BSideWaist.X = -(gdBodyWidth - BWaist - dDartWidth)
        If (udtStyle.BWaistStyle = 1) Then
            BSideWaist.Y = BackFinLength
        End If

        ' Takes the front side seam length, so the front panel routine must run first.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        CalcBackShoulderDarts()

        '***Draw the back neckline***
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' Only this back variant lowers ArmscyeTop by Armdrop.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        dpP0.X = -gdBodyWidth
        dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)

        '***DRAW BACK SIDE***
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

        'Draw Grain Line
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = BArmDepth.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' ***DRAW BACK MIDDLE***
        AddLineBP(ArmscyeTop, SideBUDartPoint)                              'Draw Side of Armscye Dart.
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)

        FilledCircleMarking(ArmscyeTop)
        AddLineBP(WaistRightDart, SideWaistLeftDart)
        ' Middle panel waist width for the empire length below.
        LegLength = LINELENGTH(WaistRightDart, SideWaistLeftDart)


        ' ***DRAW BACK SIDE SMALL***
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        ' The same line as on layer 105, so the middle and side pieces share the seam.
        AddLineBP(ArmscyeTop, SideBUDartPoint)             'Draw side of small armscye dart.
        AddLineBP(SideBUDartPoint, SideWaistRightDart)

        'Draw lower back for prolonged armhole lining.
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        ' WaistFit 3 draws no side seam and pulls the side waist under the arm depth.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X          'Adjust for raised waist jacket.
        Else
            AddLineBP(BArmDepth, BSideWaist)
        End If


        AddLineBP(SideWaistRightDart, BSideWaist)

        'Draw Grain Line
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)


        'Draw label
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        Call DrawText(dpP0, 105)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 106)


        'Add Seams to Back.
        If (udtSetting.SeamAll > 0) Then AddSeams(104, colUBack, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(105, colUSBack, True)
        If (udtSetting.SeamAll > 0) Then AddSeams(106, colUSSBack, True)

        'Add flat waist length for empire style.
        If udtStyle.BeltedBack Then
            ' The empire waist adds the side piece, the back piece from the center to its dart
            ' leg, and the middle panel. Example: gdBodyWidth 20 and WaistLeftDart.X -16 give 4
            ' for the back piece.
            gdEmpireBWaistLength = LINELENGTH(SideWaistRightDart, BSideWaist) + (gdBodyWidth - Math.Abs(WaistLeftDart.X)) + LegLength
        End If

        'Waist measurement for back.
        gdBWaistLength = BWaist

        If udtStyle.BeltedBack Then
            Call BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Scarf Hem"
                ScarfPeplumBack(BSideWaist)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        'Adding for separate pieces.
        Call GetSeparatePiecesBackOffset(dpP0)
        ' Pieces are moved side first, then middle, then back, each 3 units further left.
        ' gdSideBackXOffset keeps the first offset.
        Call SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X         'Save so dart can be centered for right back.

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
