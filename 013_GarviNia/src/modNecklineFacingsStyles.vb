' Draws the neckline and bodice facing pattern pieces for sheath, wrap, criss-cross, halter,
' sundress, tie, off-shoulder, strapless, strapped, stitched-pleat and sari styles. Each sub reads
' measurements through GetChest, GetWaist, GetHip and the udtMeas, udtSetting and udtStyle
' records, builds key points, then adds lines, arcs, markings, labels and seam allowances onto CAD
' layers. Most front subs end by calling the matching back sub, which draws the back piece and
' shifts it sideways with SeparatePieces so pieces do not overlap. All intermediate points live in
' module fields and shared globals such as gdFSideseamLength, so a sub can read values that an
' earlier sub left behind. Front pieces use X = 0 as their centre line, back pieces use X =
' -gdBodyWidth, and the side-waist points sit at Y = 0.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module modNecklineFacingsStyles
    ''' <summary>
    ''' Status argument for FindArcInt in SheathMockWrapFrontFacing. SariStraplessFrontFacing
    ''' declares a local of the same name, so its FindArcInt call does not touch this field.
    ''' </summary>
    Dim lReturnVal As Long = 0
    ''' <summary>
    ''' Every sub in the module reads and overwrites these fields. A sub that does not set one (for
    ''' example BustAdj, HemAllowance, BExtension, SideDartAngle, TopNt) sees whatever the last sub
    ''' left in it, or the type's default of zero if nothing has set it yet.
    ''' </summary>
    Dim FLDartPoint As Point2d
    Dim RFSideWaist As Point2d
    Dim CfHem As Point2d
    ''' <summary>
    ''' Filled by StraplessSheathFacingFront as the depth of the side front facing along the side
    ''' seam. The strapless back subs receive it as a parameter of the same name, which hides this
    ''' field inside them.
    ''' </summary>
    Dim dFacingWidth As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim ContourDist As Double
    Dim RDartPt As Point2d
    Dim LDartPt As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d
    Dim FWDart As Double
    Dim MidShlth As Point2d
    Dim TopNt As Point2d
    Dim BotNt As Point2d
    Dim BLDartPoint As Point2d
    Dim XOffset As Double
    ''' <summary>
    ''' Side seam length from the swung FArmDepth to FSideWaist, measured in
    ''' StraplessSheathFacingFront. It is passed to the strapless back subs so the back side seam is
    ''' laid out with the same length.
    ''' </summary>
    Dim FSideLength As Double
    Dim CfNeckPt As Point2d
    Dim CenterContourAngle As Double
    Dim TopLDart As Point2d
    Dim TopRDart As Point2d
    Dim TopBod As Point2d
    Dim RContour As Point2d
    Dim LContour As Point2d
    Dim BLContour As Point2d
    Dim BRContour As Point2d
    Dim CTContour As Point2d
    Dim CBContour As Point2d
    Dim BArmDepth As Point2d
    Dim BUDartPoint As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim UArmMid As Point2d
    Dim LArmMid As Point2d
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim SideDartAngle As Double
    Dim BackFinLength As Double
    Dim BWDart As Double
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused by nearly every drawing step. Each value is valid only until the next
    ''' assignment, so reading one after an intervening call or branch gives whatever that step last
    ''' put there.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FChest As Double
    Dim BChest As Double
    ''' <summary>
    ''' Usually set to udtMeas.Cf / 3 * 2, which is two thirds of Cf, e.g. Cf 15 gives 10. The
    ''' strapped subs use udtMeas.Cb / 2 instead.
    ''' </summary>
    Dim Depth As Double
    Dim FWaist As Double
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    ''' <summary>
    ''' Receives intersection results from FindInt and FindArcInt. It is reused for different
    ''' intersections within a single sub.
    ''' </summary>
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim iLayerNum As Integer
    Dim FrontFinLength As Double
    Dim colLayerColor As System.Drawing.Color
    Dim FHip As Double
    Dim BHip As Double
    Dim FArmDepth As Point2d
    ''' <summary>
    ''' Filled only by subs that call BustCupAdjustment. Subs that skip that call pass the stale
    ''' value on to CalcNeckShoulderPoints and related helpers.
    ''' </summary>
    Dim BustAdj As Double
    Dim BWaist As Double
    ''' <summary>
    ''' Set from udtSetting.SeamAll or from GetHemAllowance by some subs.
    ''' SheathOffShoulderFacingFront reads it without setting it, so it draws its hem seam with the
    ''' value left here.
    ''' </summary>
    Dim HemAllowance As Double
    Dim FExtension As Double
    Dim BExtension As Double      'CF Extension, CB Extension
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim RMidSidePt As Point2d
    Dim LNeckPt As Point2d

#Region "Necklines with Front Openings"

    ''' <summary>
    ''' Builds one facing that crosses the centre line. It draws the left half from NeckPt through
    ''' CfNeckPt to Int1, mirrors the points in X, draws the right half to the same Int1, then
    ''' closes both halves with inner curves meeting at P2. BustAdj is not set here, so
    ''' CalcNeckShoulderPoints gets the module's current value. FArmDepth and FSideWaist come from
    ''' the globals gdpFArmDepth and gdpFSideWaist with X negated, so they reflect whatever earlier
    ''' drafting left in those globals.
    ''' </summary>
    Friend Sub SheathMockWrapFrontFacing()

        'Draws the Front Facing for the Sheath Mock Wrap Top
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            giFBodySide = FRONT_SIDE

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' The neck and shoulder coordinates are copied field by field. Negating NeckPt.X
            ' further down therefore leaves gdpFNeckPt itself unchanged.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            LNeckPt.X = NeckPt.X
            LNeckPt.Y = NeckPt.Y
            ' CfNeckPt starts 0.25 along the neck-to-shoulder line. It is then re-derived by
            ' LinePt from NeckPt using gdRAngle, and serves as the middle point of the neckline
            ' arc.
            Locate(NeckPt, ShoulderPt, 0.25, CfNeckPt)
            LinePt(NeckPt, CfNeckPt, 0.25, gdRAngle, CfNeckPt)
            FArmDepth.X = -gdpFArmDepth.X
            FArmDepth.Y = gdpFArmDepth.Y
            FSideWaist.X = -gdpFSideWaist.X
            FSideWaist.Y = gdpFSideWaist.Y

            ' RelaxedBody pairs FArmDepth with a point straight below it at Y = 0 instead of the
            ' real side waist. This keeps RMidSidePt on the vertical through FArmDepth. Any other
            ' fit uses the sloped FSideWaist-to-FArmDepth side line.
            Select Case udtStyle.WaistFit
                Case eWaistFit.RelaxedBody
                    dpP0.X = FArmDepth.X
                    dpP0.Y = 0
                    LocateMid(dpP0, FArmDepth, RMidSidePt)
                Case Else
                    LocateMid(FSideWaist, FArmDepth, RMidSidePt)
            End Select

            ' dpP1 and dpP2 span the segment X = 0 from Y = 20 down to Y = -20. FindArcInt is
            ' given that segment together with LNeckPt, CfNeckPt and RMidSidePt. Its result Int1
            ' becomes the shared end of both neckline arcs, so the two halves meet on the centre
            ' line.
            dpP1.X = 0
            dpP1.Y = 20
            dpP2.X = 0
            dpP2.Y = -20
            FindArcInt(dpP1, dpP2, LNeckPt, CfNeckPt, RMidSidePt, Int1, dpP0, lReturnVal)
            ' LegLength keeps the length of the neck-to-Int1 arc in a module field. Later lines in
            ' this sub do not reuse it before BackNecklineFacings runs.
            LegLength = LENGTHOFARC(LNeckPt, CfNeckPt, Int1)

            'Front Neckline
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, P0)
            ' P0 is FacingWidth along the shoulder from NeckPt. This gives the shoulder edge of
            ' the facing on the first side.
            AddLineBP(NeckPt, P0)
            AddArcBP(NeckPt, CfNeckPt, Int1)
            ' Negating X mirrors CfNeckPt and NeckPt across the centre line, so the second
            ' neckline arc is the mirror of the first. These fields stay mirrored afterwards, and
            ' BackNecklineFacings runs with them that way.
            CfNeckPt.X = -CfNeckPt.X
            NeckPt.X = -NeckPt.X
            P1.X = -P0.X
            P1.Y = P0.Y
            AddLineBP(NeckPt, P1)
            AddArcBP(NeckPt, CfNeckPt, Int1)
            ' P2 lies FacingWidth below Int1 on the centre line, making the facing FacingWidth
            ' deep at the centre. For example, Int1.Y 12 and FacingWidth 2.5 give P2.Y 9.5.
            P2.X = Int1.X
            P2.Y = Int1.Y - udtSetting.FacingWidth
            ' The inner curves use control points offset +0.1 in X for P0 and -0.1 for its mirror
            ' P1, and 0.25 down for both. The two inner edges are therefore mirror images ending
            ' at the same P2.
            dpP0.X = P0.X + 0.1
            dpP0.Y = P0.Y - 0.25
            AddArcBP(P0, dpP0, P2)
            dpP0.X = P1.X - 0.1
            dpP0.Y = P1.Y - 0.25
            AddArcBP(P1, dpP0, P2)

            ' The label sits 0.5 to one side of and 0.25 above Int1, just above the centre join.
            dpP0.X = Int1.X - 0.5
            dpP0.Y = Int1.Y + 0.25
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            ' Seam allowances are only added when SeamAll is positive. A zero or negative setting
            ' leaves the piece without them.
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

            ' The back facing is drawn only after the front succeeds. An exception above jumps to
            ' the Catch and skips it.
            BackNecklineFacings()

        Catch ex As Exception

            ' Any exception in the drawing steps is reported through GeneralError with this
            ' method's name, and the rest of the sub is skipped.
            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws a wrap facing whose neckline arc runs from the neck point across the centre to
    ''' RFSideWaist on the opposite side. The inner edge is offset by FacingWidth, with a hem edge
    ''' chosen by HemShape, and the back facing is drawn afterwards.
    ''' </summary>
    Friend Sub SheathWrapDressFacingFront()
        'Draws the Sheath/Wrap Dress Facing Front
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' FinLength is stored negated, so the hem lies below the waist level Y = 0.
            FrontFinLength = -udtSetting.FinLength

            'FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            ' Together with the line above and the next line, Depth ends as udtMeas.Cb / 2 - 0.625
            ' whatever Cf is: Depth = 2Cf/3, Dart = Depth + 1 - Cb/2, then Depth minus (Dart -
            ' 0.375). For example, Cf 15 and Cb 16 give 10, then 3, then 7.375.
            Dim Dart As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (Dart - 0.375)
            SideDartAngle = 0
            ' dpP0 is the chest point at the reduced Depth and dpP1 is the hip point at hem level.
            ' FArmDepth is taken Armdrop along that side line, then raised 0.5.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            ' FSideWaist sits FHip - 0.75 from the centre line on the negative side. RFSideWaist,
            ' set below, is its mirror moved 1 closer to the centre; FHip 10 gives -9.25 and 8.25.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0
            ' The global side seam length recorded here is read by other drafting code, such as
            ' the back subs that lay out BArmDepth with it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The shoulder end is raised 0.25 only when ShoulderLength is positive. The Locate
            ' call then shifts it by -ShoulderLength along the neck-to-shoulder line, and gdFShLth
            ' stores the resulting length before the facing trims it.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' ArmscyeTop.Y is halfway between the shoulder height and FArmDepth.Y, plus
            ' FChestLevel. Shoulder 16 and FArmDepth 8 give 12 + FChestLevel.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            ' Order matters here. NeckPt first moves NeckWidth toward ShoulderPt, and ShoulderPt
            ' is then re-placed FacingWidth from that moved NeckPt, so the facing's shoulder edge
            ' is measured from the widened neck.
            Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, NeckPt)
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            RFSideWaist.X = -FSideWaist.X - 1
            RFSideWaist.Y = FSideWaist.Y
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            ' The control point sits at X = 1 + FNeckWidth and Y = Cf/2 + FNeckHeight. The arc
            ' therefore bends across the centre line on its way from NeckPt to RFSideWaist.
            dpP0.X = 1 + udtSetting.FNeckWidth
            dpP0.Y = udtMeas.Cf / 2 + udtSetting.FNeckHeight
            AddArcBP(NeckPt, dpP0, RFSideWaist)
            ' P0 is FacingWidth along the neckline arc from RFSideWaist, then pushed FacingWidth
            ' off it with -gdRAngle. P1 is derived the same way from the shoulder end, and the arc
            ' P0, P1, ShoulderPt forms the facing's inner edge.
            LocatePtArc(RFSideWaist, dpP0, NeckPt, udtSetting.FacingWidth, P0)
            LinePt(P0, RFSideWaist, udtSetting.FacingWidth, -gdRAngle, P0)
            LinePt(ShoulderPt, NeckPt, udtSetting.FacingWidth, -gdRAngle, P1)
            AddArcBP(P0, P1, ShoulderPt)
            ' A vertical edge drops from P0 to hem level at FrontFinLength.
            dpP0.X = P0.X
            dpP0.Y = CfHem.Y
            AddLineBP(P0, dpP0)
            CfHem.X = RFSideWaist.X
            CfHem.Y = FrontFinLength
            ' For CurvedFront, a hem shorter than half KneeDepth bends through (-2.75, hem); a
            ' longer one bends through a point 0.25 below RFSideWaist. FinLength 10 with KneeDepth
            ' 24 takes the first branch. Both branches end at (-3, hem).
            Select Case udtStyle.HemShape
                Case eHemShape.CurvedFront
                    If Math.Abs(FrontFinLength) < (udtSetting.KneeDepth / 2) Then
                        P0.X = -2.75
                        P0.Y = FrontFinLength
                    Else
                        P0.X = RFSideWaist.X
                        P0.Y = RFSideWaist.Y - 0.25
                    End If
                    P1.X = -3
                    P1.Y = FrontFinLength
                    AddArcBP(RFSideWaist, P0, P1)
                Case Else
                    AddLineBP(RFSideWaist, CfHem)
                    ' In this branch P0 still holds the inner-edge point from the arc step, so the
                    ' hem line starts directly under it. In the CurvedFront branch P0 is
                    ' overwritten, which also moves the label placed from P0 below.
                    dpP0.X = P0.X
                    dpP0.Y = CfHem.Y
                    AddLineBP(dpP0, CfHem)
            End Select

            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

            dpP0.X = P0.X + 0.5
            dpP0.Y = P0.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            ' The back facing is drawn after the front's seams and label, reusing the module
            ' fields left by this sub.
            BackNecklineFacings()


        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Builds one diagonal facing that runs from the neck on one side to the underarm on the other.
    ''' The neck, shoulder and armhole points are swung about FUDartPoint by the side dart angle,
    ''' and the side points are then mirrored and swung by twice that angle.
    ''' </summary>
    Friend Sub SheathCrissCrossFacingFront()

        'Draws the Front Facing Piece for the Sheath Criss Cross Top
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            giFBodySide = FRONT_SIDE

            ' FUDartPoint must be filled before the swings below, because it is the pivot for
            ' every rotated point.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Find FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is the angle at FUDartPoint between SideTop and SideBottom, both
            ' produced by CalcSheathSideBustDart on the line above.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The bust cup adjustment is applied twice over to the underarm height, e.g. BustAdj
            ' 0.25 raises FArmDepth by 0.5.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            If udtStyle.WaistFit = eWaistFit.RelaxedBody Then FSideWaist.X = SideBottom.X
            ' GetExtensions fills the module fields FExtension and BExtension. Some later subs
            ' read BExtension without calling it themselves.
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' As in the wrap dress, the shoulder is raised 0.25 only for a positive
            ' ShoulderLength, then shifted by -ShoulderLength along the shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Each of FArmDepth, ShoulderPt and NeckPt is passed with its own distance from
            ' FUDartPoint and the same SideDartAngle. All three are therefore turned together
            ' about the dart point, keeping their spacing.
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            'DrawShoulderLine of Facing
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            ' ShoulderRight is FacingWidth along the swung shoulder from NeckPt; this segment is
            ' the facing's shoulder edge.
            AddLineBP(NeckPt, ShoulderRight)

            'FArmDepth 
            giFBodySide = LEFT_SIDE
            ' Only the side points and the pivot are mirrored. NeckPt and ShoulderRight keep their
            ' original side, so the outer arc from NeckPt to the mirrored FArmDepth crosses the
            ' centre line.
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X

            ' P0 comes from LocateMid of the mirrored underarm and side waist. Both FArmDepth and
            ' P0 are then swung about the mirrored FUDartPoint by twice SideDartAngle, and the
            ' swung P0 becomes P1.
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)
            ' FArmDepth is re-placed at distance 1 from P1 along the P1-to-FArmDepth line, which
            ' shortens the side span before the facing is cut from it.
            Locate(P1, FArmDepth, 1, FArmDepth)

            ' The outer edge runs as an arc from NeckPt to FArmDepth through a control point 0.25
            ' left of FArmDepth at the same height.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y
            AddArcBP(NeckPt, dpP0, FArmDepth)
            ' P1 is reused as the point FacingWidth down the side from FArmDepth. The inner arc
            ' from ShoulderRight ends there, closing the facing.
            Locate(FArmDepth, P1, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            ' StraplessBodice garments get no seam allowance on this facing even when SeamAll is
            ' positive.
            If giGarmentType <> eWhatGarment.StraplessBodice And udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as SheathCrissCrossFacingFront with three differences. The shoulder
    ''' is not raised or lengthened, RelaxedBody does not move FSideWaist, and the swung FArmDepth
    ''' is used as is instead of being pulled to distance 1 from P1.
    ''' </summary>
    Friend Sub DressCrissCrossFacingFront()

        'Draws the Front Facing for the Dress Criss Cross Top
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            giFBodySide = FRONT_SIDE

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Find FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The same turn by SideDartAngle about FUDartPoint is applied to FArmDepth, ShoulderPt
            ' and NeckPt, each keeping its distance from the pivot.
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            'DrawShoulderLine of Facing
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            'FArmDepth 
            giFBodySide = LEFT_SIDE
            ' Mirroring the side points while NeckPt stays put makes the finished facing span both
            ' halves. The side points are then swung by twice SideDartAngle.
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y
            AddArcBP(NeckPt, dpP0, FArmDepth)
            ' Here FArmDepth is the swung underarm itself, so the side edge of the facing runs
            ' FacingWidth from it toward the swung midpoint P1.
            Locate(FArmDepth, P1, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            ' As in the other criss-cross facings, the StraplessBodice garment type skips the seam
            ' allowance.
            If giGarmentType <> eWhatGarment.StraplessBodice And udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' A criss-cross facing without dart rotation. SideDartAngle is forced to 0, the underarm is
    ''' placed directly on the chest-to-hip line, and the shoulder and armhole come from
    ''' CalcFrontShoulderPt and CalcFrontArmhole.
    ''' </summary>
    Friend Sub SheathCrissCrossNoDartsFacingFront()
        'Draws the Front Facing for the Criss Cross Top with No Darts
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            giFBodySide = FRONT_SIDE
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontUSkirtLayer)
            ' FrontFinLength from GetSkirtFinLength serves only as the lower end of the side line
            ' used to place FArmDepth below.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Find FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            ' As in the wrap dress, these two lines leave Depth at udtMeas.Cb / 2 - 0.625, e.g. Cb
            ' 16 gives 7.375.
            Dim DartLen As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (DartLen - 0.375)
            ' CalcSheathSideBustDart still fills SideTop, SideBottom, SideDartCenter and
            ' SideDartPt, but FArmDepth is replaced by the Locate result a few lines down.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = 0
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' RelaxedBody makes the side edge vertical under FArmDepth. Other fits use the
            ' hip-based side waist at FHip - 0.75.
            If udtStyle.WaistFit = eWaistFit.RelaxedBody Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UArmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'DrawShoulderLine of Facing
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            'FArmDepth 
            giFBodySide = LEFT_SIDE
            ' Every side and armhole point is mirrored so the module fields match the opposite
            ' side. Only FArmDepth and FSideWaist are used for drawing below.
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -1 * SideTop.X
            SideBottom.X = -1 * SideBottom.X
            SideDartPt.X = -1 * SideDartPt.X
            SideDartCenter.X = -1 * SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UArmMid.X = -UArmMid.X
            LArmMid.X = -LArmMid.X
            ' The neckline arc ends at the mirrored underarm through a control point 0.25 left of
            ' it and 0.05 higher.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)
            ' gdFNeckLength keeps the length of this diagonal neckline edge for other drafting
            ' code.
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, FArmDepth)
            ' P1 is FacingWidth down the side seam from FArmDepth toward FSideWaist; the inner arc
            ' from ShoulderRight ends there.
            Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            If giGarmentType <> eWhatGarment.StraplessBodice And udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' A no-dart criss-cross facing for dresses. It keeps the side dart angle from
    ''' CalcSheathSideBustDart and passes it to CalcUpperFrontDarts, then places the underarm at
    ''' half the global side seam length above the side waist.
    ''' </summary>
    Friend Sub DressCrissCrossNoDartsFacingFront()
        'Draws the Front Facing for the Criss Cross Top with No Darts
        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            giFBodySide = FRONT_SIDE

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Find FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Unlike the sheath no-dart version, the angle is computed from SideTop and SideBottom
            ' rather than forced to 0.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            If udtStyle.WaistFit = eWaistFit.RelaxedBody Then FSideWaist.X = FArmDepth.X
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            ' CalcNeckShoulderPoints is not called in this sub, so gdpFNeckPt and gdpFShldPt are
            ' used as they stand after CalcNeckline.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' With Depth at 2Cf/3, the first two terms give 5Cf/6, e.g. Cf 15 gives 2.5 + 10 =
            ' 12.5. FChestLevel, -Armdrop and 2 x BustAdj are then added.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

            ' CalcUpperFrontDarts receives the neck, shoulder, dart, armhole and side points
            ' together with SideDartAngle. ShoulderRight is overwritten right after by the
            ' facing's own shoulder edge.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UArmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            'DrawShoulderLine of Facing
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            'FArmDepth 
            If udtStyle.WaistFit = eWaistFit.RelaxedBody Then FSideWaist.X = FArmDepth.X
            ' The RelaxedBody rule is applied again after CalcUpperFrontDarts, so FSideWaist
            ' follows FArmDepth as it stands after that call. The points are then mirrored to the
            ' opposite side.
            giFBodySide = LEFT_SIDE
            ArmscyeTop.X = -ArmscyeTop.X
            FArmDepth.X = -FArmDepth.X
            SideTop.X = -1 * SideTop.X
            SideBottom.X = -1 * SideBottom.X
            SideDartPt.X = -1 * SideDartPt.X
            SideDartCenter.X = -1 * SideDartCenter.X
            FSideWaist.X = -FSideWaist.X
            FUDartPoint.X = -FUDartPoint.X
            UArmMid.X = -UArmMid.X
            LArmMid.X = -LArmMid.X
            ' FArmDepth is moved to half of gdFSideseamLength from the side waist, e.g. 8 gives 4.
            ' This uses whatever value earlier drafting left in that global.
            Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)
            Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)
            dpP0.X = P1.X - 0.25
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            If giGarmentType <> eWhatGarment.StraplessBodice And udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Draws a sundress front facing whose top is either a curve (satin facing) or two straight
    ''' lines through a peak (strapless), then draws the shared sundress back. There is no Try
    ''' block, so exceptions go to the caller.
    ''' </summary>
    Friend Sub SundressSheathFacingFront()

        'Draws the Sheath Sundress Facing Front
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'FArmDepth
        Depth = udtMeas.Cf / 3 * 2
        ' FChest is reduced by 0.5 before FArmDepth is placed. The module field stays reduced for
        ' any later sub that reads it without calling GetChest.
        FChest = FChest - 0.5
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth
        CfNeckPt.X = 0
        CfNeckPt.Y = Depth + 1
        ' FArmDepth is passed to CalcSheathSideBustDart, so its value can change here. The
        ' strapless branch below resets it to (-FChest, Depth), while the satin branch keeps it.
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        ' Any front neckline other than the two cut-and-sew styles is rewritten in the global
        ' udtStyle record. The change persists after this sub returns.
        If udtStyle.FNeckline <> eFNeckline.CutandSewStrapless And udtStyle.FNeckline <> eFNeckline.CutAndSewSatinFacing Then
            udtStyle.FNeckline = eFNeckline.CutandSewStrapless
        End If

        ' Closed or overlap fronts end the facing FacingWidth below the underarm, e.g. FArmDepth.Y
        ' 10 and FacingWidth 2 give 8, above the waist. Other closures run down to -FinLength
        ' below the waist.
        Select Case udtStyle.UClosure
            Case eUClosure.NoOpening, eUClosure.Overlap
                FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
            Case Else
                FrontFinLength = -udtSetting.FinLength
        End Select

        GetExtensions(FExtension, BExtension)
        ' DrawAlternateCenterFront draws the centre-front edge from CfNeckPt down to
        ' FrontFinLength using the front extension, onto the facing layer.
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
        GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

        Select Case udtStyle.FNeckline
            Case eFNeckline.CutAndSewSatinFacing
                ' Satin facing: one arc from CfNeckPt through a control 0.25 off centre to
                ' FArmDepth.
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FArmDepth)
            Case eFNeckline.CutandSewStrapless
                ' Strapless: two straight lines meet at a peak 1 in from FUDartPoint.X and 3 above
                ' Depth, with the underarm reset to the unrotated chest point.
                dpP1.X = FUDartPoint.X - 1
                dpP1.Y = Depth + 3
                AddLineBP(CfNeckPt, dpP1)
                dpP1.X = FUDartPoint.X - 1
                dpP1.Y = Depth + 3
                FArmDepth.X = -FChest
                FArmDepth.Y = Depth
                AddLineBP(dpP1, FArmDepth)
        End Select

        ' The side edge drops FacingWidth straight down from FArmDepth.
        FSideWaist.X = FArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(FArmDepth, FSideWaist)

        ' Closed fronts close with one line back to the centre. Open fronts add a FacingWidth-wide
        ' strip along the centre edge that runs down to FrontFinLength and is closed along the
        ' hem.
        Select Case udtStyle.UClosure
            Case eUClosure.NoOpening, eUClosure.Overlap
                dpP1.X = 0
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)
            Case Else
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FArmDepth.Y - udtSetting.FacingWidth
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)
        End If

        ' The back piece is drawn before the front label is placed, and the label is set at a
        ' fixed X of -4 just below Depth.
        SundressSheathFacingBack()

        dpP0.X = -4
        dpP0.Y = Depth - 1
        gsPieceName = "Facing Front"
        DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

    End Sub

    ''' <summary>
    ''' The sundress back is also reused by HalterSheathFacingFront. With no Try here, an exception
    ''' unwinds into the caller's Catch.
    ''' </summary>
    Friend Sub SundressSheathFacingBack()

        'Draws the Sundress Facing Back
        'Called by: SundressSheathFacingFront

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        'BArmDepth
        Depth = udtMeas.Cf / 3 * 2
        ' Back X values are measured from -gdBodyWidth, with chest reduced by 0.5 and hip by 0.75.
        ' BArmDepth is laid off gdFSideseamLength from the hip point toward the chest point, using
        ' whatever value earlier code left in that global.
        dpP0.X = -(gdBodyWidth - (BChest - 0.5))
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)

        Dim P As Point2d
        ' P sits on the X = -gdBodyWidth line at underarm height; it is the top of the centre-back
        ' edge.
        P.X = -gdBodyWidth
        P.Y = BArmDepth.Y
        ' A buttoned back runs down to -FinLength below the waist. Any other closure stops
        ' FacingWidth below the underarm height.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                BackFinLength = -udtSetting.FinLength
            Case Else
                BackFinLength = P.Y - udtSetting.FacingWidth
        End Select

        ' HemAllowance is set from SeamAll here and stays in the module field for later subs.
        HemAllowance = udtSetting.SeamAll

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(P, BackFinLength, BExtension, LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack)
        GetLayer(iLayerNum, colLayerColor, LayerConstants.BackNeckCutAndSewLayer)
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(BArmDepth, BSideWaist)

        ' The buttoned back gets a FacingWidth-wide strip along the centre back down to
        ' BackFinLength. Other closures get a single lower edge across at FacingWidth below the
        ' underarm.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = P.Y - udtSetting.FacingWidth
                dpP1.X = BSideWaist.X
                dpP1.Y = P.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack, True)

        'centre back
        dpP0.X = -FHip
        ' The back facing is shifted by (-FHip, 0). gdBackXOffset records dpP0.X after that call
        ' for later layout.
        dpP0.Y = 0
        SeparatePieces(LayerConstants.BackNeckFacingLayer, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

#Region "Necklines with Halter Necks"
    ''' <summary>
    ''' A halter facing: the neckline comes from DrawNecklineFront, the strap edge is 1.5 along the
    ''' shoulder line, and the armhole curve runs down to a lowered underarm. The sundress back is
    ''' drawn as its back piece.
    ''' </summary>
    Friend Sub HalterSheathFacingFront()
        'Draws the Sheath Halter Facing Front

        Try

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The underarm is raised by twice BustAdj, then moved 0.5 toward the side waist and
            ' 0.5 in +X.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            Depth = udtMeas.Cf / 3 * 2
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            ' DrawNecklineFront is given 0, FrontFinLength and BustAdj and draws on the front
            ' facing layer before GetLayer switches layers.
            DrawNecklineFront(0, FrontFinLength, BustAdj, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The strap edge is cut to 1.5 from the neck point along the shoulder direction.
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            ' The armhole curve runs from the underarm through a control 0.25 right of and 0.1
            ' above it, up to the strap end.
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            Dim P As Point2d
            P.X = FArmDepth.X
            P.Y = FArmDepth.Y - udtSetting.FacingWidth

            ' When the centre-front neck point (Cf - FNeckDepth) is below the facing's lower
            ' corner, the corner drops a further half of FNeckDepth. For example, FArmDepth.Y 10
            ' and FacingWidth 2 give 8; FNeckDepth 8 gives Cf 15 - 8 = 7 < 8, so the corner goes
            ' to 4, while FNeckDepth 6 leaves it at 8.
            If udtMeas.Cf - udtSetting.FNeckDepth < P.Y Then
                P.Y = FArmDepth.Y - udtSetting.FacingWidth - (udtSetting.FNeckDepth / 2)
            End If

            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    AddLineBP(FArmDepth, P)
                    dpP1.X = 0
                    dpP1.Y = P.Y
                    AddLineBP(P, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = P.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = P.Y
                    AddLineBP(P, dpP1)
                    AddLineBP(FArmDepth, P)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select

            If udtSetting.SeamAll > 0 Then
                AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)
            ' The halter shares the sundress back piece, drawn with this sub's module state.
            SundressSheathFacingBack()

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)


        End Try
    End Sub

#End Region
#Region "Necklines with Fixed Back Shoulder Length"

    ''' <summary>
    ''' A tie-top facing: a neck curve from a lowered centre point to a 2 x 10 tie strip above the
    ''' armhole, plus the underarm curve and a side edge. BustAdj is not set here, so
    ''' CalcNeckShoulderPoints gets the module's current value.
    ''' </summary>
    Friend Sub TieTopFacingFront()

        'Draws the Front Facing Piece for the Tie Top.

        Try
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)

            'Get measurements and data needed to draw the pattern
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            ' These two lines leave Depth at udtMeas.Cb / 2 - 0.625, the same reduction used by
            ' the wrap dress.
            Dim Dart As Double = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (Dart - 0.375)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = 0
            ' The side line runs from the chest point at Depth to the hip point at Y = 0, and
            ' FArmDepth is Armdrop along it.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            If udtStyle.WaistFit = eWaistFit.RelaxedBody Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If
            FSideWaist.Y = 0
            FArmDepth.Y = FArmDepth.Y + 0.5
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ' This local ShoulderPt hides the module field of the same name, so the module's
            ' ShoulderPt is left unchanged by this sub.
            Dim ShoulderPt As Point2d
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ArmscyeTop.X = ShoulderPt.X + 0.375 - udtSetting.FChestWidth
            ' ArmscyeTop.Y is halfway between shoulder and underarm heights, plus FChestLevel
            ' minus Armdrop. LArmMid sits 0.25 below it and bends the underarm curve.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            CfNeckPt.X = 0
            ' The centre neck point is 2 below ArmscyeTop, so the neckline depth follows the
            ' armhole height rather than a neck setting.
            CfNeckPt.Y = ArmscyeTop.Y - 2
            ' This replaces the FrontFinLength set by GetSkirtFinLength: closed fronts stop
            ' FacingWidth below the underarm, open fronts run to -FinLength.
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
            ' The neck curve runs from the centre through a control 0.25 off centre and ends 2
            ' past ArmscyeTop in X at the same height.
            dpP1.X = -0.25
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y
            AddArcBP(CfNeckPt, dpP1, dpP2)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' These three lines and the underarm edge form a strip 2 wide and 10 tall rising from
            ' ArmscyeTop on its +X side.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(ArmscyeTop, dpP1)
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)


            ' A flared relaxed hem makes the side edge vertical for FacingWidth. Every other case
            ' measures FacingWidth along the sloped side seam.
            Select Case udtStyle.HemlineSweep
                Case eHemlineSweep.Flared
                    If udtStyle.WaistFit = eWaistFit.RelaxedBody Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
                    Else
                        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
                    End If
                Case Else
                    Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            ' As in the other facings, a closed front closes across to the centre, and an open
            ' front adds a FacingWidth strip down to FrontFinLength.
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

            ' The back tie facing is drawn after the front has its seams.
            TieTopFacingBack()

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The back tie facing mirrors the front: a neck curve from the centre back to a 2 x 10 tie
    ''' strip on the -X side of ArmscyeTop. There is no Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub TieTopFacingBack()

        'Draws the one piece pattern for the Tie Top Back Facing Piece.

        giBBodySide = BACK_SIDE
        GetLayer(iLayerNum, colLayerColor, LayerConstants.BackNeckCutAndSewLayer)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        'BArmDepth
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        ' BArmDepth is passed with the global side seam length so the back underarm is placed
        ' against it. The side waist is then reset by WaistFit.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        If udtStyle.WaistFit = eWaistFit.RelaxedBody Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End If
        BSideWaist.Y = 0

        ' A local ShoulderPt again hides the module field, and its value comes from the global
        ' back shoulder point.
        Dim ShoulderPt As Point2d
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' This mirrors the front: BChestWidth is added and 0.375 subtracted because back X values
        ' grow toward the centre back at -gdBodyWidth.
        ArmscyeTop.X = ShoulderPt.X - 0.375 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Dim P As Point2d
        P.X = -gdBodyWidth
        ' P is the top of the centre-back edge, 2 below ArmscyeTop.
        P.Y = ArmscyeTop.Y - 2
        Dim BackNeckFinLength As Double

        ' In the non-buttoned case BackFinLength is a distance, not a height. For example, P.Y 12,
        ' BArmDepth.Y 10 and FacingWidth 2 give BackFinLength 4 and BackNeckFinLength 8, and P.Y -
        ' BackFinLength later puts the side corner at the same height 8.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                BackFinLength = -udtSetting.FinLength
                BackNeckFinLength = BackFinLength
            Case Else
                BackFinLength = P.Y - (BArmDepth.Y - udtSetting.FacingWidth)
                BackNeckFinLength = P.Y - BackFinLength
        End Select

        HemAllowance = udtSetting.SeamAll


        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(P, BackNeckFinLength, BExtension, LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack)
        ' The facing layer and colour are set directly after DrawAlternateCenterBack instead of
        ' through GetLayer.
        gActiveCAD.SetLayer(-1, LayerConstants.BackNeckFacingLayer)
        gActiveCAD.SetColor(-1, colFacingBack)
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = P.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y
        ' The neck curve runs from the centre back through a control 0.25 inside it and ends 2
        ' short of ArmscyeTop.
        AddArcBP(P, dpP1, dpP2)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        ' These lines form a 2 x 10 strip above ArmscyeTop on its -X side, mirroring the front
        ' tie.
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(ArmscyeTop, dpP1)
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)

        ' Only ContouredBody and RelaxedBody move BSideWaist. Any other fit leaves it on the waist
        ' line at Y = 0, so the side edge runs down to the waist.
        Select Case udtStyle.WaistFit
            Case eWaistFit.ContouredBody
                Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
                If udtStyle.BClosure = eBClosure.NoOpening Or udtStyle.BClosure = eBClosure.Overlap Then
                    BSideWaist.Y = P.Y - BackFinLength
                End If
            Case eWaistFit.RelaxedBody
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
                If udtStyle.BClosure = eBClosure.NoOpening Or udtStyle.BClosure = eBClosure.Overlap Then
                    BSideWaist.Y = P.Y - BackFinLength
                End If
        End Select

        AddLineBP(BArmDepth, BSideWaist)

        ' A buttoned back gets a FacingWidth strip along the centre back to BackFinLength. Other
        ' closures close straight across from the centre back to BSideWaist.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, BSideWaist)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Facing Back"
        DrawText(dpP0, LayerConstants.BackNeckFacingLayer)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack, True)

        'Create a Marking and place it at the centre back
        dpP0.X = -4
        ' The back facing is shifted by (-4, 0). Unlike the other back subs, gdBackXOffset is not
        ' updated here.
        dpP0.Y = 0
        SeparatePieces(LayerConstants.BackNeckFacingLayer, dpP0)
    End Sub

    ''' <summary>
    ''' An off-shoulder front facing. The neckline comes from FrontOffShoulderNeckline, the armhole
    ''' is drawn in upper and lower parts, and the side edge is FacingWidth deep; the matching back
    ''' is drawn afterwards.
    ''' </summary>
    Friend Sub SheathOffShoulderFacingFront()

        'Draws the Front Bodice Facing for the Off Shoulder Top

        Try

            giFBodySide = FRONT_SIDE

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Find FArmDepth
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' Depth is recomputed after CalcSheathSideBustDart, then the closure picks the
            ' facing's lower end.
            Depth = udtMeas.Cf / 3 * 2
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' FrontOffShoulderNeckline is handed the module's NeckPt and ShoulderPt and draws on
            ' the front facing layer. Those same fields are then the ends of the arc drawn below.
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' The first terms give 5Cf/6 when Depth is 2Cf/3, e.g. Cf 15 gives 12.5, before
            ' FChestLevel, -Armdrop and 2 x BustAdj are added.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            ' UArmMid is 0.25 from ShoulderPt toward ArmscyeTop and 0.05 lower, bending the upper
            ' armhole. LArmMid sits 0.25 right of the underarm for the lower part.
            Locate(ShoulderPt, ArmscyeTop, 0.25, UArmMid)
            UArmMid.Y = UArmMid.Y - 0.05
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' P2, the control of the arc between the neck and the shoulder, is 0.25 from
            ' ShoulderPt toward the global shoulder point and 0.05 higher.
            Locate(ShoulderPt, gdpFShldPt, 0.25, P2)
            P2.Y = P2.Y + 0.05
            AddArcBP(NeckPt, P2, ShoulderPt)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UArmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                Case Else
                    Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)

                    ' The hem seam lines use the module's HemAllowance, which this sub does not
                    ' set, so their depth is whatever an earlier sub left there.
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                    dpP0.X = FExtension
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    ' The hemline runs from the front extension to the inner edge of the
                    ' FacingWidth strip.
                    DrawHemline(dpP0, dpP1)
            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FSideWaist.Y + 2
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)
            ' The back off-shoulder facing is drawn after the front has seams and a label.
            SheathOffShoulderFacingBack()

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The back off-shoulder facing mirrors the front: a neckline from BackOffShoulderNeckline, a
    ''' two-part armhole, and a FacingWidth side edge, then the piece is shifted aside. There is no
    ''' Try block here.
    ''' </summary>
    Friend Sub SheathOffShoulderFacingBack()

        'Draws the Sheath Off Shoulder Back Facing Pieces

        giBBodySide = BACK_SIDE

        'Get measurements and data needed to draw the pattern 
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        'Adjust the Armscye position ***
        BArmDepth.X = -(gdBodyWidth - BChest)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        ' A buttoned back runs to -FinLength. Other closures stop FacingWidth below the underarm,
        ' and BSideWaist is then pulled FacingWidth down the side from BArmDepth toward that
        ' height.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                BackFinLength = -udtSetting.FinLength
            Case Else
                BackFinLength = BArmDepth.Y - udtSetting.FacingWidth
        End Select
        BSideWaist.Y = BackFinLength

        HemAllowance = udtSetting.SeamAll
        ' BackOffShoulderNeckline receives the module's NeckPt and ShoulderPt, which are then used
        ' as the ends of the back neck arc.
        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack)
        GetLayer(iLayerNum, colLayerColor, LayerConstants.BackNeckCutAndSewLayer)
        UArmMid.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        UArmMid.Y = gdpBShldPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UArmMid.X - 0.01
        ' ArmscyeTop.Y is halfway between the back shoulder and underarm heights plus BChestLevel.
        ' UArmMid is replaced a few lines down by the point 0.25 from ShoulderPt toward
        ' ArmscyeTop.
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        ' P2 is 0.25 from ShoulderPt toward the global back shoulder point and 0.05 higher, the
        ' control of the neck arc.
        Locate(ShoulderPt, gdpBShldPt, 0.25, P2)
        P2.Y = P2.Y + 0.05
        AddArcBP(NeckPt, P2, ShoulderPt)
        Locate(ShoulderPt, ArmscyeTop, 0.25, UArmMid)
        UArmMid.Y = UArmMid.Y - 0.05
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        ' As in the tie back, a buttoned back gets a FacingWidth centre strip. Other closures
        ' close straight across at BackFinLength.
        Select Case udtStyle.BClosure
            Case eBClosure.CenterBackButtoned
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                AddLineBP(dpP0, BSideWaist)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, LayerConstants.BackNeckFacingLayer)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack, True)
        'Create a Marking and place it at the centre back
        dpP0.X = -FHip
        ' The back facing is shifted by (-FHip, 0) and gdBackXOffset keeps the resulting X.
        dpP0.Y = 0
        SeparatePieces(LayerConstants.BackNeckFacingLayer, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws three front pieces on separate layers: the centre front, the side front facing and the
    ''' side front lining. The bust contour is built from TopBod and ContourDist, and dart notches
    ''' mark both dart legs. It measures FSideLength and dFacingWidth and passes them to the back
    ''' sub chosen by BClosure. A BClosure value other than the three listed draws no back.
    ''' </summary>
    Friend Sub StraplessSheathFacingFront()

        'Draws the Strapless Sheath Facing Front Bodice

        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' This second GetFrontDartPoint call overwrites FUDartPoint again and puts its second
            ' point into the scratch dpP0.
            GetFrontDartPoint(FUDartPoint, dpP0)
            ContourDist = GetContourDist()
            HemAllowance = udtSetting.SeamAll


            Depth = udtMeas.Cf / 3 * 2
            ' The two dart points sit 0.25 either side of FUDartPoint at the same height.
            RDartPt.X = FUDartPoint.X - 0.25
            RDartPt.Y = FUDartPoint.Y
            LDartPt.X = FUDartPoint.X + 0.25
            LDartPt.Y = FUDartPoint.Y
            'Find FArmDepth
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' gdFSideseamLength is measured from the chest point at Depth to the side waist
            ' computed with the back-width formula.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -(gdBodyWidth - (BHip - 0.75))
            dpP1.Y = 0
            gdFSideseamLength = LINELENGTH(dpP0, dpP1)
            ' The underarm is raised by twice BustAdj, moved 0.5 toward the side waist, then moved
            ' 0.5 in +X.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2)
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5

            ' The waist dart takes up FHip - 0.75 - FWaist, halved when there are two torso darts,
            ' and never drops below 0.25. For example, FHip 10 and FWaist 7.25 give 1 with two
            ' darts or 2 otherwise; FWaist 9.5 gives -0.25, clamped to 0.25.
            Select Case udtStyle.NumFTorsoDarts
                Case 2
                    FWDart = (FHip - 0.75 - FWaist) / 2
                    If FWDart < 0.25 Then FWDart = 0.25

                Case Else
                    FWDart = FHip - 0.75 - FWaist
                    If FWDart < 0.25 Then FWDart = 0.25
            End Select

            '****Locate the darts
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            ' The two waist dart legs sit FWDart/2 either side of FUDartPoint.X on the waist line,
            ' so the dart opens to FWDart in total.
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            ' TopBod is where the line from mid-shoulder through FUDartPoint meets the horizontal
            ' through FArmDepth, then moved 1 toward the shoulder.
            MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y

            FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
            Locate(TopBod, MidShlth, 1, TopBod)
            ' LContour and RContour come from the point ContourDist/2 along TopBod toward the dart
            ' point, offset ContourDist/2 to each side with -gdRAngle and gdRAngle.
            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)

            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

            ' CTContour and CBContour sit on the centre line, each (ContourDist - 0.125)/2 from
            ' FUDartPoint.Y + 2 x BustAdj. For example, ContourDist 2.125 and BustAdj 0 give +1
            ' and -1.
            CTContour.X = 0
            CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
            CBContour.X = 0
            CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)
            CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
            LegLength = LINELENGTH(RContour, FUDartPoint)
            ' RContour is swung about FUDartPoint by CenterContourAngle, keeping its distance from
            ' the pivot. The result P1 is the top of the centre-front edge.
            LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, P1)
            ' The lower contour points sit ContourDist/2 either side of FUDartPoint.X and
            ' BustRadius below it.
            BRContour.X = FUDartPoint.X + ContourDist / 2
            BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius

            BLContour.X = FUDartPoint.X - ContourDist / 2
            BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
            gActiveCAD.SetLayer(-1, LayerConstants.FrontLayer)
            gActiveCAD.SetColor(-1, colUFront)

            ' The centre-front edge runs from FrontFinLength up to P1.Y; the closure decides
            ' whether it is a marked centre line, an extension or a plain edge.
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    DrawCF(dpP0, dpP1)

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = 0
                        dpP0.Y = P1.Y
                        dpP1.X = 0
                        dpP1.Y = P1.Y + udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawCF(dpP0, dpP1)
                    End If

                ' The literal 7 is handled the same as the two zip closures.
                Case eUClosure.CenterFrontInvisibleZip, eUClosure.CenterFrontZipped, 7
                    GetExtensions(FExtension, BExtension)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    DrawCF(dpP0, dpP1)
                    ' gdFinCFLength and gdStartButton record the finished centre-front length and
                    ' the top of the closure for other drafting code.
                    gdFinCFLength = LINELENGTH(dpP0, dpP1)
                    gdStartButton = dpP1.Y
                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength

                    ' Only OffShoulderGarment draws this hem segment as a hemline; other garments
                    ' get a plain line.
                    If giGarmentType = eWhatGarment.OffShoulderGarment Then
                        DrawHemline(dpP0, dpP1)
                    Else
                        AddLineBP(dpP0, dpP1)
                    End If

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                Case eUClosure.CenterFrontButtoned
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

            End Select

            ' The top edge of the centre-front piece runs straight from the centre line to P1.
            dpP0.X = 0
            dpP0.Y = P1.Y
            AddLineBP(dpP0, P1)

            ' TopNt is 2 along the arc through a control 0.25 above RDartPt toward P1, and it gets
            ' a filled notch.
            dpP0.X = RDartPt.X
            dpP0.Y = RDartPt.Y + 0.25
            LocatePtArc(RDartPt, dpP0, P1, 2, TopNt)
            FilledRectangleMarking(TopNt)
            AddLineBP(P1, TopNt)

            ' BotNt is 2 from FUDartPoint down the right dart leg toward WaistRightDart.
            Locate(FUDartPoint, WaistRightDart, 2, BotNt)
            Locate(FUDartPoint, WaistRightDart, 3, P0)
            P0.X = P0.X + 0.188
            FilledRectangleMarking(BotNt)
            dpP0.X = RDartPt.X
            dpP0.Y = RDartPt.Y - 0.25
            AddArcBP(TopNt, dpP0, BotNt)
            AddLineBP(BRContour, BotNt)
            AddLineBP(WaistRightDart, BRContour)
            FilledRectangleMarking(WaistRightDart)

            ' The waist line across the centre piece is drawn only for non-mini skirts and
            ' floor-length dresses.
            Select Case giGarmentType
                Case eWhatGarment.SkirtOnly
                    If udtStyle.ULength <> eULength.MiniLength Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If

                Case eWhatGarment.DressorGown
                    If udtStyle.ULength = eULength.FloorLength Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select

            'create the contour side dart
            gActiveCAD.SetLayer(-1, LayerConstants.SSFrontLayer)
            gActiveCAD.SetColor(-1, colUSSFront)

            'Position the underarm contour
            FSideWaist.X = -(FHip - 0.75)
            ' The side waist is reset to the hip-based point before the side front facing and
            ' lining are built.
            FSideWaist.Y = 0
            ' LContour and FArmDepth are swung about FUDartPoint by SideDartAngle, each keeping
            ' its own distance, which closes the side dart into the contour.
            LegLength = LINELENGTH(LContour, FUDartPoint)
            LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
            LegLength = LINELENGTH(FArmDepth, FUDartPoint)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ' FSideLength is measured after the swing and later makes the back side seam the same
            ' length.
            FSideLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(LContour, FArmDepth, 0.25, P0)
            P0.Y = P0.Y + 0.05
            AddArcBP(FArmDepth, P0, LContour)
            dpP0.X = LDartPt.X
            dpP0.Y = LDartPt.Y + 0.25
            ' If the notch lands below LDartPt, it is placed 2 in the other direction along the
            ' arc, so it stays above the dart point.
            LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
            If TopNt.Y < LDartPt.Y Then
                LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
            End If
            FilledRectangleMarking(TopNt)
            AddLineBP(LContour, TopNt)
            Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
            Locate(FUDartPoint, WaistLeftDart, 3, P0)
            P0.X = P0.X - 0.188
            Locate(BotNt, WaistLeftDart, 0.25, P0)
            LinePt(BotNt, P0, 0.25, -gdRAngle, P0)
            FilledRectangleMarking(BotNt)
            Locate(LDartPt, BotNt, 0.25, P0)
            dpP0.X = P0.X + 0.01
            dpP0.Y = P0.Y
            AddArcBP(TopNt, dpP0, BotNt)

            ' A horizontal line through BotNt, 20 long toward -X, is crossed with the side seam.
            ' Its intersection P0 is the lower corner of the side front facing.
            dpP0.X = BotNt.X - 20
            dpP0.Y = BotNt.Y
            FindInt(BotNt, dpP0, FArmDepth, FSideWaist, P0)
            AddLineBP(FArmDepth, P0)
            ' dFacingWidth is the depth of the side facing along the side seam, passed to the back
            ' so its side facing matches.
            dFacingWidth = LINELENGTH(FArmDepth, P0)
            AddLineBP(BotNt, P0)
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = P0.Y + 0.25
            DrawGrainline(dpP0, dpP1)

            'create the side front lining
            gActiveCAD.SetLayer(-1, LayerConstants.SFrontLayer)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(BotNt, P0)
            AddLineBP(BotNt, BLContour)
            FilledRectangleMarking(BotNt)
            AddLineBP(WaistLeftDart, BLContour)
            FilledRectangleMarking(WaistLeftDart)
            AddLineBP(P0, FSideWaist)
            RectangleMarking(FSideWaist)
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y - 2
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FrontFinLength + 1
            DrawGrainline(dpP0, dpP1)

            ' Extra waist darts are drawn only for more than one torso dart.
            If udtStyle.NumFTorsoDarts > 1 Then
                SheathFrontWaistDarts()
            End If

            ' SkirtOnly draws the princess skirt only at mini length, and DressorGown closes with
            ' a waist line only at floor length; every other garment type draws the princess
            ' skirt.
            Select Case giGarmentType
                Case eWhatGarment.SkirtOnly
                    Select Case udtStyle.ULength
                        Case eULength.MiniLength
                            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case eWhatGarment.DressorGown
                    If udtStyle.ULength = eULength.FloorLength Then AddLineBP(WaistLeftDart, FSideWaist)
                Case Else
                    DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            'Place the text
            gsPieceName = "Front Facing"
            ' The labels are placed relative to the dart point, the side waist and the facing's
            ' lower corner P0.
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FSideWaist.Y + 4
            DrawStyleText(dpP0, LayerConstants.FrontLayer)
            gsPieceName = "Side Front Lining"
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FSideWaist.Y + 2
            DrawText(dpP0, LayerConstants.SFrontLayer)
            gsPieceName = "Side Front Facing"
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y + 1
            DrawText(dpP0, LayerConstants.SSFrontLayer)


            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontLayer, modLayerConstants.colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SFrontLayer, modLayerConstants.colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SSFrontLayer, modLayerConstants.colUSSFront, True)

            ' Flared hems move the side pieces out by 1.5 x HemFlare, e.g. HemFlare 4 gives -6.
            ' Other hems use a fixed -4.
            If udtStyle.HemlineSweep = eHemlineSweep.Flared Then
                XOffset = -(udtSetting.HemFlare * 1.5)
            Else
                XOffset = -4
            End If
            dpP0.X = XOffset
            dpP0.Y = 0
            SeparatePieces(LayerConstants.SFrontLayer, dpP0)
            dpP0.X = XOffset
            dpP0.Y = 2
            SeparatePieces(LayerConstants.SSFrontLayer, dpP0)
            ' now draw the back facing piece


            'Create a Female One Piece Back
            Select Case udtStyle.BClosure
                ' NoOpening uses the one-piece back with its own facing layer. Overlap and
                ' CenterBackButtoned use the closure version, and both receive the side length and
                ' facing depth measured above.
                Case eBClosure.NoOpening
                    StraplessSheathFacingBack(FSideLength, dFacingWidth)
                Case eBClosure.Overlap, eBClosure.CenterBackButtoned
                    StraplessSheathFacingBackClosure(FSideLength, dFacingWidth)
            End Select

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The parameters FSideLength and dFacingWidth hide the module fields of the same name. The
    ''' back side seam and side facing follow the values passed from the front. The sub draws four
    ''' back pieces: back facing, back lining, side back facing and side back lining.
    ''' </summary>
    Friend Sub StraplessSheathFacingBack(ByVal FSideLength As Double, ByVal dFacingWidth As Double)

        'Draws the Strapless Sheath Facing Back Bodice
        Dim BackArmscyeExtend As Point2d
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' This first BWDart is used only to place the waist end of the side line below. It is then
        ' replaced by the torso-dart rule.
        BWDart = GetBackDartWidth(BWaist, BHip)
        'Find BArmDepth
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth - udtSetting.Armdrop
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + 0.375)
        dpP1.Y = 0
        Locate(dpP1, BArmDepth, FSideLength, BArmDepth)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' The back dart width follows the same rule as the front: BHip - 0.75 - BWaist, halved for
        ' two darts, with a minimum of 0.25.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                BWDart = (BHip - 0.75 - BWaist) / 2
                If BWDart < 0.25 Then BWDart = 0.25

            Case Else
                BWDart = BHip - 0.75 - BWaist
                If BWDart < 0.25 Then BWDart = 0.25
        End Select

        '****Locate the darts
        WaistRightDart.X = BLDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0

        '****Find the TopRDart
        dpP0.X = BLDartPoint.X
        ' The vertical dart line through BLDartPoint.X, from Depth - 1 down to -LBDartLength, is
        ' crossed with the line from the centre back 1 below BArmDepth up to BArmDepth. The
        ' crossing Int1 is the top of the dart.
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength

        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        FindInt(dpP0, dpP1, P0, P1, Int1)

        ' The two dart tops are 0.375 either side of Int1 along that line. TopLDart is then
        ' re-placed so its leg from WaistLeftDart is as long as TopRDart to WaistRightDart.
        Locate(Int1, P0, 0.375, TopLDart)
        Locate(Int1, P0, -0.375, TopRDart)
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)

        ' BArmDepth is re-placed FSideLength from BSideWaist, so the back side seam equals the
        ' front's. BackArmscyeExtend lies dFacingWidth below it to match the front side facing
        ' depth.
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, FSideLength, BArmDepth)
        Locate(BArmDepth, BSideWaist, dFacingWidth, BackArmscyeExtend)

        'draw the outer contour
        gActiveCAD.SetLayer(-1, LayerConstants.UCBackLayer)
        gActiveCAD.SetColor(-1, colUCBack)

        'CB Center Back
        dpP0.X = -gdBodyWidth
        ' The centre-back marking of the facing runs SeamAll past both ends: from TopLDart.Y +
        ' SeamAll down to FacingWidth + SeamAll below TopLDart.
        dpP0.Y = TopLDart.Y + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = TopLDart.Y - udtSetting.FacingWidth - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)

        ' The facing's lower edge is the horizontal FacingWidth below TopLDart, cut where it meets
        ' the left dart leg at Int1.
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        dpP1.X = -gdBodyWidth + 20
        dpP1.Y = TopLDart.Y - udtSetting.FacingWidth
        FindInt(dpP0, dpP1, TopLDart, WaistLeftDart, Int1)
        AddLineBP(TopLDart, Int1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, Int1)

        'create the contour back waist facing
        gActiveCAD.SetLayer(-1, LayerConstants.UBackLayer)
        gActiveCAD.SetColor(-1, colUBack)

        ' The lining shares that lower edge, and its centre-back marking runs from SeamAll above
        ' it to HemAllowance below BackFinLength.
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, Int1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength - HemAllowance
        DrawCB(dpP0, dpP1)

        AddLineBP(WaistLeftDart, Int1)

        FilledCircleMarking(WaistLeftDart)

        ' As on the front, the waist line across the centre piece appears only for non-mini skirts
        ' and floor-length dresses.
        Select Case giGarmentType
            Case eWhatGarment.SkirtOnly
                If udtStyle.ULength <> eULength.MiniLength Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If

            Case eWhatGarment.DressorGown
                If udtStyle.ULength = eULength.FloorLength Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select

        gActiveCAD.SetLayer(-1, LayerConstants.USBackLayer)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' The side back facing runs from TopRDart along the armhole curve to BArmDepth, down to
        ' BackArmscyeExtend, and across to P0, FacingWidth down the right dart leg.
        dpP0.X = TopRDart.X + 0.25
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BackArmscyeExtend)

        Locate(TopRDart, WaistRightDart, udtSetting.FacingWidth, P0)
        AddLineBP(P0, TopRDart)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        AddArcBP(BackArmscyeExtend, dpP0, P0)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = P0.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, LayerConstants.SBackLayer)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side back lining reuses the same armhole-extension curve as its top and runs down
        ' the side seam to the waist.
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        AddArcBP(BackArmscyeExtend, dpP0, P0)
        AddLineBP(BackArmscyeExtend, BSideWaist)
        AddLineBP(WaistRightDart, P0)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = P0.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 1 Then
            SheathBackWaistDarts()
        End If

        Select Case giGarmentType
            Case eWhatGarment.SkirtOnly
                Select Case udtStyle.ULength
                    Case eULength.MiniLength
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        AddLineBP(WaistRightDart, BSideWaist)
                End Select
            Case eWhatGarment.DressorGown
                If udtStyle.ULength = eULength.FloorLength Then AddLineBP(WaistRightDart, BSideWaist)
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        End Select

        dpP0.X = -gdBodyWidth + 0.5
        dpP0.Y = BackArmscyeExtend.Y + 1
        gsPieceName = "Back Facing"
        DrawText(dpP0, LayerConstants.UCBackLayer)

        dpP0.X = -gdBodyWidth + 0.5
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Back Lining"
        DrawText(dpP0, LayerConstants.UBackLayer)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BackArmscyeExtend.Y + 1
        gsPieceName = "Side Back Facing"
        DrawText(dpP0, LayerConstants.USBackLayer)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back Lining"
        DrawText(dpP0, LayerConstants.SBackLayer)

        'lay in the seam allowances
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.UBackLayer, modLayerConstants.colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SBackLayer, modLayerConstants.colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.UCBackLayer, modLayerConstants.colUCBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.USBackLayer, modLayerConstants.colUSSBack, True)

        ' The side pieces move by 3 x HemFlare and the centre pieces by 4 x HemFlare when flared,
        ' e.g. HemFlare 3 gives -9 and -12. Otherwise they move by -10 and -13.
        If udtStyle.HemlineSweep = eHemlineSweep.Flared Then
            XOffset = -(udtSetting.HemFlare * 3)
        Else
            XOffset = -10
        End If
        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(LayerConstants.USBackLayer, dpP0)
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(LayerConstants.SBackLayer, dpP0)
        'create the underarm off set
        If udtStyle.HemlineSweep = eHemlineSweep.Flared Then
            XOffset = -(udtSetting.HemFlare * 4)
        Else
            XOffset = -13
        End If
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(LayerConstants.UBackLayer, dpP0)

        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(LayerConstants.UCBackLayer, dpP0)

    End Sub
