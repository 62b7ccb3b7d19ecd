' Draws waist-length skirt patterns in seven styles: straight, flared, princess, knife-pleated,
' four-gore flared, ten-gore flared and ten-gore. Each style computes corner points from the
' measurement globals and the udtStyle/udtSetting values, then adds lines, notches, hem shapes,
' seams, labels and piece offsets. Centre front sits at X = 0 and centre back at X = -gdBodyWidth,
' with the waist at Y = FinLength and the hem at Y = minus the front or back extension, so front
' side seams lie at negative X and back side seams lie toward the front. The module-level points
' are shared scratch state. The princess and gored front routines end by calling their back
' routine, which reads FinLength, BSideWaist.X and CfWaistPt that the front has just set, so those
' back routines depend on running after their front. Each piece is drawn on a layer chosen through
' GetLayer and later addressed by a piece code: 108 to 110 for front pieces and 112 to 114 for
' back pieces.
Option Strict Off
Option Explicit On

Module modDressWaistSkirts
	''' <summary>
	''' Scratch points reused for label positions, hip notch positions and hem-curve control points;
	''' a value left here by one step is overwritten before the next step relies on it.
	''' </summary>
	Private dpP0 As Point2d
	Private dpP1 As Point2d
	''' <summary>
	''' Filled by GetFrontDartPoint in the princess front; only FUDartPoint.X is read, and it fixes
	''' the vertical princess seam.
	''' </summary>
	Private FUDartPoint As Point2d
	Private FLDartPoint As Point2d
	''' <summary>
	''' Hem-end points of gore and panel edges, each produced by rotating a straight drop from a
	''' waist point through the flare angle.
	''' </summary>
	Private SidePanelHem As Point2d
	Private SideBackHem As Point2d
	''' <summary>
	''' Pivot points for the back and front side pieces; the same variable is reassigned several
	''' times inside one routine, once for each seam it swings.
	''' </summary>
	Private BSidePivot As Point2d
	Private FPanelHem As Point2d
	Private BPanelHem As Point2d
	Private SideFrontHem As Point2d
	Private SideFrontHip As Point2d
	Private FSidePivot As Point2d
	''' <summary>
	''' Y level where gore seams start to flare: the waist itself when FlareDepth is 0, otherwise
	''' FlareDepth below it; side-seam pivots copy this Y so every seam on a piece breaks at the
	''' same depth.
	''' </summary>
	Private CenterPivot As Point2d
	Private FCenterHem As Point2d
	Private BCenterHem As Point2d
	''' <summary>
	''' Gore or princess seam positions on the waist. They coincide in the four-gore skirt, differ
	''' in the ten-gore skirt, and swap roles between front and back, so read each routine's
	''' assignments rather than the names.
	''' </summary>
	Private WaistLeftDart As Point2d
	Private WaistRightDart As Point2d
	Private FSideWaist As Point2d
	Private BSideWaist As Point2d
	''' <summary>
	''' Front and back waist and hip amounts filled through GetWaist and GetHip; the straight skirt
	''' turns them into dart widths, and the flared skirt uses the hip amounts directly as side-hip
	''' offsets.
	''' </summary>
	Private FWaist As Double
	Private BWaist As Double
	Private FHip As Double
	Private BHip As Double
	''' <summary>
	''' Set by every front routine from udtSetting.FinLength and read by the back routines as the
	''' back waist height.
	''' </summary>
	Private FinLength As Double
	Private CfWaistPt As Point2d
	Private CbWaistPt As Point2d
	Private CfHem As Point2d
	Private CbHem As Point2d
	''' <summary>
	''' Flare angle shared by a gored front and its back routine; each back recomputes it before
	''' use, and WaistLengthSkirtFlared declares a local of the same name that hides this field.
	''' </summary>
	Private dAngle As Double
	Private LegLength As Double
	Private FSideHip As Point2d
	Private FSideHem As Point2d
	Private BSideHip As Point2d
	Private BSideHem As Point2d
	''' <summary>
	''' Starts at -1 and is passed, together with colLayerColor, to every GetLayer call that
	''' switches the active piece layer.
	''' </summary>
	Private iLayerNum As Integer = -1
	Private colLayerColor As System.Drawing.Color

    '******************************************************************************************
    '****************************  Skirts with Waist Length ***********************************
    '******************************************************************************************
    '
    Friend Sub WaistLengthSkirtStraight()
        ' Waist and hip amounts feed the dart widths, and the dart intake is added to the pattern
        ' waist so the sewn waist matches the stitched waist length.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Dim FDart As Double = GetFrontWaistDartWidth(FWaist, FHip)
        Dim BDart As Double = GetBackWaistDartWidth(BWaist, BHip)

        ' Front side waist sits beyond the stitched waist by the total dart intake; for example
        ' gdFStWaistLen 7, FDart 1 and two darts give X = -9.
        FSideWaist.X = -(gdFStWaistLen + (FDart * udtStyle.NumFWaistDarts))
        ' Back side waist is measured from centre back at -gdBodyWidth; with gdBodyWidth 20,
        ' gdBStWaistLen 7, BDart 1 and two darts, X = -(20 - 7 - 2) = -11, leaving 9 across the
        ' back waist.
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen - (BDart * udtStyle.NumBWaistDarts))

        FinLength = udtSetting.FinLength
        CfWaistPt.X = 0
        ' Waist at Y = FinLength and hem at Y = -CfExtension, so the centre-front length is
        ' FinLength plus CfExtension.
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        ' HemlineSweep 3 pulls the side hem 1 toward centre front to taper the hem; a hip at X =
        ' -9 gives a hem at X = -8.
        If udtStyle.HemlineSweep = 3 Then
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If

        FSideHem.Y = CfHem.Y

        'Draw the Front
        Call GetLayer(iLayerNum, colLayerColor, 1)
        ' Layer 1 holds the front piece; its centre seam and waist darts are drawn before the
        ' waist and side seam lines.
        SkirtFrontSeams(CfWaistPt, CfHem)
        If udtStyle.NumFTorsoDarts > 0 Then JumpsuitFrontWaistDarts(CfWaistPt)
        AddLineBP(CfWaistPt, FSideWaist)
        ' Finds the point HipDepth down the side seam from the waist and marks it with a filled
        ' rectangle as the hip notch.
        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
        Call FilledRectangleMarking(dpP0)
        ' With a side box pleat, the plain side seam stops at the hip and the pleat routine draws
        ' from the waist to the hem.
        If udtStyle.SsBoxPleat Then
            AddLineBP(FSideWaist, FSideHip)
            Call DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        ' TrainStyle 1 selects the cut-on train hem; every other value uses the regular front hem
        ' shapes between centre front and side hem.
        Select Case udtStyle.TrainStyle
			Case 1
				Call CutOnTrainStraightFront(CfHem, FSideHem)
			Case Else
                Call SkirtFrontHemShapes(CfHem, FSideHem)
        End Select
        If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

        ' Seam lines for piece 108 are added only when a positive SeamAll is set.
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront)

        ' Label anchor 4 inside centre front and 4 below the waist.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        Call DrawStyleText(dpP0, 108)

        'Draw the Back
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        ' Same HemlineSweep 3 taper as the front, but -1 moves the side hem toward centre back.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = CbHem.Y

        ' Layer 2 holds the back piece.
        Call GetLayer(iLayerNum, colLayerColor, 2)
        SkirtBackSeams(CbWaistPt, CbHem)
        If udtStyle.NumBTorsoDarts > 0 Then JumpsuitBackWaistDarts(CbWaistPt)

        AddLineBP(CbWaistPt, BSideWaist)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        Call Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        Call FilledRectangleMarking(dpP0)
        If udtStyle.SsBoxPleat Then
            AddLineBP(BSideWaist, BSideHip)
            Call DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If

        Select Case udtStyle.TrainStyle
			Case 1
				Call CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)
        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)


        ' After drawing, piece 112 is given an offset of -10 so the back is placed clear of the
        ' front.
        dpP0.X = -10
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    Friend Sub WaistLengthSkirtFlared()
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        'Draw the front
        FSideWaist.X = -gdFStWaistLen
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)

        FinLength = udtSetting.FinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        ' Front side hip sits at the front hip amount measured from centre front, e.g. FHip 9
        ' gives X = -9.
        FSideHip.X = -FHip
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        FSideHem.X = FSideHip.X
        FSideHem.Y = CfHem.Y

        Call GetLayer(iLayerNum, colLayerColor, 1)
        'Draw front skirt with flare
        Call SkirtFrontSeams(CfWaistPt, CfHem)
        AddLineBP(CfWaistPt, FSideWaist)

        ' HemFlare is turned into the rotation angle for the side seam; this local dAngle hides
        ' the module field, so the shared angle is left untouched here.
        Dim dAngle As Double = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(FSideHip, FSideWaist)
        ' Rotates the side-waist-to-hip direction by -dAngle about the side waist; the result goes
        ' into FSideHem, replacing the vertical hem point set above.
        LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

        ' Re-places the side hem FinLength from the side waist along the rotated direction, so the
        ' flared side seam has a fixed length whatever the angle.
        Call Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
        AddLineBP(FSideWaist, FSideHem)
        ' FSideHip is reused as the hip notch on the slanted seam, HipDepth down from the waist.
        Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
        Call FilledRectangleMarking(FSideHip)

        If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

        ' Curve control point 0.25 beyond centre front makes the hem meet the centre line at a
        ' slight bulge.
        dpP1.X = CfHem.X + -0.25
        dpP1.Y = CfHem.Y
        Call DrawHemlineCurve(CfHem, dpP1, FSideHem)
        ' The front hem length is the arc length from centre front to side hem plus gdFHemlineExt.
        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredFrontHemline(FSideWaist, FSideHem, CfHem)
            Call AddSeams(108, colLFront)
        End If
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        Call DrawStyleText(dpP0, 108)

        'Draw the back of the skirt with flare
        Call GetLayer(iLayerNum, colLayerColor, 2)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        ' Back side hip is BHip in from centre back, e.g. gdBodyWidth 20 and BHip 9 give X = -11.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth

        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        Call SkirtBackSeams(CbWaistPt, CbHem)
        AddLineBP(CbWaistPt, BSideWaist)

        ' The back uses +dAngle where the front used -dAngle because its side seam faces the
        ' opposite way.
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(BSideWaist, BSideHip)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

        ' Like the front, the back side hem is placed FinLength from the side waist along the
        ' rotated seam.
        Call Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
        AddLineBP(BSideWaist, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)
        ' Back hem-curve control sits 0.25 past centre back toward the back piece, matching the
        ' front's 0.25 beyond centre front.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        ' The back hem length is the back arc length plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredBackHemline(BSideWaist, BSideHem, CbHem)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack)
        End If
        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' Separation grows with flare: HemFlare 3 moves the back by -12 so the wider hem sweep
        ' does not overlap the front.
        dpP0.X = -udtSetting.HemFlare * 4
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)


    End Sub

    Friend Sub WaistLengthSkirtPrincessFront()
        ' Only FUDartPoint.X is used below, as the X of the vertical princess seam from waist to
        ' hem.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        FSideWaist.X = -gdFStWaistLen
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)

        FinLength = udtSetting.FinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        If udtStyle.HemlineSweep = 3 Then
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If
        FSideHem.Y = CfHem.Y

        'Draw the Front
        Call GetLayer(iLayerNum, colLayerColor, 1)
        SkirtFrontSeams(CfWaistPt, CfHem)

        ' Princess seam runs straight down at the dart X, from the waist point WaistRightDart to
        ' the hem point FCenterHem.
        FCenterHem.X = FUDartPoint.X
        FCenterHem.Y = CfHem.Y
        WaistRightDart.X = FUDartPoint.X
        WaistRightDart.Y = CfWaistPt.Y
        ' The princess line is drawn here on layer 1 and again on layer 7 so both the front and
        ' the side-front piece carry it.
        AddLineBP(WaistRightDart, FCenterHem)
        AddLineBP(CfWaistPt, WaistRightDart)
        dpP0.X = FUDartPoint.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        Call DrawText(dpP0, 108)

        ' Layer 7 holds the side front piece.
        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(WaistRightDart, FCenterHem)
        If udtStyle.SsBoxPleat Then
            ' With a side box pleat, this version passes the hip point rather than the waist point
            ' as the pleat routine's start.
            AddLineBP(FSideHip, FSideWaist)
            DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If
        Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)
        AddLineBP(WaistRightDart, FSideWaist)
        ' TrainStyle 1 gives a cut-on train across both front pieces; otherwise the princess hem
        ' shapes receive the centre, princess and side points.
        Select Case udtStyle.TrainStyle
			Case 1
				Call CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
			Case Else
                SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
        End Select

        ' Seams for the front (108) and side front (109) are both gated by a positive SeamAll.
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
        dpP0.X = FSideWaist.X + 1
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        Call DrawText(dpP0, 109)

        ' Only the side front, piece 109, is moved, by -3, to separate it from the centre front
        ' piece.
        dpP0.X = -3
        dpP0.Y = 0
        Call SeparatePieces(109, dpP0)

        ' The back is drawn next and reads FinLength and BSideWaist.X set above.
        WaistLengthSkirtPrincessBack()

    End Sub

    Friend Sub WaistLengthSkirtPrincessBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        ' CbWaistPt.Y takes the module FinLength, so this routine relies on a front routine having
        ' set it first.
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension
        SkirtBackSeams(CbWaistPt, CbHem)

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        ' Back princess seam is BTorsoDartPosition in from centre back, e.g. gdBodyWidth 20 and
        ' position 4 give X = -16.
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = CbHem.Y
        BSideHem.X = BSideWaist.X
        BSideHem.Y = CbHem.Y
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y
        ' The HemlineSweep 3 taper replaces the plain side hem X assigned a few lines above.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y
        ' The back piece gets its own copy of the princess line only for a cut-on train; the
        ' side-back layer draws it in every case.
        If udtStyle.TrainStyle = 1 Then
            AddLineBP(WaistLeftDart, BCenterHem)
        End If
        AddLineBP(CbWaistPt, WaistLeftDart)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' Layer 8 holds the side back piece.
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(BSideWaist, WaistLeftDart)
        AddLineBP(BCenterHem, WaistLeftDart)
        If udtStyle.SsBoxPleat Then
            AddLineBP(BSideHip, BSideWaist)
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        FilledRectangleMarking(dpP0)
        ' Cut-on train versus regular princess hem shapes, chosen the same way as on the front.
        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
            Case Else
                SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 113)

        ' Side back (113) gets an offset of -10 and back (112) an offset of -15, giving each back
        ' piece its own place left of the fronts.
        dpP0.X = -10
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

        dpP0.X = -15
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one rectangle at positive X covering both fronts or both backs, with the pleat legs
    ''' drawn as vertical lines.
    ''' </summary>
    Friend Sub WaistLengthKnifePleatedSkirt()
        GetLayer(iLayerNum, colLayerColor, 1)

        ' Base width is the average of the front and back stitched waist lengths, e.g. 7 and 7
        ' give 7.
        FSideWaist.X = (gdFStWaistLen + gdBStWaistLen) / 2
        Dim dp As Double
        Dim dPleatDist As Double
        Dim dTotalWidth As Double
        Dim i As Integer
        Dim iPleats As Integer
        Dim dPleatWidth As Double
        Dim startPoint As Point2d

        dp = udtSetting.FinLength
        ' NumPleats covers the whole skirt, split over four pieces; 16 pleats give 16 / 4 - 1 = 3
        ' inner pleats. Option Strict Off lets the Double result convert to Integer with rounding.
        iPleats = (udtStyle.NumPleats / 4) - 1
        dPleatWidth = udtSetting.PleatWidth
        ' Each of the iPleats + 1 pleats adds one PleatWidth; with base 7, width 2 and 3 inner
        ' pleats the total is 7 + 4 * 2 = 15.
        dTotalWidth = FSideWaist.X + ((iPleats + 1) * dPleatWidth)
        dpP0.X = 0
        dpP0.Y = dp
        dpP1.X = 0
        dpP1.Y = 0
        ' The four sides run from waist Y = dp down to Y = 0: centre edge, waist and far edge as
        ' plain lines, and the bottom as a hemline.
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dp
        dpP1.X = dTotalWidth
        dpP1.Y = dp
        AddLineBP(dpP0, dpP1)
        dpP0.X = dTotalWidth
        dpP0.Y = dp
        dpP1.X = dTotalWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dTotalWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call DrawHemline(dpP0, dpP1)

        ' Half a pleat leg sits just inside each short edge, e.g. at X = 1 and X = 14 for width 2
        ' and total 15.
        dpP0.X = udtSetting.PleatWidth / 2
        dpP0.Y = 0
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = dp
        Call DrawDartLeg(dpP0, dpP1)

        'draw last one separately
        dpP0.X = dTotalWidth - udtSetting.PleatWidth / 2
        dpP0.Y = dp
        dpP1.X = dTotalWidth - udtSetting.PleatWidth / 2
        dpP1.Y = 0
        Call DrawDartLeg(dpP0, dpP1)

        ' Inner pleats are spaced evenly at total / (iPleats + 1); 15 / 4 gives centres at 3.75,
        ' 7.5 and 11.25.
        startPoint.X = dTotalWidth / (iPleats + 1)
        startPoint.Y = dp

        ' dPleatDist starts at 0 because VB initialises local Doubles, and it advances by one
        ' spacing per pleat. Each pass draws a centre line and legs half a PleatWidth either side;
        ' with NumPleats 4 the loop runs no times.
        For i = 1 To iPleats
            dpP0.X = startPoint.X + dPleatDist
            dpP0.Y = dp
            dpP1.X = startPoint.X + dPleatDist
            dpP1.Y = 0
            Call DrawPleatCenter(dpP0, dpP1)

            dpP0.X = startPoint.X - udtSetting.PleatWidth / 2 + dPleatDist
            dpP0.Y = dp
            dpP1.X = startPoint.X - udtSetting.PleatWidth / 2 + dPleatDist
            dpP1.Y = 0
            Call DrawDartLeg(dpP0, dpP1)

            dpP0.X = startPoint.X + udtSetting.PleatWidth / 2 + dPleatDist
            dpP0.Y = dp
            dpP1.X = startPoint.X + udtSetting.PleatWidth / 2 + dPleatDist
            dpP1.Y = 0
            Call DrawDartLeg(dpP0, dpP1)

            dPleatDist = dPleatDist + (dTotalWidth / (iPleats + 1))
        Next i


        ' Seam outline is drawn by hand: SeamAll outside the sides and waist, and HemWidth below
        ' the hem at Y = 0.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = dp + udtSetting.SeamAll
            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)
            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = dp + udtSetting.SeamAll
            dpP1.X = dTotalWidth + udtSetting.SeamAll
            dpP1.Y = dp + udtSetting.SeamAll
            AddLineBP(dpP0, dpP1)
            dpP0.X = dTotalWidth + udtSetting.SeamAll
            dpP0.Y = dp + udtSetting.SeamAll
            dpP1.X = dTotalWidth + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)
            dpP0.X = dTotalWidth + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = 10
        dpP0.Y = dp - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
        ' The cutting note goes 0.375 below the style text.
        dpP0.Y = dpP0.Y - 0.375
        gsPieceName = "Cut 4 or Cut 2 on Fold"
        Call DrawTextToAngle(dpP0, 0)

    End Sub


    Friend Sub WaistLengthSkirtFlaredGoredFront()
        ' Exceptions anywhere here, including in the back routine called at the end, are reported
        ' under this method's name.
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The side seam and the gore seam are built from the front side waist position.
            FSideWaist.X = -gdFStWaistLen
            BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)
            FinLength = udtSetting.FinLength
            CfWaistPt.X = 0
            CfWaistPt.Y = FinLength
            CfHem.X = 0
            CfHem.Y = -udtSetting.CfExtension

            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X
            FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' FWaistStyle above 1 places the gore point DartPtHorz along the waist line from
            ' centre front; otherwise it sits at X = -DartPtHorz on the waist. Both gore edges
            ' start at one shared point.
            If udtStyle.FWaistStyle > 1 Then
                Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                WaistLeftDart.X = WaistRightDart.X
                WaistLeftDart.Y = WaistRightDart.Y
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                WaistLeftDart.X = -udtSetting.DartPtHorz
                WaistLeftDart.Y = CfWaistPt.Y
            End If
            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y

            ' Each edge of a gore seam gets half the flare: HemFlare 4 turns 2 into an angle for
            ' the front edge and 2 for the side-front edge, so the seam opens by the full
            ' HemFlare.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, CDbl(udtSetting.HemFlare / 2))
            AddLineBP(CfWaistPt, WaistRightDart)
            FilledCircleMarking(WaistRightDart)

            ' FlareDepth 0 rotates from the waist; otherwise the seam drops straight for
            ' FlareDepth and rotates from there, giving a fitted yoke above the flare.
            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                ' The front panel's gore edge swings by -dAngle from a vertical drop at the gore
                ' X.
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem)
            End If

            dpP0.X = CfHem.X + -0.25
            dpP0.Y = CfHem.Y
            ' Front panel hem runs from centre front, bulged 0.25 outward, to the rotated gore
            ' hem; its arc starts the gdFHemline total.
            Call DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            ' Layer 7 holds the side front: its waist from the gore point to the side, a rectangle
            ' notch at the side waist and a circle notch at the gore point.
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(WaistLeftDart, FSideWaist)
            FilledRectangleMarking(FSideWaist)
            FilledCircleMarking(WaistLeftDart)

            ' Despite the name, SideFrontHip is a hem-level point under the gore point, serving as
            ' the unrotated target for the side front's gore edge.
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                ' The side front's gore edge rotates by +dAngle, opposite to the front panel's
                ' edge, so the two edges spread apart.
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistLeftDart, SideFrontHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)
            End If

            ' The side seam swings by -dAngle; with FlareDepth set it pivots at CenterPivot's
            ' depth so both seams break at one level.
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHip)
                LinePt(FSidePivot, FSideHip, LegLength, -dAngle, FSideHem)
                ' With no flare depth, the side hem is re-placed FinLength from the side waist
                ' along the rotated seam.
                Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            Else
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            End If

            ' Side front hem curve uses the hem point under the gore seam as its control, and its
            ' arc plus gdFHemlineExt completes gdFHemline.
            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP0, SideFrontHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SideFrontHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then Call DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSideHip, FCenterHem, SideFrontHem, FSideHem)
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Front"
            Call DrawText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Side Front"
            Call DrawText(dpP0, 109)

            ' Side front offset scales with flare: HemFlare 2 moves piece 109 by -5.
            dpP0.X = -(2.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)

            ' The back reuses FinLength and BSideWaist.X set above.
            WaistLengthSkirtFlaredGoredBack()

        Catch ex As Exception
            Const ThisMethod As String = "WaistLengthSkirtFlaredGoredFront"
            GeneralError(ThisMethod, ex)
        End Try
    End Sub

    Friend Sub WaistLengthSkirtFlaredGoredBack()
        ' Mirrors the four-gore front on layer 2, with the gore point BTorsoDartPosition from
        ' centre back and the rotation signs reversed.
        GetLayer(iLayerNum, colLayerColor, 2)
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        ' The HemlineSweep 3 value is computed here, but the rotation below overwrites BSideHem.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = CbHem.Y

        SkirtBackSeams(CbWaistPt, CbHem)
        ' BWaistStyle above 1 locates the gore point along the back waist; otherwise it is at X =
        ' -(gdBodyWidth - BTorsoDartPosition). Both dart points are the same point.
        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        ' The angle is recomputed from the back gore line with half of HemFlare, as on the front.
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, CDbl(udtSetting.HemFlare / 2))
        AddLineBP(CbWaistPt, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)
        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            ' The back panel's gore edge turns by +dAngle, the mirror of the front panel's
            ' -dAngle.
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        ' gdHemLength holds the back panel arc until the side back arc is added to it.
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        ' Layer 8 holds the side back; its gore edge turns by -dAngle, away from the back panel's
        ' edge.
        GetLayer(iLayerNum, colLayerColor, 8)
        SideBackHem.X = WaistRightDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, SideBackHem)
            LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistRightDart, SideBackHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)
        End If

        ' The back side seam turns by +dAngle, pivoting at CenterPivot's depth when FlareDepth is
        ' set.
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHip)
            LinePt(BSidePivot, BSideHip, LegLength, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.FinLength, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If

        ' Side back hem control point sits 3 toward the front from the gore hem and 0.25 below it.
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y + -0.25
        Call DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
        ' The back hem total is the side back arc plus the back panel arc plus gdBHemlineExt.
        gdBHemline = LENGTHOFARC(BSideHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then Call DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
        End If


        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 113)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)
        ' Side back moves by -6 times HemFlare and back by -9 times, e.g. -12 and -18 for HemFlare
        ' 2.
        dpP0.X = -6 * udtSetting.HemFlare
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = -9 * udtSetting.HemFlare
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Three front pieces: front from centre front to the first gore, a centre front panel between
    ''' the two gores, and a side front to the side seam.
    ''' </summary>
    Friend Sub WaistLengthSkirtFlaredTenGoredFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            FSideWaist.X = -gdFStWaistLen
            BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)
            FinLength = udtSetting.FinLength
            CfWaistPt.X = 0
            CfWaistPt.Y = FinLength
            CfHem.X = 0
            CfHem.Y = -udtSetting.CfExtension

            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X
            FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = CfHem.Y

            ' The second gore point is midway between the first gore and the side. Side waist at
            ' -8 and DartPtHorz 3 leave 5 of waist, so WaistLeftDart lies 2.5 from the side at X =
            ' -5.5 in both branches.
            If udtStyle.FWaistStyle > 1 Then
                Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = (LegLength - udtSetting.DartPtHorz) / 2
                Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = LegLength - udtSetting.DartPtHorz
                WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
                WaistLeftDart.Y = CfWaistPt.Y

            End If
            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = WaistLeftDart.X
            FPanelHem.Y = CfHem.Y
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Half of HemFlare per seam edge, as in the four-gore skirt; every edge of every panel
            ' turns away from its neighbour.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, CDbl(udtSetting.HemFlare / 2))
            AddLineBP(CfWaistPt, WaistRightDart)

            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem)
            End If

            dpP0.X = CfHem.X + -0.25
            dpP0.Y = CfHem.Y
            Call DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            GetLayer(iLayerNum, colLayerColor, 7)
            ' Layer 7 is the centre front panel: its inner edge turns +dAngle and its outer edge
            ' -dAngle, widening the panel at the hem.
            AddLineBP(WaistLeftDart, WaistRightDart)
            SideFrontHip.X = WaistRightDart.X
            SideFrontHip.Y = CfHem.Y
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, SideFrontHip)
                LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistRightDart, SideFrontHem)
            Else
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)
            End If
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                ' With FlareDepth set, the outer gore edge pivots at CenterPivot's Y rather than
                ' FlareDepth below its own waist point.
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            End If

            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            ' The panel hem curves from its outer hem through the point under the inner gore to
            ' the inner hem, and its arc is added to gdFHemline.
            Call DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
            gdFHemline = gdFHemline + LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)

            ' Layer 5 is the side front: its gore edge turns +dAngle and its side seam -dAngle.
            GetLayer(iLayerNum, colLayerColor, 5)
            AddLineBP(WaistLeftDart, FSideWaist)
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y
            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(WaistLeftDart, SidePanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanelHem)
                AddLineBP(FSidePivot, SidePanelHem)
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            Else
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            End If
            dpP0.X = WaistLeftDart.X
            dpP0.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP0, SidePanelHem)
            ' The third arc plus gdFHemlineExt completes the front hem total across all three
            ' pieces.
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SidePanelHem) + gdFHemlineExt

            If udtSetting.SeamAll > 0 Then
                Call DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanelHem)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
                Call AddSeams(109, colLSFront, True)
                Call AddSeams(110, colLSSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            Call DrawText(dpP0, 108)

            dpP0.X = WaistLeftDart.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Center Front"
            Call DrawText(dpP0, 109)

            dpP0.X = FSideHip.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Side Front"
            Call DrawText(dpP0, 110)

            ' Centre front moves by -2.5 times HemFlare and side front by -4.5 times, e.g. -5 and
            ' -9 for HemFlare 2.
            dpP0.X = -(2.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            Call SeparatePieces(109, dpP0)
            dpP0.X = -(4.5 * udtSetting.HemFlare)
            dpP0.Y = 0
            Call SeparatePieces(110, dpP0)

            WaistLengthSkirtFlaredTenGoredBack()

        Catch ex As Exception
            Const ThisMethod As String = "WaistLengthSkirtFlaredTenGoredFront"
            GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The back runs only after the ten-gore front, which sets FinLength, BSideWaist.X and
    ''' CfWaistPt that are read here.
    ''' </summary>
    Friend Sub WaistLengthSkirtFlaredTenGoredBack()
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = CbHem.Y
        BSideHem.X = BSideWaist.X
        BSideHem.Y = CbHem.Y
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y

        ' The HemlineSweep 3 taper applies to the starting side hem before the rotation below
        ' replaces it.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        ' The second back gore is midway between the first gore and the side. With gdBodyWidth 20,
        ' side waist at -12 and position 3, the 8 of waist less 3 leaves 5, so WaistRightDart is
        ' at -12 - 2.5 = -14.5.
        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y

            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            ' The Y comes from CfWaistPt, which the front set to the same FinLength as the back
            ' waist.
            WaistRightDart.Y = CfWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y

        ' Layer 2 is the back piece from centre back to the first gore; its gore edge turns
        ' +dAngle, the mirror of the front.
        GetLayer(iLayerNum, colLayerColor, 2)
        SkirtBackSeams(CbWaistPt, CbHem)

        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, CDbl(udtSetting.HemFlare / 2))
        AddLineBP(CbWaistPt, WaistLeftDart)

        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        ' Layer 8 is the centre back panel between the two gores; the edge at WaistLeftDart turns
        ' -dAngle and the one at WaistRightDart turns +dAngle.
        GetLayer(iLayerNum, colLayerColor, 8)
        SideBackHem.X = WaistLeftDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, WaistLeftDart)


        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, SideBackHem)
            LinePt(WaistLeftDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistLeftDart, SideBackHem)
        Else
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistLeftDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        End If
        ' Panel hem control point is 1 toward centre back and 0.25 below the panel's outer hem.
        dpP1.X = BPanelHem.X - 1
        dpP1.Y = BPanelHem.Y - 0.25
        Call DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)
        ' gdBHemline restarts here from the centre back panel arc plus the back arc and
        ' gdBHemlineExt, then gains the side back arc below.
        gdBHemline = LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        ' Layer 6 is the side back: its gore edge turns -dAngle and its side seam +dAngle.
        GetLayer(iLayerNum, colLayerColor, 6)
        SidePanelHem.X = WaistRightDart.X
        SidePanelHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, SidePanelHem)
            LinePt(WaistRightDart, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(WaistRightDart, SidePanelHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SidePanelHem)
            LinePt(BSidePivot, SidePanelHem, LegLength, -dAngle, SidePanelHem)
            AddLineBP(BSidePivot, SidePanelHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If
        ' Side back hem control is 3 toward centre back and 0.25 below the side hem.
        dpP1.X = BSideHem.X - 3
        dpP1.Y = BSideHem.Y - 0.25

        Call DrawHemlineCurve(BSideHem, dpP1, SidePanelHem)
        gdBHemline = gdBHemline + LENGTHOFARC(BSideHem, dpP1, SidePanelHem)
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, SidePanelHem)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        Call DrawText(dpP0, 113)

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 114)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' Pieces 114, 113 and 112 move by -6, -8 and -10 times HemFlare, e.g. -12, -16 and -20 for
        ' HemFlare 2.
        dpP0.X = -6 * udtSetting.HemFlare
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)
        dpP0.X = -8 * udtSetting.HemFlare
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = -10 * udtSetting.HemFlare
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Same three-piece split as the ten-gore flared front, but without flare rotation and without
    ''' an error handler.
    ''' </summary>
    Friend Sub WaistLengthSkirtTenGoredFront()
        FSideWaist.X = -gdFStWaistLen
        BSideWaist.X = -(gdBodyWidth - gdBStWaistLen)
        FinLength = udtSetting.FinLength
        CfWaistPt.X = 0
        CfWaistPt.Y = FinLength
        CfHem.X = 0
        CfHem.Y = -udtSetting.CfExtension

        FSideWaist.Y = CfWaistPt.Y
        FSideHip.X = FSideWaist.X
        FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
        If udtStyle.HemlineSweep = 3 Then
            FSideHem.X = FSideHip.X + 1
        Else
            FSideHem.X = FSideHip.X
        End If

        FSideHem.Y = CfHem.Y

        ' Gore points are placed as in the flared ten-gore: one DartPtHorz from centre front and
        ' one midway between it and the side waist.
        If udtStyle.FWaistStyle > 1 Then
            Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = (LegLength - udtSetting.DartPtHorz) / 2
            Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
        Else
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = LegLength - udtSetting.DartPtHorz
            WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
            WaistLeftDart.Y = CfWaistPt.Y

        End If
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y
        FPanelHem.X = WaistLeftDart.X
        FPanelHem.Y = CfHem.Y

        GetLayer(iLayerNum, colLayerColor, 1)
        SkirtFrontSeams(CfWaistPt, CfHem)

        ' The waist segment of piece 108 runs from centre front to the first gore point.
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        AddLineBP(dpP0, WaistRightDart)

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        Call DrawText(dpP0, 108)

        ' Layers 7 and 5 take the centre front panel and the side front, each drawn here only as
        ' its waist segment plus, for the side front, the side seam.
        GetLayer(iLayerNum, colLayerColor, 7)
        AddLineBP(WaistRightDart, WaistLeftDart)

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Center Front"
        Call DrawText(dpP0, 109)

        GetLayer(iLayerNum, colLayerColor, 5)
        AddLineBP(WaistLeftDart, FSideWaist)
        If udtStyle.SsBoxPleat Then
            AddLineBP(FSideWaist, FSideHip)
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)
        End If

        dpP0.X = FSideWaist.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        Call DrawText(dpP0, 110)

        ' Lines below the waist between centre front and side are not drawn here; the hem points
        ' and every gore waist point are passed on to this call.
        Call SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
        If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront)

        ' Offsets are fixed, -6 for the centre front panel and -9 for the side front, since there
        ' is no flare width to scale by.
        dpP0.X = -6
        dpP0.Y = 0
        Call SeparatePieces(109, dpP0)
        dpP0.X = -9
        dpP0.Y = 0
        Call SeparatePieces(110, dpP0)

        ' The back reads FinLength, BSideWaist.X and CfWaistPt set above.
        WaistLengthSkirtTenGoredBack()
    End Sub

    Friend Sub WaistLengthSkirtTenGoredBack()
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = -udtSetting.CbExtension

        BSideWaist.Y = CbWaistPt.Y
        BSideHip.X = BSideWaist.X
        BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
        BCenterHem.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BCenterHem.Y = FinLength
        BSideHem.X = BSideWaist.X
        BSideHem.Y = FinLength
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        WaistLeftDart.Y = CbWaistPt.Y
        ' The taper replaces the temporary hem values, and BSideHem.Y then takes the back hem
        ' level.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = CbHem.Y

        ' Back gore points mirror the front: one BTorsoDartPosition from centre back and one
        ' midway between it and the side waist.
        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y

            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CfWaistPt.Y
        End If
        ' Hem points drop straight from the gore points, with no rotation in this style.
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y

        GetLayer(iLayerNum, colLayerColor, 2)
        SkirtBackSeams(CbWaistPt, CbHem)

        ' Back piece 112 gets its waist from centre back to the first gore point on layer 2;
        ' layers 8 and 6 take the centre back panel and the side back.
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, WaistLeftDart)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(WaistRightDart, WaistLeftDart)
        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        Call DrawText(dpP0, 113)

        GetLayer(iLayerNum, colLayerColor, 6)
        AddLineBP(WaistRightDart, BSideWaist)
        ' With a side box pleat, the side seam stops at the hip and the pleat routine covers the
        ' side from waist to hem.
        If udtStyle.SsBoxPleat Then
            AddLineBP(BSideWaist, BSideHip)
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)
        End If
        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 114)
        ' As on the front, the seams below the waist are left to this call, which receives the hem
        ' points and the gore points.
        Call SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack)
            Call AddSeams(113, colLSBack)
            Call AddSeams(114, colLSSBack)
        End If

        ' Fixed offsets of -13, -18 and -21 place the side back, centre back and back pieces
        ' apart.
        dpP0.X = -13
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)
        dpP0.X = -18
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)
        dpP0.X = -21
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub


End Module
