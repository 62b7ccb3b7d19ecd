' Drafts toddler pant pattern pieces on the active CAD drawing: a yoke-jeans front, back and yoke,
' a darted-culottes front and back, and a slacks front and back. Each routine first reloads the
' shared module-level points through GetPantDimensions or GetCulottePantDimensions, then builds
' the outline with AddLineBP/AddArcBP and stores measured lengths in the gd* globals. It adds seam
' allowances when SeamAll > 0 and labels the piece; back pieces are then moved aside with
' SeparatePieces. Some state crosses routines: ToddlerYokeJeansBack computes BackYokePt and
' YokeSideWaist before calling ToddlerJeansYoke, and the culottes back reads gdFSideseamLength,
' which only the culottes front sets. The front routines catch exceptions and report them through
' GeneralError, while the back and yoke routines let them reach the caller.
Option Strict Off
Option Explicit On
Module modToddlerStyles

    ''' <summary>
    ''' These module fields are shared by every routine below. Most are passed to the dimension call
    ''' at the start of each routine and filled there, so their values from a previous routine do
    ''' not carry over unless a routine skips that call.
    ''' </summary>
    Dim CrotchPt As modStructures.Point2d
    Dim CenterHem As modStructures.Point2d
    Dim FSideHem As modStructures.Point2d
    Dim BSideHem As modStructures.Point2d
    ''' <summary>
    ''' Culottes only: the straight distance from the provisional hem point up to the crotch point,
    ''' used to slide the hem so the inseam equals PantsFinLength.
    ''' </summary>
    Dim InseamDiff As Double
    Dim InseamAtKnee As modStructures.Point2d
    Dim SsAtKnee As modStructures.Point2d
    ''' <summary>
    ''' Side end of the back yoke seam, set in ToddlerYokeJeansBack at BackYokePt's height and
    ''' reused unchanged by ToddlerJeansYoke.
    ''' </summary>
    Dim YokeSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Point one third of the way from CbWaistPt to BMidHip; it splits centre back between the yoke
    ''' and the back leg.
    ''' </summary>
    Dim BackYokePt As modStructures.Point2d
    Dim FMidCrotch As modStructures.Point2d
    Dim BMidCrotch As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim BCrotchPt As modStructures.Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim Crotch As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim LDart1 As modStructures.Point2d
    Dim DartPt1 As modStructures.Point2d
    Dim RDart1 As modStructures.Point2d

    ''' <summary>
    ''' Scratch points reused for arc midpoints, grainline ends and label positions; each step
    ''' reassigns the coordinates it needs.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim Ss As modStructures.Point2d
    Dim Inseam As modStructures.Point2d
    ''' <summary>
    ''' Scratch length reused for unrelated measures (centre-back length, crotch-arc length,
    ''' rotation radius) within one routine.
    ''' </summary>
    Dim LegLength As Double
    Dim FMidHip As modStructures.Point2d
    Dim BMidHip As modStructures.Point2d
    Dim FCrotchPt As modStructures.Point2d
    ''' <summary>
    ''' Flare rotation angle derived from udtSetting.PantFlare in the culottes routines; the front
    ''' rotates by its negative and the back by its positive value.
    ''' </summary>
    Dim DartAngle As Double
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d

    Friend Sub ToddlerYokeJeans()
        Try
            ' Layer and colour are set first so every entity drawn below, and the seams added from
            ' that layer, belong to the front piece.
            gActiveCAD.SetLayer(-1, nLFRONT)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                          FMidHip, BMidHip, FSideHip, BSideHip,
                          FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                          FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Ss and Inseam are the side-seam and inseam hem ends; the knee points are derived
            ' from them, so these two calls must stay in this order.
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Slim fit moves the hip point directly under the side waist, so the side line above
            ' the hip becomes vertical.
            If udtStyle.WaistFit = eID.nSLIMLWC Then FSideHip.X = FSideWaist.X
            ' Notched waist styles draw a casing in place of the plain waistline; the waist length
            ' is measured after the Select, whichever branch runs.
            Select Case udtStyle.LWaist  ' SET Waistband In Assign Measurements
                Case nNOTCHED,
                 nNOTCH_JEANS_WC
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, CfWaistPt)
            End Select
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            ' Only the normal fit curves the side seam, through a point 0.25 above the hip at the
            ' hip's X; every other fit uses a straight line.
            Select Case udtStyle.WaistFit
                Case eID.nNORMAL
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            ' The side line continues 1 + HipShape below the hip, e.g. HipShape 0.5 gives 1.5.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)

            ' The knee line is drawn only when the finished length reaches past the knee, e.g.
            ' KneeDepth 12 and crotch depth 7 need PantsFinLength above 5; otherwise gdFKneeWidth
            ' is left unchanged.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The grainline sits FGrain to the right of the side hip and runs from hip level down
            ' to 2 above the side-seam hem end.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)

            ' Front crotch length is the straight centre-front part plus the curved crotch arc
            ' measured just above.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt,
                FCrotchPt, FGrain, FHem, Ss, Inseam)

            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            If udtStyle.LClosure = nFLYFRONT Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' Seams are added after the whole outline is on the layer so that every edge gets an
            ' allowance.
            If udtSetting.SeamAll > 0 Then AddSeams(nLFRONT, colLFront, True)
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, nLFRONT)

        Catch ex As Exception
            Dim st = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the back leg below the yoke and must run before ToddlerJeansYoke, which it calls at
    ''' the end, because it sets BackYokePt and YokeSideWaist.
    ''' </summary>
    Friend Sub ToddlerYokeJeansBack()

        gActiveCAD.SetLayer(-1, nLBACK)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                          FMidHip, BMidHip, FSideHip, BSideHip,
                          FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                          FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        If udtStyle.WaistFit = eID.nSLIMLWC Then
            BSideHip.X = BSideWaist.X
        End If
        ' LegLength briefly holds the full centre-back length; e.g. 6 puts BackYokePt 2 below the
        ' waist.
        LegLength = LINELENGTH(CbWaistPt, BMidHip)
        Locate(CbWaistPt, BMidHip, LegLength / 3, BackYokePt)

        ' For normal fit the yoke side point is first placed 1.5 along the curved side seam, then
        ' its Y is forced to the yoke height so the yoke seam is level with BackYokePt; other fits
        ' take it straight above the hip.
        Select Case udtStyle.WaistFit
            Case eID.nNORMAL
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)
                YokeSideWaist.Y = BackYokePt.Y
                AddArcBP(BSideHip, dpP1, YokeSideWaist)
            Case Else
                YokeSideWaist.X = BSideHip.X
                YokeSideWaist.Y = BackYokePt.Y
                AddLineBP(BSideHip, YokeSideWaist)
        End Select
        AddLineBP(BackYokePt, YokeSideWaist)

        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)
        ' The back grainline lies BGrain to the left of the side hip, mirroring the front's offset
        ' to the right.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' Centre back is drawn only from the hip to the yoke point; the part above belongs to the
        ' yoke piece.
        AddLineBP(BMidHip, BackYokePt)

        ' The crotch length still uses the full waist-to-hip centre back, so it includes the part
        ' that lies on the yoke.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt,
                BCrotchPt, BGrain, BHem, Ss, Inseam)

        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(nLBACK, colLBack, True)
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BackYokePt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, nLBACK)

        ' The back layer is shifted by the front's hip X; the yoke is then drawn from the
        ' unshifted module points on its own layer.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(nLBACK, dpP0)
        ToddlerJeansYoke()
    End Sub

    ''' <summary>
    ''' Reloads the base dimensions but not BackYokePt or YokeSideWaist, so it depends on
    ''' ToddlerYokeJeansBack having just set them.
    ''' </summary>
    Friend Sub ToddlerJeansYoke()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                        FMidHip, BMidHip, FSideHip, BSideHip,
                        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                        FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' new layer for only Jeans Yoke
        gActiveCAD.SetLayer(-1, nYOKE)
        gActiveCAD.SetColor(-1, colYBack)
        ' The same slim-fit adjustment as the back leg is repeated because GetPantDimensions has
        ' just restored BSideHip.
        If udtStyle.WaistFit = eID.nSLIMLWC Then
            BSideHip.X = BSideWaist.X
        End If
        AddLineBP(CbWaistPt, BackYokePt)
        Select Case udtStyle.LWaist
            Case nNOTCHED,
             nNOTCH_JEANS_WC
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, CbWaistPt)
        End Select
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        ' The yoke side is a straight line from the side waist down to the yoke seam end, even
        ' when the back leg's side is curved.
        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(nYOKE, colYBack, True)
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 0.25
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, nYOKE)

        ' The yoke is offset by the front hip X and raised 3 so it clears the back piece.
        dpP0.X = FSideHip.X
        dpP0.Y = 3
        SeparatePieces(nYOKE, dpP0)
    End Sub

    Friend Sub ToddlerDartedCulottes()
        Try

            gActiveCAD.SetLayer(-1, nLFRONT)
            gActiveCAD.SetColor(-1, colLFront)

            GetCulottePantDimensions(CfWaistPt, CbWaistPt,
                               FSideWaist, BSideWaist,
                               FSideHip, BSideHip,
                                CrotchPt, BCrotchPt,
                               FWaist, BWaist,
                               FGrain, BGrain, FHem, BHem,
                               FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' DartPt1 serves as the pivot about which the side waist is swung to add flare; the
            ' back routine uses the same point.
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            ' The centre hem starts directly under the crotch point at y = 0 and is moved up to
            ' the finished length further down.
            CenterHem.X = CrotchPt.X
            CenterHem.Y = 0
            FMidHip.X = udtSetting.FCrotchWidth
            ' The crotch curve's upper end lies halfway down the eased crotch depth, adjusted by
            ' FCrotchHeight, e.g. waist Y 20, depth 8, height 0.5 gives 16.5.
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight
            ' The front waist length is taken from FWaist rather than measured from the drawn
            ' line.
            gdFWaistLength = FWaist
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = 0
            ' The flare angle is derived from PantFlare against a vertical reference line from
            ' waist height down to y = 0.
            DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)
            InseamDiff = LINELENGTH(CenterHem, CrotchPt)
            ' The hem point moves toward the crotch by InseamDiff − PantsFinLength, leaving
            ' exactly PantsFinLength of inseam, e.g. 14 and 10 move it 4.
            Locate(CenterHem, CrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            ' Rotating about DartPt1 at the same radius swings the side waist outward by the flare
            ' angle; the waistline is drawn afterwards so it ends at the moved point.
            LinePt(DartPt1, FSideWaist, LegLength, -DartAngle, FSideWaist)
            AddLineBP(CfWaistPt, FSideWaist)
            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' The side hem starts directly below the rotated side waist at hem height and is
            ' rotated by the same angle about the side waist, flaring the leg.
            LinePt(FSideWaist, dpP0, LegLength, -DartAngle, FSideHem)
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            ' Sum of both side-seam segments; ToddlerDartedCulottesBack reads this value to size
            ' its side seam, so the front must be drafted first.
            gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) +
                    LINELENGTH(FSideWaist, FSideHip)
            FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            ' The crotch curve bends through a point 0.25 below FMidHip.
            AddArcBP(FMidHip, dpP1, CrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, CrotchPt)
            Select Case udtStyle.LClosure
                Case nFLYFRONT
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            AddLineBP(CenterHem, CrotchPt)
            dpP1.X = CenterHem.X - 1
            dpP1.Y = CenterHem.Y
            ' The hem curve bows through a point 1 to the left of the centre hem.
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            ' Knee width is built from settings rather than a knee helper: centred on FSideHip.X +
            ' FGrain, width FHem + 2 × KneeCir.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            If udtStyle.LClosure = nFLYFRONT Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            ' The flared hemline is drawn only together with seam allowances.
            If udtSetting.SeamAll > 0 Then
                DrawPantFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
                AddSeams(nLFRONT, colLFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, nLFRONT)

        Catch ex As Exception
            Dim st = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reuses the front dart point as its rotation pivot and the front side-seam length, so
    ''' ToddlerDartedCulottes must run earlier.
    ''' </summary>
    Friend Sub ToddlerDartedCulottesBack()

        gActiveCAD.SetLayer(-1, nLBACK)
        gActiveCAD.SetColor(-1, colLBack)

        GetCulottePantDimensions(CfWaistPt, CbWaistPt,
                           FSideWaist, BSideWaist,
                               FSideHip, BSideHip,
                                CrotchPt, BCrotchPt,
                          FWaist, BWaist,
                               FGrain, BGrain, FHem, BHem,
                               FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - Crotch / 2 + udtSetting.BCrotchHeight
        gdBWaistLength = BWaist

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 0
        DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        ' The back centre hem starts BCrotchExt to the left of centre back.
        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)

        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

        LegLength = LINELENGTH(BSideWaist, DartPt1)
        ' The positive angle mirrors the front's rotation so the back flares to the opposite side.
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, BSideWaist)

        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        LinePt(BSideWaist, dpP0, LegLength, DartAngle, BSideHem)

        ' The side waist is re-placed along the hem-to-waist line at gdFSideseamLength, so the
        ' back side seam's straight length matches the front's two-segment length.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(CbWaistPt, BSideWaist)
        RectangleMarking(BSideHip)

        AddLineBP(CenterHem, BCrotchPt)
        ' The back hem curve bows through a point 0.25 to the right of the centre hem.
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)
        AddLineBP(BMidHip, CbWaistPt)
        LegLength = LINELENGTH(BMidHip, CbWaistPt)

        dpP1.X = BMidHip.X
        dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)

        ' Back crotch length is the crotch arc plus the straight centre-back line measured earlier
        ' into LegLength.
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The knee line is centred on BSideHip.X − BGrain, mirroring the front's offset.
            dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then
            DrawPantFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(nLBACK, colLBack, True)
        End If

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, nLBACK)

        ' The separation offset grows with flare, e.g. PantFlare 2 moves the back to X = −9.
        dpP0.X = -4.5 * udtSetting.PantFlare
        dpP0.Y = 0
        SeparatePieces(nLBACK, dpP0)
    End Sub

    ''' <summary>
    ''' Dimensions are loaded before the layer is set; the drawing calls that follow still come
    ''' after SetLayer.
    ''' </summary>
    Friend Sub ToddlerSlacksFront()

        Try

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                              FMidHip, BMidHip, FSideHip, BSideHip,
                              FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                              FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            gActiveCAD.SetLayer(-1, nLFRONT)
            gActiveCAD.SetColor(-1, colLFront)
            Dim SideHipArc As New modStructures.Point2d
            SideHipArc.X = FSideHip.X
            SideHipArc.Y = FSideHip.Y + 0.25

            ' Only the plain-waist branch records gdFWaistLength; this routine leaves it unchanged
            ' when a casing is drawn.
            Select Case udtStyle.LWaist  ' SET Waistband In Assign Measurements
                Case nNOTCHED,
                 nNOTCH_JEANS_WC
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' Unlike the yoke jeans, every fit except slim gets the curved side seam, and FSideHip
            ' is not moved for slim fit.
            Select Case udtStyle.WaistFit
                Case eID.nSLIMLWC
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, SideHipArc, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            ' ADD CROTCHLENGTH
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt,
                FCrotchPt, FGrain, FHem, Ss, Inseam)
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtSetting.SeamAll > 0 Then AddSeams(nLFRONT, colLFront, True)
            dpP0.X = FSideHip.X / 2
            ' The label sits below the front dart length plus 1.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, nLFRONT)

        Catch ex As Exception
            Dim st = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same draft as the slacks front mirrored for the back, but without exception handling.
    ''' </summary>
    Friend Sub ToddlerSlacksBack()

        gActiveCAD.SetLayer(-1, nLBACK)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                          FMidHip, BMidHip, FSideHip, BSideHip,
                          FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                          FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Dim SideHipArc As New modStructures.Point2d
        SideHipArc.X = BSideHip.X
        SideHipArc.Y = BSideHip.Y + 0.25

        ' Only the plain-waist branch records gdBWaistLength; this routine leaves it unchanged
        ' when a casing is drawn.
        Select Case udtStyle.LWaist
            Case nNOTCHED,
             nNOTCH_JEANS_WC
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        Select Case udtStyle.WaistFit
            Case eID.nSLIMLWC
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, SideHipArc, BSideHip)
        End Select
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt,
                BCrotchPt, BGrain, BHem, Ss, Inseam)
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(nLBACK, colLBack, True)
        ' The label X is placed from gdBodyWidth, e.g. a width of 10 gives −8.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, nLBACK)

        ' The back is moved horizontally by the front hip X to clear the front piece.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(nLBACK, dpP0)

    End Sub
End Module
