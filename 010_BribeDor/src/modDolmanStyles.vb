' Drafts dolman-sleeve bodice pieces (plain, shoulder-gored, yoked and yoked princess fronts and
' backs) by computing points from the measurement, setting and style records and sending lines,
' arcs, markings, labels and seams to the active CAD layer. Each front or back routine follows the
' same path: get chest, waist and hip quarters, place arm depth, neck and shoulder points, and
' extend the overarm line out to the wrist. It then calls the underarm-seam, convertible-sleeve,
' wrist-placket and hem-allowance helpers further down, and ends by adding seams and calling
' SeparatePieces with an offset for each layer. Every routine reads and writes the same
' module-level points (P0 to P2, dpP0, dpP1, MidSidePt, FSideHem and others), so a helper call
' overwrites scratch points its caller set. All four back routines read gdFShLth without setting
' it, and both yoked backs also read the front's FArmDepth and FSideWaist, so a back gets its
' intended shape only after a front routine has set those values.
Option Strict Off
Option Explicit On
Module modDolmanStyles
    ''' <summary>
    ''' Ends of the short-sleeve cut line, set by ConvertibleDolmanSleeveFront and
    ''' ConvertibleDolmanSleeveBack; they keep their last values after those calls return.
    ''' </summary>
    Dim ShortTopPt As Point2d
    Dim ShortBottomPt As Point2d
    ''' <summary>
    ''' Filled through ByRef by DolmanUnderarmSeamFront and passed to DrawDolmanSleeveHemAllowance;
    ''' routines that draw their hem without first calling that underarm helper pass whatever value
    ''' the last writer left here.
    ''' </summary>
    Dim MidSidePt As Point2d
    ''' <summary>
    ''' Apex of the back princess line in YokedDolmanPrincessBack: X sits BTorsoDartPosition in from
    ''' the -gdBodyWidth edge and Y is UBDartLength.
    ''' </summary>
    Dim BUDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BSideHem As Point2d
    Dim FExtension As Double
    Dim BExtension As Double
    Dim FArmDepth As Point2d
    ''' <summary>
    ''' Hem end of the front side seam, (-FHip, FrontFinLength); DolmanUnderarmSeamFront and the
    ''' yoked fronts set it before passing it to DrawFrontSideDarts.
    ''' </summary>
    Dim FSideHem As Point2d
    Dim ArmscyeTop As Point2d
    ''' <summary>
    ''' In the gored and princess routines these are the two ends of the style line at the shoulder
    ''' or yoke seam. Both start on the same point, and one of them goes to each piece.
    ''' </summary>
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim BSideWaist As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim TopWristPt As Point2d
    Dim BottomWristPt As Point2d
    Dim BHip As Double
    Dim BWDart As Double
    Dim BChest As Double
    Dim HemAllowance As Double
    ''' <summary>
    ''' Filled by GetShirtFinLength or SetFrontSideHem. Every back routine except
    ''' DolmanShoulderGoredBack also passes this value for its own length, and both underarm helpers
    ''' use it as the side-hem Y.
    ''' </summary>
    Dim FrontFinLength As Double
    ''' <summary>
    ''' Only DolmanShoulderGoredBack fills and reads this; the other backs use FrontFinLength
    ''' instead.
    ''' </summary>
    Dim BackFinLength As Double
    ''' <summary>
    ''' Scratch points for label, grainline, marking and separation positions. The underarm helpers
    ''' and DrawDolmanSleeveHemAllowance overwrite them, so each use below assigns both coordinates
    ''' again first.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim MidShlth As Point2d
    Dim FChest As Double
    Dim FWDart As Double
    ''' <summary>
    ''' Vertical position used for arm depth and labels: Cf / 3 * 2 in the plain and gored styles,
    ''' Cb / 2 in the yoked ones.
    ''' </summary>
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Shared scratch points written by nearly every routine and helper here, so no value in them
    ''' survives a call into another routine of this module.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    ''' <summary>
    ''' Scratch distance reused for side-seam halves, shoulder-dart offsets and marking spans; each
    ''' use assigns it first.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Apex of the front princess line in YokedDolmanPrincessFront, at X = -FTorsoDartPosition and
    ''' Y = UFDartLength.
    ''' </summary>
    Dim FUDartPoint As Point2d

    ''' <summary>
    ''' Drafts the plain dolman front on layer 100. It sizes the body and arm depth, extends the
    ''' neck-to-shoulder line into a one-piece sleeve, and draws the underarm seam. It then adds
    ''' either the convertible short-sleeve split or the shoulder line and wrist edge, and stores
    ''' the shoulder, wrist and arm lengths in globals that the back routines later read.
    ''' </summary>
    Friend Sub DolmanFront()
        Dim bandLength As Double
        Dim afStep As Object
        Dim udtP0 As Point2d
        Dim udtP1 As Point2d

        'Determine width of backing for placket front edge
        bandLength = udtSetting.ButtonWidth * 2# + 0.375

        Try
            ' Layer 100 holds the piece labelled "Front"; everything drawn before a helper changes
            ' the layer lands here.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            ' Quarter of the eased chest, e.g. ChestCir 38 and ChestEase 4 give (38 + 4) / 4 =
            ' 10.5, which becomes the arm-depth X below.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4#
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Two thirds of Cf, e.g. Cf 18 gives 12; the arm depth sits 2 plus Armdrop above it.
            Depth = udtMeas.Cf / 3# * 2#
            ' X is negative because the front is drafted out from a center line at X = 0 toward
            ' -X; e.g. FChest 10.5, Depth 12 and Armdrop 1 give (-10.5, 9).
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2# - udtSetting.Armdrop
            Call DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            ' Local copies of the neckline points. ShoulderPt is moved further down, while
            ' gdpFShldPt keeps the point the neckline step produced.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Shoulder length, published in gdFShLth; the back routines read this value to size
            ' their own sleeves, so it must be set before they run.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' TopWristPt is placed on the NeckPt-to-ShoulderPt line at sleeve length plus 6 plus
            ' shoulder length from the neck, e.g. 24 + 6 + 5 = 35.
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
            ' The wrist edge is built in two steps. First a point half the hem circumference from
            ' TopWristPt back toward the neck (SleeveHemCir 12 gives 6). Then LinePt re-places it
            ' at the same distance using -gdRAngle, the sign opposite to the back pieces'
            ' +gdRAngle, so front and back wrist edges turn to opposite sides.
            Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, -gdRAngle, BottomWristPt)
            ' Re-places the shoulder mark on the neck-to-wrist line at the shoulder length, so the
            ' mark and the arm-length measurement below use the overarm line actually drawn.
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)
            ' Besides drawing, this call writes MidSidePt through ByRef and, for WaistFit 3,
            ' changes FSideWaist. It also resets FSideHem, so it must run before the hem allowance
            ' and torso steps that read those values.
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)
            If udtStyle.NumFTorsoDarts > 0 Then Call DrawFrontWaistDarts()
            ' Detachable sleeves pass ShoulderPt as the mid-shoulder point and draw the
            ' short-sleeve split on layer 126; otherwise the full sleeve stays on this piece.
            If udtStyle.SleeveDetachable = True Then
                Call ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else
                Call DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                ' SleeveCuff 0 gives a folded hem with an allowance shaped from the underarm point
                ' MidSidePt; any cuff leaves a plain wrist line for the cuff to attach to.
                If udtStyle.SleeveCuff = 0 Then
                    Call DrawHemline(TopWristPt, BottomWristPt)
                    Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Else
                    Call AddLineBP(TopWristPt, BottomWristPt)
                End If
            End If
            ' Recomputed after ShoulderPt was moved onto the overarm line. gdFinWrist doubles the
            ' half-wrist edge to a full circumference, e.g. 6 gives 12.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2#
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            If udtStyle.Casing = True Then Call DrawFrontWaistCasing(FChest)
            ' Garment type 5 gets no torso outline here and, below, no automatic seams.
            If giGarmentType <> 5 Then Call DrawTorsoFront(FSideWaist, ArmscyeTop)
            ' The label sits 2 to the right of the shoulder mark and 2 below Depth.
            dpP0.X = ShoulderPt.X + 2#
            dpP0.Y = Depth + 2#
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(100, colUFront, True)
            If udtStyle.KimonoStyle = 2 Then Call DrawGusset()
            ' Offsets the short-sleeve layer 126 by -5 in X so it doesn't overlap the body.
            If udtStyle.SleeveDetachable = True Then
                dpP0.X = -5#
                dpP0.Y = 0#
                Call SeparatePieces(126, dpP0)
            End If
        Catch myErr As Exception
            ' Any exception in the draft is reported under this routine's name and the routine
            ' ends without rethrowing.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, myErr)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the plain dolman back on layer 104, mirroring DolmanFront but measured from the
    ''' -gdBodyWidth edge and turning the wrist the other way. It has no Try block, so exceptions
    ''' from any helper go to the caller. It reads gdFShLth and lays out the separated pieces using
    ''' offsets based on sleeve length.
    ''' </summary>
    Friend Sub DolmanBack()
        Dim bandLength As Double
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d
        Dim ptTempPt As Point2d

        'Determine width of backing for placket front edge
        bandLength = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The back reuses FrontFinLength as its finished length, and the underarm helper reads the
        ' same field for BSideHem.
        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4#
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3# * 2#
        ' The back is drafted from the far edge, so arm depth X is body width minus the back chest
        ' quarter, e.g. gdBodyWidth 22 and BChest 10.5 give -11.5.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2# - udtSetting.Armdrop
        Call DrawNecklineBack(FrontFinLength, HemAllowance, 104, colUBack)
        ' Layer and color are set again after the neckline call, so the following geometry goes to
        ' layer 104 whatever layer that call left active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Uses the front's gdFShLth, which this routine never computes, so the back sleeve matches
        ' the front only after DolmanFront or another front routine has run.
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
        ' The shoulder point is placed twice: first on the neck-to-shoulder line, then on the
        ' neck-to-wrist line, so the mark follows the overarm line as drawn.
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)
        ' The wrist construction starts toward ShoulderPt and then uses +gdRAngle, the mirror of
        ' the front's -gdRAngle.
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, gdRAngle, BottomWristPt)
        ' This five-argument helper sets no MidSidePt for the back, which is why the
        ' non-detachable hem allowance below uses BArmDepth as its underarm point.
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, 104, colUBack)
        If udtStyle.NumBTorsoDarts > 0 Then Call DrawBackWaistDarts()
        If udtStyle.SleeveDetachable = True Then
            ' ShoulderLeft is not assigned in this routine; it passes whatever value the last
            ' gored or princess routine left in that field.
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            ' With a detachable sleeve, the wrist placket marks go on the short-sleeve back layer
            ' 127, where the wrist edge ends up.
            If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
        Else
            Call DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            If udtStyle.SleeveCuff = 0 Then
                Call DrawHemline(TopWristPt, BottomWristPt)
                Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, BArmDepth)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            ' Without a detachable sleeve, the placket marks stay on the back layer 104.
            If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
        End If
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        If udtStyle.Casing = True Then Call DrawBackWaistCasing(BChest)
        If giGarmentType <> 5 Then Call DrawTorsoBack(BSideWaist)
        ' The label sits 3 in from the -gdBodyWidth edge and 2 below Depth.
        dpP0.X = -(gdBodyWidth - 3#)
        dpP0.Y = Depth + 2#
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(104, colUBack, True)
        ' Offsets scale with sleeve length because the sleeve widens the piece. For example,
        ' SleeveLength 24 puts the sleeve layer at -((24 + 10) * 2) = -68 and the back at -73; a
        ' fixed sleeve puts the back at -((24 + 6) * 2) = -60.
        If udtStyle.SleeveDetachable = True Then
            dpP0.X = -((udtSetting.SleeveLength + 10#) * 2#)
            dpP0.Y = 0#
            Call SeparatePieces(127, dpP0)
            dpP0.X = -((udtSetting.SleeveLength + 10#) * 2# + 5#)
            dpP0.Y = 0#
            Call SeparatePieces(104, dpP0)
        Else
            dpP0.X = -((udtSetting.SleeveLength + 6#) * 2#)
            dpP0.Y = 0#
            Call SeparatePieces(104, dpP0)
        End If
        ' Stores the back's final X offset in gdBackXOffset, which is the value from whichever
        ' branch ran.
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Drafts a dolman front split by a style line from mid-shoulder to the waist dart. Layer 100
    ''' ("Front") gets the neck-side part and layer 102 ("Side Front") gets the sleeve side. Both
    ''' arcs start at one shoulder point and end at the two waist-dart legs, so they form a
    ''' dart-shaped gap at the waist.
    ''' </summary>
    Friend Sub DolmanShoulderGoredFront()
        Dim bandLength As Double
        Dim afStep As Object
        Dim udtPt As Point2d
        Dim udtP0 As Point2d
        Dim udtP1 As Point2d
        Dim dWidth As Double

        'Determine width of backing for placket front edge
        bandLength = udtSetting.ButtonWidth * 2# + 0.375

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4#
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cf / 3# * 2#
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2# - udtSetting.Armdrop
            ' The dart legs straddle FTorsoDartPosition, e.g. position 4 and dart width 0.5 give X
            ' = -3.5 for the right leg and -4.5 for the left.
            dWidth = GetFrontDartWidth()
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dWidth)
            WaistRightDart.Y = 0#
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dWidth)
            WaistLeftDart.Y = 0#
            Call DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
            Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, -gdRAngle, BottomWristPt)
            ' The style line meets the shoulder at half its length plus ShoulderDartPos, e.g.
            ' shoulder 5 and offset 0.5 give 3.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2# + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Both shoulder ends start on the same point; the shoulder-line helper receives them
            ' as a pair.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y
            ' The same distance is computed again for MidShlth, so MidShlth and ShoulderRight
            ' coincide.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2# + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
            ' Still on layer 100: the neck-side shoulder segment and the right seam arc belong to
            ' the Front piece.
            Call AddLineBP(NeckPt, MidShlth)
            ' P0 is set 0.25 off the dart end in Y and passed as the arc's middle argument, so the
            ' curve comes straight into the waist.
            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            Call AddArcBP(MidShlth, P0, WaistRightDart)
            ' Switching to layer 102 before the left arc makes that arc, and everything drawn
            ' after it, part of the Side Front piece.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            Call AddArcBP(MidShlth, P0, WaistLeftDart)
            Call FilledRectangleMarking(ShoulderPt)
            ' The underarm seam is drawn on layer 102, since the sleeve belongs to the side piece.
            ' The layer is set again afterward because the helper sets it itself.
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            If udtStyle.SleeveDetachable = True Then
                ' ShoulderRight is passed as the mid-shoulder point, which the princess
                ' shoulder-line variant uses when FDarts is 1.
                Call ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                Call DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                If udtStyle.SleeveCuff = 0 Then
                    Call DrawHemline(TopWristPt, BottomWristPt)
                    Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Else
                    Call AddLineBP(TopWristPt, BottomWristPt)
                End If
            End If
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Grainline 3 inside the arm-depth X, running from arm depth down to 2 past the
            ' finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2.0
            Call DrawGrainline(dpP0, dpP1)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2#
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            ' Among the front routines in this module, only this one sets gdFSideseamLength.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.Casing = True Then Call DrawFrontWaistCasing(FChest)
            If giGarmentType <> 5 Then Call DrawGoredTorsoFront(FSideWaist, ArmscyeTop)
            dpP0.X = ShoulderRight.X + 2#
            dpP0.Y = Depth + 2#
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2#
            dpP0.Y = FArmDepth.Y + 2#
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            ' Each piece gets its own seams, one call per layer, and garment type 5 gets none.
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(100, colUFront, True)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(102, colUSFront, True)
            ' Offsets Side Front by -4 and, if present, the short sleeve by -10 so the three
            ' pieces come apart.
            dpP0.X = -(4#)
            dpP0.Y = 0.0
            Call SeparatePieces(102, dpP0)
            If udtStyle.SleeveDetachable = True Then
                dpP0.X = -(10#)
                dpP0.Y = 0.0
                Call SeparatePieces(126, dpP0)
            End If
            If udtStyle.KimonoStyle = 2 Then Call DrawGusset()
        Catch myErr As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, myErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of DolmanShoulderGoredFront. Layer 104 ("Back") keeps the center-back side
    ''' of the style line and layer 105 ("Side Back") gets the sleeve side. It measures dart
    ''' positions from the -gdBodyWidth edge, uses its own BackFinLength, and has no Try block.
    ''' </summary>
    Friend Sub DolmanShoulderGoredBack()
        Dim bandLength As Double
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d

        'Determine width of backing for placket front edge
        bandLength = udtSetting.ButtonWidth + 0.25

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Call GetShirtFinLength(BackFinLength, HemAllowance)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4#
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3# * 2#
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2# - udtSetting.Armdrop
        ' Back darts are measured in from the far edge, e.g. gdBodyWidth 22, position 4 and width
        ' 0.5 put the right leg at -(22 - 4.5) = -17.5 and the left at -(22 - 3.5) = -18.5.
        Dim dWidth As Double = GetBackDartWidth()
        WaistRightDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dWidth))
        WaistRightDart.Y = 0#
        WaistLeftDart.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - dWidth))
        WaistLeftDart.Y = 0#
        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Reads the front's gdFShLth, which this routine doesn't set.
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' A non-zero ShoulderLength lowers the shoulder by 0.25. The following Locate then
        ' re-places ShoulderPt at gdFShLth from the neck along the slightly turned line.
        If udtSetting.ShoulderLength <> 0 Then ShoulderPt.Y = ShoulderPt.Y + 0.25#
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LegLength = gdFShLth / 2# + udtSetting.ShoulderDartPos
        ' Both style-line ends come from the global neckline points rather than the adjusted
        ' ShoulderPt, at half the front shoulder length plus ShoulderDartPos.
        Call Locate(gdpBNeckPt, gdpBShldPt, LegLength, ShoulderRight)
        Call Locate(gdpBNeckPt, gdpBShldPt, LegLength, ShoulderLeft)

        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        ' The left arc is drawn while layer 104 is still active, so on the back the left dart leg
        ' belongs to the Back piece, the reverse of the front.
        Call AddArcBP(ShoulderRight, P0, WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        ' From here ShoulderPt is the point halfway along the front shoulder length past
        ' ShoulderRight toward the wrist. The shoulder mark, wrist edge and arm length all use
        ' this point.
        Call Locate(ShoulderRight, TopWristPt, gdFShLth / 2#, ShoulderPt)
        Call FilledRectangleMarking(ShoulderPt)
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, gdRAngle, BottomWristPt)

        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        Call AddArcBP(ShoulderRight, P0, WaistRightDart)
        ' Grainline 2 to the right of the right dart leg, from 5 above ShoulderRight down to 2
        ' past BackFinLength.
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = ShoulderRight.Y - 5
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2.0
        Call DrawGrainline(dpP0, dpP1)

        ' The underarm seam is drawn on layer 105 with the sleeve, and the layer is set again
        ' afterward.
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, 105, colUSBack)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        If udtStyle.SleeveDetachable = True Then
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
        Else
            Call DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            If udtStyle.SleeveCuff = 0 Then
                Call DrawHemline(TopWristPt, BottomWristPt)
                Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, BArmDepth)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            If udtStyle.SleeveCuff > 0 Then Call DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
        End If
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        If udtStyle.Casing = True Then Call DrawBackWaistCasing(BChest)
        If giGarmentType <> 5 Then Call DrawGoredTorsoBack(BSideWaist)
        ' Labels: Back is 1 in from the far edge and 2 below arm depth; Side Back is 2 right of
        ' the dart and 3 below arm depth.
        dpP0.X = -(gdBodyWidth - 1#)
        dpP0.Y = BArmDepth.Y + 2#
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = BArmDepth.Y + 3.0
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(104, colUBack, True)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(105, colUSBack, True)
        ' Sleeve-based offsets, e.g. SleeveLength 24 gives -(10 + 60) = -70 for the short sleeve,
        ' or -65 as the base without one. Side Back then goes 7 further and Back 9 beyond that
        ' (-77 and -86, or -72 and -81).
        If udtStyle.SleeveDetachable = True Then
            dpP0.X = -(10# + (udtSetting.SleeveLength + 6#) * 2.0#)
            dpP0.Y = 0#
            Call SeparatePieces(127, dpP0)
        Else
            dpP0.X = -(5# + (udtSetting.SleeveLength + 6#) * 2#)
        End If
        dpP0.X = dpP0.X - 7#
        dpP0.Y = 0#
        Call SeparatePieces(105, dpP0)
        ' Both offsets are stored in globals so other code can locate the separated pieces.
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 9#
        dpP0.Y = 0#
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

#Region "Yoke Dolman Styles"
    ''' <summary>
    ''' Drafts a front whose neckline and shoulder area form a separate yoke (layer 131, "Yoke
    ''' Front") above the body (layer 100, "Front"). The yoke seam runs from the shoulder at the
    ''' underarm point's level plus 1.5 to center front. The curved or straight underarm and side
    ''' seam follow KimonoStyle. The seam segments are drawn twice, once on each layer, so both
    ''' pieces have them.
    ''' </summary>
    Friend Sub YokedDolmanFront()
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d
        Dim udtShldPt As Point2d
        Dim udtSideHem As Point2d
        Dim dDist As Double

        Try
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            Call GetExtensions(FExtension, BExtension)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            ' The neckline and neck/shoulder points are computed here before gdpFNeckPt and
            ' gdpFShldPt are read below.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints()
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' The yoked styles use half of Cb for Depth, e.g. Cb 16 gives 8 and, with Armdrop 1,
            ' an arm-depth Y of 5.
            Depth = udtMeas.Cb / 2#
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2# - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' ShoulderPt takes the neck point's Y, so the neck-to-wrist line is drawn level with
            ' the neck point rather than sloping.
            ShoulderPt.Y = gdpFNeckPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
            Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, -gdRAngle, BottomWristPt)
            ' udtShldPt is on the underarm line at half the side-seam length from arm depth, e.g.
            ' a side seam of 8 places it 4 along toward the wrist.
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Call Locate(FArmDepth, BottomWristPt, LegLength / 2#, udtShldPt)
            Dim udtYokeBottomPt As Point2d
            udtYokeBottomPt.X = 0#
            ' The yoke seam normally sits 1.5 past udtShldPt in Y. Yoke styles 2 and 3 move it
            ' back by FYokeDepth, e.g. 6 + 1.5 - 2 = 5.5.
            Select Case udtStyle.YokeStyle
                Case 2, 3
                    udtYokeBottomPt.Y = udtShldPt.Y + 1.5 - udtSetting.FYokeDepth
                Case Else
                    udtYokeBottomPt.Y = udtShldPt.Y + 1.5
            End Select
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            Call DrawYokeFrontNeckline(udtYokeBottomPt.Y)

            ' Layer 131 is active, so the overarm line, wrist edge, underarm line and shoulder
            ' mark are drawn on the yoke piece.
            Call AddLineBP(NeckPt, TopWristPt)
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)

            If (udtStyle.SleeveCuff = 0) Then
                Call DrawHemline(TopWristPt, BottomWristPt)
                ' MidSidePt is not set in this routine; the hem allowance uses its current module
                ' value.
                Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2#
            Call AddLineBP(BottomWristPt, udtShldPt)
            Call FilledCircleMarking(udtShldPt)
            ' The yoke seam starts at the shoulder X, 1.5 beyond udtShldPt. An arc through a point
            ' 0.25 toward -X joins it to the underarm point.
            dpP0.X = ShoulderPt.X
            dpP0.Y = udtShldPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, udtShldPt)

            ' Yoke style 2 curves the seam to center front through a point 0.25 toward +X; every
            ' other style uses a straight line.
            Select Case udtStyle.YokeStyle
                Case 2 '2 Dolman Round
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call AddArcBP(dpP0, dpP1, udtYokeBottomPt)
                Case Else
                    Call AddLineBP(dpP0, udtYokeBottomPt)
            End Select

            ' From here on, the same seam geometry is repeated on layer 100 so the body piece has
            ' a matching edge.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call DrawAlternateCenterFront(udtYokeBottomPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            dpP0.X = ShoulderPt.X
            dpP0.Y = udtShldPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, udtShldPt)

            Select Case udtStyle.YokeStyle
                Case 2 '2 Dolman Round
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call AddArcBP(dpP0, dpP1, udtYokeBottomPt)
                Case Else
                    Call AddLineBP(dpP0, udtYokeBottomPt)
            End Select

            ' KimonoStyle 1 curves the underarm. P0 is halfway down the side seam, and P2 starts
            ' midway between P0 and udtShldPt and is then moved halfway back toward arm depth. The
            ' arc from P0 through P2 to udtShldPt is therefore pulled toward the armpit.
            Select Case udtStyle.KimonoStyle
                Case 1
                    'Locate first midpoint of side wasit and waist point
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Call Locate(FArmDepth, FSideWaist, LegLength / 2#, P0)
                    Call LocateMid(P0, udtShldPt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Call Locate(P2, FArmDepth, LegLength / 2#, P2)
                    Call AddArcBP(P0, P2, udtShldPt)
                    ' WaistFit 3 makes the side seam straight down from the arm-depth X; other
                    ' fits hand P0 and FSideHem to the side-dart routine.
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, P0)
                    Else
                        Call DrawFrontSideDarts(P0, FSideHem)
                    End If
                    Call FilledCircleMarking(P0)
                    Call FilledCircleMarking(udtShldPt)
                ' KimonoStyle 2 keeps a straight underarm corner at FArmDepth, with notch markings
                ' SeamAll along each leg. The gusset is drawn further down.
                Case 2
                    Call AddLineBP(udtShldPt, FArmDepth)
                    Call Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    Call RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, FArmDepth)
                    Else
                        Call DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If
                    Call Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    Call DrawDiamondMarking(dpP0)
                    ' P0 and P1 are each 3 from arm depth along the two legs, and P2 is their
                    ' midpoint. With a right-angled corner, P2 is 3 x cos 45 = 2.12 from
                    ' FArmDepth, so the new P0 is placed 5.12 from P2 along P2-to-FArmDepth.
                    Call Locate(FArmDepth, FSideWaist, 3#, P0)
                    Call Locate(FArmDepth, BottomWristPt, 3#, P1)
                    Call LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Call Locate(P2, FArmDepth, LegLength + 3#, P0)
                    Call DrawMarkings(FArmDepth, P0)
                    Call CircleMarking(P0)
            End Select

            If udtStyle.NumFTorsoDarts > 0 Then Call DrawFrontWaistDarts()
            If giGarmentType <> 5 Then Call DrawTorsoFront(FSideWaist, ArmscyeTop)

            ' The Front label sits 2 above the yoke seam and the Yoke Front label 4 below it, both
            ' 2 right of the shoulder point.
            dpP0.X = gdpFShldPt.X + 2#
            dpP0.Y = udtYokeBottomPt.Y - 2#
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = gdpFShldPt.X + 2#
            dpP0.Y = udtYokeBottomPt.Y + 4#
            gsPieceName = "Yoke Front"
            Call DrawText(dpP0, 131)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(100, colUFront, True)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(131, colYFront, True)
            If udtStyle.KimonoStyle = 2 Then Call DrawGusset()
            ' Only the yoke is offset, by 4 in Y, which opens a gap at the shared seam.
            dpP0.X = 0#
            dpP0.Y = 4#
            Call SeparatePieces(131, dpP0)
        Catch myErr As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, myErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of YokedDolmanFront: the yoke goes on layer 132 ("Yoke Back") and the body
    ''' on layer 104. It has no Try block. After the seams it adds wrist placket marks chosen by the
    ''' placket text or cuff type, then back waist darts, torso, labels and separation.
    ''' </summary>
    Friend Sub YokedDolmanBack()
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d
        Dim udtShldPt As Point2d
        Dim udtSideHem As Point2d

        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetExtensions(FExtension, BExtension)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Depth here is half of Cb, matching YokedDolmanFront.
        Depth = udtMeas.Cb / 2#
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2# - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBNeckPt.Y
        ' Uses the front's gdFShLth; this routine doesn't compute a shoulder length of its own.
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, gdRAngle, BottomWristPt)
        ' Reads FArmDepth and FSideWaist, which only the front routines set, so the back underarm
        ' point repeats the front's position and depends on a front draft having run first.
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Call Locate(FArmDepth, BottomWristPt, LegLength / 2#, udtShldPt)
        Dim udtYokeTopPt As Point2d
        udtYokeTopPt.X = -gdBodyWidth
        ' Yoke styles 2 and 3 move the seam back by BYokeDepth; styles 1, 100 and all others use
        ' 1.5 past udtShldPt.
        Select Case udtStyle.YokeStyle
            Case 1, 100
                udtYokeTopPt.Y = udtShldPt.Y + 1.5
            Case 2, 3
                udtYokeTopPt.Y = udtShldPt.Y + 1.5 - udtSetting.BYokeDepth
            Case Else
                udtYokeTopPt.Y = udtShldPt.Y + 1.5
        End Select
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        Call DrawYokeBackNeckline(udtYokeTopPt.Y)
        Call AddLineBP(NeckPt, TopWristPt)
        Call FilledRectangleMarking(ShoulderPt)
        If (udtStyle.SleeveCuff = 0) Then
            Call DrawHemline(TopWristPt, BottomWristPt)
            Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If
        Call AddLineBP(BottomWristPt, udtShldPt)

        Call FilledCircleMarking(udtShldPt)

        dpP0.X = ShoulderPt.X
        dpP0.Y = udtShldPt.Y + 1.5
        ' The arc's middle point is 0.25 toward +X, mirroring the front's -0.25.
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, udtShldPt)
        ' On the yoke layer only styles 1 to 4 get a seam to center back (a curve for style 2);
        ' any other style value draws none here.
        Select Case udtStyle.YokeStyle
            Case 1, 3, 4
                Call AddLineBP(dpP0, udtYokeTopPt)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, udtYokeTopPt)
        End Select

        ' DrawAlternateCenterBack is given the yoke point and the finished length; the layer is
        ' then set back to 104 for the body-side copy of the seam.
        Call DrawAlternateCenterBack(udtYokeTopPt, FrontFinLength, HemAllowance, 0#, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = ShoulderPt.X
        dpP0.Y = udtShldPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, udtShldPt)

        ' On the body layer, style 2 curves to center back and every other style draws the
        ' straight line.
        Select Case udtStyle.YokeStyle
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call AddArcBP(dpP0, dpP1, udtYokeTopPt)
            Case Else
                Call AddLineBP(dpP0, udtYokeTopPt)
        End Select

        ' Same two underarm shapes as the front, using the back's arm depth, side waist and side
        ' hem with the back side-dart routine.
        Select Case udtStyle.KimonoStyle
            Case 1
                'Locate first midpoint of side wasit and waist point
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Call Locate(BArmDepth, BSideWaist, LegLength / 2#, P0)
                Call LocateMid(P0, udtShldPt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength / 2#, P2)
                Call AddArcBP(P0, P2, udtShldPt)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, P0)
                Else
                    Call DrawBackSideDarts(P0, BSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(udtShldPt)
            Case 2
                Call AddLineBP(udtShldPt, BArmDepth)
                Call Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, BArmDepth)
                Else
                    Call DrawBackSideDarts(BArmDepth, BSideHem)
                End If
                Call Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)
                Call Locate(BArmDepth, BSideWaist, 3#, P0)
                Call Locate(BArmDepth, BottomWristPt, 3#, P1)
                Call LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength + 3#, P0)
                Call DrawMarkings(BArmDepth, P0)
                Call CircleMarking(P0)
        End Select

        Dim dLen As Double
        Dim udtEasePoint As Point2d
        Dim udtRemovePointLower As Point2d
        Dim udtRemovePoint As Point2d
        Dim udtPlacketPt As Point2d

        ' Wrist placket positions along the wrist edge from the bottom. For example, a 6-long edge
        ' puts the ease point at 1.5, the lower removal point at 1.0, the removal point at 2.5 and
        ' the placket point at 3.0.
        dLen = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0#, udtEasePoint)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0# - 0.5, udtRemovePointLower)
        Call Locate(udtEasePoint, TopWristPt, 1.0#, udtRemovePoint)
        Call Locate(udtEasePoint, TopWristPt, 1.5#, udtPlacketPt)
        ' The placket style text has priority over the cuff number. The cuff type is checked only
        ' when the text is neither "Tailored" nor "Bias Bound".
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim dLegLen As Double
                'Draw dart placket
                Dim datumpt As Point2d
                Dim defaultpt As Point2d
                ' ProgramFlag 1 gives a 6.5 slit leg and every other flag 4.5. The end point is
                ' located along the edge and then turned by gdRAngle with LinePt, and one dart leg
                ' is drawn to it.
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        dLegLen = 6.5
                    Case Else
                        dLegLen = 4.5
                End Select
                Call Locate(udtEasePoint, TopWristPt, dLegLen, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, dLegLen, gdRAngle, udtRemovePoint)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case "Bias Bound"
                Dim dDist As Double

                ' Bias-bound slit: a 3-long leg turned by gdRAngle, whose end is joined to two
                ' points 0.125 either side of the ease point, giving a 0.25 opening, plus a centre
                ' leg.
                Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call FilledEaseCircleMarking(udtRemovePointLower)
                Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' Button cuffs 3, 5 and 10 add no wrist marks.
                        Case 3, 5, 10 'Buttons
                        ' Cuff type 2 draws the same slit as "Bias Bound".
                        Case 2 'Tailored Placket
                            Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                            Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                            Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call FilledEaseCircleMarking(udtRemovePointLower)
                            Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call DrawDartLeg(udtEasePoint, udtRemovePoint)
                        ' Any other cuff above 0 gets ease markings at all four wrist positions
                        ' instead of a slit.
                        Case Else
                            Call FilledEaseCircleMarking(udtEasePoint)
                            Call EaseCircleMarking(udtRemovePoint)
                            Call EaseRectangleMarking(udtRemovePointLower)
                            Call EaseRectangleMarking(udtPlacketPt)
                    End Select
                End If
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then Call DrawBackWaistDarts()

        If giGarmentType <> 5 Then Call DrawTorsoBack(BSideWaist)
        ' Labels: Back 2 above the yoke seam and Yoke Back 4 below it, both 3 in from the far
        ' edge.
        dpP0.X = -(gdBodyWidth - 3#)
        dpP0.Y = udtYokeTopPt.Y - 2#
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 3#)
        dpP0.Y = udtYokeTopPt.Y + 4#
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(104, colUBack, True)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(132, colYBack, True)
        ' Back and yoke share the same X offset, e.g. SleeveLength 24 gives -60; the yoke also
        ' moves 4 in Y, and gdBackXOffset keeps that X.
        dpP0.X = -((udtSetting.SleeveLength + 6#) * 2#)
        dpP0.Y = 0#
        Call SeparatePieces(104, dpP0)
        dpP0.X = -((udtSetting.SleeveLength + 6#) * 2#)
        dpP0.Y = 4#
        Call SeparatePieces(132, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Yoked front whose body is split by a princess line from the yoke seam to the waist dart. It
    ''' makes three pieces: Yoke Front (131), Front (100, center side) and Side Front (102, sleeve
    ''' side). Unlike YokedDolmanFront, it reads gdpFNeckPt and gdpFShldPt without computing the
    ''' neckline first, and the yoke seam is always straight at 1.5 past the underarm point.
    ''' </summary>
    Friend Sub YokedDolmanPrincessFront()
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d
        Dim udtShldPt As Point2d
        Dim udtSideHem As Point2d

        Try
            Call GetShirtFinLength(FrontFinLength, HemAllowance)
            Call GetExtensions(FExtension, BExtension)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cb / 2#
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2# - udtSetting.Armdrop
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFNeckPt.Y
            ' The princess apex is at -FTorsoDartPosition and UFDartLength. The waist legs are one
            ' dart width either side, e.g. position 4 and width 0.5 give -3.5 (right, toward
            ' center front) and -4.5.
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength
            FWDart = GetFrontDartWidth()
            WaistRightDart.X = FUDartPoint.X + FWDart
            WaistRightDart.Y = 0#
            WaistLeftDart.X = FUDartPoint.X - FWDart
            WaistLeftDart.Y = 0#
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
            Call Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
            Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, -gdRAngle, BottomWristPt)
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Call Locate(FArmDepth, BottomWristPt, LegLength / 2#, udtShldPt)
            Dim udtYokeBottomPt As Point2d
            udtYokeBottomPt.X = 0#
            udtYokeBottomPt.Y = udtShldPt.Y + 1.5
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            Call DrawYokeFrontNeckline(udtYokeBottomPt.Y)
            Call AddLineBP(NeckPt, TopWristPt)
            Call Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            Call FilledRectangleMarking(ShoulderPt)
            If (udtStyle.SleeveCuff = 0) Then
                Call DrawHemline(TopWristPt, BottomWristPt)
                Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                Call AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2#
            Call AddLineBP(BottomWristPt, udtShldPt)
            Call FilledCircleMarking(udtShldPt)
            dpP0.X = ShoulderPt.X
            dpP0.Y = udtShldPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, udtShldPt)
            Call AddLineBP(dpP0, udtYokeBottomPt)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' DrawCenterFront here takes no yoke point, unlike the alternate version used by
            ' YokedDolmanFront.
            Call DrawCenterFront(FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' Both style-line ends sit where the dart X meets the yoke seam.
            ShoulderRight.X = FUDartPoint.X
            ShoulderRight.Y = udtYokeBottomPt.Y
            ShoulderLeft.X = FUDartPoint.X
            ShoulderLeft.Y = udtYokeBottomPt.Y
            ' On layer 100 the Front piece gets the yoke-seam segment to center front plus a
            ' straight princess line through the apex to the right waist leg.
            Call AddLineBP(ShoulderRight, udtYokeBottomPt)
            Call AddLineBP(ShoulderRight, FUDartPoint)
            Call AddLineBP(FUDartPoint, WaistRightDart)
            Call Locate(FUDartPoint, ShoulderRight, 2.0, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2.0, P1)
            ' The Side Front edge on layer 102 meets the apex only through P0 and P1, 2 from it
            ' along each leg. With no torso darts they are joined straight; otherwise an arc
            ' passes through P2, 1.75 from the apex toward the waist, rounding the corner.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            Call Locate(FUDartPoint, ShoulderLeft, 2.0, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2.0, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call AddLineBP(ShoulderLeft, P0)
            Call AddLineBP(WaistLeftDart, P1)
            If udtStyle.NumFTorsoDarts = 0 Then
                Call AddLineBP(P0, P1)
            Else
                Call AddArcBP(P0, P2, P1)
            End If
            ' The Side Front piece also gets the yoke seam, from the shoulder arc to ShoulderLeft,
            ' which stops at the princess line.
            dpP0.X = ShoulderPt.X
            dpP0.Y = udtShldPt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call AddArcBP(dpP0, dpP1, udtShldPt)
            Call AddLineBP(dpP0, ShoulderLeft)

            Select Case udtStyle.KimonoStyle
                Case 1
                    'Locate first midpoint of side wasit and waist point
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Call Locate(FArmDepth, FSideWaist, LegLength / 2#, P0)
                    Call LocateMid(P0, udtShldPt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Call Locate(P2, FArmDepth, LegLength / 2#, P2)
                    Call AddArcBP(P0, P2, udtShldPt)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, P0)
                    Else
                        Call DrawFrontSideDarts(P0, FSideHem)
                    End If
                    Call FilledCircleMarking(P0)
                    Call FilledCircleMarking(udtShldPt)
                Case 2
                    Call AddLineBP(udtShldPt, FArmDepth)
                    Call Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    Call RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        Call AddLineBP(FSideWaist, FArmDepth)
                    Else
                        Call DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If
                    Call Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    Call DrawDiamondMarking(dpP0)
                    Call Locate(FArmDepth, FSideWaist, 3#, P0)
                    Call Locate(FArmDepth, BottomWristPt, 3#, P1)
                    Call LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Call Locate(P2, FArmDepth, LegLength + 3#, P0)
                    Call DrawMarkings(FArmDepth, P0)
                    Call CircleMarking(P0)
            End Select

            ' Grainline 2 toward -X from the apex, from 2 above the yoke seam to 2 past the
            ' finished length.
            dpP0.X = FUDartPoint.X - 2#
            dpP0.Y = ShoulderRight.Y - 2#
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 2.0
            Call DrawGrainline(dpP0, dpP1)

            If giGarmentType <> 5 Then Call DrawGoredTorsoFront(FSideWaist, ArmscyeTop)
            dpP0.X = ShoulderRight.X + 2#
            dpP0.Y = udtYokeBottomPt.Y - 2#
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            ' Labels: Front right of the princess line, Side Front 3 to its left, and Yoke Front
            ' below the yoke seam.
            dpP0.X = ShoulderLeft.X - 3#
            dpP0.Y = udtYokeBottomPt.Y - 2#
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            dpP0.X = gdpFShldPt.X + 2#
            dpP0.Y = udtYokeBottomPt.Y + 4#
            gsPieceName = "Yoke Front"
            Call DrawText(dpP0, 131)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(100, colUFront, True)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(102, colUSFront, True)
            If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(131, colYFront, True)
            If udtStyle.KimonoStyle = 2 Then Call DrawGusset()
            ' Side Front moves -4 in X and the yoke 4 in Y; the Front piece stays where it was
            ' drafted.
            dpP0.X = -4#
            dpP0.Y = 0#
            Call SeparatePieces(102, dpP0)
            dpP0.X = 0#
            dpP0.Y = 4#
            Call SeparatePieces(131, dpP0)
        Catch myErr As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, myErr)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of YokedDolmanPrincessFront with layers 132 (Yoke Back), 104 (Back) and 105
    ''' (Side Back). It has no Try block, and dart positions are measured from the -gdBodyWidth
    ''' edge. Its placket choice has no "Tailored" branch, so that text falls through to the
    ''' cuff-type handling.
    ''' </summary>
    Friend Sub YokedDolmanPrincessBack()
        Dim ArmDepth As Double
        Dim ptArmDep As Point2d
        Dim ptSidePt As Point2d
        Dim udtShldPt As Point2d
        Dim udtSideHem As Point2d

        Call GetShirtFinLength(FrontFinLength, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetExtensions(FExtension, BExtension)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb / 2#
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2# - udtSetting.Armdrop
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength
        ' Back apex, e.g. gdBodyWidth 22 and position 4 give X = -18; the waist legs are one
        ' BWDart either side.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength
        BWDart = GetBackDartWidth()
        WaistLeftDart.X = BUDartPoint.X - BWDart
        WaistLeftDart.Y = 0#
        WaistRightDart.X = BUDartPoint.X + BWDart
        WaistRightDart.Y = 0#

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBNeckPt.Y
        ' Uses the front's gdFShLth. Below, the underarm point is located with the front's
        ' FArmDepth and FSideWaist, so a front must be drafted first.
        Call Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6# + gdFShLth, TopWristPt)
        Call Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2#, BottomWristPt)
        Call LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2#, gdRAngle, BottomWristPt)
        'Find out how long the sideseam wil be and divide in half
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Call Locate(FArmDepth, BottomWristPt, LegLength / 2#, udtShldPt)

        Dim udtYokeTopPt As Point2d
        udtYokeTopPt.X = -gdBodyWidth
        ' The yoke seam is always 1.5 past udtShldPt, with no YokeStyle choice, and both
        ' princess-line ends sit on it at the apex X.
        udtYokeTopPt.Y = udtShldPt.Y + 1.5
        ShoulderLeft.X = BUDartPoint.X
        ShoulderLeft.Y = udtYokeTopPt.Y
        ShoulderRight.X = BUDartPoint.X
        ShoulderRight.Y = udtYokeTopPt.Y
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        Call DrawYokeBackNeckline(udtYokeTopPt.Y)
        Call AddLineBP(NeckPt, TopWristPt)
        Call FilledRectangleMarking(ShoulderPt)
        If (udtStyle.SleeveCuff = 0) Then
            Call DrawHemline(TopWristPt, BottomWristPt)
            Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If
        Call AddLineBP(BottomWristPt, udtShldPt)

        dpP0.X = ShoulderPt.X
        dpP0.Y = udtShldPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, udtShldPt)
        Call AddLineBP(dpP0, udtYokeTopPt)

        ' The body's center back is drawn from the yoke seam down; the layer is then set to 104
        ' for the Back side of the princess line.
        Call DrawCenterBack(FrontFinLength, udtYokeTopPt.Y, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The Back piece's princess edge is both a straight line and an arc from the apex through
        ' a point 0.25 past it in Y to ShoulderLeft.
        Call AddLineBP(ShoulderLeft, udtYokeTopPt)
        Call AddLineBP(BUDartPoint, WaistLeftDart)
        Call AddLineBP(BUDartPoint, ShoulderLeft)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        ' Layer 105 takes the yoke-seam segment from the shoulder arc to ShoulderRight, plus the
        ' princess edge to the right waist leg.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = ShoulderPt.X
        dpP0.Y = udtShldPt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call AddArcBP(dpP0, dpP1, udtShldPt)
        Call AddLineBP(ShoulderRight, dpP0)
        Call AddLineBP(BUDartPoint, ShoulderRight)
        Call AddLineBP(WaistRightDart, BUDartPoint)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        Call AddArcBP(BUDartPoint, dpP0, ShoulderRight)
        ' Grainline 2 right of the apex, from 2 above the yoke line to 2 past the finished length.
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = FrontFinLength + 2.0
        Call DrawGrainline(dpP0, dpP1)

        Select Case udtStyle.KimonoStyle
            Case 1
                'Locate first midpoint of side wasit and waist point
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Call Locate(BArmDepth, BSideWaist, LegLength / 2#, P0)
                Call LocateMid(P0, udtShldPt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength / 2#, P2)
                Call AddArcBP(P0, P2, udtShldPt)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, P0)
                Else
                    Call DrawBackSideDarts(P0, BSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(udtShldPt)
            Case 2
                Call AddLineBP(udtShldPt, BArmDepth)
                Call Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, BArmDepth)
                Else
                    Call DrawBackSideDarts(BArmDepth, BSideHem)
                End If
                Call Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)
                Call Locate(BArmDepth, BSideWaist, 3#, P0)
                Call Locate(BArmDepth, BottomWristPt, 3#, P1)
                Call LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength + 3#, P0)
                Call DrawMarkings(BArmDepth, P0)
                Call CircleMarking(P0)
        End Select

        Dim dLen As Double
        Dim udtEasePoint As Point2d
        Dim udtRemovePointLower As Point2d
        Dim udtRemovePoint As Point2d
        Dim udtPlacketPt As Point2d

        ' Same wrist positions as YokedDolmanBack, e.g. a 6-long edge places the ease point 1.5 up
        ' from the bottom wrist point.
        dLen = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0#, udtEasePoint)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0# - 0.5, udtRemovePointLower)
        Call Locate(udtEasePoint, TopWristPt, 1.0#, udtRemovePoint)
        Call Locate(udtEasePoint, TopWristPt, 1.5#, udtPlacketPt)
        Select Case udtStyleText.SleevePlacket
            Case "Bias Bound"
                Dim dDist As Double

                Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call FilledEaseCircleMarking(udtRemovePointLower)
                Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 10 'Buttons
                        Case 2 'Tailored Placket
                            Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                            Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                            Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call FilledEaseCircleMarking(udtRemovePointLower)
                            Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call DrawDartLeg(udtEasePoint, udtRemovePoint)
                        Case Else
                            Call FilledEaseCircleMarking(udtEasePoint)
                            Call EaseCircleMarking(udtRemovePoint)
                            Call EaseRectangleMarking(udtRemovePointLower)
                            Call EaseRectangleMarking(udtPlacketPt)
                    End Select
                End If
        End Select

        If giGarmentType <> 5 Then Call DrawGoredTorsoBack(BSideWaist)
        dpP0.X = -(gdBodyWidth - 1#)
        dpP0.Y = udtYokeTopPt.Y - 2#
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1.0#
        dpP0.Y = udtYokeTopPt.Y - 2#
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)
        dpP0.X = -(gdBodyWidth - 3#)
        dpP0.Y = udtYokeTopPt.Y + 4#
        gsPieceName = "Yoke Back"
        Call DrawText(dpP0, 132)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(104, colUBack, True)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(105, colUSBack, True)
        If (giGarmentType <> 5) And (udtSetting.SeamAll > 0#) Then Call AddSeams(132, colYBack, True)
        ' Back -60 and Side Back -54 for SleeveLength 24; the yoke shares the Back's X and moves 4
        ' in Y. gdBackXOffset is stored before the yoke move and keeps the same X.
        dpP0.X = -((udtSetting.SleeveLength + 6#) * 2#)
        dpP0.Y = 0#
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = -((udtSetting.SleeveLength + 3#) * 2#)
        dpP0.Y = 0#
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = -((udtSetting.SleeveLength + 6#) * 2#)
        dpP0.Y = 4#
        Call SeparatePieces(132, dpP0)
    End Sub

#End Region

#Region "Sleeve Placket Routines"
    ''' <summary>
    ''' Splits the front sleeve at a short-sleeve length so the lower sleeve (layer 126) can detach.
    ''' The body piece, on whatever layer the caller left active, gets the short hem and a wide
    ''' button band toward -X. The sleeve piece gets the same hem and a narrower band toward +X.
    ''' These parameters are passed ByVal and share names with module fields, so inside this routine
    ''' they hide those fields, and reassigning them doesn't change the caller's points.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveFront(NeckPt As Point2d, ShoulderPt As Point2d, TopWristPt As Point2d, _
    BottomWristPt As Point2d, MidShoulderPt As Point2d, MidSidePt As Point2d, FArmDepth As Point2d)
        Dim udtPt As Point2d
        Dim BandLength As Double

        ' Body-side band width: two button widths plus 0.375, e.g. ButtonWidth 0.5 gives 1.375.
        BandLength = udtSetting.ButtonWidth * 2# + 0.375

        ' Sleeve Placket
        Call Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6# + gdFShLth, ShortTopPt)
        Call Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2#, ShortBottomPt)
        Call LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2#, -gdRAngle, ShortBottomPt)

        ' Kimono styles 1 and 2 move ShortBottomPt to where the short hem line crosses the
        ' underarm line, to MidSidePt or to FArmDepth. Any other style keeps the point at half the
        ' hem circumference.
        Select Case udtStyle.KimonoStyle
            Case 1
                Call FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                Call AddLineBP(ShortBottomPt, MidSidePt)
            Case 2
                Call FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, FArmDepth, ShortBottomPt)
                Call AddLineBP(ShortBottomPt, FArmDepth)
        End Select

        Call DrawHemline(ShortTopPt, ShortBottomPt)

        P0.X = ShortTopPt.X - BandLength
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        ' A shoulder placket leaves the band's top edge open; the bottom and outer edges are
        ' always drawn.
        If Not (udtStyle.ShoulderPlacket) Then Call AddLineBP(ShortTopPt, P0)
        Call AddLineBP(ShortBottomPt, P1)
        Call AddLineBP(P0, P1)

        ' The fold or button line is marked halfway across the band, e.g. 0.6875 for a 1.375 band.
        P0.X = ShortTopPt.X - BandLength / 2#
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        Call DrawMarkings(P0, P1)

        ' From here on everything goes to layer 126. The short hem is drawn again so both pieces
        ' share the cut edge.
        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)
        Call DrawHemline(ShortTopPt, ShortBottomPt)

        ' Drawing in Sleeve length
        Call AddLineBP(BottomWristPt, ShortBottomPt)

        If (udtStyle.SleeveCuff = 0) Then
            Call DrawHemline(TopWristPt, BottomWristPt)
            Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If

        ' Sleeve-side band: one button width plus 0.25, e.g. 0.75, drawn toward +X.
        BandLength = udtSetting.ButtonWidth + 0.25

        P0.X = ShortTopPt.X + BandLength
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not (udtStyle.ShoulderPlacket) Then Call AddLineBP(ShortTopPt, P0)
        Call AddLineBP(ShortBottomPt, P1)
        Call AddLineBP(P0, P1)

        ' FDarts 1 passes the mid-shoulder point to the princess shoulder-line helper; every other
        ' value uses the plain dolman shoulder line.
        Select Case udtStyle.FDarts
            Case 1
                Call DrawFrontShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                Call DrawFrontShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select

        ' Seams for the sleeve layer depend only on SeamAll here, not on garment type.
        If (udtSetting.SeamAll > 0#) Then Call AddSeams(126, colSleeveShort, True)
    End Sub

    ''' <summary>
    ''' Mirror of ConvertibleDolmanSleeveFront for the back. The wrist turns by +gdRAngle, the
    ''' body's wide band goes toward +X, and the detachable sleeve goes on layer 127 with the narrow
    ''' band toward -X. BDarts 5 selects the princess shoulder line.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveBack(NeckPt As Point2d, ShoulderPt As Point2d, TopWristPt As Point2d, _
    BottomWristPt As Point2d, MidShoulderPt As Point2d, MidSidePt As Point2d, BArmDepth As Point2d)
        Dim udtPt As Point2d
        Dim BandLength As Double

        ' Band widths match the front: two button widths plus 0.375 on the body, one plus 0.25 on
        ' the sleeve.
        BandLength = udtSetting.ButtonWidth * 2# + 0.375

        ' Sleeve Placket
        Call Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6# + gdFShLth, ShortTopPt)
        Call Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2#, ShortBottomPt)
        Call LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2#, gdRAngle, ShortBottomPt)
        Select Case udtStyle.KimonoStyle
            Case 1
                Call FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                Call AddLineBP(ShortBottomPt, MidSidePt)
            Case 2
                Call FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, BArmDepth, ShortBottomPt)
                Call AddLineBP(ShortBottomPt, BArmDepth)
        End Select
        Call DrawHemline(ShortTopPt, ShortBottomPt)

        P0.X = ShortTopPt.X + BandLength
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not (udtStyle.ShoulderPlacket) Then Call AddLineBP(ShortTopPt, P0)
        Call AddLineBP(ShortBottomPt, P1)
        Call AddLineBP(P0, P1)

        P0.X = ShortTopPt.X + BandLength / 2#
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        Call DrawMarkings(P0, P1)

        ' Layer 127 is the short-sleeve back; the short hem is drawn again here so both pieces
        ' share it.
        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)
        Call DrawHemline(ShortTopPt, ShortBottomPt)

        ' Drawing in Sleeve length
        Call AddLineBP(BottomWristPt, ShortBottomPt)

        If (udtStyle.SleeveCuff = 0) Then
            Call DrawHemline(TopWristPt, BottomWristPt)
            Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            Call AddLineBP(TopWristPt, BottomWristPt)
        End If

        BandLength = udtSetting.ButtonWidth + 0.25

        P0.X = ShortTopPt.X - BandLength
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not (udtStyle.ShoulderPlacket) Then Call AddLineBP(ShortTopPt, P0)
        Call AddLineBP(ShortBottomPt, P1)
        Call AddLineBP(P0, P1)

        Select Case udtStyle.BDarts
            Case 5
                Call DrawBackShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                Call DrawBackShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select

        If (udtSetting.SeamAll > 0#) Then Call AddSeams(127, colSleeveShortBack, True)
    End Sub
#End Region

    ''' <summary>
    ''' Draws the wrist placket marks on the given layer from the wrist end points. The point
    ''' positions are the same as in the back routines: quarter of the edge for the ease point, then
    ''' 0.5 before and 1.0 and 1.5 past it.
    ''' </summary>
    Friend Sub DolmanSleevePlacket(TopWristPt As Point2d, BottomWristPt As Point2d, iLayerNum As Integer, LayerColor As Color)
        Dim udtEasePoint As Point2d
        Dim udtRemovePointLower As Point2d
        Dim udtRemovePoint As Point2d
        Dim udtPlacketPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Dim dLen As Double
        ' E.g. a 6-long wrist puts the ease point 1.5 from the bottom and the placket point at
        ' 3.0.
        dLen = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0#, udtEasePoint)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0# - 0.5, udtRemovePointLower)
        Call Locate(udtEasePoint, TopWristPt, 1.0#, udtRemovePoint)
        Call Locate(udtEasePoint, TopWristPt, 1.5#, udtPlacketPt)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                'Draw dart placket
                Dim dLegLen As Double
                ' Unlike the back routines, the tailored leg is always 4.5 here, whatever
                ' ProgramFlag is.
                dLegLen = 4.5
                Call Locate(udtEasePoint, TopWristPt, dLegLen, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, dLegLen, gdRAngle, udtRemovePoint)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case "Bias Bound"
                Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call FilledEaseCircleMarking(udtRemovePointLower)
                Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' Only cuffs 5 and 10 skip marks here; cuff 3, silent in the other
                        ' routines, falls to Case Else and gets ease markings.
                        Case 5, 10 'Buttons
                        Case 2 'Tailored Placket
                            Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                            Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                            Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call FilledEaseCircleMarking(udtRemovePointLower)
                            Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call DrawDartLeg(udtEasePoint, udtRemovePoint)
                        Case Else
                            Call FilledEaseCircleMarking(udtEasePoint)
                            Call EaseCircleMarking(udtRemovePoint)
                            Call EaseRectangleMarking(udtRemovePointLower)
                            Call EaseRectangleMarking(udtPlacketPt)
                    End Select
                End If
        End Select

    End Sub

#Region "Dolman Under Arm Seams"
    ''' <summary>
    ''' Draws the front underarm and side seam for the chosen KimonoStyle and returns two points
    ''' through ByRef: MidSidePt, the sleeve-side end of the underarm curve or corner notch, and a
    ''' side waist that WaistFit 3 may move. Kimono styles other than 1 and 2 draw nothing and leave
    ''' both unchanged. It reads FHip and FrontFinLength from the module, so the caller or
    ''' SetFrontSideHem must set them first.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamFront(FArmDepth As Point2d, ByRef FSideWaist As Point2d, BottomWristPt As Point2d, _
    ByRef MidSidePt As Point2d, iLayerNum As Integer, LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        Select Case udtStyle.KimonoStyle
            Case 1
                'Locate first midpoint of side wasit and waist point
                LegLength = LINELENGTH(FArmDepth, FSideWaist)
                ' P0 is halfway down the side seam. MidSidePt is the same distance out along the
                ' sleeve underarm, e.g. a side seam of 8 places both 4 from arm depth.
                Call Locate(FArmDepth, FSideWaist, LegLength / 2#, P0)
                Call Locate(FArmDepth, BottomWristPt, LegLength / 2#, MidSidePt)
                Call LocateMid(P0, MidSidePt, P2)
                LegLength = LINELENGTH(FArmDepth, P2)
                Call Locate(P2, FArmDepth, LegLength / 2#, P2)
                Call AddArcBP(P0, P2, MidSidePt)
                ' The wrist-to-MidSidePt line is left out for detachable sleeves and front yokes,
                ' whose own routines draw it.
                If udtStyle.SleeveDetachable = False And udtStyle.FYoke = False Then Call AddLineBP(BottomWristPt, MidSidePt)
                ' For WaistFit 3 the global gdpFSideWaist.X keeps P0.X, while the ByRef FSideWaist
                ' is set to FArmDepth.X in the next block before the straight side line is drawn.
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = P0.X
                    gdpFSideWaist.X = FSideWaist.X
                End If
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = FArmDepth.X
                    Call AddLineBP(FSideWaist, P0)
                Else
                    Call DrawFrontSideDarts(P0, FSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(MidSidePt)
            ' KimonoStyle 2 is a straight corner for a gusset. MidSidePt ends 3 from arm depth
            ' toward the wrist and is returned to the caller for the hem allowance.
            Case 2
                If Not (udtStyle.SleeveDetachable) Then Call AddLineBP(BottomWristPt, FArmDepth)
                Call Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = FArmDepth.X
                    Call AddLineBP(FSideWaist, FArmDepth)
                Else
                    Call DrawFrontSideDarts(FArmDepth, FSideHem)
                End If
                Call Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)
                Call Locate(FArmDepth, FSideWaist, 3#, P0)
                Call Locate(FArmDepth, BottomWristPt, 3#, MidSidePt)
                ' The function form LocateMid1 returns the midpoint directly, where the other
                ' routines use the LocateMid sub.
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(FArmDepth, P2)
                Call Locate(P2, FArmDepth, LegLength + 3#, P0)
                Call DrawMarkings(FArmDepth, P0)
                Call CircleMarking(P0)
        End Select
    End Sub

    ''' <summary>
    ''' Back underarm and side seam without a MidSidePt output. It always draws the
    ''' wrist-to-underarm line, then adds wrist placket marks. For those marks it reads the module's
    ''' TopWristPt together with the BottomWristPt argument, so the caller must set TopWristPt
    ''' first.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamBack(BArmDepth As Point2d, ByRef BSideWaist As Point2d, BottomWristPt As Point2d, iLayerNum As Integer, LayerColor As Color)
        Dim dLen As Double
        Dim udtEasePoint As Point2d
        Dim udtRemovePointLower As Point2d
        Dim udtRemovePoint As Point2d
        Dim udtPlacketPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' BSideHem is measured from the far edge, e.g. gdBodyWidth 22 and BHip 10 give X = -12,
        ' with FrontFinLength as its Y.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength

        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Call Locate(BArmDepth, BSideWaist, LegLength / 2#, P0)
                ' P1 plays the part of MidSidePt: half the side-seam length along the sleeve
                ' underarm.
                Call Locate(BArmDepth, BottomWristPt, LegLength / 2#, P1)
                Call LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength / 2#, P2)
                Call AddArcBP(P0, P2, P1)
                Call AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, P0)
                Else
                    Call DrawBackSideDarts(P0, BSideHem)
                End If
                Call FilledCircleMarking(P0)
                Call FilledCircleMarking(P1)
            Case 2
                Call AddLineBP(BottomWristPt, BArmDepth)
                Call Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                Call RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                    Call AddLineBP(BSideWaist, BArmDepth)
                Else
                    Call DrawBackSideDarts(BArmDepth, BSideHem)
                End If
                Call Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                Call DrawDiamondMarking(dpP0)
                Call Locate(BArmDepth, BSideWaist, 3#, P0)
                Call Locate(BArmDepth, BottomWristPt, 3#, P1)
                Call LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Call Locate(P2, BArmDepth, LegLength + 3#, P0)
                Call DrawMarkings(BArmDepth, P0)
                Call CircleMarking(P0)
        End Select

        ' Placket positions along the wrist edge, e.g. a 6-long edge gives the ease point at 1.5
        ' from the bottom.
        dLen = LINELENGTH(TopWristPt, BottomWristPt)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0#, udtEasePoint)
        Call Locate(BottomWristPt, TopWristPt, dLen / 4.0# - 0.5, udtRemovePointLower)
        Call Locate(udtEasePoint, TopWristPt, 1.0#, udtRemovePoint)
        Call Locate(udtEasePoint, TopWristPt, 1.5#, udtPlacketPt)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                'Draw dart placket
                Dim dLegLen As Double
                ' ProgramFlag 1 lengthens the tailored slit leg from 4.5 to 6.5.
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        dLegLen = 6.5
                    Case Else
                        dLegLen = 4.5
                End Select
                Call Locate(udtEasePoint, TopWristPt, dLegLen, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, dLegLen, gdRAngle, udtRemovePoint)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case "Bias Bound"
                Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call FilledEaseCircleMarking(udtRemovePointLower)
                Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                Call DrawDartLeg(udtEasePoint, udtRemovePoint)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 10 'Buttons
                        Case 2 'Tailored Placket
                            Call Locate(udtEasePoint, TopWristPt, 3#, udtRemovePoint)
                            Call LinePt(udtEasePoint, udtRemovePoint, 3.0#, gdRAngle, udtRemovePoint)
                            Call Locate(udtEasePoint, BottomWristPt, 0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call FilledEaseCircleMarking(udtRemovePointLower)
                            Call Locate(udtEasePoint, BottomWristPt, -0.125, udtRemovePointLower)
                            Call DrawDartLeg(udtRemovePoint, udtRemovePointLower)
                            Call DrawDartLeg(udtEasePoint, udtRemovePoint)
                        Case Else
                            Call FilledEaseCircleMarking(udtEasePoint)
                            Call EaseCircleMarking(udtRemovePoint)
                            Call EaseRectangleMarking(udtRemovePointLower)
                            Call EaseRectangleMarking(udtPlacketPt)
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the folded-up sleeve hem: a turn-back of SleeveHemWidth at the bottom wrist corner,
    ''' angled to mirror the underarm line, and a closing edge at the same X up to the top wrist's
    ''' Y. It overwrites the module's P0, P1 and dpP1.
    ''' </summary>
    Friend Sub DrawDolmanSleeveHemAllowance(TopWristPt As Point2d, BottomWristPt As Point2d, MidSidePt As Point2d)
        Dim udtAngle As Double
        ' P0 starts one hem width along the underarm toward MidSidePt, e.g. 1.5 for SleeveHemWidth
        ' 1.5. dpP1 is one hem width straight along +Y from the wrist corner.
        Call Locate(BottomWristPt, MidSidePt, udtSetting.SleeveHemWidth, P0)
        dpP1.X = BottomWristPt.X
        dpP1.Y = BottomWristPt.Y + udtSetting.SleeveHemWidth
        udtAngle = CalcAngle(BottomWristPt, dpP1, P0)
        ' P0 is turned by minus twice the angle CalcAngle returns for the wrist corner, dpP1 and
        ' P0. This reflects the underarm direction across the vertical through BottomWristPt, and
        ' the following Locate sets the length back to the hem width.
        Call LinePt(BottomWristPt, P0, udtSetting.SleeveHemWidth, -(udtAngle * 2#), P0)
        Call Locate(BottomWristPt, P0, udtSetting.SleeveHemWidth, P0)
        ' The closing edge runs from P0 at P0's X across to TopWristPt's Y, so the hem's outer
        ' edge is a line at constant X.
        P1.X = P0.X
        P1.Y = TopWristPt.Y
        Call AddLineBP(TopWristPt, P1)
        Call AddLineBP(BottomWristPt, P0)
        Call AddLineBP(P0, P1)
    End Sub

#End Region

    ' (taken from 005's modSheathDolmanStyles.vb, which 010's version lacks)
    ''' <summary>
    ''' This is the back counterpart of DolmanUnderarmSeamFront, with the same ByRef outputs and the
    ''' same overwritten module fields. BYoke takes the place of FYoke, and gdpBSideWaist follows a
    ''' gored waist.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamBack(ByVal BArmDepth As Point2d, ByRef BSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' This six-argument overload returns MidSidePt through ByRef like the front helper. It
        ' sets no BSideHem and draws no side darts or wrist placket; every branch joins the side
        ' waist to the underarm with a straight line.
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                'Bust tucks use a goofy looking shape 
                LegLength = modCalculations.LINELENGTH(BArmDepth, BSideWaist)
                Call modCalculations.Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                'SheathDolmanUnderarmSeamBack
                Call modCalculations.Locate(BArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
                P2 = modCalculations.LocateMid1(P0, MidSidePt)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                Call modCalculations.Locate(P2, BArmDepth, LegLength / 2, P2)
                'SheathDolmanUnderarmSeamBack
                Call modFunctionCalls.AddArcBP(P0, P2, MidSidePt)

                ' The wrist-to-underarm line is left out for detachable sleeves and back yokes.
                If Not modStructures.udtStyle.SleeveDetachable And Not modStructures.udtStyle.BYoke Then
                    Call modFunctionCalls.AddLineBP(BottomWristPt, MidSidePt)
                End If

                ' For WaistFit 3, BSideWaist and the global gdpBSideWaist.X both take P0.X, so the
                ' straight side line below runs vertically up to P0.
                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    BSideWaist.X = P0.X
                    modLIBGlobals.gdpBSideWaist.X = BSideWaist.X
                End If

                '2011-11 GORED 
                Call modFunctionCalls.AddLineBP(BSideWaist, P0)

                modMarkings.FilledCircleMarking(P0)
                modMarkings.FilledCircleMarking(MidSidePt)

            Case 2
                'UnderSleeveParagon
                If Not modStructures.udtStyle.SleeveDetachable Then
                    Call modFunctionCalls.AddLineBP(BottomWristPt, BArmDepth)
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)
                Call modMarkings.RectangleMarking(dpP0)

                ' For WaistFit 3 the side waist moves under arm depth, making the line below
                ' vertical; other fits keep the caller's BSideWaist.
                If modStructures.udtStyle.WaistFit = 3 Then
                    'Gored
                    BSideWaist.X = BArmDepth.X
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modFunctionCalls.AddLineBP(BSideWaist, BArmDepth)

                Call modCalculations.Locate(BArmDepth, BSideWaist, modStructures.udtSetting.SeamAll, dpP0)

                Call modMarkings.DrawDiamondMarking(dpP0)
                Call modCalculations.Locate(BArmDepth, BSideWaist, 3, P0)
                ' MidSidePt is returned 3 from arm depth toward the wrist, the same as in the
                ' front helper's KimonoStyle 2 branch.
                Call modCalculations.Locate(BArmDepth, BottomWristPt, 3, MidSidePt)

                P2 = modCalculations.LocateMid1(P0, MidSidePt)

                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                Call modCalculations.Locate(P2, BArmDepth, LegLength + 3, P0)
                Call modMarkings.DrawMarkings(BArmDepth, P0)
                Call modMarkings.CircleMarking(P0)
        End Select

    End Sub

    ' (written for the build) The side hem DolmanUnderarmSeamFront draws the side seam to (FrontFinLength, FHip), which only
    ' this module's Dolman fronts set: the Kimono fronts 010 links from 005 draw their underarm seam with it and set it first
    ' (modSheathKimonoStyles.from005.vb), as DolmanFront does.
    Friend Sub SetFrontSideHem(ByVal dFinLength As Double, ByVal dHip As Double)
        ' DolmanUnderarmSeamFront builds FSideHem from these two fields as (-dHip, dFinLength),
        ' e.g. 10 and 26 give (-10, 26), so callers outside the Dolman fronts set them here before
        ' drawing the underarm seam.
        FrontFinLength = dFinLength
        FHip = dHip
    End Sub

End Module
