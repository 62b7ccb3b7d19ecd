' Draws garment pattern pieces onto CAD layers from the current measurements and style settings:
' body outlines, necklines, side seams, hems, sleeves and neckline facings, with each piece given
' seams, a label and a placement offset. Every public routine follows the same path: fetch chest,
' waist, hip and finished-length values, build points, draw them with AddLineBP, AddArcBP and the
' marking helpers, then optionally add seams and separate the piece. All points are module-level
' fields, so routines share state and must run in order. Each front routine fills globals
' (gdFSideseamLength, gdFShLth, gdpFArmDepth and similar) that the matching back or facing routine
' reads. The opposite half of asymmetric pieces comes from the two private mirroring routines at
' the end.
Option Explicit On

Imports GarviNia.modLIBGlobals
Imports GarviNia.modLayerConstants
Imports GarviNia.modStructures
Imports System.Reflection


Module modEthnicDresses

#Region "Point Declarations and Variable Declarations"

    ''' <summary>
    ''' These points are module fields, not locals, so they persist between calls. A routine that
    ''' reads a point without setting it gets whatever value an earlier routine left there.
    ''' </summary>
    Dim BArmDepth As Point2d
    Dim CfHem As Point2d
    Dim CbHem As Point2d

    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d
    Dim SleevePt As Point2d
    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BSideWaist As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim TopWristPt As Point2d
    Dim BottomWristPt As Point2d
    Dim MidSidePt As Point2d

    Dim BHip As Double
    Dim BChest As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' dpP0 and dpP1 are scratch points reused as arc control points, direction targets, label
    ''' positions and separation offsets. Each value only matters until the next assignment.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d

    Dim dAngle As Double
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P2 As Point2d
    Dim LegLength As Double

    Dim FUDartPoint As Point2d

    Dim colLayerColor As Color
    Dim iLayerNum As Integer = -1 ' Layer to check
    Dim FWaist As Double
    Dim BWaist As Double
    ''' <summary>
    ''' The R-prefixed points hold mirrored copies of the base points. CalculateFrontRightSidePoints
    ''' or CalculateBackLeftSidePoints fills them so the opposite half of a piece can be drawn.
    ''' </summary>
    Dim RNeckPt As Point2d
    Dim RShoulderPt As Point2d
    Dim RArmscyeTop As Point2d
    Dim RArmscyeBottom As Point2d
    Dim RShoulderLeft As Point2d
    Dim RShoulderRight As Point2d
    Dim RFSideWaist As Point2d
    Dim RFArmDepth As Point2d

    Dim RBSideWaist As Point2d
    Dim RBArmDepth As Point2d

    Dim RFUDartPoint As Point2d
    Dim RUarmMid As Point2d
    Dim RLArmMid As Point2d

    Dim RFSideHip As Point2d
    Dim RFSideHem As Point2d
    Dim RBSideHip As Point2d
    Dim RBSideHem As Point2d
    Dim RMidSidePt As Point2d
    Dim RTopWristPt As Point2d
    Dim RBottomWristPt As Point2d
    Dim CbWaist As Double

    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
#End Region

    ''' <summary>
    ''' Drafts a straight front body on layer 100. It finds the armhole depth and side seam, draws a
    ''' rectangular outline from neck to shoulder to hem, and stores gdFSideseamLength for the back
    ''' routine.
    ''' </summary>
    Friend Sub Kaftan1Front()
        Try

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            ' Depth is two thirds of the front measurement, lowered by the back-waist correction.
            ' For example, Cf 15 and Cb 16 give Depth 10, then CbWaist = 10 + 1 - 8 = 3, and Depth
            ' = 10 - (3 - 0.375) = 7.375.
            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            '********************************************************
            '* Construct front side points
            '********************************************************

            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' FArmDepth sits Armdrop along the line from the chest point (-FChest, Depth) toward
            ' the hip point at hem level. It is then raised half a unit.
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The side waist sits 0.75 inside the hip line, which gives the side seam a slight
            ' taper between waist and hip.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideHip.X
            FSideHem.Y = FrontFinLength
            ' Kaftan1Back and the other back routines pass this global to CalcBackArmDepth, so
            ' this front routine must run before them.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            Select Case udtStyle.HemlineSweep

                Case SWEEP_FLARED ' Calculate flared side seam hemline
                    ' For a flared hem, the hem point is rotated about the side waist by the angle
                    ' INCHtoRAD derives from HemFlare, keeping the leg length. The front uses
                    ' -dAngle so the flare swings outward; the back mirrors it with +dAngle.
                    dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

            End Select

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' The shoulder line is carried 2 past the side hem horizontally. The vertical line
            ' from ShoulderPt down to FCenterHem then forms the outer edge of the rectangular
            ' outline.
            ShoulderPt.X = FSideHem.X - 2
            ShoulderPt.Y = NeckPt.Y

            FCenterHem.X = ShoulderPt.X
            FCenterHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            '********************************************************
            '* Draw front side Construction Lines and Markings
            '********************************************************

            Call modNecklines.DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call DrawMarkings(FArmDepth, FSideWaist)

            Select Case udtStyle.HemlineSweep

                Case SWEEP_FLARED ' Draw flared side seam hemline
                    ' After rotation the flared hem point is placed FinLength from the side waist
                    ' along the new direction, so the marked seam has a fixed length whatever the
                    ' flare.
                    Call Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
                    Call DrawMarkings(FSideWaist, FSideHem)

                Case Else
                    ' For a straight hem, the waist-to-hip curve uses a control point 0.25 above
                    ' the hip point, then a straight marking runs from hip to hem.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    Call DrawArcMarkings(FSideWaist, dpP0, FSideHip)
                    Call DrawMarkings(FSideHip, FSideHem)

            End Select

            ' These three lines close the piece: neck to shoulder, shoulder down to the outer hem
            ' corner, and centre-front hem across to it.
            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(ShoulderPt, FCenterHem)
            Call AddLineBP(CfHem, FCenterHem)

            ' Seam allowances are added only when SeamAll is positive; a zero or negative value
            ' leaves the piece as drawn.
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back body to mirror Kaftan1Front, measuring X from the centre back line at
    ''' -gdBodyWidth. It has no Try block, so exceptions reach the caller instead of GeneralError.
    ''' </summary>
    Friend Sub Kaftan1Back()

        giBBodySide = LEFT_SIDE

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Unlike the front routine, Depth here is not reduced by the CbWaist correction. It is
        ' only a starting height that CalcBackArmDepth then adjusts.
        Depth = (udtMeas.Cf / 3) * 2

        '********************************************************
        '* Construct back side points
        '********************************************************

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength

        '*************************************************************************************************
        '*  Calculate Back Sideseam Length

        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        Select Case udtStyle.HemlineSweep

            Case SWEEP_FLARED ' Calculate flared side seam hemline
                dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
                LegLength = LINELENGTH(BSideWaist, BSideHem)
                Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

        End Select

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' The back shoulder extends 2 toward the positive X side, the opposite direction from the
        ' front.
        ShoulderPt.X = BSideHem.X + 2
        ShoulderPt.Y = NeckPt.Y

        BCenterHem.X = ShoulderPt.X
        BCenterHem.Y = BackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        '********************************************************
        '* Draw back side Construction Lines and Markings
        '********************************************************

        Call modNecklines.DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call DrawMarkings(BArmDepth, BSideWaist)

        Select Case udtStyle.HemlineSweep ' Draw back side markings and side hemline
            Case SWEEP_FLARED

                Call Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
                Call DrawMarkings(BSideWaist, BSideHem)

            Case Else
                dpP0.X = BSideHip.X
                dpP0.Y = BSideHip.Y + 0.25
                Call DrawArcMarkings(BSideWaist, dpP0, BSideHip)
                Call DrawMarkings(BSideHip, BSideHem)

        End Select

        Call AddLineBP(NeckPt, ShoulderPt)
        Call AddLineBP(ShoulderPt, BCenterHem)
        Call AddLineBP(CbHem, BCenterHem)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        ' The label sits 3 in from centre back at armhole height. Then the piece is moved by the
        ' offset GetSeparatePiecesBackOffset supplies.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a one-piece body with an extended sleeve. It draws the body on layer 100 and the
    ''' sleeve piece on layer 102, which shares the shoulder-to-hem line with the body.
    ''' </summary>
    Friend Sub Kaftan2Front()
        Try
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            Call modNecklines.DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' The shoulder point takes its height from CalcFrontShoulderPt, but its X is pushed
            ' out to the side hem. LegLength then measures that widened shoulder.
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            ShoulderPt.X = FSideHem.X
            LegLength = LINELENGTH(NeckPt, ShoulderPt)

            ' A point 2 to the left of ShoulderPt fixes a horizontal direction. The wrist is
            ' placed SleeveLength + LegLength along it; for example, 10 + 5 puts it 15 from
            ' ShoulderPt.
            dpP0.X = ShoulderPt.X - 2
            dpP0.Y = ShoulderPt.Y
            Call Locate(ShoulderPt, dpP0, udtSetting.SleeveLength + LegLength, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            ' The wrist opening runs straight down by half the sleeve hem circumference.
            BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2

            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(ShoulderPt, FSideHem)
            Call AddLineBP(CfHem, FSideHem)

            ' Layer 7 receives the sleeve piece. The shoulder-to-side-hem line is drawn again here
            ' so the sleeve piece has its own copy of the shared edge.
            Call GetLayer(iLayerNum, colLayerColor, 7)
            Call AddLineBP(ShoulderPt, FSideHem)
            Call AddLineBP(ShoulderPt, TopWristPt)
            Call AddLineBP(TopWristPt, BottomWristPt)

            ' The underarm curve runs from the bottom wrist to a point 6 toward the body and 3
            ' lower. The control point 0.25 past the wrist keeps the start of the curve nearly
            ' horizontal, and a straight line then joins it to the side hem.
            MidSidePt.X = BottomWristPt.X + 6
            MidSidePt.Y = BottomWristPt.Y - 3
            dpP0.X = BottomWristPt.X + 0.25
            dpP0.Y = BottomWristPt.Y
            Call AddArcBP(BottomWristPt, dpP0, MidSidePt)

            Call AddLineBP(MidSidePt, FSideHem)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)

            ' FArmDepth is not set in this routine. The label height comes from the value an
            ' earlier routine left in the field.
            dpP0.X = -4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderPt.X - 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front Sleeve"
            Call DrawText(dpP0, 102)

            ' Only the sleeve piece is moved, 6 to the left; the body stays in place.
            dpP0.X = -6
            dpP0.Y = 0
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back body and sleeve to mirror Kaftan2Front, on layers 104 and 105. Direction
    ''' offsets are flipped to the positive X side.
    ''' </summary>
    Friend Sub Kaftan2Back()
        giBBodySide = LEFT_SIDE

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        Call modNecklines.DrawNecklineBack(BackFinLength, 104, colUBack)
        Call GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' CalcBackShoulderPt starts from the global back neck and shoulder points copied above.
        ' Its result is then widened to the back side hem.
        Call CalcBackShoulderPt(NeckPt, ShoulderPt)
        ShoulderPt.X = BSideHem.X
        LegLength = LINELENGTH(NeckPt, ShoulderPt)

        dpP0.X = ShoulderPt.X + 2
        dpP0.Y = ShoulderPt.Y
        Call Locate(ShoulderPt, dpP0, udtSetting.SleeveLength + LegLength, TopWristPt)
        BottomWristPt.X = TopWristPt.X
        BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2

        Call AddLineBP(NeckPt, ShoulderPt)
        Call AddLineBP(ShoulderPt, BSideHem)
        Call AddLineBP(CbHem, BSideHem)

        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call AddLineBP(ShoulderPt, BSideHem)
        Call AddLineBP(ShoulderPt, TopWristPt)
        Call AddLineBP(TopWristPt, BottomWristPt)

        ' The underarm curve mirrors the front: 6 toward the body in the negative X direction and
        ' 3 lower.
        MidSidePt.X = BottomWristPt.X - 6
        MidSidePt.Y = BottomWristPt.Y - 3
        dpP0.X = BottomWristPt.X - 0.25
        dpP0.Y = BottomWristPt.Y
        Call AddArcBP(BottomWristPt, dpP0, MidSidePt)

        Call AddLineBP(MidSidePt, BSideHem)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        dpP0.X = -(gdBodyWidth - 3)
        ' BArmDepth is not computed here, so both labels use the height left in the field by an
        ' earlier routine.
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        dpP0.X = ShoulderPt.X + 2
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back Sleeve"
        Call DrawText(dpP0, 105)

        ' Longer sleeves need more room. With SleeveLength 10, three-quarter or wrist sleeves move
        ' the back body by -66 and the sleeve by -60, while other lengths use -46 and -40.
        Select Case udtStyle.SleeveLenOption

            Case SLEEVE_MIDHAND, SLEEVE_WRIST 'Separate by Pattern Piece for 3/4 or Full bellsleeve option
                dpP0.X = -(udtSetting.SleeveLength * 6 + 6)
                dpP0.Y = 0
                Call SeparatePieces(104, dpP0)
                dpP0.X = -(udtSetting.SleeveLength * 6)
                dpP0.Y = 0
                Call SeparatePieces(105, dpP0)

            Case Else ' Separate pieces for Short Sleeve
                dpP0.X = -(udtSetting.SleeveLength * 4 + 6)
                dpP0.Y = 0
                Call SeparatePieces(104, dpP0)
                dpP0.X = -(udtSetting.SleeveLength * 4)
                dpP0.Y = 0
                Call SeparatePieces(105, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Drafts an asymmetric front. It draws a fitted left half with armhole, sheath side seam and
    ''' skirt, mirrors those points to the right half, and closes the piece with a diagonal
    ''' shoulder-to-wrist edge and a hem arc.
    ''' </summary>
    Friend Sub KaftanAsymmetricalFront()

        Try
            '********************************************************
            '*  Bodice Front
            '********************************************************
            giFBodySide = LEFT_SIDE
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Same depth correction as Kaftan1Front: two thirds of Cf, less CbWaist - 0.375.
            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            '********************************************************
            '*  Construct Points                         
            '********************************************************

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The left half is built on construction layer 1. Neckline, shoulder, armhole, side
            ' seam and skirt are drawn in sequence, each helper filling the points passed by
            ' reference for the next.
            Call modNecklines.DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)
            Call CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            ' The skirt helper leaves the side hem position in gdpFSideHem, and the closing arc
            ' below uses it.
            FSideHem.X = gdpFSideHem.X
            FSideHem.Y = gdpFSideHem.Y

            '********************************************************
            '*  Right side
            '********************************************************

            Call CalculateFrontRightSidePoints()
            ' RTopWristPt is placed along the mirrored neck-to-shoulder line at SleeveLength + 6 +
            ' gdFShLth from the neck. This overwrites the mirrored wrist that
            ' CalculateFrontRightSidePoints produced.
            Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt) 'Front Shoulder Lt Tube 6.5 wrist

            ' The body side switches before the neckline is drawn a second time, so the neckline
            ' helper draws the right-hand half.
            giFBodySide = RIGHT_SIDE

            Call modNecklines.DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)

            ' This single straight edge replaces the right shoulder and armhole, running from the
            ' neck to the wrist point.
            Call AddLineBP(RNeckPt, RTopWristPt)

            Call DrawMarkings(RFArmDepth, RFSideWaist) ' Draws right waist line from right Front Armdepth

            ' For a flared hem, the right hem point is set FinLength from the side waist when the
            ' waist fit is exact, and from the armhole depth otherwise. The marking is always
            ' drawn from waist to hem.
            Select Case udtStyle.HemlineSweep
                Case SWEEP_FLARED ' Draw flared side seam hemline
                    Select Case udtStyle.WaistFit
                        Case FIT_WAIST_EXACT
                            Call Locate(RFSideWaist, RFSideHem, udtSetting.FinLength, RFSideHem)
                        Case Else
                            Call Locate(RFArmDepth, RFSideHem, udtSetting.FinLength, RFSideHem)
                    End Select
                    Call DrawMarkings(RFSideWaist, RFSideHem)

                Case Else
                    ' For a straight hem, the right hem point is pulled to half FinLength below
                    ' the hip. The waist-to-hip line is straight for an exact waist fit and curved
                    ' otherwise.
                    Call Locate(RFSideHip, RFSideHem, udtSetting.FinLength / 2, RFSideHem)
                    Select Case udtStyle.WaistFit
                        Case FIT_WAIST_EXACT
                            Call DrawMarkings(RFSideWaist, RFSideHip)
                        Case Else
                            dpP0.X = RFSideHip.X
                            dpP0.Y = RFSideHip.Y + 0.25
                            Call DrawArcMarkings(RFSideWaist, dpP0, RFSideHip)
                    End Select
                    Call DrawMarkings(RFSideHip, RFSideHem)
            End Select

            ' The hem arc runs from the left side hem through centre-front hem to the right wrist
            ' point, closing the asymmetric outline.
            Call AddArcBP(FSideHem, CfHem, RTopWristPt)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the asymmetric back to mirror KaftanAsymmetricalFront. It reflects the left half
    ''' about the centre back line and records the back placement offset in gdBackXOffset.
    ''' </summary>
    Friend Sub KaftanAsymmetricalBack()

        giBBodySide = LEFT_SIDE

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' BArmDepth is adjusted to the front side seam length stored earlier, so the front
        ' asymmetric routine must run first.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        ' The back skirt helper leaves the side hem in gdpBSideHem. It is copied here because
        ' CalculateBackLeftSidePoints reflects BSideHem.
        BSideHem.X = gdpBSideHem.X
        BSideHem.Y = gdpBSideHem.Y

        ' This must follow the armhole and side seam calls, because it reflects the points they
        ' set about X = -gdBodyWidth.
        Call CalculateBackLeftSidePoints()
        Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt) 'Front Shoulder Lt Tube 6.5 wrist

        giBBodySide = RIGHT_SIDE
        Call DrawNecklineBack(BackFinLength, 104, colUBack)

        Call AddLineBP(RNeckPt, RTopWristPt)

        Call DrawMarkings(RBArmDepth, RBSideWaist) ' Draws right waist line from right Back Armdepth

        Select Case udtStyle.HemlineSweep
            Case SWEEP_FLARED ' Draw flared side seam hemline
                Select Case udtStyle.WaistFit
                    Case FIT_WAIST_EXACT
                        Call Locate(RBSideWaist, RBSideHem, udtSetting.FinLength, RBSideHem)
                    Case Else
                        Call Locate(RBArmDepth, RBSideHem, udtSetting.FinLength, RBSideHem)
                End Select
                Call DrawMarkings(RBSideWaist, RBSideHem)

            Case Else
                Call Locate(RBSideHip, RBSideHem, udtSetting.FinLength / 2, RBSideHem)
                Select Case udtStyle.WaistFit
                    Case FIT_WAIST_EXACT
                        Call DrawMarkings(RBSideWaist, RBSideHip)
                    Case Else
                        dpP0.X = RBSideHip.X
                        dpP0.Y = RBSideHip.Y + 0.25
                        Call DrawArcMarkings(RBSideWaist, dpP0, RBSideHip)
                End Select

                Call DrawMarkings(RBSideHip, RBSideHem)
        End Select

        ' The closing hem arc runs from the left side hem through the centre-back hem to the right
        ' wrist point.
        Call AddArcBP(gdpBSideHem, CbHem, RTopWristPt)

        '********************************************************
        '* Place Back Pieces and Add Labels                     
        '********************************************************

        dpP0.X = -(gdBodyWidth - 3)
        ' The back label sits 2 above the uncorrected Depth and 3 in from centre back.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)

        ' The X of the offset used to move the back is kept globally so other placement code can
        ' line pieces up with it.
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Drafts a one-shoulder front. It draws centre front, the left side seam and skirt, then
    ''' mirrors to the right. The neckline curves from the left armhole depth up to the right neck
    ''' point, and the armhole depth and side waist are stored for KaftanOneShoulderFacingFront.
    ''' </summary>
    Friend Sub KaftanOneShoulderFront()

        Try
            '********************************************************
            '*  Bodice Front
            '********************************************************
            giFBodySide = LEFT_SIDE
            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            Call GetWaist(FWaist, BWaist)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' The neckline and neck/shoulder points are recalculated before CalcFrontShoulderPt
            ' reads them.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(0)

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            '********************************************************
            '*  Construct Points                         
            '********************************************************

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            Call CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Centre front is drawn only from armhole depth down to the hem, because the left
            ' shoulder is removed.
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            Call DrawCF(dpP0, CfHem)

            Call DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            Call DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            FSideHem.X = gdpFSideHem.X
            FSideHem.Y = gdpFSideHem.Y

            '********************************************************
            '*  Right side
            '********************************************************

            Call CalculateFrontRightSidePoints()
            Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt) 'Front Shoulder Lt Tube 6.5 wrist

            giFBodySide = RIGHT_SIDE

            ' The neckline control point lies 0.25 along the neck-to-wrist edge and is then turned
            ' by -gdRAngle about the right neck point. The resulting arc leaves RNeckPt at that
            ' angle to the shoulder edge.
            Call Locate(RNeckPt, RTopWristPt, 0.25, dpP0)
            Call LinePt(RNeckPt, dpP0, 0.25, -gdRAngle, dpP0)
            Call AddArcBP(FArmDepth, dpP0, RNeckPt)
            ' The arc length of the one-shoulder neckline is stored globally, so later code can
            ' size a matching piece.
            gdFNeckLength = LENGTHOFARC(FArmDepth, dpP0, RNeckPt)
            Call AddLineBP(RNeckPt, RTopWristPt)

            Call DrawMarkings(RFArmDepth, RFSideWaist) ' Draws right waist line from right Front Armdepth

            Select Case udtStyle.HemlineSweep
                Case SWEEP_FLARED ' Draw flared side seam hemline
                    Select Case udtStyle.WaistFit
                        Case FIT_WAIST_EXACT
                            Call Locate(RFSideWaist, RFSideHem, udtSetting.FinLength, RFSideHem)
                        Case Else
                            Call Locate(RFArmDepth, RFSideHem, udtSetting.FinLength, RFSideHem)
                    End Select
                    Call DrawMarkings(RFSideWaist, RFSideHem)

                Case Else
                    Call Locate(RFSideHip, RFSideHem, udtSetting.FinLength / 2, RFSideHem)
                    Select Case udtStyle.WaistFit
                        Case FIT_WAIST_EXACT
                            Call DrawMarkings(RFSideWaist, RFSideHip)
                        Case Else
                            dpP0.X = RFSideHip.X
                            dpP0.Y = RFSideHip.Y + 0.25
                            Call DrawArcMarkings(RFSideWaist, dpP0, RFSideHip)
                    End Select
                    Call DrawMarkings(RFSideHip, RFSideHem)
            End Select

            Call AddArcBP(FSideHem, CfHem, RTopWristPt)

            ' The facing routine rebuilds its neckline from these globals, so they must hold this
            ' piece's points before it runs.
            gdpFArmDepth.X = FArmDepth.X ' Updates Global Front Armdepth Point for cutaway marking line
            gdpFArmDepth.Y = FArmDepth.Y
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the one-shoulder back to mirror KaftanOneShoulderFront. It reflects points about
    ''' centre back, stores the back armhole depth and side waist for the back facing, and records
    ''' gdBackXOffset.
    ''' </summary>
    Friend Sub KaftanOneShoulderBack()

        giBBodySide = LEFT_SIDE

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' The front side seam length must already be set by a front routine for the back side seam
        ' to match.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call GetLayer(iLayerNum, colLayerColor, 2) 'Set construction layer

        Call CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        ' Centre back runs only from armhole depth to hem, matching the open left shoulder.
        Call DrawCB(dpP0, CbHem)

        Call DrawSheathBackSideseam(BArmDepth, BSideWaist)
        Call DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        BSideHem.X = gdpBSideHem.X
        BSideHem.Y = gdpBSideHem.Y

        Call CalculateBackLeftSidePoints()
        Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt) 'Shoulder Lt Tube 6.5 wrist

        giBBodySide = RIGHT_SIDE

        Call Locate(RNeckPt, RTopWristPt, 0.25, dpP0)
        ' The back neckline control point turns by +gdRAngle, mirroring the front's -gdRAngle.
        Call LinePt(RNeckPt, dpP0, 0.25, gdRAngle, dpP0)
        Call AddArcBP(BArmDepth, dpP0, RNeckPt)
        gdBNeckLength = LENGTHOFARC(BArmDepth, dpP0, RNeckPt)
        Call AddLineBP(RNeckPt, RTopWristPt)

        Call DrawMarkings(RBArmDepth, RBSideWaist) ' Draws right waist line from right Back Armdepth
        Select Case udtStyle.HemlineSweep
            Case SWEEP_FLARED ' Draw flared side seam hemline
                Select Case udtStyle.WaistFit
                    Case FIT_WAIST_EXACT
                        Call Locate(RBSideWaist, RBSideHem, udtSetting.FinLength, RBSideHem)
                    Case Else
                        Call Locate(RBArmDepth, RBSideHem, udtSetting.FinLength, RBSideHem)
                End Select
                Call DrawMarkings(RBSideWaist, RBSideHem)

            Case Else
                Call Locate(RBSideHip, RBSideHem, udtSetting.FinLength / 2, RBSideHem)
                Select Case udtStyle.WaistFit
                    Case FIT_WAIST_EXACT
                        Call DrawMarkings(RBSideWaist, RBSideHip)
                    Case Else
                        dpP0.X = RBSideHip.X
                        dpP0.Y = RBSideHip.Y + 0.25
                        Call DrawArcMarkings(RBSideWaist, dpP0, RBSideHip)
                End Select

                Call DrawMarkings(RBSideHip, RBSideHem)
        End Select

        Call AddArcBP(BSideHem, CbHem, RTopWristPt)
        ' KaftanOneShoulderFacingBack reads these globals to rebuild the neckline.
        gdpBArmDepth.X = BArmDepth.X ' Updates Global back Armdepth Point for cutaway marking line
        gdpBArmDepth.Y = BArmDepth.Y
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        '********************************************************
        '* Place Back Pieces and Add Labels                     
        '********************************************************

        dpP0.X = -(gdBodyWidth - 3)
        ' The label sits 2 below armhole depth, 3 in from centre back.
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)


        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the one-shoulder front facing on layer 129, then draws the back facing. It rebuilds
    ''' the neckline arc from the stored globals and trims the shoulder edge and side seam to
    ''' FacingWidth to make a band.
    ''' </summary>
    Friend Sub KaftanOneShoulderFacingFront()

        Try
            '*****************************************************************
            '*  Front Facing                  
            '*****************************************************************

            giFBodySide = LEFT_SIDE
            Call GetLayer(iLayerNum, colLayerColor, 13)

            ' The armhole depth, neck and shoulder come from globals written by
            ' KaftanOneShoulderFront, so that routine must run first.
            FArmDepth.X = gdpFArmDepth.X
            FArmDepth.Y = gdpFArmDepth.Y
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Call CalculateFrontRightSidePoints()
            Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt)
            giFBodySide = RIGHT_SIDE

            Call Locate(RNeckPt, RTopWristPt, 0.25, dpP0)
            Call LinePt(RNeckPt, dpP0, 0.25, -gdRAngle, dpP0)
            Call AddArcBP(FArmDepth, dpP0, RNeckPt)
            gdFNeckLength = LENGTHOFARC(FArmDepth, dpP0, RNeckPt)

            ' Both edges of the band are cut to FacingWidth measured from the neckline ends.
            ' RTopWristPt is first rebuilt full length, so the trim always starts from the same
            ' point.
            Call Locate(RNeckPt, RTopWristPt, udtSetting.FacingWidth, RTopWristPt)
            Call AddLineBP(RNeckPt, RTopWristPt)
            ' FSideWaist is not reloaded from gdpFSideWaist; it relies on the field value left by
            ' the front bodice routine.
            Call Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
            Call AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = FSideWaist.X + 0.25
            dpP0.Y = FSideWaist.Y
            ' The lower edge of the facing is an arc from the trimmed side point to the trimmed
            ' shoulder point, with a control point 0.25 to its right.
            Call AddArcBP(FSideWaist, dpP0, RTopWristPt)

            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 0.5
            gsPieceName = "Front"
            Call DrawText(dpP0, 129)

            ' The back facing is drawn inside this Try, so an error in it is also reported under
            ' this routine's name.
            Call KaftanOneShoulderFacingBack()

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the one-shoulder back facing on layer 139, mirroring the front facing, and moves it by
    ''' -FHip.
    ''' </summary>
    Friend Sub KaftanOneShoulderFacingBack()

        '*****************************************************************
        '*  Back Facing                 
        '*****************************************************************

        giBBodySide = LEFT_SIDE
        Call GetLayer(iLayerNum, colLayerColor, 15)

        ' The back points come from globals written by KaftanOneShoulderBack. BSideWaist, however,
        ' is the module field value from that routine.
        BArmDepth.X = gdpBArmDepth.X
        BArmDepth.Y = gdpBArmDepth.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Call CalculateBackLeftSidePoints()
        Call Locate(RNeckPt, RShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, RTopWristPt)
        giBBodySide = RIGHT_SIDE

        '*******************************************************************
        '*  Draw Right Back Neckline

        Call Locate(RNeckPt, RTopWristPt, 0.25, dpP0)
        Call LinePt(RNeckPt, dpP0, 0.25, gdRAngle, dpP0)
        Call AddArcBP(BArmDepth, dpP0, RNeckPt)
        gdBNeckLength = LENGTHOFARC(BArmDepth, dpP0, RNeckPt)

        ' As on the front, the shoulder edge and side seam are cut to FacingWidth from the
        ' neckline ends, so the band has a uniform depth.
        Call Locate(RNeckPt, RTopWristPt, udtSetting.FacingWidth, RTopWristPt)
        Call AddLineBP(RNeckPt, RTopWristPt)
        Call Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        Call AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BSideWaist.X - 0.25
        dpP0.Y = BSideWaist.Y
        Call AddArcBP(BSideWaist, dpP0, RTopWristPt)

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 0.5
        gsPieceName = "Facing Back"
        Call DrawText(dpP0, 139)

        ' Seams are skipped for garment type 5 even when SeamAll is positive.
        If Not (giGarmentType = 5) And udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)

        ' FHip is not fetched here, so the offset uses the value an earlier routine stored in the
        ' field.
        dpP0.X = -FHip
        dpP0.Y = 0
        Call SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a front with a separate sleeve and side panel. The body goes on layer 100, the sleeve
    ''' on 119 and the side front on 102. All three share SleevePt, where the underarm line meets
    ''' the body edge, and gdFShLth is stored for KameezBack.
    ''' </summary>
    Friend Sub KameezFront()

        Try
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            ' Chest and hip come from the straight-cut helper; waist shaping values are not
            ' fetched.
            Call GetFrontChestHipStraight(FChest, FHip)
            Call modNecklines.DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            ' Layer and colour are set directly on the CAD object rather than through GetLayer, so
            ' the outline lands on the front piece layer.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The armhole depth sits half of bicep + 2 below the shoulder, then lower by Armdrop.
            ' For example, shoulder Y 20, bicep 12 and Armdrop 1 give Depth 13 and FArmDepth.Y 12.
            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2)
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength
            FCenterHem.X = ShoulderPt.X
            FCenterHem.Y = CfHem.Y

            ' The front shoulder length is stored globally. KameezBack uses it to place its wrist
            ' and to cut its shoulder to the same length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2
            ' A second point on the wrist-to-armdepth line lets FindInt intersect that underarm
            ' line with the vertical shoulder-to-hem line. The result, SleevePt, is where sleeve,
            ' body and side panel meet.
            Call Locate(FArmDepth, BottomWristPt, -20, dpP0)
            Call FindInt(ShoulderPt, FCenterHem, BottomWristPt, dpP0, SleevePt)

            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(ShoulderPt, FCenterHem)
            Call AddLineBP(CfHem, FCenterHem)

            Call FilledCircleMarking(SleevePt)

            '*******************************************************************
            '*  Draw Sleeve                
            '*******************************************************************

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            Call AddLineBP(SleevePt, ShoulderPt)
            Call AddLineBP(ShoulderPt, TopWristPt)
            Call AddLineBP(TopWristPt, BottomWristPt)
            ' The finished wrist width is twice the half-opening drawn on the pattern.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            Call AddLineBP(BottomWristPt, SleevePt)
            Call FilledCircleMarking(SleevePt)

            '*******************************************************************
            '*  Draw Seam Notch                     
            '*******************************************************************

            Call Locate(FArmDepth, FSideWaist, 3, P0)
            Call Locate(FArmDepth, BottomWristPt, 3, MidSidePt)
            P2 = LocateMid1(P0, MidSidePt)
            LegLength = LINELENGTH(FArmDepth, P2)
            Call Locate(P2, FArmDepth, LegLength + 3, P0)
            Call DrawMarkings(FArmDepth, P0)
            Call CircleMarking(P0)

            '*******************************************************************
            '* Draw Side seam 
            '*******************************************************************

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            Call AddLineBP(FArmDepth, SleevePt)
            Call FilledCircleMarking(SleevePt)
            Call AddLineBP(SleevePt, FCenterHem)

            ' A flared hem rotates the side hem about FArmDepth by -dAngle, keeping the
            ' armhole-to-hem length.
            If udtStyle.HemlineSweep = SWEEP_FLARED Then ' Draw flared side seam hemline
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
                Call LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            Call AddLineBP(FArmDepth, FSideHem)

            ' The flared hem is an arc from the outer hem corner to the side hem, with a control
            ' point 0.25 to its left. A straight hem is a plain line.
            dpP1.X = FCenterHem.X - 0.25
            dpP1.Y = FCenterHem.Y
            If udtStyle.HemlineSweep = SWEEP_FLARED Then
                Call AddArcBP(FCenterHem, dpP1, FSideHem)
            Else
                Call AddLineBP(FCenterHem, FSideHem)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y

            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            dpP0.X = ShoulderPt.X - 3
            dpP0.Y = ShoulderPt.Y - 2
            gsPieceName = "Front Sleeve"
            Call DrawStyleText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)

            ' The side front moves 4 left, and the sleeve moves 4 left and 4 in Y, so the three
            ' pieces separate.
            dpP0.X = -4
            dpP0.Y = 0
            Call SeparatePieces(102, dpP0)

            dpP0.X = -4
            dpP0.Y = 4
            Call SeparatePieces(119, dpP0)

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back to mirror KameezFront on layers 104, 123 and 105. It reuses the front
    ''' shoulder length so both shoulders and wrists match, and records the back offset in
    ''' gdBackXOffset.
    ''' </summary>
    Friend Sub KameezBack()

        Try
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            Call GetBackChestHipStraight(BChest, BHip)
            Call modNecklines.DrawNecklineBack(BackFinLength, 104, colUBack)
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2)
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop
            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength
            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            ' gdFShLth is set by KameezFront, so the front must be drafted first.
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt) 'Back Shoulder Lt Tube 6.5 wrist
            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2
            ' The back shoulder is moved along the neck-to-wrist line to exactly the front
            ' shoulder length from the neck.
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)

            BCenterHem.X = ShoulderPt.X
            BCenterHem.Y = CbHem.Y

            ' As on the front, SleevePt is the intersection of the underarm line with the vertical
            ' line from the shoulder to the back hem corner.
            Call Locate(BArmDepth, BottomWristPt, -20, dpP0)
            Call FindInt(ShoulderPt, BCenterHem, BottomWristPt, dpP0, SleevePt)

            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(ShoulderPt, BCenterHem)
            Call AddLineBP(CbHem, BCenterHem)

            Call FilledCircleMarking(SleevePt)

            '*******************************************************************
            '*  Draw Sleeve                
            '*******************************************************************

            gActiveCAD.SetLayer(-1, 123)
            gActiveCAD.SetColor(-1, colRtSleeve)
            Call AddLineBP(ShoulderPt, SleevePt)
            Call FilledCircleMarking(SleevePt)
            Call AddLineBP(ShoulderPt, TopWristPt)
            Call AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            Call AddLineBP(BottomWristPt, SleevePt)

            '*******************************************************************
            '*  Draw Seam Notch                     
            '*******************************************************************

            Call Locate(BArmDepth, BSideWaist, 3, P0)
            Call Locate(BArmDepth, BottomWristPt, 3, MidSidePt)
            P2 = LocateMid1(P0, MidSidePt)
            LegLength = LINELENGTH(BArmDepth, P2)
            Call Locate(P2, BArmDepth, LegLength + 3, P0)
            Call DrawMarkings(BArmDepth, P0)
            Call CircleMarking(P0)


            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            Call AddLineBP(BArmDepth, SleevePt)
            Call FilledCircleMarking(SleevePt)
            Call AddLineBP(SleevePt, BCenterHem)

            If udtStyle.HemlineSweep = SWEEP_FLARED Then ' Draw flared side seam hemline
                LegLength = LINELENGTH(BArmDepth, BSideHem)
                dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
                ' The back flare uses +dAngle, mirroring the front.
                Call LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
            End If
            Call AddLineBP(BArmDepth, BSideHem)

            dpP1.X = BCenterHem.X + 0.25
            dpP1.Y = BCenterHem.Y
            If udtStyle.HemlineSweep = SWEEP_FLARED Then
                Call AddArcBP(BCenterHem, dpP1, BSideHem)
            Else
                Call AddLineBP(BCenterHem, BSideHem)
            End If


            dpP0.X = CbHem.X + 2
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            Call DrawText(dpP0, 104)

            dpP0.X = BCenterHem.X + 1
            dpP0.Y = BArmDepth.Y - 2
            gsPieceName = "Side Back"
            Call DrawText(dpP0, 105)

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = ShoulderPt.Y - 2
            gsPieceName = "Back Sleeve"
            Call DrawText(dpP0, 123)

            If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(123, colRtSleeve, True)

            ' Offsets scale with sleeve length. With SleeveLength 10, the back body moves -40.5
            ' and the side back and sleeve move -36, the sleeve also 4 in Y.
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2.25)
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)

            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            Call SeparatePieces(105, dpP0)

            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 4
            Call SeparatePieces(123, dpP0)

            ' This stores the sleeve's X offset, the last value placed in dpP0.
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Call GeneralError(MethodInfo.GetCurrentMethod().Name, ex)
        End Try

    End Sub

