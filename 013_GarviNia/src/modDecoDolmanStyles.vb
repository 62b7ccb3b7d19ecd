' Drafts dolman-sleeve pattern pieces, front and back, in plain and shoulder-princess variants, by
' deriving points from measurements and settings and drawing lines, arcs and markings on numbered
' layers through drawing helpers. Each piece routine gathers chest, waist and hip values, sets arm
' depth from udtMeas.Cf, and takes the neck and shoulder points from globals after the neckline is
' drawn. It then runs the shoulder line out by the sleeve length to the wrist and hands the
' underarm curve to DecoDolmanUnderarmSeamFront or DecoDolmanUnderarmSeamBack, which choose a
' shape from udtStyle.KimonoStyle. The module fields are shared scratch, so each call overwrites
' values the others left. The back routines read gdFShLth, which in this module only the front
' routines set, so their shoulder and sleeve lengths depend on a front routine having run first.
Option Strict Off
Option Explicit On

Module modDecoDolmanStyles
    ''' <summary>
    ''' Written back through the ByRef parameter of the underarm seam routines, then passed to
    ''' DrawDolmanSleeveHemAllowance as the inner end of the sleeve underarm.
    ''' </summary>
    Private MidSidePt As Point2d
    Private BLDartPoint As Point2d, FLDartPoint As Point2d, BUDartPoint As Point2d
    Private BArmDepth As Point2d, FArmDepth As Point2d, BustAdj As Double, SideDartAngle As Double
    Private ShoulderLeft As Point2d, ShoulderRight As Point2d, NeckPt As Point2d
    Private ShoulderPt As Point2d, BSideWaist As Point2d, SideDartCenter As Point2d
    Private SideDartPt As Point2d, SideTop As Point2d, SideBottom As Point2d
    Private WaistLeftDart As Point2d, WaistRightDart As Point2d, TopWristPt As Point2d
    Private BottomWristPt As Point2d, BHip As Double, BWDart As Double
    Private BChest As Double, FrontFinLength As Double, BackFinLength As Double
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, FChest As Double
    Private FWDart As Double, Depth As Double, FHip As Double, FWaist As Double
    Private BWaist As Double, FSideWaist As Point2d, P0 As Point2d
    ''' <summary>
    ''' P0, P1, P2 and LegLength are also overwritten inside the underarm seam routines, so a caller
    ''' cannot rely on them after that call.
    ''' </summary>
    Private P1 As Point2d, P2 As Point2d, LegLength As Double, FUDartPoint As Point2d
    ''' <summary>
    ''' Filled by GetLayer and handed on to the skirt routines; the underarm seam routines declare
    ''' parameters of the same names that hide these fields.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As Color


    Friend Sub DecoDolmanFront()
        Dim ButtonOverlap As Double

        ButtonOverlap = udtSetting.ButtonWidth * 2 + 3 / 8
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetFinLengthByStyle(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj) ' front
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Arm depth sits two thirds of Cf down, less 2 and the arm drop: Cf 15 and Armdrop 1
            ' give Depth 10 and FArmDepth.Y 7.
            Depth = udtMeas.Cf / 3 * 2

            ' The front side lies to negative X, FChest away from X = 0.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' acquires side dart points and bust point
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) ' gets length of front shoulder line
            ' The distance is shoulder length plus SleeveLength plus 6 along the neck-to-shoulder
            ' direction, so the sleeve top continues the shoulder line.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt) ' get top of sleeve
            ' Gives BottomWristPt half the hem circumference from the sleeve top; LinePt then
            ' re-derives it at that length with angle -gdRAngle. The back uses +gdRAngle, so the
            ' two wrist halves open to opposite sides.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt) ' locate flash hem width point on WristPt
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            DrawBustPt()
            ' Puts the shoulder point back onto the neck-to-wrist line at the shoulder length, so
            ' the marking sits on the line that is drawn.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            DecoDolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)
            DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft) ' front shoulder
            ' With no cuff the wrist gets a hemline and hem allowance; with a cuff only the plain
            ' wrist line is drawn.
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            ' Recomputed because ShoulderPt moved; the wrist line is half the hem, so SleeveHemCir
            ' 12 gives 6 here and gdFinWrist 12.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' The parentheses pass a copy of ShoulderPt, so LINELENGTH cannot change it even
            ' through a ByRef parameter.
            gdFArmLength = LINELENGTH((ShoulderPt), FArmDepth)
            DrawCollectionsSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)

            ' The label goes 2 to the right of the shoulder point and 2 past Depth in Y.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowances are added only when SeamAll is positive, on the same layer 100 used
            ' for this front's outline.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' KimonoStyle 2 is the five-part layout and is the only one that gets a gusset.
            If udtStyle.KimonoStyle = 2 Then DrawGusset()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so any exception reaches the caller.
    ''' </summary>
    Friend Sub DecoDolmanBack()
        Dim ButtonOverlap As Double

        ButtonOverlap = udtSetting.ButtonWidth + 1 / 4
        GetLayer(iLayerNum, colLayerColor, 2)
        GetFinLengthByStyle(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3 * 2

        ' Measured from the body width: gdBodyWidth 20 and BChest 9 put the back arm depth at X
        ' -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The sleeve length uses gdFShLth, the shoulder length set by the front, so both halves of
        ' the sleeve run the same distance.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt) ' get top of sleeve
        ' Shortens the back shoulder to the front shoulder length; the next Locate uses the same
        ' direction toward the wrist, so the point stays on the drawn line.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt) ' locate flash hem width point on WristPt
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        DecoDolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)
        ' Parenthesised arguments pass copies. ShoulderRight and ShoulderLeft are not set in this
        ' routine and keep whatever values earlier routines left in those fields.
        DrawBackShoulderLinePlacket((NeckPt), TopWristPt, (ShoulderRight), (ShoulderLeft)) ' back shoulder
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If
        ' A sleeve placket is drawn only on the back piece, on its layer 104.
        If udtStyle.SleeveCuff > 0 Then
            DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
        End If
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        ' Back
        dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
        gdBackXOffset = dpP0.X
        Call DrawCollectionsSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        dpP0.X = -(gdBodyWidth - 6)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        ' Pattern ID
        DrawText(dpP0, 104)
        ' Recomputed to the same value as gdBackXOffset, so SeparatePieces shifts layer 104 by the
        ' offset that was recorded.
        dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub

    Friend Sub DecoDolmanShoulderPrincessFront()
        Dim ButtonOverlap As Double

        ButtonOverlap = udtSetting.ButtonWidth * 2 + 3 / 8
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetFinLengthByStyle(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj) ' front
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' FArmDepth is set only a few lines later in this routine, so this call sees the value
            ' left by an earlier call.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The angle at the bust dart point between the two side dart legs feeds
            ' DrawNecklineFront.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' The waist dart is centred under the bust point on the waist line Y = 0: a width of
            ' 1.5 with FUDartPoint.X -4 puts the legs at -3.25 and -4.75.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' acquires side dart points and bust point
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) ' gets length of front shoulder line
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt) ' get top of sleeve
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt) ' locate flash hem width point on WristPt
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' The princess seam meets the shoulder at half its length plus ShoulderDartPos: a
            ' length of 5 with a position of 0.5 gives 3 from the neck.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Both seam edges start at one shoulder point, so the shoulder takes no dart intake.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y
            ' Centre-front piece edge: shoulder to bust point to the right waist dart leg, with
            ' notches 2 from the bust point on each leg.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' Layer 7 takes the side-front edge, which starts on the left dart leg.
            GetLayer(iLayerNum, colLayerColor, 7)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            ' The arc through P0, P2 and P1 replaces the sharp bust corner on the side-front edge
            ' with a curve that stops 2 short of the bust point on both legs.
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            FilledRectangleMarking(ShoulderPt)
            ' The sleeve belongs to the side front, so the underarm is drawn on layer 102 with the
            ' side-front colour.
            DecoDolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)
            ' GetLayer is applied again with 7 before each further drawing step, so the lines that
            ' follow keep to the side-front layer.
            GetLayer(iLayerNum, colLayerColor, 7)
            DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            GetLayer(iLayerNum, colLayerColor, 7)
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            GetLayer(iLayerNum, colLayerColor, 7)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            ' end Front Bodice ****************
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            DrawCollectionsSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            ' Pattern ID
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            ' Only the side front is shifted, 4 to the left, so it no longer overlaps the
            ' centre-front piece.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            If udtStyle.KimonoStyle = 2 Then DrawGusset()
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    Friend Sub DecoDolmanShoulderPrincessBack()
        Dim ButtonOverlap As Double

        ButtonOverlap = udtSetting.ButtonWidth + 1 / 4
        GetLayer(iLayerNum, colLayerColor, 2) ' Back
        GetFinLengthByStyle(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        ' Back waist dart legs split the width evenly about the back dart point at Y = 0.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        DrawNecklineBack(BackFinLength, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt) ' get top of sleeve
        ' ShoulderPt moves before LegLength is measured, so the back princess position comes from
        ' the front's shoulder length.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y
        ' Centre-back edge: straight from the dart point to the left waist leg, then an arc
        ' through a point 1/4 further in Y up to the shoulder.
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 1 / 4
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)
        ' Layer 8 takes the side-back edge, built the same way to the right waist leg and
        ' shoulder.
        GetLayer(iLayerNum, colLayerColor, 8)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt) ' locate flash hem width point on WristPt
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(WaistRightDart, BUDartPoint)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 1 / 4
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)
        dpP0.X = WaistRightDart.X + 2
        ' The grainline uses the global gdpBArmDepth.Y, 2 past it, and runs 2 to the right of the
        ' right waist leg.
        dpP0.Y = gdpBArmDepth.Y + 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)
        ' The sleeve is drawn on the side-back layer 105.
        DecoDolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)
        GetLayer(iLayerNum, colLayerColor, 8)
        DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft) ' back shoulder
        GetLayer(iLayerNum, colLayerColor, 8)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If
        If udtStyle.SleeveCuff > 0 Then
            DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
        End If
        GetLayer(iLayerNum, colLayerColor, 8)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        DrawCollectionsSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 1)

        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        ' With SleeveLength 20, a detachable sleeve puts layer 127 at -62 and the side back at
        ' -68; otherwise the side back goes to -57. The back follows 3 further left.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -(10 + (udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            SeparatePieces(127, dpP0)
        Else
            dpP0.X = -(5 + (udtSetting.SleeveLength + 6) * 2)
        End If
        If udtStyle.SleeveDetachable Then
            dpP0.X = dpP0.X - 6
        End If
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        ' Offsets are kept in globals so other code can find where the side back and back were
        ' placed.
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' FSideWaist and MidSidePt are ByRef, so the caller's points change. Each shape writes the
    ''' module fields P0, P2 and LegLength. A KimonoStyle other than 1 or 2 draws nothing and leaves
    ''' MidSidePt unchanged.
    ''' </summary>
    Friend Sub DecoDolmanUnderarmSeamFront(ByVal FArmDepth As Point2d, ByRef FSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'If Detachable sleeve does not exist
        'Sets underarm seam depending on the number of pieces style is designed from
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' One piece: the curve starts halfway down the side seam and ends the same distance along
        ' the sleeve underarm. A side seam of 8 puts both ends 4 from arm depth.
        If udtStyle.KimonoStyle = 1 Then ' one piece

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
            ' The arc's middle point is the midpoint of those two ends, pulled halfway back toward
            ' arm depth, which sets how deep the curve is.
            LocateMid(P0, MidSidePt, P2)
            LegLength = LINELENGTH(FArmDepth, P2)
            Locate(P2, FArmDepth, LegLength / 2, P2)
            AddArcBP(P0, P2, MidSidePt)
            ' The straight sleeve underarm from the wrist is drawn only when the sleeve is not
            ' detachable and there is no front yoke.
            If Not (udtStyle.SleeveDetachable) And Not (udtStyle.FYoke) Then AddLineBP(BottomWristPt, MidSidePt)
            ' WaistFit 2 moves the side waist to the curve start's X, and the global side waist is
            ' kept in step.
            If (udtStyle.WaistFit = 2) Then
                FSideWaist.X = P0.X
                gdpFSideWaist.X = FSideWaist.X
            End If
            Select Case udtStyleText.UStyle
                ' The inset styles move the side waist under arm depth at Y = 0 and draw the inset
                ' edge: down to Y 2 (3 for diamond), then over 4 (3 for diamond) along the waist.
                Case "Teardrop Insets"
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = 0
                    dpP0.X = FArmDepth.X : dpP0.Y = 2
                    AddLineBP(P0, dpP0)
                    dpP1.X = FArmDepth.X + 4 : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                Case "Diamond Insets"
                    FSideWaist.X = FArmDepth.X
                    FSideWaist.Y = 0
                    dpP0.X = FArmDepth.X : dpP0.Y = 3
                    AddLineBP(P0, dpP0)
                    dpP1.X = FArmDepth.X + 3 : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    gdpFSideWaist.X = FSideWaist.X
                    gdpFSideWaist.Y = FSideWaist.Y
                ' Other styles get a straight side seam from waist to curve start, with a diamond
                ' notch at the waist.
                Case Else
                    AddLineBP(FSideWaist, P0)
                    DrawDiamondMarking(FSideWaist)
            End Select
            FilledCircleMarking(P0)
            FilledCircleMarking(MidSidePt)
        ElseIf udtStyle.KimonoStyle = 2 Then ' five parts

            If Not udtStyle.SleeveDetachable Then AddLineBP(BottomWristPt, FArmDepth)
            Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
            RectangleMarking(dpP0)
            If (udtStyle.WaistFit = 2) Then
                FSideWaist.X = FArmDepth.X
            End If
            AddLineBP(FSideWaist, FArmDepth)
            DrawDiamondMarking(FSideWaist)
            Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
            DrawTriangleMarking(dpP0)

            ' MidSidePt becomes the point 3 along the sleeve underarm, which the hem allowance
            ' uses later.
            Locate(FArmDepth, FSideWaist, 3, P0)
            Locate(FArmDepth, BottomWristPt, 3, MidSidePt)
            P2 = LocateMid1(P0, MidSidePt)
            LegLength = LINELENGTH(FArmDepth, P2)
            ' P0 is placed from P2 at a distance 3 greater than P2's distance to arm depth, then
            ' marked with a circle.
            Locate(P2, FArmDepth, LegLength + 3, P0)
            DrawMarkings(FArmDepth, P0)
            CircleMarking(P0)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the front routine with the same ByRef rules and shared fields. The inset shapes open
    ''' toward negative X, and the inset cases also update gdpBArmDepth.
    ''' </summary>
    Friend Sub DecoDolmanUnderarmSeamBack(ByVal BArmDepth As Point2d, ByRef BSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        If udtStyle.KimonoStyle = 1 Then ' 1 piece per half

            LegLength = LINELENGTH(BArmDepth, BSideWaist)
            Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
            Locate(BArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
            P2 = LocateMid1(P0, MidSidePt)
            LegLength = LINELENGTH(BArmDepth, P2)
            Locate(P2, BArmDepth, LegLength / 2, P2)
            AddArcBP(P0, P2, MidSidePt)
            ' Here the back yoke, not the front yoke, stops the straight sleeve underarm.
            If Not (udtStyle.SleeveDetachable) And Not (udtStyle.BYoke) Then AddLineBP(BottomWristPt, MidSidePt)
            If (udtStyle.WaistFit = 2) Then
                BSideWaist.X = P0.X
                gdpBSideWaist.X = BSideWaist.X
            End If
            Select Case udtStyleText.UStyle
                Case "Teardrop Insets"
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = 0
                    ' The teardrop tip is an arc from Y 2 through a point 4 to the left on the
                    ' waist line to Y -2, so it crosses the waist line.
                    dpP0.X = BArmDepth.X : dpP0.Y = 2
                    dpP1.X = BArmDepth.X - 4 : dpP1.Y = 0
                    dpP2.X = BArmDepth.X : dpP2.Y = -2
                    AddArcBP(dpP0, dpP1, dpP2)
                    AddLineBP(P0, dpP0)
                    ' The princess back grainline later reads gdpBArmDepth, so these inset cases
                    ' keep it equal to this arm depth.
                    gdpBArmDepth.X = BArmDepth.X
                    gdpBArmDepth.Y = BArmDepth.Y
                    gdpBSideWaist.X = BSideWaist.X
                    gdpBSideWaist.Y = BSideWaist.Y
                Case "Diamond Insets"
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = 0
                    dpP0.X = BArmDepth.X : dpP0.Y = 3
                    AddLineBP(P0, dpP0)
                    dpP1.X = BArmDepth.X - 3 : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    gdpBArmDepth.X = BArmDepth.X
                    gdpBArmDepth.Y = BArmDepth.Y
                    gdpBSideWaist.X = BSideWaist.X
                    gdpBSideWaist.Y = BSideWaist.Y
                Case Else
                    AddLineBP(BSideWaist, P0)
                    DrawDiamondMarking(BSideWaist)
            End Select
            FilledCircleMarking(P0)
            FilledCircleMarking(MidSidePt)

        ElseIf udtStyle.KimonoStyle = 2 Then ' 5 parts
            ' The five-part back uses the same notch distances as the front, so the matching seams
            ' line up.
            If Not (udtStyle.SleeveDetachable) Then AddLineBP(BottomWristPt, BArmDepth)
            Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
            RectangleMarking(dpP0)
            If (udtStyle.WaistFit = 2) Then
                BSideWaist.X = BArmDepth.X
            End If

            AddLineBP(BSideWaist, BArmDepth)
            DrawDiamondMarking(BSideWaist)
            Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
            DrawTriangleMarking(dpP0)

            Locate(BArmDepth, BSideWaist, 3, P0)
            Locate(BArmDepth, BottomWristPt, 3, MidSidePt)
            P2 = LocateMid1(P0, MidSidePt)
            LegLength = LINELENGTH(BArmDepth, P2)
            Locate(P2, BArmDepth, LegLength + 3, P0)
            DrawMarkings(BArmDepth, P0)
            CircleMarking(P0)
        End If
    End Sub

End Module
