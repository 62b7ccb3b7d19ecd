' Drafts the bodice pieces of peplum garments with princess seams in four variants: armscye,
' shoulder, neckline and panel. Each variant has a front Sub and a back Sub. Every routine loads
' measurements into the module's private fields and places the waist dart ends about a dart apex.
' It then draws each piece on its own CAD layer and calls the waist-dart, belt and peplum routines
' before adding labels, seam allowances and layout offsets. The private fields are shared scratch
' state that each call overwrites, so any field a routine doesn't set keeps what the last routine
' left. The back routines read gdFSideseamLength, which among these only the front routines
' assign, so the matching front routine runs first for the back side seam to take the front
' length.
Option Strict Off
Option Explicit On
Module modPeplumPrincessStyles
    ''' <summary>
    ''' Combined width of the waist darts, measured after their ends are placed; the belted branches
    ''' subtract it from the side-to-centre waist span to get the empire waist length.
    ''' </summary>
    Private dDartWidth As Double
    Private SideFUDartPoint As modStructures.Point2d
    Private SideBUDartPoint As modStructures.Point2d
    Private SideWaistLeftDart As modStructures.Point2d
    Private SideWaistRightDart As modStructures.Point2d
    Private FLDartPoint As modStructures.Point2d
    Private BUDartPoint As modStructures.Point2d
    Private BLDartPoint As modStructures.Point2d
    Private ArmscyeTop As modStructures.Point2d
    Private BNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Angle from CalcAngle at the front dart apex between the side bust dart's top and bottom
    ''' points; LinePt uses it to swing armhole and shoulder points about FUDartPoint.
    ''' </summary>
    Private SideDartAngle As Double
    Private FArmDepth As modStructures.Point2d
    Private BArmDepth As modStructures.Point2d
    Private ArmscyeBottom As modStructures.Point2d
    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d
    Private WaistLeftDart As modStructures.Point2d
    Private LArmMid As modStructures.Point2d
    Private UarmMid As modStructures.Point2d
    Private SideTop As modStructures.Point2d
    Private SideBottom As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private SideDartCenter As modStructures.Point2d
    Private SideDartPt As modStructures.Point2d
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' dpP0 and dpP1 are scratch points reused for waist segments, arc control points, grainline
    ''' ends, label positions and layout offsets, so each use sets them just before its call.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private FChest As Double
    ''' <summary>
    ''' Two thirds of udtMeas.Cf; the back routines use it as the provisional arm depth level and
    ''' the back label height.
    ''' </summary>
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As modStructures.Point2d
    Private FUDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Scratch length reused for shoulder positions, rotation radii and panel waist widths; each
    ''' routine reassigns it before reading it.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' P0, P1 and P2 hold balance-mark and dart-curve points produced by Locate just before they
    ''' are drawn.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    ''' <summary>
    ''' Front and back waist lengths from GetDressWaistLength; the front waist points are set to
    ''' FrontFinLength's level and the back ones to BackFinLength's.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private BWDart As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment; the front routines add twice this to the arm depth Y and pass
    ''' it to DrawNecklineFront.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double

    ''' <summary>
    ''' Builds the front and side front for the armscye princess line. The seam runs from the
    ''' armhole through the bust apex FUDartPoint to the waist. The side front's lower armhole and
    ''' side seam are swung about the apex by the side dart angle.
    ''' </summary>
    Friend Sub PeplumArmscyePrincessFront()
        '**  Summary: Draws Bodice and sleeve front for the Peplum Skirt Princess line.
        Dim sPepStyle As String


        ' Any exception stops the rest of the drafting and is passed to GeneralError under this
        ' method's name.
        Try
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUFront)

            ' These calls fill the module fields that every later step reads, so they have to come
            ' first.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Left-to-right floating division: a Cf of 12 gives 12 / 3 = 4, then 4 * 2 = 8.
            Depth = udtMeas.Cf / 3 * 2

            '** Get Bust Point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' CalcSheathSideBustDart fills the side dart points and a provisional FArmDepth and
            ' FSideWaist; the angle worked out here is reused for every rotation about FUDartPoint
            ' below.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Shifts arm depth by twice the bust adjustment, e.g. a BustAdj of 0.5 moves it by 1.
            FArmDepth.Y += BustAdj * 2

            ' Centre front is X = 0 and the side lies at negative X; an FHip of 10 puts the side
            ' waist at X = -9.25, and its Y is settled after Locate below.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            ' The waist dart is centred under the apex: FUDartPoint.X = -4 and FWDart = 2 give
            ' ends at -5 and -3.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            ' For a belted front or ULength 2 or 3, each dart end is replaced by the Locate result
            ' built from the apex and FrontFinLength.
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
            ' Measured before the Y values are levelled below; when the condition above is false
            ' both ends sit at Y = 0 and this equals FWDart.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            ' After Locate works out the side waist from the arm depth, all three waist points are
            ' forced onto Y = FrontFinLength so the waistline and the peplum join share one level.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            ' Copying X and Y into module fields keeps gdpFNeckPt and gdpFShldPt themselves out of
            ' the CalcFrontShoulderPt call.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y


            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            '** get armhole points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The front piece's shoulder ends at half the shoulder line plus ShoulderDartPos: a
            ' shoulder of 5 and a setting of 0.5 put ShoulderRight 3 along from NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            '** rotate shoulder line to straighten over bust dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Rotates the upper armhole end about the apex by SideDartAngle into ArmscyeBottom,
            ' overwriting CalcFrontArmhole's value; ArmscyeTop stays unrotated for the front
            ' piece, and the rotated copy starts the side front's armhole.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' LArmMid and FArmDepth are both input and output, so their unrotated positions are
            ' gone after these calls and the side seam and grainline below use the rotated points.
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' The neckline is drawn with the same dart angle and bust adjustment on the front
            ' layer.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, UFRONT_LAYER, colUFront)

            AddLineBP(NeckPt, ShoulderPt)
            ' Stored shoulder length; PeplumPrincessPanelBack reads gdFShLth to set the back
            ' shoulder, and among these routines only this one assigns it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            '** Draw UFront Armhole
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' Upper armhole length; it is added to the lower length further down to give
            ' gdFArmLength.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            FilledRectangleMarking(ArmscyeTop)

            ' The front piece's princess seam runs straight into the apex on both legs.
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            ' Balance marks 2 along each leg from the apex so the front and side front can be
            ' matched.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Centre front waist segment from X = 0 to the inner dart end closes the front piece.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)


            ' The lines that follow go on the side front layer.
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSFront)

            ' The lower armhole uses the rotated points, so it starts at the rotated copy of
            ' ArmscyeTop.
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot
            ' A cropped style makes the side seam vertical under the arm depth; here this happens
            ' before the seam length is recorded, so gdFSideseamLength is the vertical length.
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select
            AddLineBP(FArmDepth, FSideWaist)

            ' The side front's seam stops 2 short of the apex on each leg, and an arc through P2,
            ' 1.75 along the waist leg, joins the two stops, rounding the seam over the bust
            ' instead of meeting the apex in a point.
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Belt width is added for a belted front: a seam of 9 with BeltWidth 1.5 stores 10.5,
            ' and the back routines take the width off again when the back is belted.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            AddLineBP(WaistLeftDart, FSideWaist)
            ' Horizontal span from centre front to the side waist less the dart width: a side
            ' waist at X = -9.25 with dDartWidth 2 gives 7.25.
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                gdEmpireFWaistLength = (LINELENGTH(dpP0, FSideWaist) - dDartWidth)

            End If
            ' Stored as the measured waist value, not as a length taken from the drawn lines.
            gdFWaistLength = FWaist

            '** draw a grainline
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            '** Do Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
            End If

            ' The belt is drafted before the peplum.
            If udtStyle.BeltedFront Then BeltFront()

            sPepStyle = udtStyleText.PeplumStyle
            ' The peplum is picked by exact style name; "Split" reuses the straight front, and any
            ' other name draws no peplum.
            Select Case sPepStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

            '** Text
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, UFRONT_LAYER)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, USFRONT_LAYER)


            ' Seam allowances are added per layer only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(UFRONT_LAYER, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(USFRONT_LAYER, colUSFront, True)

            ' Only the side front layer is shifted by the offset; the front stays in place.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(USFRONT_LAYER, dpP0)


        Catch ex As Exception
            Dim sCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sCurrentMethod, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the back and side back for the armscye princess line. The seam runs from ArmscyeTop
    ''' through the back apex BUDartPoint to the waist darts. The side back's side seam is set to
    ''' the front side seam length.
    ''' </summary>
    Friend Sub PeplumArmscyePrincessBack()
        ' Never reassigned, so it stands for True as a Case value in the belt selection below.
        Dim bPepSuppress As Boolean = True

        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' The dart width comes from GetBackDartWidth with the back waist and hip.
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' Back points are measured from centre back at X = -gdBodyWidth: a body width of 20 and
        ' BChest 9 put arm depth at X = -11, and BHip 10 puts the side waist at -(20 - 9.25) =
        ' -10.75.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength


        ' Back dart ends are centred under BUDartPoint the same way as the front ones.
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        ' For a belted back or ULength 2 or 3 the dart ends are replaced by Locate results from
        ' the apex and BackFinLength.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If
        ' Taken with Y still 0 when the condition is false, which gives BWDart.
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
        DrawNecklineBack(BackFinLength, UBACK_LAYER, colUBack)

        ' Layer and colour are chosen again after DrawNecklineBack, which receives its own layer
        ' and colour, so the lines below land on the back layer.
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' CalcBackArmDepth gets the front side seam length and the side waist; its X is then
        ' replaced by chest width plus 0.25 from centre back, e.g. -(20 - 9.25) = -10.75.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        ' CalcBackArmscyePrincessDarts receives the armhole point that the princess seam starts
        ' from.
        CalcBackArmscyePrincessDarts(ArmscyeTop)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        ' Ease marks 0.5 in from each end of the back shoulder, drawn only for the shaped
        ' four-dart front setting or a waist slip.
        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = WAIST_SLIP Then
            Locate(BNeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, BNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If
        '** armhole upper portion
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' A control point just off the apex (0.1 across, 0.25 along) makes the upper seam a curve
        ' ending at BUDartPoint; the side back reuses the same offset so both seam edges match.
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BUDartPoint)

        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)

        ' Centre back waist segment from X = -gdBodyWidth to the inner dart end.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        AddLineBP(dpP0, WaistLeftDart)

        '** Set the Layer for the SBack
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSBack)

        ' Without a belt, arm depth is relocated at the full front side seam length. With a belt,
        ' BeltWidth comes off again, e.g. 10.5 - 1.5 = 9, since the front value includes it. This
        ' runs before the lower armhole so the curve ends at the new point.
        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bPepSuppress
                Locate(BSideWaist, BArmDepth, (gdFSideseamLength - udtSetting.BeltWidth), BArmDepth)
        End Select

        '** armhole lower portion
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25

        AddArcBP(ArmscyeBottom, dpP1, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        FilledCircleMarking(BUDartPoint)

        ' The side waist is restored to the hip-based position before the side seam is drawn.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        ' Back empire waist: the span from centre back to the side waist less the dart width.
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = (LINELENGTH(dpP0, BSideWaist) - dDartWidth)
        End If
        gdBWaistLength = BWaist
        '** draw a grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        '** Check for Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
        End If

        If udtStyle.BeltedBack Then BeltBack()

        '**** Start doing peplum styles
        Select Case udtStyleText.PeplumStyle
            ' Only these four names draw a back peplum here; "Split" and "Petal" both use the
            ' straight back, and any other name draws none.
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        '**** Add text to the Back
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, UBACK_LAYER)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, USBACK_LAYER)

        If udtSetting.SeamAll > 0 Then AddSeams(UBACK_LAYER, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(USBACK_LAYER, colUSBack, True)

        '** Separate the pieces on the Layout
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back moves by the offset from GetSeparatePiecesBackOffset, and that X is kept
        ' in gdSideBackXOffset. The back then moves 3 further along X with Y forced to 0, and that
        ' X is kept in gdBackXOffset.
        SeparatePieces(USBACK_LAYER, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(UBACK_LAYER, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Builds the front and side front for the shoulder princess line. The seam runs from a point
    ''' on the shoulder through the apex. The side front's whole outer shoulder and armhole are
    ''' swung about the apex by the side dart angle.
    ''' </summary>
    Friend Sub PeplumShoulderPrincessFront()
        '**  Summary: Draws Bodice and sleeve front for the Peplum Skirt Princess line.

        Dim sPepStyle As String

        Try
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            '** calculate Side Bust Point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle is worked out before FArmDepth is adjusted and then used for every
            ' rotation below.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            ' As in the armscye front, the side waist comes from Locate and the three waist points
            ' are levelled at FrontFinLength.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y


            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            '** get armhole points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            ' ShoulderRight is where the princess seam leaves the shoulder: half the shoulder
            ' length plus ShoulderDartPos from NeckPt.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            '** rotate shoulder line to straighten over bust dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' The rotated copy of ArmscyeTop goes into ArmscyeBottom, and LArmMid and FArmDepth
            ' are rotated in place.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop takes the rotated point so the upper and lower armhole arcs of the side
            ' front meet at the same spot.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            ' UarmMid and ShoulderPt are rotated in place, and ShoulderRight's rotated copy
            ' becomes ShoulderLeft, the side front's end of the shoulder; ShoulderRight stays
            ' unrotated for the front piece.
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Drawn after the rotations, with the same dart angle.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, UFRONT_LAYER, colUFront)

            ' The front piece runs from the neck along the unrotated shoulder to ShoulderRight,
            ' then straight down to the apex and the inner dart end.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            '** Change the layer at this point as well
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USFRONT_LAYER)
            ' Side front layer: the rotated shoulder segment, the full armhole and the rounded
            ' seam are drawn here.
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSFront)

            AddLineBP(ShoulderLeft, ShoulderPt)

            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' Upper and lower armhole lengths come from the rotated points and add up to
            ' gdFArmLength.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot

            ' Marks the junction of the two armhole arcs.
            FilledRectangleMarking(ArmscyeTop)

            ' The side front's seam stops 2 short of the apex on the shoulder leg and the waist
            ' leg, joined by an arc through a point 1.75 along the waist leg.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Recorded before the crop adjustment below, so the stored length runs to the
            ' uncropped side waist point; a belted front adds BeltWidth.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            ' Cropped styles put the side waist under the arm depth before the side seam and waist
            ' line are drawn.
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(FSideWaist, WaistLeftDart)

            ' Front empire waist: the centre-front-to-side span less the dart width.
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                gdEmpireFWaistLength = (LINELENGTH(dpP0, FSideWaist) - dDartWidth)
            End If
            gdFWaistLength = FWaist

            '** draw a grainline
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            '** Do Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
            End If

            '**** Start doing peplum styles
            If udtStyle.BeltedFront Then BeltFront()

            ' The same peplum choice by exact name as the armscye front; unmatched names draw
            ' nothing.
            sPepStyle = udtStyleText.PeplumStyle
            Select Case sPepStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

            '** Text
            dpP0.X = ShoulderRight.X + 2
            ' Labels and seam allowances go on both front layers, and only the side front is moved
            ' apart.
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, UFRONT_LAYER)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, USFRONT_LAYER)


            If udtSetting.SeamAll > 0 Then AddSeams(UFRONT_LAYER, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(USFRONT_LAYER, colUSFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(USFRONT_LAYER, dpP0)


        Catch ex As Exception
            Dim sCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sCurrentMethod, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the back and side back for the shoulder princess line. The seam starts at the back
    ''' shoulder dart point gdpBShoulderDtPt and curves into BUDartPoint. The armhole is recomputed
    ''' once the arm depth matches the front side seam.
    ''' </summary>
    Friend Sub PeplumShoulderPrincessBack()
        '** Draw, Back, Back Side, & Back Back Side Pattern.

        Dim bPepSuppress As Boolean = True

        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Dart width from GetBackDartWidth with the back waist and hip.
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' Provisional arm depth at chest width and Depth; it is relocated later from the front
        ' side seam length.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' DrawNecklineBack runs before the shoulder darts and shoulder points are read.
        DrawNecklineBack(BackFinLength, UBACK_LAYER, colUBack)

        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        '**  Calculate shoulder darts for Back Shoulder line.
        CalcBackShoulderDarts()

        ' Shoulder and neck are copied from the globals; NeckPt here holds the back neck point.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' Locate with a distance of -0.5 replaces ShoulderPt before the first armhole calculation.
        Locate(ShoulderPt, NeckPt, -0.5, ShoulderPt)
        ' First armhole pass with the provisional arm depth; the second pass further down replaces
        ' these four points.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        '** Check for Darts
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        ' With no back torso darts the side waist uses the waist width instead of the hip width.
        ' This only affects the arm depth relocation below, because the side waist is reset to the
        ' hip value before the side seam is drawn.
        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        End If

        BWDart = GetBackDartWidth(BWaist, BHip)

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        ' Belted backs and ULength 2 or 3 put the dart ends on the Locate results from the apex.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        '** Draw BNeck to BLDartPoint
        AddLineBP(NeckPt, gdpLeftBackDt)
        ' Ease mark 0.5 along from the neck toward gdpLeftBackDt, drawn only for the shaped
        ' four-dart front or a waist slip.
        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = WAIST_SLIP Then
            Locate(NeckPt, gdpLeftBackDt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If

        '** Draw BShoulder dart to BLDartPoint
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)

        ' The curve from the shoulder dart point to the apex uses a control point 0.25 off the
        ' apex; the side back draws the same arc so the seam edges match.
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)


        ' Centre back waist segment closes the back piece.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        AddLineBP(dpP0, WaistLeftDart)

        '** Set the Layer for the SBack
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USBACK_LAYER)
        ' Side back layer: the shoulder dart leg, outer shoulder, armhole and rounded seam follow.
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSBack)

        '** Draw BShoulder dart to BLDartPoint
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)

        '** Draw BShoulder dart to BLDartPoint
        AddLineBP(ShoulderPt, gdpRightBackDt)

        ' Ease mark 0.5 in from the shoulder tip on the side back.
        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = WAIST_SLIP Then
            Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
            FilledEaseCircleMarking(P0)
        End If
        ' bPepSuppress is True, so the second case is the belted one, which takes BeltWidth off
        ' the front length that included it.
        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bPepSuppress
                Locate(BSideWaist, BArmDepth, (gdFSideseamLength - udtSetting.BeltWidth), BArmDepth)
        End Select

        ' The armhole is recomputed with the relocated arm depth so the curves end on the new side
        ' seam top.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        '** armhole upper portion
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        '** armhole lower portion
        DrawLowerBackArmhole(ArmscyeBottom, BArmDepth, LArmMid)

        ' The same arc and apex mark as on the back piece.
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        ' The side waist is reset to the hip position, replacing the waist-based value used for
        ' the relocation above.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength
        Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
        End Select

        ' Side seam and waist line of the side back.
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        '** draw a grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' Back empire waist: the centre-back-to-side span less the dart width.
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = (LINELENGTH(dpP0, BSideWaist) - dDartWidth)
        End If
        gdBWaistLength = BWaist

        '** Check for Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            ' PeplumBackWaistDarts receives only the two dart ends.
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
        End If

        If udtStyle.BeltedBack Then BeltBack()

        '**** Start doing peplum styles
        Select Case udtStyleText.PeplumStyle
            ' Straight, Split and Petal all draw the straight back peplum; Graduated has its own
            ' routine; other names draw none.
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        '**** Add text to the Back
        dpP0.X = -(gdBodyWidth - 1)
        ' Back and side back labels come first, then seam allowances when SeamAll is positive.
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, UBACK_LAYER)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, USBACK_LAYER)

        If udtSetting.SeamAll > 0 Then AddSeams(UBACK_LAYER, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(USBACK_LAYER, colUSBack, True)

        '** Separate the pieces on the Layout
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back moves by the layout offset and the back 3 further along X; only X changes,
        ' so Y keeps what GetSeparatePiecesBackOffset returned.
        SeparatePieces(USBACK_LAYER, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(UBACK_LAYER, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Builds the front and side front for the neckline princess line. The seam leaves the neckline
    ''' at gdpNeckBottom on the front and gdpNeckTop on the side front, then runs through the apex.
    ''' CalcUpperFrontDarts works out the shoulder and armhole points.
    ''' </summary>
    Friend Sub PeplumNecklinePrincessFront()
        '**  Summary: Draws Bodice and sleeve front for the Peplum Skirt Princess line.
        '**           Front darts are shapen as required

        Dim sPepStyle As String

        Try

            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            '** Get Bust Point
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle from the side bust dart is handed to DrawNecklineFront and
            ' CalcUpperFrontDarts.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            ' Dart ends are centred on the apex; for belted or ULength 2 or 3 they are replaced by
            ' Locate results.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            ' Measured before the levelling below, so it equals FWDart when the ends were not
            ' relocated.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            '** This is the side seam
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            '** Check Style and adjust the side waist point
            If udtStyle.WaistFit = FIT_FITTED_SHAPED Then FSideWaist.X = FArmDepth.X

            ' Here the neckline is drawn before the neck and shoulder points are copied, and a
            ' fitted shaped waist has already put the side waist under the arm depth.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, UFRONT_LAYER, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' CalcFrontShoulderPt gets the copied points, not the globals.
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            '** get armhole points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' CalcUpperFrontDarts receives the apex, the shoulder and armhole points and the dart
            ' angle; ShoulderRight and ShoulderLeft are not otherwise set in this routine, so they
            ' carry what that call leaves there.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            '** Draw the Front shoulder dart
            AddLineBP(FUDartPoint, gdpNeckBottom)

            '** Draw the side waist dart lines.
            AddLineBP(FUDartPoint, WaistRightDart)

            ' The front piece's seam runs straight from gdpNeckBottom to the apex and on to the
            ' inner dart end, with marks 2 from the apex on each leg.
            Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Centre front waist segment.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)


            ' Side front layer: shoulder line, armhole and rounded seam.
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSFront)

            '** This routine depending on the Front Shoulder Line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            '** draw armhole, depending on armhole type.
            Select Case udtStyle.ArmholeType
                ' Armhole type 3 draws the armhole in one call; every other type draws the upper
                ' and lower parts from the computed points.
                Case 3
                    '1) Front Shoulder and neck line are defined.
                    '2) re-define sideseaam point for selected ease.

                    DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

                Case Else
                    DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                    DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            End Select

            ' The side front's seam starts at gdpNeckTop and stops 2 short of the apex on each
            ' leg. An arc through a point 1.75 along the waist leg closes it.
            Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Recorded before the crop adjustment, so a cropped style stores the length to the
            ' uncropped side waist.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(WaistLeftDart, FSideWaist)

            ' Front empire waist: the centre-front-to-side span less the dart width.
            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FSideWaist.Y
                gdEmpireFWaistLength = (LINELENGTH(dpP0, FSideWaist) - dDartWidth)
            End If
            gdFWaistLength = FWaist
            '** draw a grainline
            dpP0.X = FArmDepth.X + 3
            ' Grainline 3 in from the arm depth to 3 past the waist level.
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            '** Do Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
            End If

            '**** Start doing peplum styles
            If udtStyle.BeltedFront Then BeltFront()

            ' Peplum by exact style name; unmatched names draw nothing.
            sPepStyle = udtStyleText.PeplumStyle
            Select Case sPepStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

            '** Text
            dpP0.X = ShoulderRight.X + 2
            ' Front piece gets the style text; the side front gets its plain name.
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, UFRONT_LAYER)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, USFRONT_LAYER)


            If udtSetting.SeamAll > 0 Then AddSeams(UFRONT_LAYER, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(USFRONT_LAYER, colUSFront, True)

            ' Only the side front layer is moved.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(USFRONT_LAYER, dpP0)

        Catch ex As Exception
            Dim sCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sCurrentMethod, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the back and side back for the neckline princess line. BUDartPoint connects to
    ''' gdpLeftBackDt on the back and to gdpRightBackDt on the side back. The side seam takes the
    ''' front side seam length.
    ''' </summary>
    Friend Sub PeplumNecklinePrincessBack()
        Dim bPepSuppress As Boolean = True

        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)


        Depth = udtMeas.Cf / 3 * 2
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Side waist at hip width less 0.75 from centre back. With no back torso darts it uses the
        ' waist width instead, which affects only the arm depth relocation, because the side waist
        ' is set again after the armhole.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        If udtStyle.NumBTorsoDarts = 0 Then BSideWaist.X = -(gdBodyWidth - BWaist)

        ' Dart ends are centred on the apex; belted or ULength 2 or 3 replace them with Locate
        ' results.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        ' Measured before any Y change, so it equals BWDart when the ends were left at Y = 0.
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)
        DrawNecklineBack(BackFinLength, UBACK_LAYER, colUBack)

        ' The layer is chosen again after DrawNecklineBack.
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        ' Back piece: apex to the left back dart point, and apex to the inner dart end.
        AddLineBP(BUDartPoint, gdpLeftBackDt)

        AddLineBP(BUDartPoint, WaistLeftDart)
        FilledCircleMarking(BUDartPoint)

        '**** add waistline left dart notch
        dpP0.X = WaistLeftDart.X - 0.25
        ' Notch at the inner dart end, its direction point 0.25 toward centre back.
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        ' Centre back waist segment.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        AddLineBP(dpP0, WaistLeftDart)
        '** Set the Layer for the SBack
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USBACK_LAYER)
        ' The shoulder points are copied only now, after the back piece is drawn.
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' The side back's seam runs from the apex to gdpRightBackDt.
        AddLineBP(BUDartPoint, gdpRightBackDt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        ' Ease marks 0.5 from each shoulder end, for the shaped four-dart front or a waist slip.
        If (udtStyle.FDartShape = 2 And udtStyle.FDarts = 4) Or giGarmentType = WAIST_SLIP Then
            Locate(BNeckPt, ShoulderPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
            Locate(ShoulderPt, BNeckPt, 0.5, P1)
            FilledEaseCircleMarking(P1)
        End If
        ' With bPepSuppress True the second case is the belted back, which takes BeltWidth back
        ' off the front length.
        Select Case udtStyle.BeltedBack
            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case bPepSuppress
                Locate(BSideWaist, BArmDepth, (gdFSideseamLength - udtSetting.BeltWidth), BArmDepth)
        End Select

        ' Armhole points are worked out from the relocated arm depth.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        '** Check Armhole style and Draw appropriated Armhole style.
        Select Case udtStyle.ArmholeType
            ' Type 3 draws the armhole in one call; other types draw the upper and lower parts.
            Case 3
                '**  Draws curved Armhole style.
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

            Case Else
                '** armhole upper portion
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

                '** armhole lower portion
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        '** add the rest of lower back waist
        AddLineBP(BUDartPoint, WaistRightDart)
        ' Apex mark on the side back, matching the one on the back.
        FilledCircleMarking(BUDartPoint)


        ' A fitted shaped waist puts the side waist under the arm depth, otherwise it returns to
        ' the hip-based position; either way Y is BackFinLength.
        If udtStyle.WaistFit = FIT_FITTED_SHAPED Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BackFinLength
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = BackFinLength
        End If

        ' Cropped styles also take the arm depth X.
        Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
        End Select

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        '** draw a grainline
        dpP0.X = BArmDepth.X - 2
        ' Grainline 2 from the arm depth toward centre back.
        dpP0.Y = BArmDepth.Y

        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' Back empire waist: the centre-back-to-side span less the dart width.
        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BSideWaist.Y
            gdEmpireBWaistLength = (LINELENGTH(dpP0, BSideWaist) - dDartWidth)
        End If
        gdBWaistLength = BWaist
        '** Check for Darts
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
        End If

        If udtStyle.BeltedBack Then BeltBack()

        '**** Start doing peplum styles
        Select Case udtStyleText.PeplumStyle
            ' Straight, Split and Petal share the straight back peplum; names not listed draw
            ' none.
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select
        '**** Add text to the Back
        dpP0.X = -(gdBodyWidth - 1)
        ' Back label 1 in from centre back at the Depth level.
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, UBACK_LAYER)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, USBACK_LAYER)

        If udtSetting.SeamAll > 0 Then AddSeams(UBACK_LAYER, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(USBACK_LAYER, colUSBack, True)

        '** Separate the pieces on the Layout
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back moves by the offset and the back 3 further along X; Y keeps the value
        ' GetSeparatePiecesBackOffset returned.
        SeparatePieces(USBACK_LAYER, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(UBACK_LAYER, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Builds three front pieces: the front, a centre panel between two waist darts 3 apart, and a
    ''' side front with the lower armhole and side seam. Shoulder and armhole points are swung about
    ''' the apex as in the shoulder princess front.
    ''' </summary>
    Friend Sub PeplumPrincessPanelFront()
        '**  Summary: Draws Bodice and sleeve front for the Peplum Skirt Princess line.
        '**           Front darts are shapen as required

        Dim sPepStyle As String

        Try
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            ' Half the hip-less-waist difference goes into each of the two darts: FHip 10 and
            ' FWaist 7 give (10 - 0.75 - 7) / 2 = 1.125.
            FWDart = (FHip - 0.75 - FWaist) / 2

            '** Bust Point is Calculated
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += BustAdj * 2

            Depth = udtMeas.Cf / 3 * 2
            ' First dart centred on the apex; belted or ULength 2 or 3 relocate its ends.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
            ' Width of the first dart only; the second is added below only when the ends are
            ' relocated.
            dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

            '** Check Style and adjust the side waist point
            If udtStyle.WaistFit = FIT_FITTED_SHAPED Then FSideWaist.X = FArmDepth.X


            ' The second dart sits 3 toward the side with the same width: with the apex at X = -4
            ' and FWDart 1.125, its ends are at -7.5625 and -6.4375.
            SideWaistLeftDart.X = FUDartPoint.X - 3 - (FWDart / 2)
            SideWaistLeftDart.Y = 0
            SideWaistRightDart.X = FUDartPoint.X - 3 + FWDart / 2
            SideWaistRightDart.Y = 0


            ' The second dart apex is 3 toward the side and UFDartLength plus 1 off the first
            ' apex's Y: a Y of 10 and a length of 3 give 6.
            SideFUDartPoint.X = FUDartPoint.X - 3
            SideFUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1

            ' The second dart's ends are relocated from its own apex and both widths are summed
            ' into dDartWidth.
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(SideWaistRightDart, SideFUDartPoint, FrontFinLength, SideWaistRightDart)
                Locate(SideWaistLeftDart, SideFUDartPoint, FrontFinLength, SideWaistLeftDart)
                dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)
            End If

            ' DrawNecklineFront gets the same side dart angle as the rotations.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, UFRONT_LAYER, colUFront)

            '** Get pattern info
            NeckPt.X = gdpFNeckPt.X
            ' Neck and shoulder are copied, the shoulder point adjusted and the armhole worked out
            ' before the rotations.
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' ShoulderRight is half the shoulder plus ShoulderDartPos from NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            '** rotate shoulder line to straighten over bust dart
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Rotation about the apex by SideDartAngle: ArmscyeTop's copy goes into ArmscyeBottom,
            ' and LArmMid and FArmDepth rotate in place.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop takes the rotated point so the upper and lower armhole arcs meet.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderPt and UarmMid rotate in place, and ShoulderRight's rotated copy becomes
            ' ShoulderLeft.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            '** start drawing the center part
            AddLineBP(NeckPt, ShoulderRight)
            ' Front piece: neck to ShoulderRight, then straight to the apex and the inner dart
            ' end, marked 2 from the apex on each leg.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Centre front waist segment.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(WaistRightDart, dpP0)

            ' Centre panel layer.
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USFRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSFront)


            ' The rotated shoulder segment and the upper armhole close the top of the panel.
            AddLineBP(ShoulderLeft, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            ' The panel's seam to the front stops 2 short of the apex on each leg and is joined by
            ' an arc through a point 1.75 along the waist leg.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            '** draw a grainline
            dpP0.X = WaistLeftDart.X - 0.5
            ' Grainline 0.5 toward the side from the panel's inner waist point.
            dpP0.Y = FArmDepth.Y

            dpP1.X = WaistLeftDart.X - 0.5
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' The panel's outer seam runs from the armhole junction to the second dart apex and
            ' the second dart's inner end; the waist line from there to the first dart closes the
            ' panel.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            AddLineBP(SideFUDartPoint, SideWaistRightDart)
            FilledRectangleMarking(ArmscyeBottom)
            FilledRectangleMarking(SideFUDartPoint)
            AddLineBP(SideWaistRightDart, WaistLeftDart)

            ' Panel waist width, used in the belted empire waist sum.
            LegLength = LINELENGTH(SideWaistRightDart, WaistLeftDart)

            ' Side front layer.
            gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, SBODICE_FRONT_LAYER)
            gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSSFront)

            ' The same seam from the armhole junction through the second apex, here ending at the
            ' second dart's outer end.
            AddLineBP(ArmscyeBottom, SideFUDartPoint)
            FilledRectangleMarking(SideFUDartPoint)

            AddLineBP(SideFUDartPoint, SideWaistLeftDart)

            ' Lower armhole from the rotated points.
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            ' The side waist comes from Locate with the rotated arm depth and is levelled with the
            ' second dart's outer end.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = SideWaistLeftDart.Y

            ' A belted front stores the seam length plus BeltWidth for the back routines.
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            ' WaistFit 1 or 3 draws the side seam. Fitted shaped moves the side waist onto the arm
            ' depth so the waist line runs straight there. Other values draw no separate side
            ' seam.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                AddLineBP(FArmDepth, FSideWaist)
            ElseIf udtStyle.WaistFit = FIT_FITTED_SHAPED Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            End If
            AddLineBP(SideWaistLeftDart, FSideWaist)


            ' Levelled after drawing so the peplum calls get the waist points at FrontFinLength;
            ' in the fitted case FSideWaist.X stays at the arm depth.
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength


            '** draw a grainline
            dpP0.X = SideWaistLeftDart.X - 1
            ' Grainline 1 toward the side from the second dart's outer end.
            dpP0.Y = FArmDepth.Y
            dpP1.X = SideWaistLeftDart.X - 1
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' Labels for the front, the centre panel and the side front, each on its own layer.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, UFRONT_LAYER)

            dpP0.X = SideWaistRightDart.X + 0.5
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front Center Panel"
            DrawText(dpP0, USFRONT_LAYER)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, SBODICE_FRONT_LAYER)

            If udtSetting.SeamAll > 0 Then AddSeams(UFRONT_LAYER, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(USFRONT_LAYER, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(SBODICE_FRONT_LAYER, colUSSFront, True)

            ' The belted empire waist is the sum of the three waist pieces: side front waist, the
            ' span from centre front to the first dart, and the panel width, e.g. 3 + 3.4 + 1.9 =
            ' 8.3.
            If udtStyle.BeltedFront Then gdEmpireFWaistLength = LINELENGTH(SideWaistLeftDart, FSideWaist) + Math.Abs(WaistRightDart.X) + LegLength


            ' gdFWaistLength stores the measured waist.
            gdFWaistLength = FWaist

            '** Separate the pieces on the Layout
            GetSeparatePiecesFrontOffset(dpP0)
            ' The centre panel moves by the offset and the side front 3 further; the front stays.
            SeparatePieces(USFRONT_LAYER, dpP0)
            dpP0.X = dpP0.X - 3
            SeparatePieces(SBODICE_FRONT_LAYER, dpP0)

            ' Here the belt and peplum come after the pieces are moved apart.
            If udtStyle.BeltedFront Then BeltFront()

            sPepStyle = udtStyleText.PeplumStyle
            ' Peplum by exact style name; unmatched names draw nothing.
            Select Case sPepStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

        Catch ex As Exception
            Dim sCurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(sCurrentMethod, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds three back pieces: the back, a centre panel between two waist darts 3 apart, and a
    ''' side back with the lower armhole and side seam. The upper seams use the back shoulder dart
    ''' points.
    ''' </summary>
    Friend Sub PeplumPrincessPanelBack()
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        ' Replaced further down by the two-dart width.
        BWDart = GetBackDartWidth(BWaist, BHip)

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Side waist at hip width less 0.75 from centre back.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        ' The neckline is drawn, then the layer is chosen again.
        DrawNecklineBack(BackFinLength, UBACK_LAYER, colUBack)

        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, UBACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUBack)


        ' Each of the two back darts takes half the hip-less-waist difference, e.g. (10 - 0.75 -
        ' 8) / 2 = 0.625.
        BWDart = (BHip - 0.75 - BWaist) / 2
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        ' Belted or ULength 2 or 3 relocate the first dart's ends.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If
        dDartWidth = LINELENGTH(WaistRightDart, WaistLeftDart)

        ' The second dart sits 3 from the first toward the side; its apex is UBDartLength off
        ' BUDartPoint's Y, without the extra 1 used on the front.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - (BWDart / 2)
        SideWaistLeftDart.Y = 0
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart / 2
        SideWaistRightDart.Y = 0

        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength

        ' Both dart widths are summed only when the ends are relocated.
        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(SideWaistRightDart, SideBUDartPoint, BackFinLength, SideWaistRightDart)
            Locate(SideWaistLeftDart, SideBUDartPoint, BackFinLength, SideWaistLeftDart)
            dDartWidth = dDartWidth + LINELENGTH(SideWaistRightDart, SideWaistLeftDart)
        End If

        ' Arm depth comes from the front side seam length, then X is reset to chest width from
        ' centre back.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' With a nonzero ShoulderLength setting, the shoulder point moves 0.25 in Y and is placed
        ' gdFShLth from the back neck point. Among these routines only PeplumArmscyePrincessFront
        ' assigns gdFShLth.
        If udtSetting.ShoulderLength <> 0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
            Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        End If


        ' The armhole is worked out from the shoulder point, then the back shoulder darts.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        CalcBackShoulderDarts()

        ' Back piece: neck to the left back dart point, the shoulder dart leg, and apex to the
        ' inner dart end.
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        ' Curve from the shoulder dart point to the apex through a point 0.25 off the apex; it is
        ' drawn on both sides of the seam.
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        ' Centre back waist segment.
        AddLineBP(WaistLeftDart, dpP0)

        '** Set the Layer for the SBack
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, USBACK_LAYER)
        ' Centre panel layer.
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSBack)

        ' Shoulder dart leg, outer shoulder and upper armhole.
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        FilledCircleMarking(BUDartPoint)

        '** draw a grainline
        dpP0.X = WaistRightDart.X + 1
        ' Grainline 1 toward the side from the first dart's outer end.
        dpP0.Y = BArmDepth.Y

        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' The panel's outer seam runs from ArmscyeTop through the second apex to the second dart's
        ' inner end, then the waist line goes back to the first dart.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(WaistRightDart, SideWaistLeftDart)

        ' Panel waist width for the belted sum.
        LegLength = LINELENGTH(WaistRightDart, SideWaistLeftDart)

        ' Side back layer.
        gActiveCAD.SetLayer(CAMEO_LAYER_SET_OBJECT, SBODICE_BACK_LAYER)
        gActiveCAD.SetColor(CAMEO_COLSET_OBJECT, colUSSBack)

        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)

        ' The lower armhole starts at ArmscyeTop, where the panel seam ends.
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        ' A fitted shaped waist moves the side waist X onto the arm depth and no separate side
        ' seam is drawn; otherwise the hip-based side seam is drawn.
        If udtStyle.WaistFit = FIT_FITTED_SHAPED Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = BackFinLength
            AddLineBP(BArmDepth, BSideWaist)
        End If
        AddLineBP(SideWaistRightDart, BSideWaist)

        '** draw a grainline
        dpP0.X = BArmDepth.X - 2
        ' Grainline 2 from the arm depth toward centre back, its start 2 less in Y than the arm
        ' depth.
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)
        ' Labels for the three back pieces.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, UBACK_LAYER)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        DrawText(dpP0, USBACK_LAYER)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, SBODICE_BACK_LAYER)

        ' Seam allowances on all three back layers when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(UBACK_LAYER, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(USBACK_LAYER, colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(SBODICE_BACK_LAYER, colUSSBack, True)

        ' The belted empire waist sums the side back waist, the span from centre back to the first
        ' dart (gdBodyWidth less |WaistLeftDart.X|, e.g. 20 - 17 = 3) and the panel width.
        If udtStyle.BeltedBack Then gdEmpireBWaistLength = LINELENGTH(SideWaistRightDart, BSideWaist) + (gdBodyWidth - Math.Abs(WaistLeftDart.X)) + LegLength
        gdBWaistLength = BWaist

        ' Belt first, then the peplum; only four names draw a back peplum.
        If udtStyle.BeltedBack Then BeltBack()

        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        ' The side back moves by the offset, kept in gdSideBackXOffset. The centre panel moves 3
        ' further along X, and the back another 3, kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(SBODICE_BACK_LAYER, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(USBACK_LAYER, dpP0)
        dpP0.X = dpP0.X - 3
        SeparatePieces(UBACK_LAYER, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