#Region "Global Procedures"

    ''' <summary>
    ''' Builds the right half of a front by negating X, which reflects each left-half point about
    ''' centre front at X = 0. For an exact waist fit with one or two front darts, it first
    ''' recomputes the side waist and side seam length.
    ''' </summary>
    Private Sub CalculateFrontRightSidePoints()

        Select Case udtStyle.WaistFit

            Case FIT_WAIST_EXACT
                Select Case udtStyle.FDarts

                    ' With waist darts, the side waist moves to the X of SideBottom. The side seam
                    ' length becomes the sum of the two seam segments on either side of the dart
                    ' gap, and the back routines read that length.
                    Case 1, 2
                        FSideWaist.X = SideBottom.X
                        gdFSideseamLength = LINELENGTH(FArmDepth, SideTop) + LINELENGTH(SideBottom, FSideWaist)

                End Select

        End Select

        ' Each R point keeps Y and flips X. For example, a left neck point at (-3, 18) becomes (3,
        ' 18).
        RNeckPt.X = -NeckPt.X
        RNeckPt.Y = NeckPt.Y
        RShoulderPt.X = -ShoulderPt.X
        RShoulderPt.Y = ShoulderPt.Y
        RArmscyeTop.X = -ArmscyeTop.X
        RArmscyeTop.Y = ArmscyeTop.Y
        RArmscyeBottom.X = -ArmscyeBottom.X
        RArmscyeBottom.Y = ArmscyeBottom.Y
        RFArmDepth.X = -FArmDepth.X
        RFArmDepth.Y = FArmDepth.Y
        RFSideWaist.X = -FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y
        RFSideHip.X = -FSideHip.X
        RFSideHip.Y = FSideHip.Y
        RFUDartPoint.X = -FUDartPoint.X
        RFUDartPoint.Y = FUDartPoint.Y
        RUarmMid.X = -UarmMid.X
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -LArmMid.X
        RLArmMid.Y = LArmMid.Y
        RShoulderLeft.X = -ShoulderLeft.X
        RShoulderLeft.Y = ShoulderLeft.Y
        RShoulderRight.X = -ShoulderRight.X
        RShoulderRight.Y = ShoulderRight.Y
        RTopWristPt.X = -TopWristPt.X
        RTopWristPt.Y = TopWristPt.Y
        RBottomWristPt.X = -BottomWristPt.X
        RBottomWristPt.Y = BottomWristPt.Y
        RMidSidePt.X = -MidSidePt.X
        RMidSidePt.Y = MidSidePt.Y
        ' The right hem uses the absolute X of the left hem and the finished front length as Y,
        ' not FSideHem.Y.
        RFSideHem.X = Math.Abs(FSideHem.X)
        RFSideHem.Y = FrontFinLength

    End Sub

    ''' <summary>
    ''' Builds the mirrored back points by reflecting about the centre back line X = -gdBodyWidth.
    ''' It first measures each point's distance from that line, then places the mirror the same
    ''' distance on the other side.
    ''' </summary>
    Private Sub CalculateBackLeftSidePoints()


        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' Each distance is gdBodyWidth less the point's absolute X. With gdBodyWidth 20 and
        ' NeckPt.X -17, n1 is 3 and RNeckPt.X becomes -23.
        Dim n1 As Double = gdBodyWidth - Math.Abs(NeckPt.X)
        Dim SH As Double = gdBodyWidth - Math.Abs(ShoulderPt.X)
        Dim AT As Double = gdBodyWidth - Math.Abs(ArmscyeTop.X)
        Dim UA As Double = gdBodyWidth - Math.Abs(UarmMid.X)
        Dim LA As Double = gdBodyWidth - Math.Abs(LArmMid.X)

        Dim SW As Double = gdBodyWidth - Math.Abs(BSideWaist.X)
        ' RNP is the full neck-to-wrist length. It sets the mirrored wrist that far horizontally
        ' beyond the mirrored neck point, but callers then overwrite RTopWristPt with Locate.
        Dim RNP As Double = LINELENGTH(NeckPt, TopWristPt)
        Dim MS As Double = gdBodyWidth - Math.Abs(MidSidePt.X)
        Dim SHIP As Double = gdBodyWidth - Math.Abs(BSideHip.X)
        Dim SHM As Double = gdBodyWidth - Math.Abs(BSideHem.X)


        RTopWristPt.X = (-gdBodyWidth - RNP - n1)
        RTopWristPt.Y = TopWristPt.Y
        RBottomWristPt.X = TopWristPt.X
        RBottomWristPt.Y = BottomWristPt.Y
        RMidSidePt.X = -gdBodyWidth - MS
        RMidSidePt.Y = MidSidePt.Y
        RNeckPt.X = -gdBodyWidth - n1
        RNeckPt.Y = NeckPt.Y
        RShoulderPt.X = -gdBodyWidth - SH
        RShoulderPt.Y = ShoulderPt.Y
        ' The mirrored armhole depth is placed BChest beyond centre back, using BChest directly
        ' rather than BArmDepth.X.
        RBArmDepth.X = -(gdBodyWidth + BChest)
        RBArmDepth.Y = BArmDepth.Y
        ' The mirrored side waist reflects the global gdpBSideWaist rather than BSideWaist. For X
        ' -12 with gdBodyWidth 20, the result is -(20 - 12 + 20) = -28.
        RBSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
        RBSideWaist.Y = BSideWaist.Y
        RBSideHip.X = -(gdBodyWidth - Math.Abs(BSideHip.X) + gdBodyWidth)
        RBSideHip.Y = BSideHip.Y
        RBSideHem.X = -(gdBodyWidth - Math.Abs(BSideHem.X) + gdBodyWidth)
        RBSideHem.Y = BSideHem.Y
        RArmscyeTop.X = -gdBodyWidth - AT
        RArmscyeTop.Y = ArmscyeTop.Y
        RUarmMid.X = -gdBodyWidth - UA
        RUarmMid.Y = UarmMid.Y
        RLArmMid.X = -gdBodyWidth - LA
        RLArmMid.Y = LArmMid.Y


    End Sub

#End Region
End Module
