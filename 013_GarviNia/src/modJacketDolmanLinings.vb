' Draws lining and facing pattern pieces for dolman- and kimono-sleeve jackets with a princess
' seam and a shoulder dart, as lines, arcs, markings and labels on numbered CAD layers. Each front
' routine works out measurements into the module fields, draws the front facing (layer 129) and
' front lining (layer 177), and then calls its matching back routine, which draws layers 178 and
' 139. The back routine reads gdFShLth and the waist dart points left by the front routine, so it
' must run after it; called on its own, it uses whatever those last held. The kimono pair differs
' from the dolman pair mainly in rotating the top wrist point, by 4 degrees on the front and 3
' degrees with the opposite sign on the back. Exceptions from a back routine surface in the
' calling front routine's Catch, because the back routines have no handler of their own.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.UI.CommonControls
Imports CADEngineCameo

Module modJacketDolmanLinings


    ''' <summary>
    ''' Set in the back routines to half the front shoulder length; this is how far along the back
    ''' shoulder the facing edge starts.
    ''' </summary>
    Private dFacingWidth As Double

    ''' <summary>
    ''' Three points of the back facing's curved edge: the start on the shoulder, a point 0.25 in
    ''' from the bottom, and the bottom itself.
    ''' </summary>
    Private FacingTopPt As Point2d
    Private FacingMidPt As Point2d
    Private FacingBotPt As Point2d

    ''' <summary>
    ''' Filled by GetSkirtFinLength on every entry; only FrontFinLength is read directly here, as
    ''' the lower end of the front grainline.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BArmDepth As Point2d
    Private FLDartPoint As Point2d
    Private BustAdj As Double
    Private SideDartAngle As Double
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private TopWristPt As Point2d
    Private BottomWristPt As Point2d
    Private FWDart As Double
    Private BHip As Double
    Private FArmDepth As Point2d
    Private BChest As Double
    ''' <summary>
    ''' Scratch points reused for waist lines, grainline ends, label positions and separation
    ''' offsets, so each use sets both coordinates first.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dAngle As Double 'elevation angle for sleeve
    Private FChest As Double
    Private Depth As Double
    Private FHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private LegLength As Double
    Private FSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused by the dart, underarm and waist steps; every block relocates them
    ''' before reading, so values never carry across blocks.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FUDartPoint As Point2d

    ''' <summary>
    ''' Draws the front facing and front lining for the dolman sleeve, then chains to
    ''' LiningDolmanBack, so a single call produces all four pieces.
    ''' </summary>
    Friend Sub LiningDolmanShoulderPrincessFront()

        'Dolman with Lining
        'Facing with Lining
        'Princess Seam
        'Shoulder Dart
        'Front of Garment

        Try

            ' Everything drawn until the layer switch further down (neckline to shoulder dart,
            ' dart leg to waist, centre waist line) goes on layer 129.
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Refreshes the fin lengths and the bust adjustment before anything below reads them;
            ' both feed LiningNecklines.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Quarter of chest plus ease, e.g. (36 + 4) / 4 = 10, so the front armhole depth point
            ' sits 10 units left of X = 0.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Two thirds of Cf, e.g. Cf 15 gives Depth 10; with Armdrop 1 the arm depth point
            ' lands at Y = 10 - 2 - 1 = 7.
            Depth = (udtMeas.Cf / 3) * 2

            ' Only SideTop and SideBottom carry forward from this call, into the dart angle handed
            ' to LiningNecklines; FArmDepth and FSideWaist are set again just below.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' Side waist at X = -(FHip - 0.75) on the waist line Y = 0; with the hip quarter at 10
            ' it sits at -9.25.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            'Toggle left / right waist dart point location
            FWDart = (FHip - 0.75 - FWaist) / 2
            ' FWDart is half the excess of the reduced hip over the waist, and each dart leg sits
            ' half of that either side of the apex X. Example: FHip 10, FWaist 7 gives (10 - 0.75
            ' - 7) / 2 = 1.125, so legs at ±0.5625.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            'Blouse Garment
            WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
            ' Both dart legs drop by Blousing below Y = 0; these lowered points are what the back
            ' routine later adjusts again and what the skirt routines receive.
            WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

            ' The front neck and shoulder points are taken from gdpFNeckPt and gdpFShldPt after
            ' this call, so it has to come before the copies below.
            LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Stored in a global rather than a local because the back routine sizes its shoulder,
            ' facing and sleeve from this front length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Top of Sleeve
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth), TopWristPt)

            'Bottom of Sleeve
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' The first Locate gives a point SleeveHemCir / 2 from the wrist back toward the neck;
            ' LinePt then places BottomWristPt at that same distance using -gdRAngle, while the
            ' back uses +gdRAngle so the two wrist edges mirror.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            'Shoulder Dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The dart leg sits at half the shoulder plus ShoulderDartPos from the neck, e.g.
            ' shoulder 5 and offset 0.5 give 3.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Both dart legs start at one shoulder point; the facing takes the neck-side part of
            ' the shoulder and the lining the outer part.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            'Right Side
            AddLineBP(NeckPt, ShoulderRight)
            ' The facing keeps a sharp dart apex: shoulder leg straight down to FUDartPoint and
            ' straight on to the right waist dart point.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Notches 2 units from the apex on each leg; the lining marks the same distances
            ' below, so the two pieces can be matched.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' For garment type 3 without ULength 4, and for type 5 only with ULength 1, no skirt
            ' is added, so the facing is closed along the waist to X = 0.
            Select Case giGarmentType
                Case 3
                    If udtStyle.ULength <> 4 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select

            'Left Side
            gActiveCAD.SetLayer(-1, 177)
            ' From here on, lines go to layer 177, the front lining.
            gActiveCAD.SetColor(-1, colFacingSideFront)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' On the lining the apex is rounded: the arc runs from 2 up the shoulder leg through
            ' 1.75 down the waist leg to 2 down the waist leg, cutting off the point the facing
            ' keeps.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The shoulder runs on to the wrist in one straight line, which is the dolman sleeve's
            ' top edge; the shoulder point is notched so front and back can be matched there.
            AddLineBP(ShoulderLeft, ShoulderPt)
            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' KimonoStyle 1 gives a curved underarm, 2 a sharp corner with a marking; any other
            ' value draws no underarm or side seam at all.
            Select Case udtStyle.KimonoStyle

                Case 1
                    ' With side seam length L, P0 is L/2 down the side seam and P1 is L/2 along
                    ' the underarm toward the wrist; their midpoint is pulled halfway back toward
                    ' the arm depth point so the arc bows into the corner.
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)

                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)
                    ' WaistFit 2 gives the side waist the arm depth's X, turning the side seam
                    ' vertical; this also changes the length measured into gdFSideseamLength
                    ' below.
                    If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0) 'Under Arm
                    FilledCircleMarking(P1)

                Case 2
                    AddLineBP(BottomWristPt, FArmDepth)
                    If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, FArmDepth)
                    ' P0 and P1 sit 3 units from the corner along each edge, and their midpoint
                    ' gives the direction of the corner's bisector.
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)

                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    ' P0 is reused here: it ends up 3 units further from P2 than the arm depth
                    ' point is, on the line through them, and the marking runs from the corner to
                    ' it.
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)

            End Select

            ' Grainline runs 3 units inside the arm depth point, from armhole depth down to 2 past
            ' the front fin length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            ' Global side seam length for other routines; it is taken after the WaistFit
            ' adjustment, so it matches the drawn seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            SheathFrontLiningWaistDarts()

            'Add Skirt Bottom
            Select Case giGarmentType
                ' ULength 4 on type 3 and every type other than 3 and 5 hand the dart and side
                ' points to the skirt routine; the short cases only close the lining waist.
                Case 3
                    Select Case udtStyle.ULength
                        Case 4
                            DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case 5
                    If udtStyle.ULength = 1 Then AddLineBP(WaistLeftDart, FSideWaist)
                Case Else
                    DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            'Add text to indicate Layer/Color designation 
            dpP0.X = ShoulderRight.X + 2
            ' Labels sit 2 units off the piece; each is drawn with gsPieceName set just before, so
            ' that global must be assigned first.
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            DrawStyleText(dpP0, 129)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            ' Seam allowances are added per layer and only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

            ' Only the lining layer is moved away; the facing stays where it was drawn.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ' Runs the back with module fields and gdFShLth still holding the front's values,
            ' which the back relies on.
            LiningDolmanBack()

        Catch ex As Exception

            ' Reports the failing routine by its reflected name; errors from LiningDolmanBack also
            ' land here since it has no handler.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the back facing (layer 178) and back lining (layer 139) for the dolman sleeve,
    ''' matching shoulder and sleeve lengths to the front values left in gdFShLth.
    ''' </summary>
    Friend Sub LiningDolmanBack()

        Dim dpW0 As Point2d
        Dim dpW1 As Point2d
        Dim dpW2 As Point2d
        Dim dpW3 As Point2d
        Dim dWristLength As Double

        ' Measurements are recomputed so the back has BChest, BHip and Depth even though the front
        ' already set most of them.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        ' The back is laid out leftward from X = -gdBodyWidth. Example: gdBodyWidth 20 and BHip 10
        ' put the side waist at -(20 - 9.25) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

        'Top of Sleeve
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth), TopWristPt)

        'Shoulder Point
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'Facing
        dFacingWidth = gdFShLth / 2

        ' The neck-to-facing line and the first copy of the facing curve go on layer 178.
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' With a front shoulder of 5, the facing edge meets the shoulder 2.5 from the neck.
        Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(NeckPt, FacingTopPt)

        FacingBotPt.X = -gdBodyWidth
        ' Bottom of the facing curve: at X = -gdBodyWidth, Cb less the back neck depth less the
        ' facing width up from the waist line.
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        ' Shifting the middle point 0.25 in from the bottom point lets the arc end nearly square
        ' at X = -gdBodyWidth.
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' The same arc is drawn again on layer 139 so facing and lining share one edge; the lining
        ' then continues straight from the facing to the wrist.
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        AddLineBP(FacingTopPt, TopWristPt)

        'Top of Sleeve
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        ' ShoulderPt was first cut to the front shoulder length along the back shoulder, and here
        ' it is relocated along the neck-to-wrist line at that length, so the notch matches the
        ' front.
        FilledRectangleMarking(ShoulderPt)

        'Bottom of Sleeve
        'Fill in bottom of sleeve
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' +gdRAngle here against -gdRAngle on the front, so the back wrist edge turns the other
        ' way.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        ' Same underarm choices as the front, measured from the back arm depth and side waist.
        Select Case udtStyle.KimonoStyle

            Case 1

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)

            Case 2

                AddLineBP(BottomWristPt, BArmDepth)
                If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)

        End Select

        ' Wrist length sets the placket position: with 10, dpW0 is 2.5 up from the bottom, dpW2
        ' 2.0, dpW1 and dpW3 1 and 1.5 beyond dpW0.
        dWristLength = LINELENGTH(TopWristPt, BottomWristPt)

        Locate(BottomWristPt, TopWristPt, dWristLength / 4, dpW0)
        Locate(BottomWristPt, TopWristPt, (dWristLength / 4) - 1 / 2, dpW2)
        Locate(dpW0, TopWristPt, 1, dpW1)
        Locate(dpW0, TopWristPt, 1.5, dpW3)

        ' The placket text chooses the wrist markings; only when it matches neither known value
        ' does the cuff number decide.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim dDist As Double
                dDist = 4.5

                ' A single 4.5-long leg from dpW0, built at gdRAngle off the wrist line.
                Locate(dpW0, TopWristPt, dDist, dpW1)
                LinePt(dpW0, dpW1, dDist, gdRAngle, dpW1)
                DrawDartLeg(dpW0, dpW1)
            Case "Bias Bound"
                Locate(dpW0, TopWristPt, 3, dpW1)
                LinePt(dpW0, dpW1, 3, gdRAngle, dpW1)

                ' Two legs from a 3-long slit end to points 1/8 either side of dpW0 (the negative
                ' distance gives the other side), plus the centre leg.
                Locate(dpW0, BottomWristPt, 1 / 8, dpW2)
                DrawDartLeg(dpW1, dpW2)
                FilledEaseCircleMarking(dpW2)
                Locate(dpW0, BottomWristPt, -1 / 8, dpW2)
                DrawDartLeg(dpW1, dpW2)
                DrawDartLeg(dpW0, dpW1)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    ' A cuff value of 0 or below draws nothing at the wrist.
                    Select Case udtStyle.SleeveCuff
                        ' These cuff numbers deliberately fall through with no wrist marking.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case 2
                            Locate(dpW0, TopWristPt, 3, dpW1)
                            LinePt(dpW0, dpW1, 3, gdRAngle, dpW1)

                            Locate(dpW0, BottomWristPt, 1 / 8, dpW2)
                            DrawDartLeg(dpW1, dpW2)
                            FilledEaseCircleMarking(dpW2)
                            Locate(dpW0, BottomWristPt, -1 / 8, dpW2)
                            DrawDartLeg(dpW1, dpW2)
                            DrawDartLeg(dpW0, dpW1)
                        ' Any other positive cuff gets four ease markings at the points worked out
                        ' above.
                        Case Else
                            FilledEaseCircleMarking(dpW0)
                            EaseCircleMarking(dpW1)
                            EaseRectangleMarking(dpW2)
                            EaseRectangleMarking(dpW3)
                    End Select
                End If
        End Select

        ' Back waist darts are drawn only when the style asks for at least one; the front always
        ' draws its darts.
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackLiningWaistDarts()

        'Add Skirt Bottom
        Select Case giGarmentType

            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        DrawLiningBackSkirt(BSideWaist, BHip)
                    Case Else
                        ' The closed waist runs from X = -gdBodyWidth across to the side waist at
                        ' Y = 0.
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawLiningBackSkirt(BSideWaist, BHip)
        End Select

        ' Seams go on both back layers under the same SeamAll condition as the front.
        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

        ' Label positions: the layer 178 piece is labelled 2 above the facing bottom, the layer
        ' 139 piece 2 above Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 178)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)


        ' Back pieces move left by twice the sleeve length plus 6, e.g. sleeve 23 gives -58, clear
        ' of the front.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        ' Layer 178 moves 5 units higher than layer 139 so the two back pieces do not overlap.
        dpP0.Y = 0 + 5
        SeparatePieces(178, dpP0)


    End Sub

    ''' <summary>
    ''' Same steps as LiningDolmanShoulderPrincessFront, except the top wrist point is rotated 4
    ''' degrees before the wrist edge is built, and it chains to LiningKimonoBack.
    ''' </summary>
    Friend Sub LiningKimonoShoulderPrincessFront()

        'Kimono with Lining
        'Facing with Lining
        'Princess Seam
        'Shoulder Dart
        'Front of Garment

        Try

            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            'Toggle left / right waist dart point location
            FWDart = (FHip - 0.75 - FWaist) / 2
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            'Blouse Garment
            WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
            WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

            LiningNecklines(SideDartAngle, FrontFinLength, BackFinLength, BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Top of Sleeve

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth), TopWristPt)

            ' The wrist point is first placed on the shoulder line, then LinePt rebuilds it at the
            ' same distance from the neck at -4 degrees, dropping the sleeve below the shoulder
            ' line.
            dAngle = DEG2RAD(4)
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + (gdFShLth), -dAngle, TopWristPt)

            'Bottom of Sleeve
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

            ' Built from the rotated top wrist point, so the wrist edge follows the tilted sleeve.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            'Shoulder Dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            'Right Side
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            Select Case giGarmentType
                Case 3
                    If udtStyle.ULength <> 4 Then

                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
                Case 5
                    If udtStyle.ULength = 1 Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select

            'Left Side
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            ' The lining's rounded dart apex uses the same 2 and 1.75 distances as the dolman, so
            ' notches line up with the facing.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, ShoulderPt)
            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)

            Select Case udtStyle.KimonoStyle

                Case 1

                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)

                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)
                    If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)

                Case 2

                    AddLineBP(BottomWristPt, FArmDepth)
                    If udtStyle.WaistFit = 2 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)

                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            ' Taken after any WaistFit change, as in the dolman front.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            SheathFrontLiningWaistDarts()

            'Add Skirt Bottom
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.ULength
                        Case 4
                            DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case 5
                    If udtStyle.ULength = 1 Then AddLineBP(WaistLeftDart, FSideWaist)
                Case Else
                    DrawLiningPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            'Add text to indicate Layer/Color designation 

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            DrawStyleText(dpP0, 129)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)


            If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ' Must follow the front drawing because LiningKimonoBack reads gdFShLth and the dart
            ' points set above.
            LiningKimonoBack()

        Catch ex As Exception

            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back pieces for the kimono sleeve; identical to LiningDolmanBack apart from the 3-degree
    ''' rotation of the top wrist point.
    ''' </summary>
    Friend Sub LiningKimonoBack()

        Dim dpW0 As Point2d
        Dim dpW1 As Point2d
        Dim dpW2 As Point2d
        Dim dpW3 As Point2d
        Dim dWristLength As Double

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth), TopWristPt)

        'Rotate distance to compensate for PICTURE when it is created 
        dAngle = DEG2RAD(3)
        ' Rotated by +3 degrees against the front's -4, applied to a point already on the back
        ' shoulder line.
        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + (gdFShLth), dAngle, TopWristPt)

        ' Cut to the front shoulder length so the facing width and notch match the front, whatever
        ' the back shoulder length is.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'Facing
        dFacingWidth = gdFShLth / 2

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(NeckPt, FacingTopPt)

        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        AddLineBP(FacingTopPt, TopWristPt)

        'Top of Sleeve
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        ' Notch is measured along the rotated neck-to-wrist line, so unlike the dolman it no
        ' longer sits on the original shoulder line.
        FilledRectangleMarking(ShoulderPt)

        'Bottom of Sleeve
        'Fill in bottom of sleeve
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' The wrist edge starts from the rotated top point, with +gdRAngle as on the dolman back.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        Select Case udtStyle.KimonoStyle

            Case 1

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)

            Case 2

                AddLineBP(BottomWristPt, BArmDepth)
                If udtStyle.WaistFit = 2 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, BArmDepth)

                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)

                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)

        End Select

        ' Placket markings use the same quarter-length positions as the dolman back, along this
        ' tilted wrist edge.
        dWristLength = LINELENGTH(TopWristPt, BottomWristPt)

        Locate(BottomWristPt, TopWristPt, dWristLength / 4, dpW0)
        Locate(BottomWristPt, TopWristPt, (dWristLength / 4) - 1 / 2, dpW2)
        Locate(dpW0, TopWristPt, 1, dpW1)
        Locate(dpW0, TopWristPt, 1.5, dpW3)

        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim dDist As Double
                dDist = 4.5

                Locate(dpW0, TopWristPt, dDist, dpW1)
                LinePt(dpW0, dpW1, dDist, gdRAngle, dpW1)
                DrawDartLeg(dpW0, dpW1)
            Case "Bias Bound"
                Locate(dpW0, TopWristPt, 3, dpW1)
                LinePt(dpW0, dpW1, 3, gdRAngle, dpW1)

                Locate(dpW0, BottomWristPt, 1 / 8, dpW2)
                DrawDartLeg(dpW1, dpW2)
                FilledEaseCircleMarking(dpW2)
                Locate(dpW0, BottomWristPt, -1 / 8, dpW2)
                DrawDartLeg(dpW1, dpW2)
                DrawDartLeg(dpW0, dpW1)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' These cuff numbers draw no wrist marking, as in the dolman back.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case 2
                            Locate(dpW0, TopWristPt, 3, dpW1)
                            LinePt(dpW0, dpW1, 3, gdRAngle, dpW1)

                            Locate(dpW0, BottomWristPt, 1 / 8, dpW2)
                            DrawDartLeg(dpW1, dpW2)
                            FilledEaseCircleMarking(dpW2)
                            Locate(dpW0, BottomWristPt, -1 / 8, dpW2)
                            DrawDartLeg(dpW1, dpW2)
                            DrawDartLeg(dpW0, dpW1)
                        Case Else
                            FilledEaseCircleMarking(dpW0)
                            EaseCircleMarking(dpW1)
                            EaseRectangleMarking(dpW2)
                            EaseRectangleMarking(dpW3)
                    End Select
                End If
        End Select

        ' Skipped entirely when the style has no back torso darts.
        If udtStyle.NumBTorsoDarts > 0 Then SheathBackLiningWaistDarts()

        'Add Skirt Bottom
        Select Case giGarmentType

            Case 3
                Select Case udtStyle.ULength
                    Case 4
                        DrawLiningBackSkirt(BSideWaist, BHip)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, BSideWaist)
                End If
            Case Else
                DrawLiningBackSkirt(BSideWaist, BHip)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 178)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        ' Same separation offsets as the dolman back, so both back styles land in the same place.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        ' Layer 178 again goes 5 units above layer 139.
        dpP0.Y = 0 + 5
        SeparatePieces(178, dpP0)



    End Sub

End Module
