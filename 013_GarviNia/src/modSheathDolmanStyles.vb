''' <summary>
''' Drafts dolman-sleeve bodice pieces for sheath and empire-dress garments, each front and back in
''' a plain and a shoulder-princess form, along with the shared convertible-sleeve, underarm,
''' placket and hem-allowance steps they call. Each top-level routine gathers measurements and style
''' settings, copies the neck and shoulder points published by the neckline routine, extends the
''' shoulder line to the wrist and draws the underarm seam. It then either splits off a detachable
''' short sleeve or finishes the wrist, and ends with a skirt or empire waistline, labels, seam
''' allowances and piece offsets. All working points and lengths are module fields shared across
''' routines, so helpers overwrite P0, P1, P2, dpP0, LegLength and MidSidePt that their callers also
''' use. The back routines read gdFShLth, and some read other values, left by an earlier front call.
''' </summary>
Module modSheathDolmanStyles

    'Locals 
    Dim ShortTopPt As modStructures.Point2d
    ''' <summary>
    ''' Short-sleeve hem ends used by the convertible sleeve routines; ShortBottomPt is first laid
    ''' off half the hem circumference from ShortTopPt and may then be moved by FindInt onto the
    ''' underarm line.
    ''' </summary>
    Dim ShortBottomPt As modStructures.Point2d
    Dim MidSidePt As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Underarm corners of back and front: X comes from the chest width and Y is Depth - 2 -
    ''' Armdrop in every routine that sets them.
    ''' </summary>
    Dim BArmDepth As modStructures.Point2d
    Dim FArmDepth As modStructures.Point2d
    Dim BustAdj As Double
    ''' <summary>
    ''' Angle handed to DrawNecklineFront; it is computed only by the two shoulder-princess fronts,
    ''' so the other fronts pass whatever value an earlier call left here.
    ''' </summary>
    Dim SideDartAngle As Double
    Dim ShoulderLeft As modStructures.Point2d
    Dim ShoulderRight As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim SideDartCenter As modStructures.Point2d
    Dim SideDartPt As modStructures.Point2d
    Dim SideTop As modStructures.Point2d
    Dim SideBottom As modStructures.Point2d
    ''' <summary>
    ''' Waist ends of the princess or dart legs; the sheath princess routines set them at Y = 0, and
    ''' the dress routines subtract udtSetting.Blousing from their Y.
    ''' </summary>
    Dim WaistLeftDart As modStructures.Point2d
    Dim WaistRightDart As modStructures.Point2d
    Dim TopWristPt As modStructures.Point2d
    Dim BottomWristPt As modStructures.Point2d

    'right body variables
    Dim RNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Right-body copies of the front points, filled by CalculateDolmanFrontRightSidePoints, which
    ''' negates X.
    ''' </summary>
    Dim RShoulderPt As modStructures.Point2d
    Dim RFArmDepth As modStructures.Point2d
    Dim RMidSidePt As modStructures.Point2d
    Dim RTopWristPt As modStructures.Point2d
    Dim RBottomWristPt As modStructures.Point2d
    Dim RShoulderLeft As modStructures.Point2d
    Dim RShoulderRight As modStructures.Point2d

    Dim BHip As Double
    Dim BWDart As Double
    Dim BChest As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Scratch positions reused for labels, grainlines, markings and piece offsets; the drape
    ''' branch of the underarm routines also overwrites dpP0.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim FWDart As Double
    ''' <summary>
    ''' Vertical measure for arm depth and label placement: two thirds of udtMeas.Cf in most
    ''' routines, half of udtMeas.Cb in DressDolmanShoulderPrincessBack.
    ''' </summary>
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    'Empire
    Dim RFSideWaist As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Shared scratch points: the underarm, convertible-sleeve and hem-allowance routines all write
    ''' P0 and either P1 or P2, so a caller cannot rely on these values surviving those calls.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    ''' <summary>
    ''' Scratch length shared by the shoulder-princess routines (half shoulder length plus dart
    ''' offset) and the underarm seam routines, which overwrite it.
    ''' </summary>
    Dim LegLength As Double
    Dim FUDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Layer index and colour filled by GetLayer in the sheath routines and passed on to the skirt
    ''' routines; the dress routines call gActiveCAD.SetLayer and SetColor directly instead.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As Color


    ''' <summary>
    ''' Drafts a sheath front with a dolman sleeve cut in one with the bodice. Measurements come
    ''' first, then the neckline (which supplies the neck and shoulder points), then the wrist
    ''' points, the underarm seam, optional darts and sleeve finish. The routine publishes shoulder,
    ''' wrist and arm lengths, adds the skirt unless giGarmentType is 5, and separates a detachable
    ''' short sleeve.
    ''' </summary>
    Friend Sub SheathDolmanFront()
        Const PieceName As String = "Dolman Front"

        Dim SeamSA As Double = (udtSetting.ButtonWidth * 2) + 0.375

        Try

            ' Slot 1 fills iLayerNum and colLayerColor, which are handed to DrawSheathFrontSkirt
            ' later in this routine.
            GetLayer(iLayerNum, colLayerColor, 1)

            ' The helpers fill the module fields passed to them; FChest, FWaist and FHip must be
            ' set before GetFrontSideWaist, which combines them into FSideWaist.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Example: Cf = 15 gives Depth = 10, and with Armdrop 1 the underarm corner lands at Y
            ' = 10 - 2 - 1 = 7, X = -FChest.
            Depth = (udtMeas.Cf / 3) * 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' DrawNecklineFront publishes gdpFNeckPt and gdpFShldPt, which are copied right after,
            ' so it must run before any shoulder or sleeve geometry.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, giFRONT_PC, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawBustPt()

            ' The wrist is laid off from the neck toward the shoulder at SleeveLength + 6 +
            ' shoulder length, for example 22 + 6 + 5 = 33. BottomWristPt starts half the hem
            ' circumference from TopWristPt back toward the neck, and LinePt turns it by
            ' -gdRAngle. The back routines pass +gdRAngle, so front and back wrists turn opposite
            ' ways.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' ShoulderPt is recomputed along NeckPt→TopWristPt at the same shoulder length,
            ' putting the marked shoulder point on the straight neck-to-wrist line.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)

            ' MidSidePt comes back from this call and is later needed by the hem allowance and the
            ' convertible sleeve; FSideWaist is ByRef and its X changes when WaistFit is 2, before
            ' the skirt reads it.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, giFRONT_PC, colUFront)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' A detachable sleeve is cut at the short-sleeve length by
            ' ConvertibleDolmanSleeveFront, which also draws the wrist and shoulder line.
            ' Otherwise both are drawn here: SleeveCuff 0 gets a hem with allowance, and any other
            ' value gets only a straight wrist line.
            If udtStyle.SleeveDetachable Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else

                DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                Select Case udtStyle.SleeveCuff
                    Case 0
                        DrawHemline(TopWristPt, BottomWristPt)
                        DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                    Case Else
                        AddLineBP(TopWristPt, BottomWristPt)

                End Select

            End If


            ' gdFinWrist doubles the wrist segment because each piece carries half the hem
            ' circumference; gdFArmLength runs from the shoulder point to the underarm corner.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' When giGarmentType is 5, this routine draws neither the skirt nor the seam
            ' allowances.
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, giFRONT_PC)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(giFRONT_PC, colUFront, True)
            End If

            ' KimonoStyle 2 is the drape branch of the underarm routine; it also gets a gusset.
            If udtStyle.KimonoStyle = 2 Then DrawGusset()

            ' The short-sleeve layer receives an offset of -5 in X through SeparatePieces.
            If udtStyle.SleeveDetachable Then
                dpP0.X = -5
                dpP0.Y = 0
                SeparatePieces(giUSLEEVESHORT_PC, dpP0)
            End If

        Catch ex As Exception
            ' Errors are reported through GeneralError under this method's name instead of
            ' propagating; none of the back routines has such a handler.
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Drafts the sheath back with a dolman sleeve. It follows the front flow but uses GetLayer
    ''' slot 2, the back measurements and +gdRAngle. It has no error handler, so exceptions reach
    ''' the caller. The sleeve length adds gdFShLth, which this routine never computes, so the value
    ''' stored by a front routine run earlier fixes the back sleeve length.
    ''' </summary>
    Friend Sub SheathDolmanBack()

        Dim SeamSA As Double = udtSetting.ButtonWidth + 0.25

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        ' Back X positions are taken from -gdBodyWidth: gdBodyWidth 20 and BChest 9 put the
        ' underarm corner at X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        DrawNecklineBack(BackFinLength, giBACK_PC, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        GetLayer(iLayerNum, colLayerColor, 2)
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)

        ' Unlike the front, BottomWristPt starts from TopWristPt toward ShoulderPt, then turns by
        ' +gdRAngle.
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, giBACK_PC, colUBack)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' The cuff placket is drawn only for positive SleeveCuff: on the back short-sleeve layer
        ' when the sleeve is detachable, otherwise on the back piece itself.
        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSLEEVESHORTBACK_PC, colSleeveShortBack)
            End Select
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            Select Case udtStyle.SleeveCuff
                Case 0
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Case Else
                    AddLineBP(TopWristPt, BottomWristPt)

            End Select

            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giBACK_PC, colUBack)

            End Select
        End If

        ' gdBArmLength is measured from the shoulder point as re-placed on the neck-to-wrist line.
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        dpP0.X = -(gdBodyWidth - 6)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, giBACK_PC)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(giBACK_PC, colUBack, True)
        End If

        ' Offsets scale with sleeve length. With SleeveLength 22, a detachable sleeve puts the
        ' short back sleeve at -64 and the back at -69; otherwise the back goes to -64. The final
        ' offset is kept in gdBackXOffset.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            SeparatePieces(giUSLEEVESHORTBACK_PC, dpP0)

            dpP0.X = -(((udtSetting.SleeveLength + 10) * 2) + 5)
            dpP0.Y = 0
            SeparatePieces(giBACK_PC, dpP0)
        Else
            dpP0.X = -(((udtSetting.SleeveLength + 10) * 2))
            dpP0.Y = 0
            SeparatePieces(giBACK_PC, dpP0)
        End If

        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Drafts a sheath front split by a princess seam that runs from the shoulder through the dart
    ''' point FUDartPoint to the waist. The centre-front edges go on the current layer, then
    ''' GetLayer slot 7 is selected for the side front. The side front carries the underarm seam on
    ''' giUSFRONT_PC and gets its own label, seams and offset.
    ''' </summary>
    Friend Sub SheathDolmanShoulderPrincessFront()
        Const PieceName As String = "Dolman Front"

        Dim SeamSA As Double = (udtSetting.ButtonWidth * 2) + 0.375

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' CalcSheathSideBustDart supplies SideTop and SideBottom; CalcAngle turns them, with
            ' the dart point, into the angle passed to DrawNecklineFront.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = (udtMeas.Cf / 3) * 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' Waist dart ends straddle the dart point on Y = 0: FWDart 2 with FUDartPoint.X = -4
            ' puts the right end at X = -3 and the left end at X = -5.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, giFRONT_PC, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' The princess seam meets the shoulder at half the shoulder length plus
            ' ShoulderDartPos, for example 5 / 2 + 0.5 = 3 from the neck. ShoulderLeft and
            ' ShoulderRight start as the same point, one for each piece.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = ((LegLength) / 2) + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Centre-front edge runs straight from the shoulder to the dart point and down to the
            ' right waist end, with notches placed 2 from the dart point on each leg.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            GetLayer(iLayerNum, colLayerColor, 7)

            ' Side-front edge: a line from the shoulder to P0 (2 along the shoulder leg) and a
            ' line from the left waist end to P1 (2 along the waist leg). AddArcBP joins P0 and P1
            ' through P2, which sits at 1.75 on the waist leg.
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            FilledRectangleMarking(ShoulderPt)

            ' The underarm seam belongs to the side front here, so it is drawn on giUSFRONT_PC.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, giUSFRONT_PC, colUSFront)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            GetLayer(iLayerNum, colLayerColor, 7)
            If udtStyle.SleeveDetachable Then
                ' ShoulderRight rather than ShoulderPt is passed as the mid-shoulder point;
                ' ConvertibleDolmanSleeveFront uses it when FDarts is 8.
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                GetLayer(iLayerNum, colLayerColor, 7)

                Select Case udtStyle.SleeveCuff
                    Case 0
                        DrawHemline(TopWristPt, BottomWristPt)
                        DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                    Case Else
                        AddLineBP(TopWristPt, BottomWristPt)

                End Select
            End If
            GetLayer(iLayerNum, colLayerColor, 7)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' Grainline is vertical, 3 to the right of the underarm corner, from arm depth down to
            ' Y = FrontFinLength + 2.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            ' gdFSideseamLength is later passed to CalcBackArmDepth by
            ' DressDolmanShoulderPrincessBack.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, giFRONT_PC)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, giUSFRONT_PC)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(giFRONT_PC, colUFront, True)
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(giUSFRONT_PC, colUSFront, True)
            End If

            ' The side front is offset -4 in X, and a detachable short sleeve -10.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(giUSFRONT_PC, dpP0)

            If udtStyle.SleeveDetachable Then
                dpP0.X = -10
                dpP0.Y = 0
                SeparatePieces(giUSLEEVESHORT_PC, dpP0)
            End If

            If udtStyle.KimonoStyle = 2 Then DrawGusset()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of the shoulder-princess sheath. The centre back is drawn on GetLayer slot
    ''' 2, and the side back is drawn after slot 8 is selected, with its underarm seam on
    ''' giUSBACK_PC. Like the other back routines, it reads gdFShLth from a front call and has no
    ''' error handler.
    ''' </summary>
    Friend Sub SheathDolmanShoulderPrincessBack()

        Dim SeamSA As Double = udtSetting.ButtonWidth + 0.25

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        ' Back waist dart ends sit at Y = 0, BWDart/2 either side of BUDartPoint.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        DrawNecklineBack(BackFinLength, giBACK_PC, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = ((LegLength) / 2) + udtSetting.ShoulderDartPos

        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y

        ' Centre-back edge: a straight leg from the dart point to the left waist end, then an arc
        ' from the dart point through a point 0.25 further in Y to ShoulderLeft.
        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        GetLayer(iLayerNum, colLayerColor, 8)

        FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        ' Side-back edge mirrors it: a straight leg to the right waist end and an arc from the
        ' dart point to ShoulderRight.
        AddLineBP(WaistRightDart, BUDartPoint)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        ' Grainline sits 2 right of the right waist dart end; its top Y comes from the global
        ' gdpBArmDepth.
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = gdpBArmDepth.Y + 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, giUSBACK_PC, colUSBack)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        GetLayer(iLayerNum, colLayerColor, 8)
        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            GetLayer(iLayerNum, colLayerColor, 8)

            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSLEEVESHORTBACK_PC, colSleeveShortBack)
            End Select
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            GetLayer(iLayerNum, colLayerColor, 8)

            Select Case udtStyle.SleeveCuff
                Case 0
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Case Else
                    AddLineBP(TopWristPt, BottomWristPt)

            End Select

            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSBACK_PC, colUSBack)

            End Select
        End If
        GetLayer(iLayerNum, colLayerColor, 8)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, giBACK_PC)
        'BACK MARKINGS _______________________________________________
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, giUSBACK_PC)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(giBACK_PC, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(giUSBACK_PC, colUSBack, True)
        End If

        ' Example with SleeveLength 22: a detachable sleeve puts the short back sleeve at -66,
        ' then the side back at -72 and the back at -75; otherwise the side back is at -61 and the
        ' back at -64. These go into gdSideBackXOffset and gdBackXOffset.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -(10 + ((udtSetting.SleeveLength + 6) * 2))
            dpP0.Y = 0
            SeparatePieces(giUSLEEVESHORTBACK_PC, dpP0)

        Else
            dpP0.X = -(5 + ((udtSetting.SleeveLength + 6) * 2))
        End If

        If udtStyle.SleeveDetachable Then
            dpP0.X = dpP0.X - 6
        End If

        dpP0.Y = 0
        SeparatePieces(giUSBACK_PC, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(giBACK_PC, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Drafts an empire dress front with a dolman sleeve. It computes chest and side waist directly
    ''' instead of calling GetChest and GetFrontSideWaist, sets layers straight on gActiveCAD, and
    ''' finishes with EmpireFrontWaistline and an optional belt in place of a skirt.
    ''' </summary>
    Friend Sub DressDolmanFront()
        Const PieceName As String = "Dolman Front"

        Try

            gActiveCAD.SetLayer(-1, giFRONT_PC)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Quarter of the eased chest: ChestCir 36 plus ChestEase 4 gives FChest 10.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2

            FArmDepth.X = -(FChest)
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' The side waist sits 0.75 inside the hip: FHip 10 gives X = -9.25 on Y = 0.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' The empire darts are calculated from the arm depth and dart point;
            ' GetEmpireFinLength then refills FrontFinLength, so DrawNecklineFront receives the
            ' empire length.
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            ' udtSetting.Blousing is subtracted from the Y of both waist dart ends.
            WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
            WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, giFRONT_PC, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)

            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, giFRONT_PC, colUFront)
            DrawBustPt()
            If udtStyle.SleeveDetachable Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else

                DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                Select Case udtStyle.SleeveCuff
                    Case 0
                        DrawHemline(TopWristPt, BottomWristPt)
                        DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                    Case Else
                        AddLineBP(TopWristPt, BottomWristPt)

                End Select


            End If
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' EmpireFrontWaistline takes no arguments, so it runs only after the dart ends and
            ' side waist in module fields are final.
            EmpireFrontWaistline()

            ' For a belted front or ULength 2, gdFWaistLength is set to FWaist; ULength 2 also
            ' draws BeltFront after the seams.
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Then
                gdFWaistLength = FWaist
            End If
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, giFRONT_PC)

            ' The dress routines do not check giGarmentType: seam allowances depend only on
            ' SeamAll.
            If udtSetting.SeamAll > 0 Then
                AddSeams(giFRONT_PC, colUFront, True)
            End If

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If
            If udtStyle.KimonoStyle = 2 Then DrawGusset()

            If udtStyle.SleeveDetachable Then
                dpP0.X = -5
                dpP0.Y = 0
                SeparatePieces(giUSLEEVESHORT_PC, dpP0)
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Drafts the empire dress back with a dolman sleeve: it sets the back chest and side waist
    ''' directly, calculates the empire back darts, and finishes with EmpireBackWaistline and an
    ''' optional belt. Like the other back routines, it has no error handler and takes its sleeve
    ''' length from gdFShLth.
    ''' </summary>
    Friend Sub DressDolmanBack()

        gActiveCAD.SetLayer(-1, giBACK_PC)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        ' Example: gdBodyWidth 20 and BHip 10 give BSideWaist.X = -(20 - 9.25) = -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        DrawNecklineBack(BackFinLength, giBACK_PC, colUBack)

        gActiveCAD.SetLayer(-1, giBACK_PC)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, giBACK_PC, colUBack)

        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSLEEVESHORTBACK_PC, colSleeveShortBack)
            End Select
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            Select Case udtStyle.SleeveCuff
                Case 0
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Case Else
                    AddLineBP(TopWristPt, BottomWristPt)

            End Select

            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giBACK_PC, colUBack)

            End Select
        End If
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        EmpireBackWaistline()

        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Then
            gdBWaistLength = BWaist
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, giBACK_PC)

        If udtSetting.SeamAll > 0 Then
            AddSeams(giBACK_PC, colUBack, True)
        End If

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If

        ' The non-detachable offset uses SleeveLength + 6 rather than + 10: SleeveLength 22 gives
        ' -56, against -64 and -69 for the detachable pieces.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            SeparatePieces(giUSLEEVESHORTBACK_PC, dpP0)

            dpP0.X = -(((udtSetting.SleeveLength + 10) * 2) + 5)
            dpP0.Y = 0
            SeparatePieces(giBACK_PC, dpP0)
        Else
            dpP0.X = -(((udtSetting.SleeveLength + 6) * 2))
            dpP0.Y = 0
            SeparatePieces(giBACK_PC, dpP0)
        End If

        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Empire dress front split by a shoulder princess seam. The waist dart ends are read from
    ''' gdpEmpireFRDart and gdpEmpireFLDart after CalcEmpireFrontDarts. The centre front takes the
    ''' neck-to-princess part of the shoulder, and the side front takes the rest with the underarm
    ''' and sleeve. The side-front notch P3 is handed to EmpirePrincessFrontWaistline.
    ''' </summary>
    Friend Sub DressDolmanShoulderPrincessFront()
        Const PieceName As String = "Dolman Front"

        Try
            ' Because P3 is local, the side-front notch survives the underarm and sleeve calls
            ' that overwrite the module's P0, P1 and P2.
            Dim P3 As modStructures.Point2d
            gActiveCAD.SetLayer(-1, giFRONT_PC)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.X = -(FChest)
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' SideBottom from the side dart is passed as the first point where DressDolmanFront
            ' passes FArmDepth.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, giFRONT_PC, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = ((LegLength) / 2) + CDbl(udtSetting.ShoulderDartPos)

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' The shoulder is split at ShoulderRight: the neck-side part goes on the centre-front
            ' layer here, and the part from ShoulderLeft to ShoulderPt goes on the side front
            ' after the layer switch.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)

            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, giUSFRONT_PC)
            gActiveCAD.SetColor(-1, colUSFront)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P3)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddArcBP(P0, P2, P3)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P3)

            AddLineBP(ShoulderLeft, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)

            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, giUSFRONT_PC, colUSFront)

            gActiveCAD.SetLayer(-1, giUSFRONT_PC)
            gActiveCAD.SetColor(-1, colUSFront)
            If udtStyle.SleeveDetachable Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                gActiveCAD.SetLayer(-1, giUSFRONT_PC)
                gActiveCAD.SetColor(-1, colUSFront)
                Select Case udtStyle.SleeveCuff
                    Case 0
                        DrawHemline(TopWristPt, BottomWristPt)
                        DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                    Case Else
                        AddLineBP(TopWristPt, BottomWristPt)

                End Select

            End If


            gActiveCAD.SetLayer(-1, giUSFRONT_PC)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpirePrincessFrontWaistline(P3, FUDartPoint)
            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Then
                gdFWaistLength = FWaist
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, giUSFRONT_PC)

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If

            ' Seam allowances are added to both the centre-front and side-front layers whenever
            ' SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(giFRONT_PC, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(giUSFRONT_PC, colUSFront, True)

            ' The side front is offset -3 in X, and a detachable short sleeve -10.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(giUSFRONT_PC, dpP0)

            If udtStyle.SleeveDetachable Then
                dpP0.X = -10
                dpP0.Y = 0
                SeparatePieces(giUSLEEVESHORT_PC, dpP0)
            End If

            If udtStyle.KimonoStyle = 2 Then DrawGusset()

        Catch ex As Exception
            Dim sProcName As String
            sProcName = Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(sProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Empire dress back with a shoulder princess seam. Depth here is half of Cb. After the empire
    ''' darts and length are found, CalcBackArmDepth receives gdFSideseamLength, which only the
    ''' front princess routines set, so one of them must already have run. The centre back gets only
    ''' the arc to ShoulderLeft; the side back carries the sleeve.
    ''' </summary>
    Friend Sub DressDolmanShoulderPrincessBack()

        gActiveCAD.SetLayer(-1, giBACK_PC)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Example: Cb 16 gives Depth 8, so the first arm depth Y is 8 - 2 - Armdrop before
        ' CalcBackArmDepth receives BArmDepth.
        Depth = (udtMeas.Cb) / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        DrawNecklineBack(BackFinLength, giBACK_PC, colUBack)

        gActiveCAD.SetLayer(-1, giBACK_PC)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = ((LegLength) / 2) + CDbl(udtSetting.ShoulderDartPos)

        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y

        ' The centre-back edge drawn here is the arc from the dart point, through a point 0.25
        ' further in Y, to ShoulderLeft; no straight waist leg is added in this routine.
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        gActiveCAD.SetLayer(-1, giUSBACK_PC)
        gActiveCAD.SetColor(-1, colUSBack)

        FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        dpP0.X = gdpBArmDepth.X - 4
        dpP0.Y = gdpBArmDepth.Y + 2
        dpP1.X = gdpBArmDepth.X - 4
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, giUSBACK_PC, colUSBack)

        gActiveCAD.SetLayer(-1, giUSBACK_PC)
        gActiveCAD.SetColor(-1, colUSBack)

        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)

            gActiveCAD.SetLayer(-1, giUSBACK_PC)
            gActiveCAD.SetColor(-1, colUSBack)
            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSLEEVESHORTBACK_PC, colSleeveShortBack)
            End Select
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            gActiveCAD.SetLayer(-1, giUSBACK_PC)
            gActiveCAD.SetColor(-1, colUSBack)

            Select Case udtStyle.SleeveCuff
                Case 0
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Case Else
                    AddLineBP(TopWristPt, BottomWristPt)

            End Select

            Select Case udtStyle.SleeveCuff
                Case Is > 0
                    DolmanSleevePlacket(TopWristPt, BottomWristPt, giUSBACK_PC, colUSBack)

            End Select
        End If

        gActiveCAD.SetLayer(-1, giUSBACK_PC)
        gActiveCAD.SetColor(-1, colUSBack)

        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        ' gdpBSideWaist is refreshed from BSideWaist, which the underarm routine moves when
        ' WaistFit is 2, just before EmpirePrincessBackWaistline, which takes no arguments.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        EmpirePrincessBackWaistline()

        If udtStyle.BeltedBack = True Or udtStyle.ULength = 2 Then
            gdBWaistLength = BWaist
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, giBACK_PC)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, giUSBACK_PC)

        If udtSetting.SeamAll > 0 Then
            AddSeams(giBACK_PC, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(giUSBACK_PC, colUSBack, True)
        End If

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If

        ' Same offset scheme as the sheath princess back: SleeveLength 22 gives -72 and -75 with a
        ' detachable sleeve, or -61 and -64 without.
        If udtStyle.SleeveDetachable Then
            dpP0.X = -(10 + ((udtSetting.SleeveLength + 6) * 2))
            dpP0.Y = 0
            SeparatePieces(giUSLEEVESHORTBACK_PC, dpP0)

        Else
            dpP0.X = -(5 + ((udtSetting.SleeveLength + 6) * 2))
        End If

        If udtStyle.SleeveDetachable Then
            dpP0.X = dpP0.X - 6
        End If

        dpP0.Y = 0
        SeparatePieces(giUSBACK_PC, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(giBACK_PC, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Splits a front dolman sleeve at the short-sleeve length. The body-side short hem, underarm
    ''' stub and a wider button extension land on whatever layer the caller set. The sleeve part
    ''' then goes on giUSLEEVESHORT_PC: short hem, underarm, wrist finish, a narrower extension and
    ''' the shoulder line. Arguments are ByVal, but the module's ShortTopPt, ShortBottomPt, P0 and
    ''' P1 are overwritten.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveFront(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal TopWristPt As modStructures.Point2d, _
        ByVal BottomWristPt As modStructures.Point2d, ByVal MidShoulderPt As modStructures.Point2d, ByVal MidSidePt As modStructures.Point2d, ByVal FArmDepth As modStructures.Point2d)
        Dim SeamSA As Double = (udtSetting.ButtonWidth * 2) + 0.375

        ' The short sleeve end is placed like the wrist but with udtDefault.SleeveShortLen:
        ' SleeveShortLen + 6 + gdFShLth from the neck, half the hem circumference back, turned by
        ' -gdRAngle.
        Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6 + gdFShLth, ShortTopPt)
        Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2, ShortBottomPt)
        LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2, -gdRAngle, ShortBottomPt)

        ' KimonoStyle 1 takes the underarm to MidSidePt and 2 takes it to FArmDepth, matching the
        ' underarm routine; FindInt rewrites ShortBottomPt from the short hem line and that
        ' underarm line. Any other value keeps ShortBottomPt as laid off and draws no underarm
        ' stub.
        Select Case udtStyle.KimonoStyle
            Case 1
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                AddLineBP(ShortBottomPt, MidSidePt)

            Case 2
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, FArmDepth, ShortBottomPt)
                AddLineBP(ShortBottomPt, FArmDepth)
        End Select

        DrawHemline(ShortTopPt, ShortBottomPt)

        ' Body-side extension of ButtonWidth*2 + 0.375 toward -X, for example 1.375 for
        ' ButtonWidth 0.5; P0 and P1 share X, so their edge is vertical. The top edge is left out
        ' when ShoulderPlacket is set.
        P0.X = ShortTopPt.X - SeamSA
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If udtStyle.ShoulderPlacket = False Then
            AddLineBP(ShortTopPt, P0)
        End If
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        ' Markings sit at half the extension, 0.6875 in the example.
        P0.X = ShortTopPt.X - SeamSA / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        DrawMarkings(P0, P1)

        ' From here on, everything belongs to the detached short-sleeve piece.
        gActiveCAD.SetLayer(-1, giUSLEEVESHORT_PC)
        gActiveCAD.SetColor(-1, colSleeveShort)
        DrawHemline(ShortTopPt, ShortBottomPt)

        AddLineBP(BottomWristPt, ShortBottomPt)

        Select Case udtStyle.SleeveCuff
            Case 0
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Case Else
                AddLineBP(TopWristPt, BottomWristPt)

        End Select

        ' Sleeve-side extension is narrower, ButtonWidth + 0.25 (0.75 for 0.5), and runs toward
        ' +X, opposite the body side.
        SeamSA = udtSetting.ButtonWidth + 0.25

        P0.X = ShortTopPt.X + SeamSA
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If udtStyle.ShoulderPlacket = False Then
            AddLineBP(ShortTopPt, P0)
        End If
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        ' FDarts 8 draws the princess shoulder through MidShoulderPt; any other value draws the
        ' plain dolman shoulder up to ShortTopPt.
        Select Case udtStyle.FDarts
            Case 8
                DrawFrontShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                DrawFrontShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)

        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(giUSLEEVESHORT_PC, colSleeveShort, True)
        End If

    End Sub
    ''' <summary>
    ''' Back mirror of ConvertibleDolmanSleeveFront: it turns by +gdRAngle and puts the wider
    ''' body-side extension toward +X and the narrower sleeve one toward -X. The sleeve goes on
    ''' giUSLEEVESHORTBACK_PC, and the princess shoulder is chosen when BDarts is 5.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveBack(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal TopWristPt As modStructures.Point2d, ByVal BottomWristPt As modStructures.Point2d, ByVal MidShoulderPt As modStructures.Point2d, ByVal MidSidePt As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d)

        Dim SeamSA As Double = (udtSetting.ButtonWidth * 2) + 0.375
        Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6 + gdFShLth, ShortTopPt)
        Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2, ShortBottomPt)
        LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2, gdRAngle, ShortBottomPt)

        Select Case udtStyle.KimonoStyle
            Case 1
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                AddLineBP(ShortBottomPt, MidSidePt)

            Case 2
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, BArmDepth, ShortBottomPt)
                AddLineBP(ShortBottomPt, BArmDepth)
        End Select

        DrawHemline(ShortTopPt, ShortBottomPt)

        P0.X = ShortTopPt.X + SeamSA
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If udtStyle.ShoulderPlacket = False Then
            AddLineBP(ShortTopPt, P0)
        End If
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        P0.X = ShortTopPt.X + SeamSA / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        DrawMarkings(P0, P1)

        gActiveCAD.SetLayer(-1, giUSLEEVESHORTBACK_PC)
        gActiveCAD.SetColor(-1, colSleeveShortBack)


        DrawHemline(ShortTopPt, ShortBottomPt)

        AddLineBP(BottomWristPt, ShortBottomPt)

        Select Case udtStyle.SleeveCuff
            Case 0
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Case Else
                AddLineBP(TopWristPt, BottomWristPt)

        End Select

        SeamSA = udtSetting.ButtonWidth + 0.25

        P0.X = ShortTopPt.X - SeamSA
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If udtStyle.ShoulderPlacket = False Then
            AddLineBP(ShortTopPt, P0)
        End If
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        Select Case udtStyle.BDarts
            Case 5
                DrawBackShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                DrawBackShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)

        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(giUSLEEVESHORTBACK_PC, colSleeveShortBack, True)
        End If
    End Sub
    ''' <summary>
    ''' Marks a cuff placket on the wrist line of the given layer. The named placket styles draw a
    ''' slit and return early; otherwise udtStyle.SleeveCuff picks a slit, a set of ease markings,
    ''' or nothing. Callers invoke it only when SleeveCuff is positive.
    ''' </summary>
    Friend Sub DolmanSleevePlacket(ByVal TopWristPt As modStructures.Point2d, ByVal BottomWristPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim MidPlacketPt As modStructures.Point2d
        Dim PlacketLapPt As modStructures.Point2d
        Dim PlacketLapIntPt As modStructures.Point2d
        Dim PlacketIntPt As modStructures.Point2d
        Dim SeamLength As Double
        Dim LegLength As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Example: a 12 wrist segment puts MidPlacketPt 3 and PlacketIntPt 2.5 along from
        ' BottomWristPt, with PlacketLapPt and PlacketLapIntPt 1 and 1.5 further on from
        ' MidPlacketPt.
        SeamLength = LINELENGTH(TopWristPt, BottomWristPt)

        Locate(BottomWristPt, TopWristPt, SeamLength / 4, MidPlacketPt)
        Locate(BottomWristPt, TopWristPt, (SeamLength / 4) - 0.5, PlacketIntPt)

        Locate(MidPlacketPt, TopWristPt, 1, PlacketLapPt)
        Locate(MidPlacketPt, TopWristPt, 1.5, PlacketLapIntPt)

        ' Tailored draws a single 4.5 slit turned by gdRAngle. Bias Bound draws a 3 slit plus two
        ' legs to points 0.125 either side of MidPlacketPt. Both exit before the cuff switch, so
        ' the SleeveCuff markings are skipped.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                LegLength = 4.5

                Locate(MidPlacketPt, TopWristPt, LegLength, PlacketLapPt)

                LinePt(MidPlacketPt, PlacketLapPt, LegLength, gdRAngle, PlacketLapPt)

                DrawDartLeg(MidPlacketPt, PlacketLapPt)

                Exit Sub

            Case "Bias Bound"

                Locate(MidPlacketPt, TopWristPt, 3, PlacketLapPt)
                LinePt(MidPlacketPt, PlacketLapPt, 3, gdRAngle, PlacketLapPt)

                Locate(MidPlacketPt, BottomWristPt, 0.125, PlacketIntPt)
                DrawDartLeg(PlacketLapPt, PlacketIntPt)
                FilledEaseCircleMarking(PlacketIntPt)

                Locate(MidPlacketPt, BottomWristPt, -0.125, PlacketIntPt)
                DrawDartLeg(PlacketLapPt, PlacketIntPt)

                DrawDartLeg(MidPlacketPt, PlacketLapPt)

                Exit Sub
            Case Else

        End Select


        Select Case udtStyle.SleeveCuff
            ' These cuff numbers get no placket marks; 2 repeats the bias-bound slit, and every
            ' other positive value gets the four ease markings.
            Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

            Case 2
                Locate(MidPlacketPt, TopWristPt, 3, PlacketLapPt)
                LinePt(MidPlacketPt, PlacketLapPt, 3, gdRAngle, PlacketLapPt)

                Locate(MidPlacketPt, BottomWristPt, 0.125, PlacketIntPt)
                DrawDartLeg(PlacketLapPt, PlacketIntPt)
                FilledEaseCircleMarking(PlacketIntPt)

                Locate(MidPlacketPt, BottomWristPt, -0.125, PlacketIntPt)
                DrawDartLeg(PlacketLapPt, PlacketIntPt)

                DrawDartLeg(MidPlacketPt, PlacketLapPt)
            Case Is > 0
                FilledEaseCircleMarking(MidPlacketPt)
                EaseCircleMarking(PlacketLapPt)
                EaseRectangleMarking(PlacketIntPt)
                EaseRectangleMarking(PlacketLapIntPt)

        End Select

    End Sub
    ''' <summary>
    ''' Draws the front underarm seam for the two kimono styles and passes back MidSidePt, and for
    ''' WaistFit 2 a moved FSideWaist, through ByRef. Style 1 is a curve joining side seam and
    ''' sleeve. Style 2 is a straight corner at FArmDepth with notches and a leg marking. Other
    ''' styles draw nothing and leave MidSidePt unchanged. It writes module P0, P2, LegLength and
    ''' dpP0.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamFront(ByVal FArmDepth As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByVal BottomWristPt As modStructures.Point2d, ByRef MidSidePt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.KimonoStyle
            Case 1
                ' Example: a side seam of 8 from arm depth to waist puts P0 4 down the side and
                ' MidSidePt 4 along the sleeve. The arc's middle point is their midpoint moved
                ' halfway toward FArmDepth.
                LegLength = LINELENGTH(FArmDepth, FSideWaist)
                Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                Locate(FArmDepth, BottomWristPt, LegLength / 2, MidSidePt)

                LocateMid(P0, MidSidePt, P2)
                LegLength = LINELENGTH(FArmDepth, P2)
                Locate(P2, FArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, MidSidePt)

                ' The wrist-to-MidSidePt underarm line is drawn here only without a detachable
                ' sleeve or front yoke; the convertible sleeve routine draws its own pieces.
                If udtStyle.SleeveDetachable = False And udtStyle.FYoke = False Then
                    AddLineBP(BottomWristPt, MidSidePt)
                End If

                'empire 
                If udtStyle.WaistFit = 2 Then
                    ' WaistFit 2 moves the side waist to P0's X, so the side seam below the curve
                    ' is vertical, and the global gdpFSideWaist is updated too.
                    FSideWaist.X = P0.X
                    gdpFSideWaist.X = FSideWaist.X
                    AddLineBP(FSideWaist, P0)

                Else
                    AddLineBP(FSideWaist, P0)

                End If


                DrawDiamondMarking(FSideWaist)
                FilledCircleMarking(P0)
                FilledCircleMarking(MidSidePt)

                'Drape
            Case 2
                ' Drape style: a straight underarm from wrist to arm depth, notches SeamAll along
                ' the sleeve and side, and the side seam from waist to arm depth (vertical under
                ' WaistFit 2).
                If udtStyle.SleeveDetachable = False Then
                    AddLineBP(BottomWristPt, FArmDepth)
                End If
                Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 2 Then
                    FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, FArmDepth)
                Else
                    AddLineBP(FSideWaist, FArmDepth)
                End If
                DrawDiamondMarking(FSideWaist)
                Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                DrawTriangleMarking(dpP0)
                '            LEG 
                Locate(FArmDepth, FSideWaist, 3, P0)
                ' MidSidePt is set 3 along the sleeve and P0 3 down the side; the leg marking then
                ' runs from FArmDepth to a point placed from their midpoint toward FArmDepth at
                ' that midpoint's distance plus 3.
                Locate(FArmDepth, BottomWristPt, 3, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(FArmDepth, P2)
                Locate(P2, FArmDepth, LegLength + 3, P0)
                DrawMarkings(FArmDepth, P0)
                CircleMarking(P0)

        End Select


    End Sub
    ''' <summary>
    ''' Back version of the underarm seam with the same two kimono styles. It checks BYoke instead
    ''' of FYoke and updates gdpBSideWaist when WaistFit is 2. It takes the curve's middle point
    ''' from LocateMid1 where the front calls LocateMid.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamBack(ByVal BArmDepth As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByVal BottomWristPt As modStructures.Point2d, ByRef MidSidePt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, MidSidePt)

                If udtStyle.SleeveDetachable = False And udtStyle.BYoke = False Then
                    AddLineBP(BottomWristPt, MidSidePt)
                End If

                If udtStyle.WaistFit = 2 Then
                    BSideWaist.X = P0.X
                    gdpBSideWaist.X = BSideWaist.X
                    AddLineBP(BSideWaist, P0)
                Else
                    AddLineBP(BSideWaist, P0)
                End If

                DrawDiamondMarking(BSideWaist)

                FilledCircleMarking(P0)
                FilledCircleMarking(MidSidePt)

            Case 2

                If udtStyle.SleeveDetachable = False Then
                    AddLineBP(BottomWristPt, BArmDepth)
                End If
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 2 Then
                    BSideWaist.X = BArmDepth.X
                    AddLineBP(BSideWaist, BArmDepth)
                Else
                    AddLineBP(BSideWaist, BArmDepth)
                End If
                DrawDiamondMarking(BSideWaist)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawTriangleMarking(dpP0)
                '            LEG 
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select

    End Sub
    ''' <summary>
    ''' Right-body copy of the front underarm seam, working on the mirrored R points. It follows
    ''' DolmanUnderarmSeamFront step by step, except that WaistFit 2 changes only the ByRef
    ''' RFSideWaist and no global.
    ''' </summary>
    Friend Sub DolmanRightUnderarmSeamFront(ByVal RFarmDepth As modStructures.Point2d, ByRef RFSideWaist As modStructures.Point2d, ByVal RBottomWristPt As modStructures.Point2d, ByRef RMidSidePt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(RFarmDepth, RFSideWaist)
                Locate(RFarmDepth, RFSideWaist, LegLength / 2, P0)
                Locate(RFarmDepth, RBottomWristPt, LegLength / 2, RMidSidePt)

                LocateMid(P0, RMidSidePt, P2)
                LegLength = LINELENGTH(RFarmDepth, P2)
                Locate(P2, RFarmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, RMidSidePt)

                If udtStyle.SleeveDetachable = False And udtStyle.FYoke = False Then
                    AddLineBP(RBottomWristPt, RMidSidePt)
                End If

                If udtStyle.WaistFit = 2 Then
                    RFSideWaist.X = P0.X
                    AddLineBP(RFSideWaist, P0)
                Else
                    AddLineBP(RFSideWaist, P0)

                End If

                DrawDiamondMarking(RFSideWaist)
                FilledCircleMarking(P0)
                FilledCircleMarking(RMidSidePt)

                'Drape
            Case 2
                If udtStyle.SleeveDetachable = False Then
                    AddLineBP(RBottomWristPt, RFarmDepth)
                End If
                Locate(RFarmDepth, RBottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 2 Then
                    RFSideWaist.X = RFarmDepth.X
                    AddLineBP(RFSideWaist, RFarmDepth)
                Else
                    AddLineBP(RFSideWaist, RFarmDepth)

                End If

                DrawDiamondMarking(RFSideWaist)
                Locate(RFarmDepth, RFSideWaist, udtSetting.SeamAll, dpP0)
                DrawTriangleMarking(dpP0)
                '            LEG 
                Locate(RFarmDepth, RFSideWaist, 3, P0)
                Locate(RFarmDepth, RBottomWristPt, 3, RMidSidePt)
                P2 = LocateMid1(P0, RMidSidePt)
                LegLength = LINELENGTH(RFarmDepth, P2)
                Locate(P2, RFarmDepth, LegLength + 3, P0)
                DrawMarkings(RFarmDepth, P0)
                CircleMarking(P0)

        End Select

    End Sub
    ''' <summary>
    ''' Adds the wrist hem allowance for SleeveCuff 0. P0 starts SleeveHemWidth along the underarm
    ''' from BottomWristPt. CalcAngle measures it against dpP1, which shares BottomWristPt's X and
    ''' sits SleeveHemWidth away in Y. LinePt then swings P0 by minus twice that angle, and Locate
    ''' fixes its distance. P1 shares P0's X at TopWristPt's Y, so the P0–P1 edge is vertical.
    ''' SeamAllowance holds an angle, not a length.
    ''' </summary>
    Friend Sub DrawDolmanSleeveHemAllowance(ByVal TopWristPt As modStructures.Point2d, ByVal BottomWristPt As modStructures.Point2d, ByVal MidSidePt As modStructures.Point2d)
        Dim SeamAllowance As Double

        Locate(BottomWristPt, MidSidePt, udtSetting.SleeveHemWidth, P0)

        dpP1.X = BottomWristPt.X
        dpP1.Y = BottomWristPt.Y + udtSetting.SleeveHemWidth

        SeamAllowance = CalcAngle(BottomWristPt, dpP1, P0)
        LinePt(BottomWristPt, P0, udtSetting.SleeveHemWidth, -(SeamAllowance * 2), P0)
        Locate(BottomWristPt, P0, udtSetting.SleeveHemWidth, P0)
        P1.X = P0.X
        P1.Y = TopWristPt.Y
        AddLineBP(TopWristPt, P1)
        AddLineBP(BottomWristPt, P0)
        AddLineBP(P0, P1)

    End Sub
    ''' <summary>
    ''' Draws the front left-body dolman sleeve from the given neck and shoulder points: wrist
    ''' points, shoulder line, underarm seam and sleeve finish, then the published lengths. The
    ''' NeckPt and ShoulderPt parameters shadow the module fields, so the module NeckPt is
    ''' untouched. TopWristPt, BottomWristPt, MidSidePt, FArmDepth and FSideWaist are module fields
    ''' and stay set for CalculateDolmanFrontRightSidePoints.
    ''' </summary>
    Friend Sub DrawLeftSideDolmanFront(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        AddLineBP(ShoulderPt, TopWristPt)

        DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, iLayerNum, LayerColor)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
        Else
            Select Case udtStyle.SleeveCuff
                Case 0
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Case Else
                    AddLineBP(TopWristPt, BottomWristPt)

            End Select
        End If

        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
        gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

    End Sub
    ''' <summary>
    ''' Draws the right-body front sleeve by mirroring the left. It sets giFBodySide to 1 and
    ''' recomputes FArmDepth and FSideWaist. It takes the wrist, mid-side and neck points from
    ''' module fields left by an earlier front drafting call such as DrawLeftSideDolmanFront, so
    ''' that call must come first.
    ''' </summary>
    Friend Sub DrawRightSideDolmanFront(ByVal ShoulderPt As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        giFBodySide = 1

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        CalculateDolmanFrontRightSidePoints(ShoulderPt)

        FilledRectangleMarking(RShoulderPt)
        AddLineBP(RShoulderPt, RTopWristPt)
        DolmanRightUnderarmSeamFront(RFArmDepth, RFSideWaist, RBottomWristPt, RMidSidePt, iLayerNum, LayerColor)

        If udtStyle.SleeveDetachable Then
            ConvertibleDolmanSleeveFront(RNeckPt, RShoulderPt, RTopWristPt, RBottomWristPt, RShoulderPt, RMidSidePt, RFArmDepth)
        Else

            Select Case udtStyleText.UStyle
                Case ""
            End Select

            Select Case udtStyle.SleeveCuff
                Case 0

                    DrawHemline(RTopWristPt, RBottomWristPt)
                    DrawDolmanSleeveHemAllowance(RTopWristPt, RBottomWristPt, RMidSidePt)
                Case Else
                    AddLineBP(RTopWristPt, RBottomWristPt)

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the front points across the line X = 0 by negating X and keeping Y; for example a
    ''' TopWristPt at X = -30 gives RTopWristPt at X = 30. Only ShoulderPt comes in as an argument;
    ''' the other points are read from module fields set by earlier front routines.
    ''' </summary>
    Private Sub CalculateDolmanFrontRightSidePoints(ByVal ShoulderPt As modStructures.Point2d)
        'find right body points by mirroring the left side
        RNeckPt.X = -NeckPt.X
        RNeckPt.Y = NeckPt.Y
        RShoulderPt.X = -ShoulderPt.X
        RShoulderPt.Y = ShoulderPt.Y
        RShoulderLeft.X = ShoulderPt.X
        RShoulderLeft.Y = ShoulderPt.Y
        RShoulderRight.X = ShoulderPt.X
        RShoulderRight.Y = ShoulderPt.Y
        RTopWristPt.X = -TopWristPt.X
        RTopWristPt.Y = TopWristPt.Y
        RBottomWristPt.X = -BottomWristPt.X
        RBottomWristPt.Y = BottomWristPt.Y
        RMidSidePt.X = -MidSidePt.X
        RMidSidePt.Y = MidSidePt.Y
        RFArmDepth.X = -FArmDepth.X
        RFArmDepth.Y = FArmDepth.Y
        RFSideWaist.X = -FSideWaist.X
        RFSideWaist.Y = FSideWaist.Y
    End Sub

End Module
