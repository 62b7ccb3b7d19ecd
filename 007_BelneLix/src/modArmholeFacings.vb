' Draws the armhole facing pattern pieces of a sheath bodice in plain, upper-dart, no-dart, square
' and halter shapes, plus a straight armhole binding strip. Each routine copies body points from
' the global pattern points into this module's shared Point2d fields, offsets the armhole by
' udtSetting.FacingWidth to get the facing's inner edge, and emits the outline through AddLineBP
' and AddArcBP onto the current CAD layer. The stand-alone front routines draw on layer 119, add
' grainline, seams and label, then call a back routine, which draws on layer 120 and ends with
' SeparatePieces. The Combo routines draw onto a layer and colour given by the caller and mostly
' stop after the outline. The point fields keep their values between calls, so a routine that
' reads a field before assigning it sees whatever the previous routine left there.
Option Strict Off
Option Explicit On
Module modArmholeFacings
	
    '********************************************************************************************
    '
    '       File:           modArmholeFacings.bas
    '
    '       Description:    This module creates armhole facings.
    ' 
	'       Functions:      SheathArmholeFacingFront
    '                       SheathUpperDartsArmholeFacingFront
    '                       SheathArmholeFacingBackBothSides
    '                       SheathNoDartArmholeFacingFront
    '                       SheathArmholeFacingBack
    '                       SheathSquareArmholeFacingFront
    '                       SheathSquareArmholeFacingBack
    '                       SheathSquareArmholeFacingBackBothSides
    '                       SheathHalterArmholeFacingFront
    '                       SheathHalterArmholeFacingBack
    '                       SheathHalterArmholeFacingBackBothSides
    '                       ComboSheathArmholeFacingFront
    '                       ComboSheathUpperDartsArmholeFacingFront
    '                       ComboSheathArmholeFacingBack
    '                       ComboSheathArmholeFacingBackBothSides
    '                       ComboHalterArmholeFacingFront
    '                       ComboHalterArmholeFacingBack
	'                       ComboSheathHalterArmholeFacingBackBothSides
    '                       ComboSheathSquareArmholeFacingFront
    '                       ComboSheathSquareArmholeFacingBack
    '                       ComboSheathSquareArmholeFacingBackBothSides
    '                       BoundArmholeFacing
    ' 
    '********************************************************************************************

    Dim BArmDepth As Point2d
    ''' <summary>
    ''' Module-wide scratch points shared by every routine below. None is reset between calls, so a
    ''' field read before it is assigned in a routine carries the previous routine's value.
    ''' </summary>
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim UarmMid As Point2d
    Dim ArmscyeTop As Point2d
    Dim LArmMid As Point2d
    Dim FArmDepth As Point2d
    Dim BSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FSideWaist As Point2d

    ''' <summary>
    ''' General construction points: in most routines P0 or P3 marks an end of the facing's inner
    ''' edge, and P1 or P2 is the middle point handed to AddArcBP.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d

    ''' <summary>
    ''' Half-body chest, waist and hip widths in front and back pairs, filled by GetChest, GetWaist
    ''' and GetHip where those are called.
    ''' </summary>
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim BChest As Double
    Dim FChest As Double
    Dim FWaist As Double

    ''' <summary>
    ''' Dart geometry filled by GetFrontDartPoint and CalcSheathSideBustDart. SideDartAngle is what
    ''' CalcAngle returns for FUDartPoint, SideTop and SideBottom, and the upper-dart routines use
    ''' it to turn armhole points about FUDartPoint.
    ''' </summary>
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim SideDartAngle As Double
    Dim ShoulderRight As Point2d
    Dim ShoulderLeft As Point2d
    Dim ArmscyeBottom As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d

    ''' <summary>
    ''' Bust cup lift from BustCupAdjustment; routines raise FArmDepth.Y by twice this value.
    ''' ComboSheathArmholeFacingFront reads it without calling BustCupAdjustment, so there it holds
    ''' the last value set here, or 0 if no call has run yet.
    ''' </summary>
    Dim BustAdj As Double

    ''' <summary>
    ''' Entry point for the plain sheath front facing. Upper-dart styles (FDarts 4 to 7) go to
    ''' SheathUpperDartsArmholeFacingFront, which draws its own front and back; any other value
    ''' draws the front here from the global front points and then chains to a back routine, so one
    ''' call yields both front and back pieces.
    ''' </summary>
    Friend Sub SheathArmholeFacingFront()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        Select Case udtStyle.FDarts
            Case 6, 4, 7, 5
                SheathUpperDartsArmholeFacingFront()
            Case Else
                gActiveCAD.SetLayer(-1&, 119)
                gActiveCAD.SetColor(-1&, colSleeve)

                ' Forces the front arm depth X to be negative (7.5 becomes -7.5), matching the
                ' negative X side the front is drawn on. This writes to gdpFArmDepth itself, so
                ' every later reader of the global sees the negated value.
                If gdpFArmDepth.X > 0 Then
                    gdpFArmDepth.X = -gdpFArmDepth.X
                End If

                ' Same sign normalisation for the front side waist point.
                If gdpFSideWaist.X > 0 Then
                    gdpFSideWaist.X = -gdpFSideWaist.X
                End If

                '  draw the body side seam

                FArmDepth.X = gdpFArmDepth.X
                FArmDepth.Y = gdpFArmDepth.Y

                ' WaistFit 3 gives a vertical side seam straight below the arm depth; any other
                ' value slants it toward the side waist point. Y is set to 0 in both cases.
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = gdpFArmDepth.X
                Else
                    FSideWaist.X = gdpFSideWaist.X
                End If
                FSideWaist.Y = 0

                ' Replaces FSideWaist with a point FacingWidth along the seam from FArmDepth, so
                ' the facing's side seam is one facing width long instead of reaching the waist.
                Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

                NeckPt.X = gdpFNeckPt.X
                NeckPt.Y = gdpFNeckPt.Y
                ShoulderPt.X = gdpFShldPt.X
                ShoulderPt.Y = gdpFShldPt.Y
                ' NeckPt and ShoulderPt are loaded before CalcFrontShoulderPt receives them;
                ' CalcFrontArmhole then gets FArmDepth together with the armhole points UarmMid,
                ' ArmscyeTop and LArmMid.
                CalcFrontShoulderPt(NeckPt, ShoulderPt)

                ' ArmscyeTop is passed in two argument positions; afterwards it anchors the
                ' underarm notch, the chest seam and the grainline.
                CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)

                ' The neck end of the facing's shoulder edge is taken from ShoulderPt toward
                ' NeckPt by the smaller of the shoulder length and the facing width: gdFShLth 1.5
                ' with FacingWidth 2 gives 1.5, so the distance never exceeds the shoulder itself.
                If gdFShLth < udtSetting.FacingWidth Then
                    Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
                Else
                    Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
                End If

                ' draw the line from the neckpoint to the shoulder point.
                AddLineBP(NeckPt, ShoulderPt)

                ' draw the shoulder and the armhole.
                AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

                ' add the marking at the front underarm seam.
                FilledRectangleMarking(ArmscyeTop)

                ' draw the lowerside seam line from the chest depth point to the side waist point.
                AddLineBP(FArmDepth, FSideWaist)

                ' draw the chest seam of the armhole facing.
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y
                P1.X = P0.X
                P1.Y = P0.Y - 0.25

                AddLineBP(P0, NeckPt)
                AddArcBP(FSideWaist, P1, P0)

                ' draw the grainline of the armhole facing.
                dpP0.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
                dpP0.Y = ArmscyeTop.Y + 2
                dpP1.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
                dpP1.Y = ArmscyeTop.Y - 1
                DrawGrainline(dpP0, dpP1)

                ' Seam allowances are added to layer 119 only when the global SeamAll setting is
                ' positive.
                If udtSetting.SeamAll > 0 Then
                    AddSeams(119, colSleeve, True)
                End If

                ' add the text for the piece name.
                dpP0.X = ShoulderPt.X + 0.5
                dpP0.Y = ShoulderPt.Y - 1
                gsPieceName = "Armhole Facing Front"
                DrawText(dpP0, 119)

                ' These four style names take the back facing from the gdpLB* points through the
                ' BothSides routine; every other style uses the gdpB* back points.
                Select Case udtStyleText.UStyle
                    Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                        SheathArmholeFacingBackBothSides()
                    Case Else
                        SheathArmholeFacingBack()
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws the front facing when the bodice has upper darts, then chains to a back routine the
    ''' same way SheathArmholeFacingFront does. Arm depth and side waist come from the side bust
    ''' dart calculation, not from the gdpF* globals, and CalcUpperFrontDarts receives the armhole
    ''' points and SideDartAngle before any outline is drawn.
    ''' </summary>
    Friend Sub SheathUpperDartsArmholeFacingFront()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing
        '                     with 1 to 4 darts.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 119)
        gActiveCAD.SetColor(-1&, colSleeve)

        ' Order matters: BustAdj, the dart points and the side dart must exist before
        ' CalcEmpireFrontDarts and CalcAngle use them, and SideDartAngle must be set before
        ' CalcUpperFrontDarts receives it below.
        BustCupAdjustment(BustAdj)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, 0, FWaist, FHip, FSideWaist)
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        ' Lifts the arm depth by twice the bust adjustment; BustAdj 0.25 raises FArmDepth.Y by
        ' 0.5.
        FArmDepth.Y = FArmDepth.Y + BustAdj * 2
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        CalcFrontShoulderPt(NeckPt, ShoulderPt)
        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)

        ' add new points for a front dart.
        Select Case udtStyle.FDarts
            ' Every FDarts value that SheathArmholeFacingFront routes here (4 to 7) reaches this
            ' call; only a direct call with another value skips it.
            Case 4, 5, 6, 7
                Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
        End Select

        ' Same shoulder-edge rule as the plain front: the neck end is placed by the smaller of
        ' gdFShLth and FacingWidth.
        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' The side seam is cut to one facing width only after the dart calls have received
        ' FSideWaist.
        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt)

        ' draw the shoulder and the armhole.
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        ' add the marking at the front underarm seam.
        FilledRectangleMarking(ArmscyeTop)

        ' draw the lowerside seam line from the chest depth point to the side waist point.
        AddLineBP(FArmDepth, FSideWaist)

        ' draw the chest seam of the armhole facing.
        P0.X = ArmscyeTop.X + udtSetting.FacingWidth
        P0.Y = ArmscyeTop.Y

        ' For FDarts 4, 6 and 7 the arc's middle point is built near the side: 0.25 up the seam
        ' from FSideWaist, then re-placed 0.25 from FSideWaist at -gdRAngle off that direction.
        ' FDarts 5 keeps the plain middle point 0.25 below P0.
        Select Case udtStyle.FDarts
            Case 4, 6, 7
                ' Locate a point at 0.25 inch on line from FSideWaist to FArmDepth.
                Locate(FSideWaist, FArmDepth, 0.25, P1)
                LinePt(FSideWaist, P1, 0.25, -gdRAngle, P1)
            Case Else
                P1.X = P0.X
                P1.Y = P0.Y - 0.25
        End Select

        AddLineBP(P0, NeckPt)
        AddArcBP(FSideWaist, P1, P0)

        ' draw the grainline of the armhole facing.
        dpP0.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP0.Y = ArmscyeTop.Y + 2
        dpP1.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP1.Y = ArmscyeTop.Y - 1
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If

        ' add the text for the piece name.
        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Front"
        DrawText(dpP0, 119)

        Select Case udtStyleText.UStyle
            Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                SheathArmholeFacingBackBothSides()
            Case Else
                SheathArmholeFacingBack()
        End Select


    End Sub

    ''' <summary>
    ''' Draws the back facing from the gdpLB* point set, used for the four style names listed in the
    ''' front routines. The armhole is rebuilt from ShoulderPt and BArmDepth with fixed offsets, and
    ''' the inner edge runs from the shortened neck point to a point inside the upper armhole, down
    ''' to one facing width inside the underarm, then arcs to the shortened side seam.
    ''' </summary>
    Friend Sub SheathArmholeFacingBackBothSides()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing
        '                     back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:     4/28/97 drill mark.
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y

        ' draw the body side seam.
        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y

        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y

        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt)

        ' UarmMid is 0.125 left of and 0.75 below the shoulder; ArmscyeTop is BChestWidth right of
        ' UarmMid less 0.25, at mid-height between shoulder and arm depth plus BChestLevel.
        ' ShoulderPt (5, 16), BArmDepth.Y 8, BChestWidth 1 and BChestLevel 0.5 give UarmMid
        ' (4.875, 15.25), ArmscyeTop (5.625, 12.5) and LArmMid (5.625, 12.25).
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.5 + 0.25

        ' draw the shoulder and the armhole.
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        ' P2 starts 0.25 from UarmMid at gdRAngle to the line toward the shoulder, then is moved
        ' to FacingWidth from UarmMid in that direction, giving the inner point opposite the upper
        ' armhole. The front no-dart routine uses -gdRAngle for the same step.
        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)

        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' draw the chest seam of the armhole facing.
        AddLineBP(NeckPt, P2)

        ' Inner edge point level with ArmscyeTop, one facing width to its left (-X); the line P2
        ' to here is the inner edge beside the upper armhole.
        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y

        AddLineBP(P2, dpP1)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' add the marking at the front underarm seam.
        FilledCircleMarking(ArmscyeTop)

        ' Side seam cut to one facing width from BArmDepth along the line toward gdpLBSideWaist.
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        ' draw the lowerside seam of the armhole facing.
        AddLineBP(BArmDepth, BSideWaist)

        ' Lower inner arc from the inner armscye point to the shortened side point, bent through a
        ' point 0.25 below its start.
        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP0.Y = ArmscyeTop.Y

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.5 + 0.25

        AddArcBP(dpP0, dpP1, BSideWaist)

        ' draw the grainline of the armhole facing.
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = ArmscyeTop.Y + 1
        dpP1.X = ArmscyeTop.X - 1
        dpP1.Y = ArmscyeTop.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        ' add the text for the piece name.
        dpP0.X = UarmMid.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        ' SeparatePieces receives layer 120 and the offset (-4, 0); the square and halter back
        ' routines pass (-8, 0).
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Builds the front facing for a bodice without darts from measurements: arm depth on the
    ''' chest-to-hip side line, a shoulder point moved by ShoulderLength, and an armhole from front
    ''' chest width and level. Its inner edge is a line from the shoulder to a point inside the
    ''' upper armhole, then an arc down to the shortened side seam. It always chains to
    ''' SheathArmholeFacingBack, without the style-name choice the other front routines make.
    ''' </summary>
    Friend Sub SheathNoDartArmholeFacingFront()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        Dim BustDepth As Double

        gActiveCAD.SetLayer(-1&, 119)
        gActiveCAD.SetColor(-1&, colSleeve)

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        ' The side line runs from (-FChest, Cb/2) down to (-FHip, 0), and FArmDepth is placed
        ' Armdrop along it from the chest end; Cb 18 puts the chest end 9 above Y 0.
        BustDepth = udtMeas.Cb / 2
        dpP0.X = -FChest
        dpP0.Y = BustDepth
        dpP1.X = -FHip
        dpP1.Y = 0

        Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

        FArmDepth.Y = FArmDepth.Y + BustAdj * 2
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' A positive ShoulderLength first lifts the shoulder point 0.25; Locate then receives the
        ' negated length, so a zero setting passes distance 0.
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

        ' Front mirror of the back armhole: UarmMid 0.125 right of and 0.75 below the shoulder,
        ' ArmscyeTop FChestWidth left of it plus 0.25, at mid-height plus FChestLevel. ShoulderPt
        ' (-5, 16), FArmDepth.Y 8, FChestWidth 1, FChestLevel 0 give UarmMid (-4.875, 15.25) and
        ' ArmscyeTop (-5.625, 12); GetFrontLowerArmholePoint then supplies LArmMid.
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
        GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

        ' P0 is the neck end of the shoulder edge, FacingWidth from the shoulder toward
        ' gdpFNeckPt; this routine applies no gdFShLth cap.
        Locate(ShoulderPt, gdpFNeckPt, udtSetting.FacingWidth, P0)
        ShoulderPt.Y = ShoulderPt.Y
        AddLineBP(P0, ShoulderPt)

        dpP1.X = ShoulderPt.X + 0.125
        dpP1.Y = ShoulderPt.Y - 0.75
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        LinePt(UarmMid, ShoulderPt, 0.25, -gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' P3 is the inner top corner: LocatePtArc gives a point 0.25 along the curve through
        ' ArmscyeTop, UarmMid and ShoulderPt, which is turned by -gdRAngle and set FacingWidth
        ' from ArmscyeTop, so the line P3 to P0 runs one facing width inside the upper armhole.
        LocatePtArc(ArmscyeTop, UarmMid, ShoulderPt, 0.25, P3)
        LinePt(ArmscyeTop, P3, 0.25, -gdRAngle, P3)

        Locate(ArmscyeTop, P3, udtSetting.FacingWidth, P3) 'armhole facing shape
        AddLineBP(P3, P0)

        ' Grainline half a facing width right of the underarm point, from 2 above to 2 below it.
        dpP0.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP0.Y = ArmscyeTop.Y + 2
        dpP1.X = ArmscyeTop.X + udtSetting.FacingWidth / 2
        dpP1.Y = ArmscyeTop.Y - 2
        DrawGrainline(dpP0, dpP1)

        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        LocatePtArc(FArmDepth, LArmMid, ArmscyeTop, udtSetting.FacingWidth, P2)
        LinePt(FArmDepth, P2, udtSetting.FacingWidth, -gdRAngle, P2)
        FilledRectangleMarking(ArmscyeTop)
        ' Side seam cut to one facing width; dpP1, 0.25 right of the cut point, is the middle of
        ' the arc that closes the inner edge up to P3.
        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
        AddLineBP(FArmDepth, FSideWaist)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = FSideWaist.Y
        AddArcBP(FSideWaist, dpP1, P3)

        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If

        ' Label position matches the other front pieces, after which the one-sided back is drawn.
        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Front"
        DrawText(dpP0, 119)
        SheathArmholeFacingBack()

    End Sub

    ''' <summary>
    ''' Draws the back facing from the gdpB* back points on layer 120. Armhole construction and
    ''' inner edge match SheathArmholeFacingBackBothSides; this routine differs in where its points
    ''' come from and in building the side seam from WaistFit.
    ''' </summary>
    Friend Sub SheathArmholeFacingBack()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing
        '                     back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y

        ' draw the body side seam.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = gdpBSideWaist.X
        End If
        BSideWaist.Y = 0

        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' Neck end of the shoulder edge placed by the smaller of gdFShLth and FacingWidth, as in
        ' the front.
        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.5 + 0.25

        ' draw the shoulder and the armhole.
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        ' P2 is built as in the BothSides back: 0.25 off UarmMid at gdRAngle, then moved out to
        ' FacingWidth from UarmMid.
        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)

        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' draw the chest seam of the armhole facing.
        AddLineBP(NeckPt, P2)

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y

        AddLineBP(P2, dpP1)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' add the marking at the front underarm seam.
        FilledCircleMarking(ArmscyeTop)

        ' draw the lowerside seam of the armhole facing.
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP0.Y = ArmscyeTop.Y

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.5 + 0.25

        AddArcBP(dpP0, dpP1, BSideWaist)

        ' draw the grainline of the armhole facing.
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = ArmscyeTop.Y + 1
        dpP1.X = ArmscyeTop.X - 1
        dpP1.Y = ArmscyeTop.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        ' add the text for the piece name.
        dpP0.X = UarmMid.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a square-cut front facing: the armhole is an arc from the shoulder to a corner one
    ''' unit beside the shoulder at arm depth height, then a straight line across to FArmDepth. The
    ''' bottom is a horizontal line one facing width below the arm depth, and the inner edge arcs
    ''' from the shortened neck point through points one facing width right of the armhole.
    ''' </summary>
    Friend Sub SheathSquareArmholeFacingFront()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 119)
        gActiveCAD.SetColor(-1&, colSleeve)

        'draw the side seam, dart, and the left side of the collar.
        If gdpFArmDepth.X > 0 Then
            gdpFArmDepth.X = -gdpFArmDepth.X
        End If

        'draw the side seam, dart, and the left side of the collar.
        FArmDepth.X = gdpFArmDepth.X
        FArmDepth.Y = gdpFArmDepth.Y

        ' The side seam is vertical and exactly FacingWidth long: FArmDepth (-9, 10) with
        ' FacingWidth 2 gives FSideWaist (-9, 8).
        FSideWaist.X = gdpFArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        ' The square corner LArmMid is 1 left of the shoulder at arm depth height; giFBodySide 1
        ' moves it 1 right instead, so ShoulderPt.X -6 puts the corner at -7 or -5.
        LArmMid.X = ShoulderPt.X - 1
        LArmMid.Y = FArmDepth.Y
        If giFBodySide = 1 Then   ' Change arm depth mid point to the other side
            LArmMid.X = ShoulderPt.X + 1
            LArmMid.Y = FArmDepth.Y
        End If

        AddArcBP(ShoulderPt, UarmMid, LArmMid)
        AddLineBP(FArmDepth, LArmMid)
        ' P2 and P3 are the armhole's middle and corner points shifted FacingWidth right; P3 takes
        ' the lowered bottom height so the closing line FSideWaist to P3 is horizontal.
        P2.X = UarmMid.X + udtSetting.FacingWidth
        P2.Y = UarmMid.Y
        P3.X = LArmMid.X + udtSetting.FacingWidth
        P3.Y = FSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt) '  center back

        'draw the facing pattern
        AddArcBP(NeckPt, P2, P3)
        AddLineBP(FArmDepth, FSideWaist)
        AddLineBP(FSideWaist, P3)

        'create a grainline
        dpP0.X = ShoulderPt.X + udtSetting.FacingWidth / 2
        ' Grainline runs vertically half a facing width right of the shoulder, from 3 below it
        ' down to 2 above the facing bottom.
        dpP0.Y = ShoulderPt.Y - 3
        dpP1.X = dpP0.X
        dpP1.Y = P3.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If

        ' add the text for the piece name.
        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Front"
        DrawText(dpP0, 119)

        Select Case udtStyleText.UStyle
            Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                SheathSquareArmholeFacingBackBothSides()
            Case Else
                SheathSquareArmholeFacingBack()
        End Select

    End Sub

    ''' <summary>
    ''' Back mirror of the square front on layer 120 from gdpB* points: offsets go left (-X), and
    ''' the corner sits 1 right of the shoulder unless giBBodySide is 1, which moves it 1 left.
    ''' </summary>
    Friend Sub SheathSquareArmholeFacingBack()
        '******************************************************************
        '
        '       Description:  This routine draws a shirt armhole facing back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        LArmMid.X = ShoulderPt.X + 1
        LArmMid.Y = BArmDepth.Y
        If giBBodySide = 1 Then
            LArmMid.X = ShoulderPt.X - 1
            LArmMid.Y = BArmDepth.Y
        End If

        AddArcBP(ShoulderPt, UarmMid, LArmMid)
        AddLineBP(BArmDepth, LArmMid)

        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = UarmMid.Y
        P3.X = LArmMid.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt) '  center back

        AddArcBP(NeckPt, P2, P3)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

        'create a grainline
        dpP0.X = ShoulderPt.X - udtSetting.FacingWidth / 2
        dpP0.Y = ShoulderPt.Y - 3
        dpP1.X = dpP0.X
        dpP1.Y = P3.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        'add the text for the piece name.
        dpP0.X = ShoulderPt.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Square back facing from the gdpLB* points. BSideWaist ends up FacingWidth straight below
    ''' BArmDepth, overriding the gdpLBSideWaist value loaded first. The corner is 1 right of the
    ''' shoulder with no giBBodySide check, and the inner edge is one straight line from the
    ''' shortened neck point to P2 at the bottom level.
    ''' </summary>
    Friend Sub SheathSquareArmholeFacingBackBothSides()
        '******************************************************************
        '
        '       Description:  This routine draws a shirt armhole facing back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        ' draw the back side of the back armhole facing.
        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y

        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y

        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y

        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        LArmMid.X = ShoulderPt.X + 1
        LArmMid.Y = BArmDepth.Y

        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

        ' P2 is the inner bottom corner, one facing width left of the square corner at the lowered
        ' bottom height.
        P2.X = LArmMid.X - udtSetting.FacingWidth
        P2.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddArcBP(ShoulderPt, UarmMid, LArmMid)

        AddLineBP(NeckPt, P2)
        AddLineBP(BArmDepth, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P2)

        'create a grainline
        dpP0.X = ShoulderPt.X - udtSetting.FacingWidth / 2
        dpP0.Y = ShoulderPt.Y - 3
        dpP1.X = dpP0.X
        dpP1.Y = P2.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        'add the text for the piece name.
        dpP0.X = ShoulderPt.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Halter front facing: the armhole is one arc from the shoulder straight down to arm depth,
    ''' the bottom is horizontal one facing width below it, and the inner edge arcs from the
    ''' shortened neck point through points FacingWidth right of UarmMid and FArmDepth.
    ''' </summary>
    Friend Sub SheathHalterArmholeFacingFront()
        '******************************************************************
        '
        '       Description:  This routine draws a sheath armhole facing.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 119)
        gActiveCAD.SetColor(-1&, colSleeve)

        'draw the side seam, dart, and the left side of the collar.
        If gdpFArmDepth.X > 0 Then
            gdpFArmDepth.X = -gdpFArmDepth.X
        End If

        'draw the side seam, dart, and the left side of the collar.
        FArmDepth.X = gdpFArmDepth.X
        FArmDepth.Y = gdpFArmDepth.Y
        FSideWaist.X = gdpFArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth

        'draw the front side level measurement.
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        AddArcBP(ShoulderPt, UarmMid, FArmDepth)

        ' P2 and P3 mirror UarmMid and FArmDepth one facing width to the right, P3 at the lowered
        ' bottom height.
        P2.X = UarmMid.X + udtSetting.FacingWidth
        P2.Y = UarmMid.Y
        P3.X = FArmDepth.X + udtSetting.FacingWidth
        P3.Y = FSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' draw the line from the neckpoint to the shoulder point.
        AddLineBP(NeckPt, ShoulderPt) '  center back

        'draw the facing pattern
        AddArcBP(NeckPt, P2, P3)
        AddLineBP(FArmDepth, FSideWaist)
        AddLineBP(FSideWaist, P3)

        'create a grainline
        dpP0.X = ShoulderPt.X + udtSetting.FacingWidth / 2
        dpP0.Y = ShoulderPt.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = ShoulderPt.Y - 3
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If

        ' add the text for the piece name.
        dpP0.X = ShoulderPt.X + 0.5
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Front"
        DrawText(dpP0, 119)

        Select Case udtStyleText.UStyle
            Case "Arcs 1", "Asymmetry 1", "Flower Power 1", "Rectangles 1"
                SheathHalterArmholeFacingBackBothSides()
            Case Else
                SheathHalterArmholeFacingBack()
        End Select


    End Sub

    ''' <summary>
    ''' Back mirror of the halter front on layer 120 from gdpB* points, with the inner points one
    ''' facing width to the left.
    ''' </summary>
    Friend Sub SheathHalterArmholeFacingBack()
        '******************************************************************
        '
        '       Description:  This routine draws a shirt armhole facing back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        AddArcBP(ShoulderPt, UarmMid, BArmDepth)

        ' P2 and P3 sit one facing width left of UarmMid and BArmDepth; P3 takes the lowered
        ' bottom height.
        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = UarmMid.Y
        P3.X = BArmDepth.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        'draw a line between neck and shoulder
        AddLineBP(NeckPt, ShoulderPt)
        AddArcBP(NeckPt, P2, P3)

        'draw the bottom of the facing
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

        'create a grainline
        dpP0.X = ShoulderPt.X - udtSetting.FacingWidth / 2
        dpP0.Y = ShoulderPt.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = ShoulderPt.Y - 3
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        'add the text for the piece name.
        dpP0.X = ShoulderPt.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Halter back from the gdpLB* points. Unlike the one-sided halter back, the side seam follows
    ''' the line toward gdpLBSideWaist, cut to FacingWidth, and the armhole arc bends through
    ''' ArmscyeTop, BChestWidth right of and 0.25 below the shoulder.
    ''' </summary>
    Friend Sub SheathHalterArmholeFacingBackBothSides()
        '******************************************************************
        '
        '       Description:  This routine draws a shirt armhole facing back.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, 120)
        gActiveCAD.SetColor(-1&, colUSleeve)

        'draw the front side level measurement.
        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y
        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y
        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        ' P1, one facing width left of ArmscyeTop, is the middle point of the inner arc from the
        ' shortened neck point to P2; P2 takes the cut side point's height.
        ArmscyeTop.X = ShoulderPt.X + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - 0.25
        P1.X = ArmscyeTop.X - udtSetting.FacingWidth
        P1.Y = ArmscyeTop.Y
        P2.X = BArmDepth.X - udtSetting.FacingWidth
        P2.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)

        AddArcBP(NeckPt, P1, P2)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P2)

        'create a grainline
        dpP0.X = ShoulderPt.X - udtSetting.FacingWidth / 2
        dpP0.Y = ShoulderPt.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = ShoulderPt.Y - 3
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        'add the text for the piece name.
        dpP0.X = ShoulderPt.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -8
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front armhole facing outline onto the caller's layer for combination styles, where
    ''' the inner edge depends on the front neckline code. FDarts 4, 6 and 7 go to the upper-dart
    ''' combo routine and return; other values compute the side bust dart and lift arm depth. No
    ''' grainline, seams, label, shoulder edge or back piece is drawn here.
    ''' </summary>
    Friend Sub ComboSheathArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws a combination of
        '                     armhole facing front.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************
        Select Case udtStyle.FDarts
            ' Case 5 and Case Else do the same work. BustAdj is not recomputed in this routine, so
            ' the lift uses the value left in the field.
            Case 5
                CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            Case 4, 6, 7
                ComboSheathUpperDartsArmholeFacingFront(iLayerNum, LayerColor)
                Exit Sub
            Case Else
                CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
                FArmDepth.Y = FArmDepth.Y + BustAdj * 2
        End Select

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        ' CenterFNeck comes from GetCfNeckPoint; FacingNeck starts one facing width below it and
        ' marks where the inner facing line meets the neck facing. CfNeckExt is read only by
        ' neckline 29.
        Dim CenterFNeck As Point2d, CfNeckExt As Double, ExtNeckDrop As Double, FacingNeck As Point2d

        GetExtensions(CfNeckExt, ExtNeckDrop)
        GetCfNeckPoint(CenterFNeck)
        FacingNeck.X = CenterFNeck.X
        FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth

        ' Same sign normalisation of the global arm depth X as the stand-alone front routines.
        If gdpFArmDepth.X > 0 Then
            gdpFArmDepth.X = -gdpFArmDepth.X
        End If

        'draw the front side level measurement.
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFArmDepth.X
        Else
            FSideWaist.X = gdpFSideWaist.X
        End If
        FSideWaist.Y = 0

        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' The shoulder point is placed gdFShLth from the global neck point along the shoulder
        ' line; NeckPt is not shortened here.
        Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, ShoulderPt)

        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)

        ' Neckline 22 leaves out the upper armhole arc; every other neckline draws it.
        Select Case udtStyle.FNeckline
            Case 22
                ' create the collar top line and the shoulder strap line.
            Case Else
                ' get the curve of the top of the armhole facing.
                AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        End Select

        ' draw the lowerside seam of the facing.
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        ' add the marking at the top of the front underarm seam.
        FilledRectangleMarking(ArmscyeTop)

        ' draw the lowerside seam line from the chest depth point to the side waist point.
        AddLineBP(FArmDepth, FSideWaist)

        ' For these codes the facing's reference centre point becomes the centre front waist
        ' point; the empty cases, like any unlisted code, keep the point from GetCfNeckPoint.
        Select Case udtStyle.FNeckline
            Case 44, 45, 46, 50, 51, 52, 56, 59
                CenterFNeck.X = gdpCfWaistPt.X
                CenterFNeck.Y = gdpCfWaistPt.Y
            Case 47
            Case 48
            Case 49
            Case 53
            Case 54
            Case 55
        End Select

        ' now see if it is neckline or bodyside.
        Select Case udtStyle.FNeckline
            ' Chooses where the inner edge ends. Strap styles 11, 30/43, 29 and 13 arc up from the
            ' side point to P3, one facing width right of ArmscyeTop, then draw a line to their
            ' own end: 11 to one facing width left of CenterFNeck, 30/43 to (-FacingWidth,
            ' CenterFNeck.Y - FacingWidth), 29 to (CfNeckExt - 3, 0), 13 to (0, 0).
            Case 11
                ' Draw the shoulder strap.
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25

                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = CenterFNeck.X - udtSetting.FacingWidth
                dpP0.Y = CenterFNeck.Y
                AddLineBP(P3, dpP0)
            Case 30, 43
                ' Draw the shoulder strap.
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25

                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(P3, dpP0)
            ' Neckline 54 draws one straight line from the side point; CenterFNeck.Y 16,
            ' FacingWidth 2 and FNeckHeight 1 give an end at (-4, 13).
            Case 54
                FacingNeck.X = -(udtSetting.FacingWidth * 2)
                FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth - 2 + udtSetting.FNeckHeight
                AddLineBP(FSideWaist, FacingNeck)
            ' These codes run straight from the side point to the shoulder X, one facing width
            ' below the centre point.
            Case 44, 46, 50, 51, 52, 56, 58
                dpP0.X = ShoulderPt.X
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(FSideWaist, dpP0)
            ' These codes end the line at X 0, one facing width below the centre point; the
            ' upper-dart combo uses X = -FacingWidth for the same list.
            Case 2, 3, 5, 6, 9, 10, 15, 16, 17, 18, 19, 26, 27, 28, 40, 41, 45, 47, 48, 49, 53, 55, 57, 59
                dpP0.X = 0
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(FSideWaist, dpP0)
            Case 29
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)
                dpP0.X = CfNeckExt - 3
                dpP0.Y = 0
                AddLineBP(P3, dpP0)
            Case 13
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)
                dpP0.X = 0
                dpP0.Y = 0
                AddLineBP(P3, dpP0)
            ' Neckline 60 ends the line at half the neck depth less 1 below the centre point:
            ' FNeckDepth 6 gives 3, so the end is 2 below CenterFNeck.Y at X = -FacingWidth.
            Case 60
                Dim NeckHalfWidth As Double
                NeckHalfWidth = udtSetting.FNeckDepth / 2
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CenterFNeck.Y - (NeckHalfWidth - 1)
                AddLineBP(FSideWaist, dpP1)
            ' Default: an arc from the side point up to P3, level with FacingNeck and one facing
            ' width right of ArmscyeTop, then lines to FacingNeck. Both closure branches draw the
            ' same two lines; closures 3 and 4 first move FacingNeck.X one facing width left of
            ' CenterFNeck.
            Case Else
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = FacingNeck.Y
                P0.X = P3.X
                P0.Y = P3.Y - 0.25

                AddArcBP(FSideWaist, P0, P3)

                Select Case udtStyle.UClosure
                    Case 3, 4
                        FacingNeck.X = CenterFNeck.X - udtSetting.FacingWidth
                        dpP0.X = P3.X
                        dpP0.Y = FacingNeck.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(FacingNeck, dpP0)
                    Case Else
                        dpP0.X = P3.X
                        dpP0.Y = FacingNeck.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(FacingNeck, dpP0)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Combo front for upper-dart styles. After the dart set-up it turns the armhole points about
    ''' FUDartPoint by the negated side dart angle, then draws the same neckline-dependent inner
    ''' edge as ComboSheathArmholeFacingFront, on the caller's layer and without grainline, seams or
    ''' label.
    ''' </summary>
    Friend Sub ComboSheathUpperDartsArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws a combination of
        '                     sheath upper darts armhole facing front.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        ' Same dart set-up order as SheathUpperDartsArmholeFacingFront: bust lift, dart points,
        ' side dart, empire darts, then the angle.
        BustCupAdjustment(BustAdj)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, 0, FWaist, FHip, FSideWaist)
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        FArmDepth.Y = FArmDepth.Y + BustAdj * 2


        Dim CenterFNeck As Point2d, CfNeckExt As Double, ExtNeckDrop As Double, FacingNeck As Point2d

        GetExtensions(CfNeckExt, ExtNeckDrop)
        GetCfNeckPoint(CenterFNeck)
        FacingNeck.X = CenterFNeck.X
        FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth

        ' NeckPt and ShoulderPt go into CalcFrontShoulderPt with the values the fields already
        ' hold; this routine does not load them from gdpFNeckPt and gdpFShldPt first.
        CalcFrontShoulderPt(NeckPt, ShoulderPt)
        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeTop)

        ' add new points for a front dart.
        Select Case udtStyle.FDarts
            Case 4, 5, 6, 7
                CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
        End Select

        ' Negated after CalcUpperFrontDarts has used it, so the LinePt calls below turn points the
        ' opposite way.
        SideDartAngle = -SideDartAngle

        ' FDarts 4: ShoulderRight is placed half the shoulder length plus ShoulderDartPos from
        ' NeckPt (shoulder 5, ShoulderDartPos 0.5 gives 3); UarmMid, ShoulderPt and ShoulderRight
        ' are then re-placed at their own LINELENGTH from FUDartPoint with the negated angle, the
        ' turned ShoulderRight going to ShoulderLeft.
        Select Case udtStyle.FDarts
            Case 4
                Dim Len As Double
                Len = LINELENGTH(NeckPt, ShoulderPt) / 2 + udtSetting.ShoulderDartPos
                Locate(NeckPt, ShoulderPt, Len, ShoulderRight)

                Len = LINELENGTH(FUDartPoint, UarmMid)
                LinePt(FUDartPoint, UarmMid, Len, SideDartAngle, UarmMid)

                Len = LINELENGTH(FUDartPoint, ShoulderPt)
                LinePt(FUDartPoint, ShoulderPt, Len, SideDartAngle, ShoulderPt)

                Len = LINELENGTH(FUDartPoint, ShoulderRight)
                LinePt(FUDartPoint, ShoulderRight, Len, SideDartAngle, ShoulderLeft)
            ' FDarts 6, 7 and 12 turn only UarmMid and take the shoulder from gdpFacingFShldPt;
            ' ComboSheathArmholeFacingFront routes only 4, 6 and 7 here.
            Case 6, 7, 12
                Dim Len As Double
                Len = LINELENGTH(FUDartPoint, UarmMid)
                LinePt(FUDartPoint, UarmMid, Len, SideDartAngle, UarmMid)
                ShoulderPt.X = gdpFacingFShldPt.X
                ShoulderPt.Y = gdpFacingFShldPt.Y
        End Select

        Dim Len2 As Double

        ' ArmscyeTop, LArmMid and FArmDepth are turned the same way, each kept at its LINELENGTH
        ' from FUDartPoint. The turned armscye point is written to ArmscyeBottom and copied into
        ' ArmscyeTop afterwards, so the arcs, notch and strap points below use the turned
        ' position.
        Len2 = LINELENGTH(FUDartPoint, ArmscyeTop)
        LinePt(FUDartPoint, ArmscyeTop, Len2, SideDartAngle, ArmscyeBottom)
        Len2 = LINELENGTH(FUDartPoint, LArmMid)
        LinePt(FUDartPoint, LArmMid, Len2, SideDartAngle, LArmMid)

        Len2 = LINELENGTH(FUDartPoint, FArmDepth)
        LinePt(FUDartPoint, FArmDepth, Len2, SideDartAngle, FArmDepth)

        ArmscyeTop.X = ArmscyeBottom.X
        ArmscyeTop.Y = ArmscyeBottom.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        ' Side seam cut to one facing width from the turned arm depth.
        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

        Select Case udtStyle.FNeckline
            Case 22
                ' create the collar top line and the shoulder strap line.
            Case Else
                ' get the curve of the top of the armhole facing.
                AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        End Select

        'draw the pattern line for the lowerside seam of the facing.
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        ' add the marking at the top of the front underarm seam.
        FilledRectangleMarking(ArmscyeTop)

        ' draw the lowerside seam line from the chest depth point to the side waist point.
        AddLineBP(FArmDepth, FSideWaist)

        ' Same centre-point substitution as the non-dart combo: the listed codes use the centre
        ' front waist point.
        Select Case udtStyle.FNeckline
            Case 44, 45, 46, 50, 51, 52, 56, 59
                CenterFNeck.X = gdpCfWaistPt.X
                CenterFNeck.Y = gdpCfWaistPt.Y
            Case 47
            Case 48
            Case 49
            Case 53
            Case 54
            Case 55
        End Select

        ' now see if it is neckline or bodyside.
        Select Case udtStyle.FNeckline
            Case 11
                ' Draw the shoulder strap.
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25

                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = CenterFNeck.X - udtSetting.FacingWidth
                dpP0.Y = CenterFNeck.Y
                AddLineBP(P3, dpP0)
            Case 30, 43
                ' Draw the shoulder strap.
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25

                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(P3, dpP0)
            Case 54
                FacingNeck.X = -(udtSetting.FacingWidth * 2)
                FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth - 2 + udtSetting.FNeckHeight
                AddLineBP(FSideWaist, FacingNeck)
            Case 44, 46, 50, 51, 52, 56, 58
                dpP0.X = ShoulderPt.X
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(FSideWaist, dpP0)
            ' For this list the end point is one facing width left of X 0, one facing width below
            ' the centre point.
            Case 2, 3, 5, 6, 9, 10, 15, 16, 17, 18, 19, 26, 27, 28, 40, 41, 45, 47, 48, 49, 53, 55, 57, 59
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CenterFNeck.Y - udtSetting.FacingWidth
                AddLineBP(FSideWaist, dpP0)
            Case 29
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = CfNeckExt - 3
                dpP0.Y = 0
                AddLineBP(P3, dpP0)
            Case 13
                P0.X = ArmscyeTop.X + udtSetting.FacingWidth
                P0.Y = ArmscyeTop.Y - 0.25
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = ArmscyeTop.Y
                AddArcBP(FSideWaist, P0, P3)

                dpP0.X = 0
                dpP0.Y = 0
                AddLineBP(P3, dpP0)
            Case 60
                Dim NeckHalfWidth As Double
                NeckHalfWidth = udtSetting.FNeckDepth / 2
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CenterFNeck.Y - (NeckHalfWidth - 1)
                AddLineBP(FSideWaist, dpP1)
            Case Else
                P3.X = ArmscyeTop.X + udtSetting.FacingWidth
                P3.Y = FacingNeck.Y
                P0.X = P3.X
                P0.Y = P3.Y - 0.25

                AddArcBP(FSideWaist, P0, P3)

                Select Case udtStyle.UClosure
                    Case 3, 4
                        FacingNeck.X = CenterFNeck.X - udtSetting.FacingWidth
                        dpP0.X = P3.X
                        dpP0.Y = FacingNeck.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(FacingNeck, dpP0)
                    Case Else
                        dpP0.X = P3.X
                        dpP0.Y = FacingNeck.Y
                        AddLineBP(P3, dpP0)
                        AddLineBP(FacingNeck, dpP0)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Back facing outline on the caller's layer from gdpB* points, with the side seam derived from
    ''' body width and back hip. The back neckline code decides how the armhole top and inner edge
    ''' are drawn, and the back closure decides where the neck facing line starts.
    ''' </summary>
    Friend Sub ComboSheathArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     sheath armhole facing back.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        GetCbNeckPoint(CenterBNeck)

        ' Only BHip is read below, in the side seam width.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' These use the front neckline code: 22 and 23 keep the raw back shoulder point; all
        ' others move it to gdFShLth from the back neck point.
        Select Case udtStyle.FNeckline
            Case 22, 23
            Case Else
                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        End Select

        ' Same back armhole construction as SheathArmholeFacingBack: UarmMid offset (-0.125,
        ' -0.75), ArmscyeTop at mid-height plus BChestLevel.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.5 + 0.25

        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        ' P2 is found as in the stand-alone back, then its Y is pinned to FacingNeck.Y so the neck
        ' facing line from FacingNeck to P2 is horizontal.
        LinePt(UarmMid, ShoulderPt, 0.25, gdRAngle, P2)
        Locate(UarmMid, P2, udtSetting.FacingWidth, P2)

        ' keep P2.Y = FacingNeck.Y after moving the facing
        P2.Y = FacingNeck.Y

        FilledCircleMarking(ArmscyeTop)

        ' gdBodyWidth 20 and BHip 9.5 give BSideWaist.X = -(20 - 8.75) = -11.25, before the seam
        ' is cut to FacingWidth; WaistFit 3 uses a vertical seam instead.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        Else
            '       The back side seam is the remaining amount from the width of the pattern piece
            '       minue the (width of the side edge + hip /2+ .75 ease)
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0
        End If

        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        ' Neckline 16 replaces the shoulder arc with a line from ArmscyeTop to gdpBArmscyeInt; the
        ' listed codes draw only the shoulder arc; others also draw the inner line from P2 to one
        ' facing width left of ArmscyeTop.
        Select Case udtStyle.BNeckline
            Case 16
                AddLineBP(ArmscyeTop, gdpBArmscyeInt)
            Case 2, 3, 5, 6, 18, 36, 38, 39, 40
                AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Case Else
                AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
                dpP1.Y = ArmscyeTop.Y
                AddLineBP(P2, dpP1)
        End Select

        ' The lower inner edge arcs to BSideWaist: from P2 for neckline 16 (bent 0.25 below P2)
        ' and for the listed codes (bent 0.25 left of the side point), otherwise from the inner
        ' armscye point. Closures 3 and 4 move FacingNeck one facing width right of centre back
        ' before the neck line: CenterBNeck.X 0 and FacingWidth 2 give X 2.
        Select Case udtStyle.BNeckline
            Case 16
                dpP1.X = P2.X
                dpP1.Y = P2.Y - 0.25

                AddArcBP(P2, dpP1, BSideWaist)

                Select Case udtStyle.BClosure
                    Case 3, 4
                        FacingNeck.X = CenterBNeck.X + udtSetting.FacingWidth
                        AddLineBP(FacingNeck, P2)
                    Case Else
                        AddLineBP(FacingNeck, P2)
                End Select
            Case 2, 3, 5, 6, 18, 36, 38, 39, 40
                dpP1.X = BSideWaist.X - 0.25
                dpP1.Y = BSideWaist.Y

                AddArcBP(P2, dpP1, BSideWaist)

                Select Case udtStyle.BClosure
                    Case 3, 4
                        FacingNeck.X = CenterBNeck.X + udtSetting.FacingWidth
                        AddLineBP(FacingNeck, P2)
                    Case Else
                        AddLineBP(FacingNeck, P2)
                End Select
            Case Else

                dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
                dpP0.Y = ArmscyeTop.Y

                dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
                dpP1.Y = ArmscyeTop.Y - 0.25

                AddArcBP(dpP0, dpP1, BSideWaist)

                Select Case udtStyle.BClosure
                    Case 3, 4
                        FacingNeck.X = CenterBNeck.X + udtSetting.FacingWidth
                        AddLineBP(FacingNeck, P2)
                    Case Else
                        AddLineBP(FacingNeck, P2)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Back facing from gdpLB* points for combination styles. Unlike the other combo routines it
    ''' finishes the piece with grainline, seams, label and SeparatePieces, all on layer 120 with
    ''' colUSleeve rather than iLayerNum and LayerColor. The inner edge runs level from FacingNeck
    ''' to one facing width left of UarmMid, then down to the inner armscye point and by arc to the
    ''' shortened side seam.
    ''' </summary>
    Friend Sub ComboSheathArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     sheath armhole facing back both sides.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        GetCbNeckPoint(CenterBNeck)
        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y

        ' draw the back side seam.
        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y

        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y

        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        ' draw a line between the neck and shoulder points.
        AddLineBP(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.5 + 0.25

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

        ' P2 takes FacingNeck's height so the neck facing line is horizontal.
        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = FacingNeck.Y

        AddLineBP(FacingNeck, P2)

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y
        AddLineBP(P2, dpP1)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

        FilledCircleMarking(ArmscyeTop)

        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP0.Y = ArmscyeTop.Y

        dpP1.X = ArmscyeTop.X - udtSetting.FacingWidth
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(dpP0, dpP1, BSideWaist)

        'create a grainline
        dpP0.X = ArmscyeTop.X - 1
        dpP0.Y = ArmscyeTop.Y + 1
        dpP1.X = ArmscyeTop.X - 1
        dpP1.Y = ArmscyeTop.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        'add the text for the piece name.
        dpP0.X = UarmMid.X - (udtSetting.FacingWidth - 0.25)
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Armhole Facing Back"
        DrawText(dpP0, 120)
        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(120, dpP0)

    End Sub

    ''' <summary>
    ''' Halter front outline for combination styles: shoulder placed gdFShLth from the neck point,
    ''' one armhole arc to arm depth, and straight inner lines from FacingNeck to P2 and down to P3
    ''' at the bottom level. The neck-to-shoulder edge is not drawn.
    ''' </summary>
    Friend Sub ComboHalterArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterFNeck As Point2d, FacingNeck As Point2d

        GetCfNeckPoint(CenterFNeck)
        FacingNeck.X = CenterFNeck.X
        FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth

        'draw the side seam, dart, and the left side of the collar.
        If gdpFArmDepth.X > 0 Then
            gdpFArmDepth.X = -gdpFArmDepth.X
        End If

        FArmDepth.X = gdpFArmDepth.X
        FArmDepth.Y = gdpFArmDepth.Y
        FSideWaist.X = gdpFArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        AddArcBP(ShoulderPt, UarmMid, FArmDepth)

        ' P2 is one facing width right of UarmMid at the neck facing height; P3 is one facing
        ' width right of arm depth at the bottom height.
        P2.X = UarmMid.X + udtSetting.FacingWidth
        P2.Y = FacingNeck.Y
        P3.X = FArmDepth.X + udtSetting.FacingWidth
        P3.Y = FSideWaist.Y

        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)
        AddLineBP(FArmDepth, FSideWaist)
        AddLineBP(FSideWaist, P3)

    End Sub

    ''' <summary>
    ''' Halter back outline for combination styles from gdpB* points; unlike the combo front it also
    ''' draws the shortened neck-to-shoulder edge.
    ''' </summary>
    Friend Sub ComboHalterArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     halter armhole facing back.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        GetCbNeckPoint(CenterBNeck)
        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y

        ' draw the back side seam.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        AddArcBP(ShoulderPt, UarmMid, BArmDepth)

        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = FacingNeck.Y
        P3.X = BArmDepth.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

    End Sub

    ''' <summary>
    ''' Halter back from gdpLB* points for combination styles. The side seam follows the line toward
    ''' gdpLBSideWaist cut to FacingWidth, and P3 takes that cut point's height; NeckPt is not
    ''' shortened.
    ''' </summary>
    Friend Sub ComboSheathHalterArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     Halter armhole facing back both sides.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        'calculate neck points
        GetCbNeckPoint(CenterBNeck)
        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y
        'draw the back side level 1 measurement.
        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

        'draw the back shoulder and the bottom of the bodice.
        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y
        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = FacingNeck.Y
        P3.X = BArmDepth.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddArcBP(ShoulderPt, UarmMid, BArmDepth)
        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

    End Sub

    ''' <summary>
    ''' Square front outline for combination styles: same square armhole and giFBodySide corner
    ''' choice as SheathSquareArmholeFacingFront, but with the shoulder placed gdFShLth from the
    ''' neck point and straight inner lines from FacingNeck to P2 and down to P3.
    ''' </summary>
    Friend Sub ComboSheathSquareArmholeFacingFront(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     Sheath Square Armhole Facing Front.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterFNeck As Point2d, FacingNeck As Point2d

        'calculate neck points
        GetCfNeckPoint(CenterFNeck)
        FacingNeck.X = CenterFNeck.X
        FacingNeck.Y = CenterFNeck.Y - udtSetting.FacingWidth

        'draw the side seam, dart, and the left side of the collar.
        If gdpFArmDepth.X > 0 Then
            gdpFArmDepth.X = -gdpFArmDepth.X
        End If

        'draw the side seam, dart, and the left side of the collar.
        FArmDepth.X = gdpFArmDepth.X
        FArmDepth.Y = gdpFArmDepth.Y

        FSideWaist.X = gdpFArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        LArmMid.X = ShoulderPt.X - 1
        LArmMid.Y = FArmDepth.Y
        If giFBodySide = 1 Then   ' Change arm depth mid point to the other side
            LArmMid.X = ShoulderPt.X + 1
            LArmMid.Y = FArmDepth.Y
        End If

        AddArcBP(ShoulderPt, UarmMid, LArmMid)
        AddLineBP(FArmDepth, LArmMid)

        P2.X = UarmMid.X + udtSetting.FacingWidth
        P2.Y = FacingNeck.Y
        P3.X = LArmMid.X + udtSetting.FacingWidth
        P3.Y = FSideWaist.Y

        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)

        'draw the facing pattern
        AddLineBP(FArmDepth, FSideWaist)
        AddLineBP(FSideWaist, P3)


    End Sub

    ''' <summary>
    ''' Square back outline for combination styles from gdpB* points, mirroring the combo square
    ''' front to the left and drawing the shortened neck-to-shoulder edge.
    ''' </summary>
    Friend Sub ComboSheathSquareArmholeFacingBack(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     Sheath Square Armhole Facing Back one side.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        'calculate neck points
        GetCbNeckPoint(CenterBNeck)
        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        'draw the side seam, dart, and the left side of the collar.
        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

        ' draw the back side seam and the shoulder tack.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        LArmMid.X = ShoulderPt.X + 1
        LArmMid.Y = BArmDepth.Y
        If giBBodySide = 1 Then
            LArmMid.X = ShoulderPt.X - 1
            LArmMid.Y = BArmDepth.Y
        End If

        AddArcBP(ShoulderPt, UarmMid, LArmMid)
        AddLineBP(BArmDepth, LArmMid)

        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = FacingNeck.Y
        P3.X = LArmMid.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        If gdFShLth < udtSetting.FacingWidth Then
            Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        Else
            Locate(ShoulderPt, NeckPt, udtSetting.FacingWidth, NeckPt)
        End If

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

    End Sub

    ''' <summary>
    ''' Square back from gdpLB* points for combination styles. BSideWaist ends up FacingWidth
    ''' straight below BArmDepth, NeckPt is not shortened, and the corner moves left when
    ''' giBBodySide is 1.
    ''' </summary>
    Friend Sub ComboSheathSquareArmholeFacingBackBothSides(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        '******************************************************************
        '
        '       Description:  This routine draws the a combination of
        '                     Sheath Square Armhole Facing Back two sides.
        '
        '       Parameters:
        '           iLayernum   - Layer number
        '           LayerColor  - Layer color
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        gActiveCAD.SetLayer(-1&, iLayerNum)
        gActiveCAD.SetColor(-1&, LayerColor)

        Dim CenterBNeck As Point2d, FacingNeck As Point2d

        'calculate neck points
        GetCbNeckPoint(CenterBNeck)
        FacingNeck.X = CenterBNeck.X
        FacingNeck.Y = CenterBNeck.Y - udtSetting.FacingWidth

        ' draw the back side of the back armhole facing.
        BArmDepth.X = gdpLBArmDepth.X
        BArmDepth.Y = gdpLBArmDepth.Y

        ' draw the back side seam.
        BSideWaist.X = gdpLBSideWaist.X
        BSideWaist.Y = gdpLBSideWaist.Y
        ShoulderPt.X = gdpLBShoulderPt.X
        ShoulderPt.Y = gdpLBShoulderPt.Y

        NeckPt.X = gdpLBNeckPt.X
        NeckPt.Y = gdpLBNeckPt.Y

        ' draw the back left armhole facing.
        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75

        LArmMid.X = ShoulderPt.X + 1
        LArmMid.Y = BArmDepth.Y

        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

        ' draw the back left armhole facing.
        UarmMid.X = ShoulderPt.X
        UarmMid.Y = ShoulderPt.Y - 0.75
        LArmMid.X = ShoulderPt.X + 1
        LArmMid.Y = BArmDepth.Y
        If giBBodySide = 1 Then
            LArmMid.X = ShoulderPt.X - 1
            LArmMid.Y = BArmDepth.Y
        End If

        AddArcBP(ShoulderPt, UarmMid, LArmMid)
        AddLineBP(BArmDepth, LArmMid)

        P2.X = UarmMid.X - udtSetting.FacingWidth
        P2.Y = FacingNeck.Y

        P3.X = LArmMid.X - udtSetting.FacingWidth
        P3.Y = BSideWaist.Y

        AddLineBP(NeckPt, ShoulderPt) '  center back
        AddLineBP(P2, P3)
        AddLineBP(FacingNeck, P2)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(BSideWaist, P3)

    End Sub

    ''' <summary>
    ''' Draws the armhole binding as a strip 1 wide and as long as the armhole, on layer 119 with a
    ''' bias grainline. Sleeve style 100 uses the bicep plus 2 for the length (Bicep 11 gives 13);
    ''' others add the front and back armhole lengths (9 and 9.5 give 18.5).
    ''' </summary>
    Friend Sub BoundArmholeFacing()
        '******************************************************************
        '
        '       Description:  This routine draws a bound armhole facing.
        '
        '       Parameters:   none
        '
        '       Returns:      none
        '
        '       Created:      08/06/96
        '
        '       Modified:        /  /
        '
        '******************************************************************

        Dim ArmLth As Double

        Select Case udtStyle.SleeveStyle
            Case 100
                ArmLth = udtMeas.Bicep + 2
            Case Else
                ArmLth = gdFArmLength + gdBArmLength
        End Select

        gActiveCAD.SetLayer(-1&, 119)
        gActiveCAD.SetColor(-1&, colSleeve)

        ' draw armhole binding pattern.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = ArmLth
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = ArmLth
        dpP1.X = 1
        dpP1.Y = ArmLth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = ArmLth
        dpP1.X = 1
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' create a grainline
        dpP0.X = 0.75
        dpP0.Y = 2
        dpP1.X = 0.75
        dpP1.Y = 3.25
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' add text
        dpP0.X = 0.25
        dpP0.Y = 1
        gsPieceName = "Armhole Binding"
        DrawText(dpP0, 119)

        ' AddSeams receives False as its third argument here, where each facing routine passes
        ' True.
        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, False)
        End If

        ' Only the trumpet sleeve style moves the strip, passing layer 119 and an offset of (15,
        ' 0).
        Select Case udtStyle.SleeveStyle
            Case 100 ' Trumpet Sleeve
                dpP0.X = 15
                dpP0.Y = 0
                SeparatePieces(119, dpP0)
        End Select

    End Sub

End Module