#End Region


#Region "Strapless Sheaths with Closures"
    ''' <summary>
    ''' The closure version builds the same dart tops, side seam and side pieces as
    ''' StraplessSheathFacingBack. It draws no separate centre facing piece; the centre-back edge
    ''' instead runs on the back lining layer, with a button extension for CenterBackButtoned.
    ''' </summary>
    Friend Sub StraplessSheathFacingBackClosure(ByVal FSideLength As Double, ByVal dFacingWidth As Double)

        'Draws the Strapless Sheath Back with a closure
        'Get measurements and data needed to draw the pattern 

        Dim BackArmscyeExtend As Point2d
        Dim CBWidth As Double
        ' CBWidth is 0.25 for buttons narrower than 0.75 and 0.5 from 0.75 up. It is added to half
        ' the button width to form the extension.
        If udtSetting.ButtonWidth < 0.75 Then
            CBWidth = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            CBWidth = 0.5
        End If
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetHemAllowance(HemAllowance)

        ' For waist-length garments, all four fin lengths are replaced by RaiseWaist.
        If udtStyle.ULength = eULength.WaistLength Then
            FrontFinLength = udtSetting.RaiseWaist
            BackFinLength = udtSetting.RaiseWaist
            SideFrontFinLength = udtSetting.RaiseWaist
            SideBackFinLength = udtSetting.RaiseWaist
        End If

        BWDart = GetBackDartWidth(BWaist, BHip)
        'Find BArmDepth
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth - udtSetting.Armdrop
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + 0.375)
        dpP1.Y = 0
        Locate(dpP1, BArmDepth, FSideLength, BArmDepth)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                BWDart = (BHip - 0.75 - BWaist) / 2
                If BWDart < 0.25 Then BWDart = 0.25

            Case Else
                BWDart = BHip - 0.75 - BWaist
                If BWDart < 0.25 Then BWDart = 0.25
        End Select

        '****Locate the darts
        WaistRightDart.X = BLDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0

        '****Find the TopRDart
        dpP0.X = BLDartPoint.X
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength

        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        FindInt(dpP0, dpP1, P0, P1, Int1)

        Locate(Int1, P0, 0.375, TopLDart)
        Locate(Int1, P0, -0.375, TopRDart)
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)

        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, FSideLength, BArmDepth)
        Locate(BArmDepth, BSideWaist, dFacingWidth, BackArmscyeExtend)

        'draw the outer contour
        gActiveCAD.SetLayer(-1, LayerConstants.UBackLayer)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case udtStyle.BClosure

            ' For example, ButtonWidth 0.5 gives 0.25 + 0.25 = 0.5, and ButtonWidth 1 gives 0.5 +
            ' 0.5 = 1.
            Case eBClosure.CenterBackButtoned
                BExtension = udtSetting.ButtonWidth / 2 + CBWidth

                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength
                DrawCB(dpP0, dpP1)
                ' gdFinCBLength and gdBStartButton record the finished centre-back length and the
                ' top of the buttoning for other drafting code.
                gdFinCBLength = LINELENGTH(dpP0, dpP1)
                gdBStartButton = dpP0.Y

                'create the contour back waist facing
                gActiveCAD.SetLayer(-1, LayerConstants.UBackLayer)
                gActiveCAD.SetColor(-1, colUBack)
                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = TopLDart.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = TopLDart.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP0.Y = BackFinLength
                    dpP1.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

                ' Garment type 1 gets no hem seam lines at the centre back.
                If giGarmentType <> 1 Then
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP0.Y = BackFinLength
                        dpP1.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BackFinLength - HemAllowance
                        dpP1.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If

        End Select

        ' The top edge runs from the centre back to TopLDart and down the left dart leg to the
        ' waist.
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)

        Select Case giGarmentType
            Case eWhatGarment.SkirtOnly
                If udtStyle.ULength <> eULength.MiniLength Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If

            Case eWhatGarment.DressorGown
                If udtStyle.ULength = eULength.FloorLength Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select

        'create the contour side dart
        gActiveCAD.SetLayer(-1, LayerConstants.USBackLayer)
        gActiveCAD.SetColor(-1, colUSSBack)
        ' The side back facing is built exactly as in the no-opening back: a curve from TopRDart
        ' to the underarm, then down to the facing depth.
        dpP0.X = TopRDart.X + 0.25
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BackArmscyeExtend)

        Locate(TopRDart, WaistRightDart, udtSetting.FacingWidth, P0)
        AddLineBP(P0, TopRDart)
        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        AddArcBP(BackArmscyeExtend, dpP0, P0)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = P0.Y + 1
        DrawGrainline(dpP0, dpP1)

        'create the side back lining
        gActiveCAD.SetLayer(-1, LayerConstants.SBackLayer)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = P0.X + 0.25
        dpP0.Y = P0.Y
        AddArcBP(BackArmscyeExtend, dpP0, P0)
        AddLineBP(BackArmscyeExtend, BSideWaist)
        AddLineBP(WaistRightDart, P0)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = P0.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 1 Then SheathBackWaistDarts()

        Select Case giGarmentType
            Case eWhatGarment.SkirtOnly
                Select Case udtStyle.ULength
                    Case eULength.MiniLength
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        AddLineBP(WaistRightDart, BSideWaist)
                End Select
            Case eWhatGarment.DressorGown
                If udtStyle.ULength = eULength.FloorLength Then AddLineBP(WaistRightDart, BSideWaist)
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

        dpP0.X = -gdBodyWidth + 0.5
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Back Facing"
        DrawText(dpP0, LayerConstants.UBackLayer)


        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BackArmscyeExtend.Y + 1
        gsPieceName = "Side Back Facing"
        DrawText(dpP0, LayerConstants.USBackLayer)

        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back Lining"
        DrawText(dpP0, LayerConstants.SBackLayer)

        'lay in the seam allowances
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.UBackLayer, modLayerConstants.colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SBackLayer, modLayerConstants.colUSBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.USBackLayer, modLayerConstants.colUSSBack, True)

        'create the underarm OffsetUBack
        If udtStyle.HemlineSweep = eHemlineSweep.Flared Then
            XOffset = -(udtSetting.HemFlare * 3)
        Else
            XOffset = -10
        End If
        ' The same layout offsets as the one-piece back are used, but there is no separate centre
        ' facing layer to move.
        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(LayerConstants.USBackLayer, dpP0)
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(LayerConstants.SBackLayer, dpP0)

        'create the side seam
        If udtStyle.HemlineSweep = eHemlineSweep.Flared Then
            XOffset = -(udtSetting.HemFlare * 4)
        Else
            XOffset = -13
        End If
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(LayerConstants.UBackLayer, dpP0)

    End Sub

#End Region
    ''' <summary>
    ''' A straight band facing: the neck point drops to a level 3 below Cf, then the band runs
    ''' across to the centre and down FacingWidth. The shoulder edge is FacingWidth long, joined to
    ''' a lower edge that extends 1 past the shoulder end.
    ''' </summary>
    Friend Sub SheathStitchedPleatsFacingFront()

        'Draws the Front Bodice Facing for the Satin Faced Top

        Try

            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            Depth = udtMeas.Cf / 3 * 2
            CfNeckPt.X = 0
            ' The centre level is 3 below Cf plus twice BustAdj, e.g. Cf 15 and BustAdj 0.25 give
            ' 12.5.
            CfNeckPt.Y = udtMeas.Cf - 3 + (BustAdj * 2)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'Start the marking strap
            dpP1.X = gdpFNeckPt.X + 1
            ' The top edge steps 1 in from the neck point at the centre level and continues
            ' straight to CfNeckPt.
            dpP1.Y = CfNeckPt.Y
            AddLineBP(gdpFNeckPt, dpP1)
            dpP0.X = gdpFNeckPt.X + 1
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 0
            dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP0, CfNeckPt)
            dpP1.X = 0
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(CfNeckPt, dpP1)
            ' ShoulderPt is re-placed FacingWidth from NeckPt, and the lower edge at FacingWidth
            ' below the centre level runs out to 1 past it.
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = ShoulderPt.X + 1
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)
            dpP1.X = ShoulderPt.X + 1
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(ShoulderPt, dpP1)

            dpP0.X = ShoulderPt.X + 1
            dpP0.Y = CfNeckPt.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)

            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' A strapped front facing. The neckline comes from StrappedFrontNecklines, followed by a strap
    ''' line, the upper and lower armhole and a FacingWidth side edge. The armhole lengths are
    ''' stored in globals, and the strapped back is drawn afterwards.
    ''' </summary>
    Friend Sub StrappedSheathFacingFront()

        'Draws the Strapped Sheath Facing Front Bodice

        Try

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            'Find FArmDepth
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' Depth is udtMeas.Cb / 2 here, not two thirds of Cf.
            Depth = udtMeas.Cb / 2
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth
                Case Else
                    GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0)
            End Select
            ' SideDartAngle is not set in this sub, so StrappedFrontNecklines receives the
            ' module's current value.
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
            GetLayer(iLayerNum, colLayerColor, LayerConstants.FrontNeckLayer)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' ArmscyeTop.Y is halfway between the shoulder and underarm heights plus FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            'Start the Armhole
            UArmMid.X = gdpFShldPt.X + 0.125
            UArmMid.Y = gdpFShldPt.Y - 0.75
            ' The armhole starts with a straight line to the global gdpFArmscyeInt. The strap edge
            ' runs StrapWidth in +X from that point.
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UArmMid, ArmscyeTop)
            'Get Length of Strap and Top Armhole
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            ' gdFArmLength is the sum of the upper arc length (shoulder to ArmscyeTop) and the
            ' lower arc length (ArmscyeTop to FArmDepth).
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
            AddLineBP(FArmDepth, FSideWaist)
            ' As in the sundress, a closed front closes to the centre, and an open front gets a
            ' FacingWidth strip down to FrontFinLength.
            Select Case udtStyle.UClosure
                Case eUClosure.NoOpening, eUClosure.Overlap
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FArmDepth.Y - udtSetting.FacingWidth
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, LayerConstants.FrontNeckFacingLayer)
            If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)

            StrappedSheathFacingBack()

        Catch ex As Exception

            Dim strMethodName As String

            strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The strapped back mirrors the front: neckline from StrappedBackNecklines, strap line in -X,
    ''' two-part armhole with lengths stored in globals, and a FacingWidth side edge. There is no
    ''' Try block.
    ''' </summary>
    Friend Sub StrappedSheathFacingBack()

        'Draws the Strapped Sheath Facing Back Bodice
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BWDart = GetBackDartWidth(BWaist, BHip)

        'BArmDepth
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' BArmDepth starts at Depth = Cb/2 and is passed with the global side seam length to
        ' CalcBackArmDepth.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        ' Closed or overlap backs stop FacingWidth below the underarm; other closures take
        ' BackFinLength from GetSkirtFinLength.
        Select Case udtStyle.BClosure
            Case eBClosure.NoOpening, eBClosure.Overlap
                BackFinLength = BArmDepth.Y - udtSetting.FacingWidth
            Case Else
                GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0)
        End Select
        HemAllowance = udtSetting.SeamAll

        StrappedBackNecklines(BackFinLength, LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack)
        GetLayer(iLayerNum, colLayerColor, LayerConstants.BackNeckCutAndSewLayer)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ' These offsets mirror the front: 0.125 and 0.25 are subtracted and BChestWidth added,
        ' because back X grows toward -gdBodyWidth.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UArmMid, ArmscyeTop)
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y
        AddLineBP(gdpBArmscyeInt, dpP0)
        'create the top of the armhole
        BArmDepth.X = -(gdBodyWidth - BChest)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        ' gdBArmLength is the upper back arc length plus the lower one from ArmscyeTop to
        ' BArmDepth.
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(BArmDepth, BSideWaist)

        Select Case udtStyle.BClosure
            Case eBClosure.NoOpening, eBClosure.Overlap
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, BSideWaist)
            Case Else
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BArmDepth.Y - udtSetting.FacingWidth
                dpP1.X = dpP0.X
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, LayerConstants.BackNeckFacingLayer)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack, True)
        'Create a Marking and place it at the centre back
        dpP0.X = -BHip
        ' This back is shifted by -BHip rather than -FHip, and gdBackXOffset records the result.
        dpP0.Y = 0
        SeparatePieces(LayerConstants.BackNeckFacingLayer, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' A waist-length sari front in two pieces: the centre front on the front facing layer and the
    ''' side front on its own layer. It uses the same bust contour construction as the strapless
    ''' sheath, with empire darts from CalcEmpireFrontDarts. It sets the global gdFSideseamLength
    ''' that SariStraplessBackFacing later reads.
    ''' </summary>
    Friend Sub SariStraplessFrontFacing()

        'Draws the Sari Bodice Facing
        Dim ArcCenter As Point2d
        Dim ContourPt As Point2d
        Dim SeamPt As Point2d
        Dim LeftNt As Point2d
        Dim lReturnVal As Long = 0

        ' The global style is switched to WaistLength before GetDressWaistLength, and it stays
        ' switched after this sub.
        udtStyle.ULength = eULength.WaistLength
        GetDressWaistLength(FrontFinLength, BackFinLength)

        BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        GetExtensions(FExtension, BExtension)

        ContourDist = GetContourDist()
        Depth = udtMeas.Cf / 3 * 2

        ' Both dart points are raised by twice BustAdj, unlike the strapless sheath.
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + (BustAdj * 2)

        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        ' CalcEmpireFrontDarts fills the global empire dart points read a few lines down as the
        ' waist dart legs.
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        ' A scooped waist lowers the waist line by adding 1 to FrontFinLength.
        If udtStyle.FWaistStyle = eWaistStyle.Scooped Then FrontFinLength = FrontFinLength + 1

        dpP0.X = -FChest
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0
        ' This first side seam length is replaced near the end of the sub by the length after the
        ' dart swing.
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth + (BustAdj * 2)
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5

        WaistRightDart.X = gdpEmpireFRDart.X
        WaistRightDart.Y = gdpEmpireFRDart.Y

        WaistLeftDart.X = gdpEmpireFLDart.X
        WaistLeftDart.Y = gdpEmpireFLDart.Y

        ' gdSloperYOffset is reset to 0 for the rest of the sari drafting.
        gdSloperYOffset = 0

        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

        dpP0.X = FArmDepth.X + 1
        dpP0.Y = FArmDepth.Y

        ' TopBod, LContour, RContour, CTContour and CBContour follow the same construction as
        ' StraplessSheathFacingFront, with ContourPt from swinging RContour by CenterContourAngle.
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - ((ContourDist - 0.125) / 2) + (BustAdj * 2)
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
        LegLength = LINELENGTH(RContour, FUDartPoint)
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, ContourPt)
        BRContour.X = FUDartPoint.X + ContourDist / 2
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - ContourDist / 2
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        ' Strapless and V necks drop the centre point FNeckDepth below ContourPt, e.g. ContourPt.Y
        ' 12 and FNeckDepth 3 give 9. Other necklines keep it level with ContourPt.
        Select Case udtStyle.FNeckline
            Case eFNeckline.CutandSewStrapless, eFNeckline.VNeck
                CfNeckPt.X = 0
                CfNeckPt.Y = ContourPt.Y - udtSetting.FNeckDepth
            Case Else
                CfNeckPt.X = 0
                CfNeckPt.Y = ContourPt.Y
        End Select

        ' The centre front is drawn from CfNeckPt to the waist-length FrontFinLength with the
        ' front extension.
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront)
        gActiveCAD.SetLayer(-1, LayerConstants.FrontNeckFacingLayer)
        gActiveCAD.SetColor(-1, colFacingFront)

        Select Case udtStyle.FNeckline
            Case eFNeckline.CutandSewStrapless
                ' Closed or overlap fronts mark the neck edge with DrawMarkings instead of a cut
                ' line. With seams, parallel lines SeamAll outside are crossed with the centre
                ' line at Int1.
                If udtStyle.UClosure = eUClosure.NoOpening Or udtStyle.UClosure = eUClosure.Overlap Then

                    DrawMarkings(ContourPt, CfNeckPt)

                    If udtSetting.SeamAll > 0 Then
                        Locate(ContourPt, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, ContourPt, udtSetting.SeamAll, P1)
                        LinePt(ContourPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        DrawMarkings(P0, Int1)
                        DrawCF(CfNeckPt, Int1)

                        ' TopNt here still holds the value from before this sub reassigns it
                        ' further down, so LeftNt is built from that earlier point.
                        Locate(ContourPt, TopNt, udtSetting.SeamAll, LeftNt)
                        LinePt(ContourPt, LeftNt, udtSetting.SeamAll, -gdRAngle, LeftNt)
                        DrawMarkings(P0, LeftNt)
                    End If
                Else
                    AddLineBP(ContourPt, CfNeckPt)
                End If

            Case eFNeckline.VNeck
                ' V necks shallower than 4 bend through a control 0.25 right of ContourPt. Deeper
                ' ones bend through a control 0.25 above the centre point.
                If udtSetting.FNeckDepth < 4 Then
                    dpP1.X = ContourPt.X + 0.25
                    dpP1.Y = ContourPt.Y
                Else
                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + 0.25
                End If

                If udtStyle.UClosure = eUClosure.NoOpening Or udtStyle.UClosure = eUClosure.Overlap Then
                    DrawArcMarkings(ContourPt, dpP1, CfNeckPt)
                    If udtSetting.SeamAll > 0 Then
                        LocatePtArc(ContourPt, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, ContourPt, udtSetting.SeamAll, P1)
                        LinePt(ContourPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, ContourPt, udtSetting.SeamAll, gdRAngle, SeamPt)
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 20
                        ' FindArcInt is given the centre segment X = 0 from Y 0 to 20 and the
                        ' offset seam arc. It writes to the local lReturnVal and ArcCenter, not
                        ' the module's lReturnVal.
                        FindArcInt(dpP0, dpP1, P2, SeamPt, P0, Int1, ArcCenter, lReturnVal)
                        DrawArcMarkings(P0, SeamPt, Int1)
                        DrawCF(CfNeckPt, Int1)

                        Locate(ContourPt, TopNt, udtSetting.SeamAll, LeftNt)
                        LinePt(ContourPt, LeftNt, udtSetting.SeamAll, -gdRAngle, LeftNt)
                        DrawMarkings(P0, LeftNt)
                    End If
                Else
                    'start the marking strap
                    AddArcBP(ContourPt, dpP1, CfNeckPt)
                End If

            Case Else
                'start the marking strap
                dpP0.X = 0
                ' Other necklines get a straight edge from the centre line to ContourPt.
                dpP0.Y = ContourPt.Y
                AddLineBP(dpP0, ContourPt)
        End Select

        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y + 0.25
        ' The right notch is 2 along the arc from RDartPt toward ContourPt. TopNtLength stores the
        ' ContourPt-to-notch distance so the left contour leg can match it.
        LocatePtArc(RDartPt, dpP0, ContourPt, 2, TopNt)
        FilledRectangleMarking(TopNt)
        AddLineBP(ContourPt, TopNt)
        Dim TopNtLength As Double = LINELENGTH(ContourPt, TopNt)
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188
        FilledRectangleMarking(BotNt)
        dpP0.X = RDartPt.X
        dpP0.Y = RDartPt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        ' The right dart leg runs straight from BotNt to the empire WaistRightDart.
        AddLineBP(WaistRightDart, BotNt)

        'create the contour side dart
        gActiveCAD.SetLayer(-1, LayerConstants.SFrontFacingLayer)
        gActiveCAD.SetColor(-1, colFacingSideFront)
        'Position the underarm contour
        LegLength = LINELENGTH(LContour, FUDartPoint)
        ' LContour and FArmDepth are swung about FUDartPoint by SideDartAngle, closing the side
        ' dart into the side front.
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
        AddLineBP(FArmDepth, FSideWaist)
        ' This overwrites the global with the side seam length after the swing;
        ' SariStraplessBackFacing lays its back side seam with it.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        dpP1.X = FSideWaist.X + 0.25
        dpP1.Y = 0

        RectangleMarking(FSideWaist)
        dpP0.X = LDartPt.X
        dpP0.Y = LDartPt.Y + 0.25
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        ' A notch that lands below LDartPt is moved 2 the other way along the arc, as in the
        ' strapless sheath.
        If TopNt.Y < LDartPt.Y Then
            LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
        End If
        FilledRectangleMarking(TopNt)
        ' LContour is pulled to TopNtLength from the left notch, so both contour legs have the
        ' same length.
        Locate(TopNt, LContour, TopNtLength, LContour)
        AddLineBP(LContour, TopNt)
        Locate(LContour, FArmDepth, 0.25, P0)
        P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)

        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)
        FilledRectangleMarking(BotNt)
        Locate(LDartPt, BotNt, 0.25, P0)
        dpP0.X = P0.X + 0.01
        dpP0.Y = P0.Y
        AddArcBP(TopNt, dpP0, BotNt)
        BLContour.Y = WaistLeftDart.Y
        AddLineBP(BotNt, WaistLeftDart)

        'draw the grain line marking
        dpP0.X = FSideWaist.X + 2
        ' The grainline runs parallel to the side seam, 2 inside the side waist, from the underarm
        ' down to 1 above the waist.
        dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X + 2
        dpP1.Y = FSideWaist.Y + 1
        DrawGrainline(dpP0, dpP1)

        'Place the text and lay in the seam allowance
        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1
        dpP0.Y = FSideWaist.Y + 3
        DrawStyleText(dpP0, LayerConstants.FrontNeckFacingLayer)

        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2
        dpP0.Y = FSideWaist.Y + 3
        DrawText(dpP0, LayerConstants.SFrontFacingLayer)

        ' EmpireSariPrincessFrontWaistline draws the waist edge at FrontFinLength before the seam
        ' allowances are added.
        EmpireSariPrincessFrontWaistline(FrontFinLength)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.FrontNeckFacingLayer, modLayerConstants.colFacingFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SFrontFacingLayer, modLayerConstants.colFacingSideFront, True)
        ' GetSeparatePiecesFrontOffset supplies the shift used to move the side front away from
        ' the centre front.
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(LayerConstants.SFrontFacingLayer, dpP0)

        ' The belt piece is drawn only when BeltedFront is True.
        If udtStyle.BeltedFront = True Then SariBeltFront(FrontFinLength)

    End Sub
    ''' <summary>
    ''' The sari back in two pieces: the centre back and the side back. It reads gdFSideseamLength
    ''' and BExtension as left by earlier code and does not set them itself, so running
    ''' SariStraplessFrontFacing first gives the back the front's side seam length and extension.
    ''' </summary>
    Friend Sub SariStraplessBackFacing()
        'Draws the Sari Bodice Facing

        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' GetBackDartPoint is called twice, and both calls write BUDartPoint and BLDartPoint.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        BWDart = GetBackDartWidth(BWaist, BHip)

        'Find BArmDepth
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' BArmDepth is laid off gdFSideseamLength from the back side waist toward the chest point.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' BArmDepth is handed to CalcEmpireBackDarts and then rebuilt the same way below, so later
        ' steps use the freshly placed underarm.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' A scooped back waist adds 1 to BackFinLength, as on the front.
        If udtStyle.BWaistStyle = eWaistStyle.Scooped Then BackFinLength = BackFinLength + 1

        ' The waist dart legs come from the global empire dart points filled by
        ' CalcEmpireBackDarts.
        WaistRightDart.X = gdpEmpireBRDart.X
        WaistRightDart.Y = gdpEmpireBRDart.Y

        WaistLeftDart.X = gdpEmpireBLDart.X
        WaistLeftDart.Y = gdpEmpireBLDart.Y

        'backcut
        Dim BackNeckPt As Point2d

        ' The centre-back top sits on the X = -gdBodyWidth line at the height of BUDartPoint, and
        ' the top edge runs straight from there to the dart point.
        BackNeckPt.X = -gdBodyWidth
        BackNeckPt.Y = BUDartPoint.Y
        ' BExtension is the module value; GetExtensions is not called in this sub.
        DrawAlternateCenterBack(BackNeckPt, BackFinLength, BExtension, LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack)
        gActiveCAD.SetLayer(-1, LayerConstants.BackNeckFacingLayer)
        gActiveCAD.SetColor(-1, colFacingBack)
        AddLineBP(BackNeckPt, BUDartPoint)

        gActiveCAD.SetLayer(-1, LayerConstants.SBackFacingLayer)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        'contour the back
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        ' BArmDepth is located a third time from the side waist, giving the underarm point used
        ' for the side back curve.
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)

        'create the contour side dart
        dpP0.X = BUDartPoint.X + 0.25
        ' The side back top curves from BUDartPoint through a control 0.25 right of it down to the
        ' underarm, then runs down the side seam to the waist.
        dpP0.Y = BUDartPoint.Y
        AddArcBP(BUDartPoint, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        RectangleMarking(BSideWaist)
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BSideWaist.Y + 1
        DrawGrainline(dpP0, dpP1)

        'label the pattern
        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, LayerConstants.BackNeckFacingLayer)

        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, LayerConstants.SBackFacingLayer)
        ' EmpireSariPrincessBackWaistline draws the back waist edge at BackFinLength before the
        ' seams are added.
        EmpireSariPrincessBackWaistline(BackFinLength)

        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.BackNeckFacingLayer, modLayerConstants.colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(LayerConstants.SBackFacingLayer, modLayerConstants.colFacingSideBack, True)

        ' The side back moves by the offset from GetSeparatePiecesBackOffset, and the centre back
        ' moves 3 further in -X.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(LayerConstants.SBackFacingLayer, dpP0)
        dpP0.X = dpP0.X - 3
        SeparatePieces(LayerConstants.BackNeckFacingLayer, dpP0)

        ' The back belt piece is drawn only when BeltedFront is True, the same flag the front
        ' checks.
        If udtStyle.BeltedFront = True Then SariBeltBack(BackFinLength)

    End Sub

End Module
