''' <summary>
''' Draws the leg openings, crotch seams and centre-front and centre-back edges of leotard front and
''' back pattern panels into the active CAD drawing. The curve shapes depend on the numeric leg
''' style (1 to 4, plus Straight Argyle as 5), the body side, the garment type and whether a
''' one-piece crotch panel is used. The front and back panel routines compute a shared crotch depth
''' and hip depth from the measurements, then plot arcs and lines with the geometry helpers. They
''' record leg-edge lengths in gdFLegLength and gdBLegLength, and hand off to separate-crotch
''' variants when no crotch panel is set. Points and lengths are kept in module fields that persist
''' between calls, so later routines read what earlier ones left behind: CrotchPanel reads FInseamPt
''' from the last front routine and BCrotchLength and Crotch from the back routine that calls it.
''' The matching front routine therefore has to run before the back routine whenever a crotch panel
''' is drawn.
''' </summary>
Module modLeotardLegStyles
    ''' <summary>
    ''' Holds the Boolean result of gActiveCAD.Last(glEHandle0) after a centre line is drawn;
    ''' SetMirrorLineXData tags glEHandle0 only when this is True.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Status slot that FindArcInt fills alongside the two intersection points Int1 and Int2.
    ''' </summary>
    Dim lReturnVal As Long
    ''' <summary>
    ''' Int1 is the leg-curve split point in the princess routines, where both dart legs and the
    ''' divided leg arcs meet. It comes from FindArcInt, or from a direct assignment below the dart
    ''' point; Int2 receives FindArcInt's second result.
    ''' </summary>
    Dim Int1 As Point2d
    Dim Int2 As Point2d

    ''' <summary>
    ''' Inseam, Ss, CrotchInt, MidHip and MidCrotch are construction points of the Straight Argyle
    ''' style. MidHip is also read by the closing centre-front line of the front routines for style
    ''' 5, so an argyle branch must have set it first.
    ''' </summary>
    Dim Inseam As Point2d
    ''' <summary>
    ''' Front inseam end of the crotch line. CrotchPanel starts its front edges from the value the
    ''' most recent front routine left here.
    ''' </summary>
    Dim FInseamPt As Point2d
    ''' <summary>
    ''' Back inseam end of the crotch line. CrotchPanel overwrites it with the panel's own back
    ''' inseam point.
    ''' </summary>
    Dim BInseamPt As Point2d
    Dim Ss As Point2d
    ''' <summary>
    ''' Middle points of the short crotch arcs, 0.25 off the crotch point toward or away from the
    ''' inseam.
    ''' </summary>
    Dim FMidCrotchPt As Point2d
    Dim BMidCrotchPt As Point2d
    Dim CrotchInt As Point2d
    Dim MidHip As Point2d
    Dim MidCrotch As Point2d

    ''' <summary>
    ''' Scratch points rebuilt before nearly each arc, line or length call. The arc helpers take a
    ''' start point, a middle point and an end point in that order, so the same three values passed
    ''' to AddArcBP and LENGTHOFARC describe the same curve.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' Crotch points on centre front and centre back. The crotch-panel variants lift them above the
    ''' crotch line (2.5 at the front, 4 at the back) so the panel can cover the rest.
    ''' </summary>
    Dim FCrotchPt As Point2d
    Dim BCrotchPt As Point2d
    ''' <summary>
    ''' Scratch points: P0 is usually where the side seam leaves the waist-to-hip curve, and P1 a
    ''' point 0.25 earlier on that curve used as the side arc's middle point. P3 plays P0's role in
    ''' the front princess routines.
    ''' </summary>
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P3 As Point2d
    ''' <summary>
    ''' Back inseam point reflected across centre back (X = −gdBodyWidth) for giBBodySide 1.
    ''' DrawLegStylesCenterBack reads it for one mirrored-crotch case.
    ''' </summary>
    Dim LBInseamPt As Point2d

    ''' <summary>
    ''' FWaist and FHip, and BWaist and BHip, are horizontal offsets filled by the waist/hip helper
    ''' routines. Front offsets are measured from centre front at X = 0, so the front hip line is X
    ''' = −FHip. Back offsets are measured from centre back at X = −gdBodyWidth, so the back hip
    ''' line is X = −(gdBodyWidth − BHip).
    ''' </summary>
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FInseam As Double
    Dim BInseam As Double
    Dim dHipDepth As Double
    ''' <summary>
    ''' Crotch is the crotch-line depth below the waist. dHipDepth is the hip-line depth derived
    ''' from it, and each routine recomputes both from udtMeas and udtSetting before drawing.
    ''' </summary>
    Dim Crotch As Double
    Dim FExtension As Double
    ''' <summary>
    ''' Leg-length accumulators. LegLength is also reused as the full waist-to-hip curve length used
    ''' to locate P0, then overwritten by a segment length.
    ''' </summary>
    Dim TempLegLength As Double
    ''' <summary>
    ''' Length of the back crotch seam on side 0. CrotchPanel lays exactly this distance along the
    ''' panel's back edge so the two seams match.
    ''' </summary>
    Dim BCrotchLength As Double
    Dim LegLength As Double
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' Straight Argyle crotch extensions: the hip offset scaled by gdFCrotch (less 0.5) at the
    ''' front, or by gdBCrotch at the back.
    ''' </summary>
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double

    ''' <summary>
    ''' Dart points returned by GetFrontDartPoint or GetBackDartPoint. Their Y values are reset to
    ''' the waist height before use, so the dart legs start on the waist.
    ''' </summary>
    Dim LDart1 As Point2d
    Dim RDart1 As Point2d
    ''' <summary>
    ''' Half the waist dart width, or 0 for a yoke component. The two dart legs start at the dart X
    ''' plus and minus this amount and both end at Int1, so a width of 1 gives legs 0.5 either side
    ''' of the dart point.
    ''' </summary>
    Dim FWDart As Double
    Dim BWDart As Double

    ''' <summary>
    ''' Draws one front panel's side seam and leg curve for the selected style, then closes the
    ''' front. For styles other than 5 it calls DrawLegStylesCenterFront; for Straight Argyle it
    ''' draws a line from the centre-front waist to MidHip. The inseam end FInseamPt depends on
    ''' udtStyle.CrotchPanel and stays in the module field for CrotchPanel. gdFLegLength is set for
    ''' giFBodySide 0 in styles 1 to 4 and in style 5; side 1 draws mirrored curves and leaves the
    ''' length unchanged.
    ''' </summary>
    Friend Sub FrontPanelLegCut(ByVal FSideWaist As Point2d, ByVal CfWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'PURPOSE: Draw the front panel leg cut for leotards
        'NOTE: Slightly different for one-piece crotch panel versus separate crotch panel
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetExtensions(FExtension, 0)
        GetLeotardLegStylesFrontWaistHip(FWaist, FHip)
        ' Crotch is half the crotch length less 1.25, scaled by the four-way stretch reduction,
        ' and dHipDepth is 1 above half of that. For example, CrotchLength 28 with reduction 0.9
        ' gives (14 − 1.25) × 0.9 = 11.475 and dHipDepth 11.475 / 2 − 1 = 4.7375. Both values are
        ' negated to place points below the waist at Y = 0.
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1

        ' With a crotch panel the front stops short: the crotch point sits 2.5 above the crotch
        ' line and the inseam 2.25 above it, 1 wider than half the crotch width. Without a panel
        ' both points lie on the crotch line lowered by the seam allowance, with the inseam at
        ' half the crotch width. With Crotch 11.475 and CrotchWidth 3, the panel case gives
        ' FCrotchPt.Y −8.975 and FInseamPt (−2.5, −9.225).
        If udtStyle.CrotchPanel Then
            FCrotchPt.X = 0
            FCrotchPt.Y = -(Crotch - 2.5)
            FInseamPt.X = -(udtSetting.CrotchWidth / 2 + 1)
            FInseamPt.Y = -(Crotch - 2.25)
        Else
            FCrotchPt.X = 0
            FCrotchPt.Y = -(Crotch + udtSetting.SeamAll)
            FInseamPt.X = -(udtSetting.CrotchWidth / 2)
            FInseamPt.Y = FCrotchPt.Y
        End If

        ' Styles 1 to 4 draw a side seam and leg curve per body side. Style 5 builds the argyle
        ' construction. Any other value draws no leg curve but still reaches
        ' DrawLegStylesCenterFront through the Case Else below.
        Select Case udtStyle.LeotardLegStyle
            Case 1
                'Curve In/Straight Out
                Select Case giFBodySide
                    ' Body side 0 draws the half left of centre front, with negative X. Side 1
                    ' draws the mirror image with positive X and negates FInseamPt.X at the end of
                    ' the leg curve.
                    Case 0
                        ' The side seam arcs from the side waist down to the hip line at X =
                        ' −FHip, ending 0.125 above dHipDepth. Its middle point is on the same
                        ' vertical, 0.375 higher, so the lower part of the seam runs straight
                        ' down.
                        dpP1.X = -(FHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = (-FHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(FSideWaist, dpP1, dpP2)

                        ' The leg curve starts where the side seam ended and bows through a point
                        ' 0.25 toward centre front before running to FInseamPt. Its arc length
                        ' becomes the front leg length.
                        dpP0.X = -(FHip)
                        dpP0.Y = -(dHipDepth - 0.125)
                        dpP1.X = -(FHip - 0.25)
                        dpP1.Y = dpP0.Y
                        AddArcBP(dpP0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(dpP0, dpP1, FInseamPt)
                    Case 1
                        ' Mirrored copy of the two side-0 arcs with positive X; the inseam end is
                        ' FInseamPt reflected across centre front.
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(FSideWaist, dpP1, dpP2)

                        dpP0.X = FHip
                        dpP0.Y = -(dHipDepth - 0.125)
                        dpP1.X = FHip - 0.25
                        dpP1.Y = dpP0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                End Select
            Case 2
                'Pointedest Out/In
                Select Case giFBodySide
                    Case 0
                        ' Style 2 measures the full curve from (−FWaist, 0) down to the hip. It
                        ' ends the side seam at P0, halfway along that curve, with P1 0.25 earlier
                        ' as the middle point, so the leg opening begins halfway down. A curve 6
                        ' long puts P0 at 3 and P1 at 2.75. The drawn side arc itself starts at
                        ' FSideWaist.
                        dpP0.X = -(FWaist)
                        dpP0.Y = 0
                        dpP1.X = -(FHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = (-FHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(FSideWaist, P1, P0)

                        ' The leg curve leaves P0 through a point 0.25 toward centre front, on
                        ' P0's height, and ends at the inseam.
                        dpP1.X = P0.X + 0.25
                        dpP1.Y = P0.Y
                        AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)
                    Case 1
                        ' Mirror of the side-0 style 2 construction: P0 and P1 are found on the
                        ' positive-X curve, and the leg arc bows 0.25 back toward centre front.
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 3
                'Straight Out/In
                Select Case giFBodySide
                    Case 0
                        ' Style 3 measures the curve from FSideWaist itself and stops the side
                        ' seam a quarter of the way along, giving a higher cut than style 2. A
                        ' curve 6 long puts P0 at 1.5 and P1 at 1.25.
                        dpP1.X = -(FHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = (-FHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(FSideWaist, P1, P0)

                        ' The leg curve leaves the quarter point P0 through a point 0.25 toward
                        ' centre front and ends at FInseamPt.
                        dpP1.X = P0.X + 0.25
                        dpP1.Y = P0.Y
                        AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)
                    Case 1
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                        LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 4
                'Curve Out/Straight In
                Select Case giFBodySide
                    Case 0
                        ' Style 4 places P0 on the vertical hip line through dpP2 and dpP1. Locate
                        ' measures the signed distance −(gdCrotchDepth − HipDepth) from dpP2 in
                        ' the direction of dpP1, and P1 lies 0.25 closer to dpP1. With
                        ' gdCrotchDepth 10 and HipDepth 7 the distances are −3 and −2.75, and both
                        ' points keep X = −FHip.
                        dpP0.X = -(FWaist)
                        dpP0.Y = 0
                        dpP1.X = -(FHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = (-FHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(FSideWaist, P1, P0)

                        ' The leg curve from the style 4 cut point bows 0.25 toward centre front
                        ' and ends at FInseamPt.
                        dpP1.X = P0.X + 0.25
                        dpP1.Y = P0.Y
                        AddArcBP(P0, dpP1, FInseamPt)
                        gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)

                    Case 1
                        dpP0.X = FWaist
                        dpP0.Y = 0
                        dpP1.X = FHip
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = FHip
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(FSideWaist, P1, P0)

                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y
                        dpP2.X = -FInseamPt.X
                        dpP2.Y = FInseamPt.Y
                        AddArcBP(P0, dpP1, dpP2)
                End Select
            ' Straight Argyle does not branch on giFBodySide. FCrotchExt is the hip offset scaled
            ' by gdFCrotch, less 0.5. The double negation leaves Inseam.X = FCrotchExt − 1.5,
            ' right of centre front and 3 below the crotch line. FHip 7 and gdFCrotch 0.5 give
            ' FCrotchExt 3.0 and Inseam.X 1.5.
            Case 5
                'Straight Argyle
                FCrotchExt = (FHip * gdFCrotch) - 0.5
                Inseam.X = -(-(FCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(FHip - 0.5)
                Ss.Y = -(Crotch)
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(FHip)
                dpP2.Y = -(dHipDepth)
                AddArcBP(FSideWaist, dpP1, dpP2)
                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth)
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                ' A straight edge joins Inseam to the crotch-extension point (FCrotchExt,
                ' −Crotch).
                dpP1.X = FCrotchExt
                dpP1.Y = -(Crotch)
                AddLineBP(Inseam, dpP1)
                ' The leg curve runs from Ss to Inseam through a point 0.25 right of Ss, and its
                ' length becomes the front leg length.
                dpP1.X = Ss.X + 0.25
                dpP1.Y = Ss.Y
                AddArcBP(Ss, dpP1, Inseam)
                gdFLegLength = LENGTHOFARC(Ss, dpP1, Inseam)

                ' The first segment passed to FindInt lies on centre front (X = 0), from the waist
                ' down to Crotch + FCrotchExt. The second lies on the crotch line (Y = −Crotch),
                ' from the extension point back 0.25. CrotchInt is the point FindInt returns for
                ' them.
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = -(Crotch + FCrotchExt)
                dpP2.X = FCrotchExt
                dpP2.Y = -(Crotch)
                P0.X = FCrotchExt - 0.25
                P0.Y = -(Crotch)
                FindInt(dpP0, dpP1, dpP2, P0, CrotchInt)
                ' MidHip is halfway between the lower end of the centre-front segment and
                ' CrotchInt, then lifted 3. MidCrotch is halfway between the extension point and
                ' CrotchInt. With Crotch 10, FCrotchExt 3 and CrotchInt (0, −10), MidHip goes from
                ' (0, −11.5) to (0, −8.5).
                LocateMid(dpP1, CrotchInt, MidHip)
                LocateMid(dpP2, CrotchInt, MidCrotch)
                MidHip.Y = MidHip.Y + 3

                ' The curve from MidHip to the crotch extension passes through a point 0.25 below
                ' MidHip. MidHip is also where the closing centre-front line ends.
                dpP0.X = FCrotchExt
                dpP0.Y = -(Crotch)
                dpP1.X = MidHip.X
                dpP1.Y = MidHip.Y - 0.25
                AddArcBP(MidHip, dpP1, dpP0)

            Case Else
        End Select

        ' Each style except 5 finishes through DrawLegStylesCenterFront and returns here. Straight
        ' Argyle skips that call because its centre-front edge stops at MidHip instead of the
        ' crotch point.
        Select Case udtStyle.LeotardLegStyle
            Case 5
            Case Else
                DrawLegStylesCenterFront(CfWaistPt, FCrotchPt, FInseamPt, iLayerNum, LayerColor)
                Exit Sub
        End Select
        ' The argyle centre-front line runs from the waist to MidHip. It starts 2 lower for Cut
        ' Out and is not drawn for One Shoulder or Ballerina. This test reads udtStyleText.UStyle,
        ' while DrawLegStylesCenterFront tests BodiceStyle.
        Select Case udtStyleText.UStyle
            Case "One Shoulder", "Ballerina"
            Case "Cut Out"
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - 2
                AddLineBP(dpP0, MidHip)
            Case Else
                AddLineBP(CfWaistPt, MidHip)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the back panel leg curve for a one-piece crotch panel, with the crotch point 4 above
    ''' the crotch line for the panel to cover. After the style switch it draws the short crotch arc
    ''' and stores its length in BCrotchLength on side 0, then draws the centre back. On side 0 it
    ''' also lays out the crotch panel, unless the style text is Little Boy.
    ''' </summary>
    Friend Sub BackPanelLegCut(ByVal BSideWaist As Point2d, ByVal CbWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        ' Either condition hands the whole job to BackLegCut, which draws the straight crotch line
        ' and the argyle construction; nothing below runs in that case.
        If udtStyle.CrotchPanel = False Or udtStyle.LeotardLegStyle = 5 Then
            BackLegCut(BSideWaist, CbWaistPt, iLayerNum, LayerColor)
            Exit Sub
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetLeotardLegStylesBackWaistHip(BWaist, BHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        ' BInseam is half the crotch width. Back points are measured from centre back at X =
        ' −gdBodyWidth, so −(gdBodyWidth − BInseam) lies BInseam toward the side seam.
        BInseam = udtSetting.CrotchWidth / 2

        ' BCrotchPt sits on centre back 4 above the crotch line; the crotch panel's back edge
        ' supplies the remaining depth.
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch - 4)

        Select Case udtStyle.LeotardLegStyle
            Case 1
                'Curve In/Straight Out
                Select Case giBBodySide
                    ' Side 0 writes points as −(gdBodyWidth − offset). Side 1 mirrors them across
                    ' centre back as −(gdBodyWidth + offset).
                    Case 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(BSideWaist, dpP1, dpP2)

                        ' A reference curve is built but not drawn. It runs from a point 2.75
                        ' inside and 2.75 below the hip point to just above the crotch-line
                        ' inseam. BInseamPt is taken 5 along it from the inseam end and dpP1 5.25
                        ' along, so the drawn leg curve from the hip point passes through dpP1
                        ' 0.25 before reaching BInseamPt.
                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                        dpP1.Y = -(Crotch - 0.5)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 0.25)
                        LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)
                        LocatePtArc(dpP2, dpP1, dpP0, 5.25, dpP1)
                        dpP0.X = -(gdBodyWidth - BHip)
                        dpP0.Y = -(dHipDepth - 0.125)
                        AddArcBP(dpP0, dpP1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(dpP0, dpP1, BInseamPt)
                    Case 1
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = dpP1.X
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(BSideWaist, dpP1, dpP2)

                        ' Side 1 first finds BInseamPt on the unmirrored reference curve and then
                        ' reflects it across centre back.
                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                        dpP1.Y = -(Crotch - 0.5)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 0.25)
                        LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)
                        ' The reflection keeps the distance from centre back. With gdBodyWidth 8
                        ' and BInseamPt.X −6.5, LBInseamPt.X = −(8 + (8 − 6.5)) = −9.5, which is
                        ' 1.5 beyond centre back on the other side. Math.Abs drops the sign, so
                        ' this relies on BInseamPt.X being negative.
                        LBInseamPt.X = -(gdBodyWidth + ((gdBodyWidth - Math.Abs(BInseamPt.X))))
                        LBInseamPt.Y = BInseamPt.Y
                        ' The mirrored leg curve runs from LBInseamPt to the mirrored hip point,
                        ' with its middle point 0.25 further out and 0.1 higher than the inseam.
                        dpP1.X = LBInseamPt.X - 0.25
                        dpP1.Y = LBInseamPt.Y + 0.1
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(LBInseamPt, dpP1, dpP2)
                End Select
            Case 2
                'Pointedest Out/In
                Select Case giBBodySide
                    Case 0
                        ' Back style 2 measures the waist-to-hip curve from (−(gdBodyWidth −
                        ' BWaist), 0) and ends the side seam halfway along it at P0, with P1 0.25
                        ' earlier.
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        ' P1 is reset to the midpoint between the crotch-line inseam point and P0.
                        ' BInseamPt is then taken 4.5 along a curve from the inseam through a
                        ' point 0.125 further from centre back and 0.25 up, heading toward P1. The
                        ' leg arc runs from P0 through P1 to BInseamPt.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                        AddArcBP(P0, P1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)
                    Case 1
                        ' Side 1 finds BInseamPt on the unmirrored geometry first, because the
                        ' reflection after the style switch derives LBInseamPt from BInseamPt.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                        ' The mirrored side seam, P0 and P1 are built across centre back. The
                        ' LBInseamPt found here starts the drawn leg arc, and it is recomputed
                        ' from BInseamPt after the switch.
                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth + (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, LBInseamPt)
                        AddArcBP(LBInseamPt, P1, P0)
                End Select
            Case 3
                'Straight Out/In
                Select Case giBBodySide
                    Case 0
                        ' Back style 3 repeats style 2, but the cut point is a quarter of the way
                        ' along the waist-to-hip curve, measured from BSideWaist.
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        ' As in style 2, P1 becomes the midpoint from the crotch-line inseam to
                        ' P0, and BInseamPt is found 4.5 along the short curve from the inseam
                        ' toward P1.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = 0 - Crotch
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                        AddArcBP(P0, P1, BInseamPt)
                        gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)
                    Case 1
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = -(gdBodyWidth + (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch)
                        LocatePtArc(dpP2, dpP1, P1, 4.5, LBInseamPt)
                        AddArcBP(LBInseamPt, P1, P0)
                End Select
            Case 4
                'Curve Out/Straight In
                Select Case giBBodySide
                    Case 0
                        ' Back style 4 places P0 and P1 on the hip line with Locate, as the front
                        ' style 4 does, using the same signed distances from dpP2.
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(BSideWaist, P1, P0)

                        ' BInseamPt is the midpoint between the crotch-line inseam point and P0.
                        ' The leg arc runs from there to P0 through a point 0.25 toward centre
                        ' back and 0.25 below P0.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, BInseamPt)
                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y - 0.25
                        AddArcBP(BInseamPt, dpP1, P0)
                        gdBLegLength = LENGTHOFARC(BInseamPt, dpP1, P0)
                    Case 1
                        ' Side 1 first takes BInseamPt as the unmirrored midpoint for the later
                        ' reflection. It then rebuilds P0 and P1 across centre back and sets
                        ' LBInseamPt as the mirrored midpoint.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, BInseamPt)

                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, LBInseamPt)
                        dpP1.X = P0.X + 0.25
                        dpP1.Y = P0.Y - 0.25
                        AddArcBP(LBInseamPt, dpP1, P0)
                End Select
        End Select

        ' Side 1 rebuilds LBInseamPt as the reflection of BInseamPt and draws the mirrored crotch
        ' arc into BCrotchPt. Side 0 draws from BCrotchPt out to BInseamPt, bowing 0.25, and
        ' records that arc's length for CrotchPanel.
        Select Case giBBodySide
            Case 1
                LBInseamPt.X = -(gdBodyWidth + ((gdBodyWidth - Math.Abs(BInseamPt.X))))
                LBInseamPt.Y = BInseamPt.Y
                BMidCrotchPt.X = BCrotchPt.X - 0.25
                BMidCrotchPt.Y = BCrotchPt.Y
                AddArcBP(LBInseamPt, BMidCrotchPt, BCrotchPt)
            Case Else
                BMidCrotchPt.X = BCrotchPt.X + 0.25
                BMidCrotchPt.Y = BCrotchPt.Y
                AddArcBP(BCrotchPt, BMidCrotchPt, BInseamPt)
                BCrotchLength = LENGTHOFARC(BCrotchPt, BMidCrotchPt, BInseamPt)
        End Select

        ' On side 1 the module BInseamPt passed here still holds the unmirrored point.
        DrawLegStylesCenterBack(CbWaistPt, BCrotchPt, BInseamPt, iLayerNum, LayerColor)
        ' CrotchPanel is drawn once, from side 0, which is also the side that set BCrotchLength
        ' above.
        If udtStyle.CrotchPanel And giBBodySide = 0 And udtStyleText.LeotardLegStyle <> "Little Boy" Then
            CrotchPanel()
        End If

    End Sub
    ''' <summary>
    ''' Draws the back leg shaping when the crotch is a separate seam or the style is Straight
    ''' Argyle. For other styles it first draws the straight crotch line from centre back to the
    ''' inseam, measuring it into BCrotchLength on side 0, then draws the side seam and leg curve.
    ''' gdBLegLength is set on side 0 for styles 1 to 4 and for style 5. The routine ends with
    ''' DrawLegStylesCenterBack unless the leg style text is Little Boy.
    ''' </summary>
    Friend Sub BackLegCut(ByVal BSideWaist As Point2d, ByVal CbWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetLeotardLegStylesBackWaistHip(BWaist, BHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        BInseam = udtSetting.CrotchWidth / 2

        ' Both crotch points start on the crotch line itself; the argyle branch later moves
        ' BCrotchPt out past centre back.
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch)
        BInseamPt.X = -(gdBodyWidth - BInseam)
        BInseamPt.Y = -(Crotch)

        ' Side 1 mirrors the inseam to −(gdBodyWidth + BInseam) before drawing, so BInseamPt stays
        ' mirrored for DrawLegStylesCenterBack; BCrotchLength is measured on side 0 only.
        If Not (udtStyle.LeotardLegStyle = 5) Then ' Not Straight Argyle
            Select Case giBBodySide
                Case 1
                    BInseamPt.X = -(gdBodyWidth + BInseam)
                    AddLineBP(BCrotchPt, BInseamPt)
                Case Else
                    AddLineBP(BCrotchPt, BInseamPt)
                    BCrotchLength = LINELENGTH(BCrotchPt, BInseamPt)
            End Select
        End If

        Select Case udtStyle.LeotardLegStyle
            Case 1
                'Curve In/Straight Out
                Select Case giBBodySide
                    Case 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(BSideWaist, dpP1, dpP2)

                        ' The style 1 leg is drawn in three parts. First an arc from the hip point
                        ' to a turn point 2.75 inside and 2.75 below it, then an arc from there to
                        ' 0.25 above the crotch-line inseam, then a 0.25 vertical line down to the
                        ' inseam.
                        dpP0.X = -(gdBodyWidth - BHip)
                        dpP0.Y = -(dHipDepth - 0.125)
                        dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                        dpP1.Y = -(dHipDepth + 2.25)
                        dpP2.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP2.Y = -(dHipDepth + 2.75)
                        AddArcBP(dpP0, dpP1, dpP2)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        ' Second leg arc: from the turn point down to 0.25 above the inseam,
                        ' bowing through a point 0.25 further out and 0.5 up.
                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                        dpP1.Y = -(Crotch - 0.5)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 0.25)
                        AddArcBP(dpP0, dpP1, dpP2)
                        TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        ' gdBLegLength adds both arc lengths and the 0.25 vertical line; arcs of
                        ' 3.1 and 4.2 give 7.55.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        dpP1.X = -(gdBodyWidth - BInseam)
                        dpP1.Y = -(Crotch - 0.25)
                        AddLineBP(dpP0, dpP1)
                        gdBLegLength = LegLength + TempLegLength + 0.25
                    Case 1
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = dpP1.X
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(BSideWaist, dpP1, dpP2)

                        ' Mirror of the side-0 pieces, with the offsets added to gdBodyWidth. The
                        ' lengths are computed, but gdBLegLength is not assigned on this side.
                        dpP0.X = -(gdBodyWidth + BHip)
                        dpP0.Y = -(dHipDepth - 0.125)
                        dpP1.X = -(gdBodyWidth + (BHip - 1.75))
                        dpP1.Y = -(dHipDepth + 2.25)
                        dpP2.X = -(gdBodyWidth + (BHip - 2.75))
                        dpP2.Y = -(dHipDepth + 2.75)
                        AddArcBP(dpP0, dpP1, dpP2)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth + (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth + BInseam + 0.25)
                        dpP1.Y = -(Crotch - 0.5)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch - 0.25)
                        AddArcBP(dpP0, dpP1, dpP2)
                        TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -(Crotch)
                        dpP1.X = -(gdBodyWidth + BInseam)
                        dpP1.Y = -(Crotch - 0.25)
                        AddLineBP(dpP0, dpP1)
                End Select
            Case 2
                'Pointedest Out/In
                Select Case giBBodySide
                    Case 0
                        ' Back style 2 cuts the side seam halfway along the curve measured from
                        ' BSideWaist, with P1 0.25 earlier as the middle point.
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        ' The leg arc runs from P0 to the crotch-line inseam through a point 0.125
                        ' further from centre back and 0.25 above the crotch line.
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P0, dpP1, dpP2)
                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 3
                'Straight Out/In
                Select Case giBBodySide
                    Case 0
                        ' Back style 3 uses the quarter point of the curve from BSideWaist, then
                        ' draws the same short-bowed leg arc to the inseam as style 2.
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P0, dpP1, dpP2)
                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)
                    Case 1
                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P0, dpP1, dpP2)
                End Select
            Case 4
                'Curve Out/Straight In
                Select Case giBBodySide
                    Case 0
                        ' Back style 4 places P0 and P1 on the hip line with Locate, then resets
                        ' P1 to the midpoint between the crotch-line inseam and P0.
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(BSideWaist, P1, P0)

                        ' The leg is two arcs. The first runs from P1 up to P0 through a point
                        ' 0.25 toward centre back and 0.25 below P0. The second runs from P1 to
                        ' the inseam through a point 0.25 further from centre back and 0.25 up.
                        ' gdBLegLength adds both.
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y - 0.25
                        AddArcBP(P1, dpP1, P0)
                        TempLegLength = LENGTHOFARC(P1, dpP1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P1, dpP1, dpP2)
                        LegLength = LENGTHOFARC(P1, dpP1, dpP2)

                        gdBLegLength = LegLength + TempLegLength
                    Case 1
                        dpP0.X = -(gdBodyWidth + BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth + BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth + BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP0.X = -(gdBodyWidth + BInseam)
                        dpP0.Y = -(Crotch)
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = P0.X + 0.25
                        dpP1.Y = P0.Y - 0.25
                        AddArcBP(P1, dpP1, P0)

                        dpP1.X = -(gdBodyWidth + (BInseam + 0.25))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth + BInseam)
                        dpP2.Y = -(Crotch)
                        AddArcBP(P1, dpP1, dpP2)
                End Select
            Case 5
                'Straight Argyle
                FCrotchExt = (FHip * gdFCrotch) - 0.5
                BCrotchExt = (BHip * gdBCrotch)
                Inseam.X = -(gdBodyWidth + (BCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 0.5)
                Ss.Y = -(Crotch)
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth)
                AddArcBP(BSideWaist, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth)
                AddLineBP(dpP0, Ss)
                ' BCrotchPt moves BCrotchExt past centre back, so the later
                ' DrawLegStylesCenterBack call uses this extended point; a straight edge joins it
                ' to Inseam.
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = -(Crotch)
                AddLineBP(BCrotchPt, Inseam)

                ' The leg curve runs from Inseam back to Ss through a point 0.5 beyond Ss toward
                ' centre back, and its length becomes the back leg length.
                dpP1.X = Ss.X - 0.5
                dpP1.Y = Ss.Y
                AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)

                ' FindInt receives the crotch-line segment starting at BCrotchPt and a centre-back
                ' segment at X = −gdBodyWidth near hip depth. MidCrotch and MidHip are midpoints
                ' measured from CrotchInt, and MidCrotch is then moved a further third of the
                ' BCrotchPt-to-CrotchInt offset. With gdBodyWidth 8, BCrotchExt 3 and CrotchInt.X
                ' −8, the midpoint −9.5 shifts by (−11 + 8) / 3 = −1 to −10.5.
                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = BCrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -dHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(dHipDepth - 0.25)
                FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
                LocateMid(BCrotchPt, CrotchInt, MidCrotch)
                LocateMid(dpP2, CrotchInt, MidHip)
                MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)

                ' The centre back becomes a curve from MidCrotch to MidHip, a straight line from
                ' BCrotchPt to MidCrotch, and a straight line from the waist down to MidHip.
                P1.X = MidCrotch.X + 0.25
                P1.Y = MidCrotch.Y
                AddArcBP(MidCrotch, P1, MidHip)
                AddLineBP(BCrotchPt, MidCrotch)
                AddLineBP(CbWaistPt, MidHip)

        End Select

        ' Little Boy leg style text skips the standard centre-back edge; for other argyle styles
        ' this call still runs with the moved BCrotchPt.
        If udtStyleText.LeotardLegStyle <> "Little Boy" Then
            DrawLegStylesCenterBack(CbWaistPt, BCrotchPt, BInseamPt, iLayerNum, LayerColor)
        End If
    End Sub
    ''' <summary>
    ''' Draws a front princess panel with a one-piece crotch panel. The leg curve is split where a
    ''' vertical line dropped from the front dart meets it, and two dart legs half the dart width
    ''' apart meet at that point. The side piece and centre piece each get their own lines on
    ''' separate layers. Afterwards the crotch arc is drawn and the front is closed; gdFLegLength is
    ''' the sum of the side and centre parts of the leg curve.
    ''' </summary>
    Friend Sub FrontPanelPrincessLegCut(ByVal FSideWaist As Point2d, ByVal CfWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        If udtStyle.CrotchPanel = False Then
            FrontPrincessLegCut(FSideWaist, CfWaistPt, iLayerNum, LayerColor)
            Exit Sub
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetLeotardLegStylesFrontWaistHip(FWaist, FHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        FInseam = udtSetting.CrotchWidth / 2

        FCrotchPt.X = 0
        FCrotchPt.Y = -(Crotch - 2.5)
        ' The inseam is 0.5 wider than half the crotch width, against 1 in FrontPanelLegCut, and
        ' 2.25 above the crotch line. CrotchPanel starts its arcs from this FInseamPt.
        FInseamPt.X = -(udtSetting.CrotchWidth / 2 + 0.5)
        FInseamPt.Y = -(Crotch - 2.25)

        ' GetFrontDartPoint fills both dart points; their Y values are pinned to the centre-front
        ' and side waist heights.
        GetFrontDartPoint(RDart1, LDart1)
        RDart1.Y = CfWaistPt.Y
        LDart1.Y = FSideWaist.Y

        ' Yoke components use side layer ccYSFront and no dart width, so the two dart legs
        ' coincide. Other components use ccUSFront and half of GetFrontDartWidth. A dart width of
        ' 1 gives FWDart 0.5, so with both dart points at X −3 the side leg starts at −3.5 and the
        ' centre leg at −2.5.
        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYSFront)
                gActiveCAD.SetColor(-1, colYSFront)
                FWDart = 0
            Case Else
                gActiveCAD.SetLayer(-1, ccUSFront)
                gActiveCAD.SetColor(-1, colUSFront)
                FWDart = GetFrontDartWidth(FWaist, FHip) / 2
        End Select

        Select Case udtStyle.LeotardLegStyle
            Case 1
                'Curve In/Straight Out
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(FSideWaist, dpP1, dpP2)

                ' A vertical line from LDart1 down to 1 below the crotch point is intersected with
                ' the leg curve. That curve runs from the hip point through a point 0.25 inward to
                ' FInseamPt, and Int1 is where it is split.
                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(FHip - 0.25)
                dpP1.Y = dpP0.Y
                P0.X = LDart1.X
                P0.Y = FCrotchPt.Y - 1
                FindArcInt(LDart1, P0, dpP0, dpP1, FInseamPt, Int1, Int2, lReturnVal)

                ' The side piece takes the hip-to-Int1 part of the curve, bowing 0.25 inward, and
                ' LegLength keeps that part's length.
                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth - 0.125)
                Locate(dpP0, Int1, 0.25, dpP1)
                dpP1.X = -(FHip - 0.25)
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)
                ' The side dart leg runs from half the dart width outside LDart1 on the waist down
                ' to Int1, on the side layer.
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select
                ' After switching to the centre-front layer, the other dart leg starts half the
                ' dart width toward centre front from RDart1.
                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                ' The centre piece's curve runs from FInseamPt to Int1, with its middle point 0.25
                ' along the original leg curve from FInseamPt. gdFLegLength adds this part to the
                ' side part.
                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(FHip - 0.25)
                dpP1.Y = dpP0.Y
                LocatePtArc(FInseamPt, dpP1, dpP0, 0.25, dpP1)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength
            ' Style 2 takes P3 halfway along the waist-to-hip curve. The leg curve runs from P3
            ' through a point 0.25 toward centre front to FInseamPt, and is intersected with the
            ' dart vertical to find Int1.
            Case 2
                'Pointedest Out/In
                dpP0.X = -(FWaist)
                dpP0.Y = 0
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P3)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P3)

                ' The same middle point is rebuilt after FindArcInt so that the side piece's arc
                ' from P3 to Int1 follows the intersected curve.
                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                P0.X = LDart1.X
                P0.Y = FCrotchPt.Y - 1
                FindArcInt(LDart1, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                LocatePtArc(FInseamPt, dpP1, P3, 0.25, dpP1)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 3 uses the quarter point P3 of the curve measured from FSideWaist, then splits
            ' the leg at the dart exactly as style 2 does.
            Case 3
                'Straight Out/In
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P3)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                P0.X = LDart1.X
                P0.Y = FCrotchPt.Y - 1
                FindArcInt(LDart1, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select
                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                LocatePtArc(FInseamPt, dpP1, P3, 0.25, dpP1)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 4 places P3 and P1 on the hip line with Locate, using the signed crotch-depth
            ' distances, then splits the leg at the dart as in styles 2 and 3.
            Case 4
                'Curve Out/Straight In
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P3)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(FSideWaist, P1, P3)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                P0.X = LDart1.X
                P0.Y = FCrotchPt.Y - 1
                FindArcInt(LDart1, P0, P3, dpP1, FInseamPt, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select
                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                LocatePtArc(FInseamPt, dpP1, P3, 0.25, dpP1)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            Case Else
        End Select

        'Draw crotch line
        dpP1.X = -0.25
        ' The crotch arc runs from the centre-front crotch point to FInseamPt, bowing 0.25 off
        ' centre front at the crotch point's height.
        dpP1.Y = -(Crotch - 2.5)
        AddArcBP(FCrotchPt, dpP1, FInseamPt)

        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYFront)
                gActiveCAD.SetColor(-1, colYFront)
            Case Else
                gActiveCAD.SetLayer(-1, ccUFront)
                gActiveCAD.SetColor(-1, colUFront)
        End Select

        ' For style 5 no leg geometry is drawn above; the centre-front line then runs to the
        ' MidHip last set by an argyle branch.
        Select Case udtStyle.LeotardLegStyle
            Case 5
            Case Else
                DrawLegStylesCenterFront(CfWaistPt, FCrotchPt, FInseamPt, iLayerNum, LayerColor)
                Exit Sub
        End Select

        ' One Shoulder and Ballerina draw no centre front here; Cut Out starts 2 below the waist.
        Select Case udtStyleText.UStyle
            Case "One Shoulder", "Ballerina"
            Case "Cut Out"
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - 2
                AddLineBP(dpP0, MidHip)
            Case Else
                AddLineBP(CfWaistPt, MidHip)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a back princess panel with a one-piece crotch panel. The leg curve is split at the
    ''' back dart into side-back and centre-back pieces on separate layers. The routine then
    ''' measures the crotch arc into BCrotchLength, draws the centre back by garment type and, on
    ''' side 0, lays out the crotch panel unless the style text is Little Boy. It does not branch on
    ''' giBBodySide for the geometry itself.
    ''' </summary>
    Friend Sub BackPanelPrincessLegCut(ByVal BSideWaist As Point2d, ByVal CbWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        If udtStyle.CrotchPanel = False Then
            BackPrincessLegCut(BSideWaist, CbWaistPt, iLayerNum, LayerColor)
            Exit Sub
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetLeotardLegStylesBackWaistHip(BWaist, BHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        BInseam = udtSetting.CrotchWidth / 2

        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch - 4)

        ' With an indented centre back the crotch point follows the slanted line. It is placed 4
        ' from (−gdBodyWidth, −Crotch) toward CbWaistPt rather than straight up.
        If gdCbIndent > 0 Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch
            Locate(dpP1, CbWaistPt, 4, BCrotchPt)
        End If

        ' GetBackDartPoint writes RDart1 through both arguments; its Y is then pinned to the
        ' centre-back waist.
        GetBackDartPoint(RDart1, RDart1)
        RDart1.Y = CbWaistPt.Y

        ' Yoke components use ccYSBack and no dart width; others use ccUSBack and half the
        ' GetBackDartWidth result.
        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYSBack)
                gActiveCAD.SetColor(-1, colYSBack)
                BWDart = 0
            Case Else
                gActiveCAD.SetLayer(-1, ccUSBack)
                gActiveCAD.SetColor(-1, colUSBack)
                BWDart = GetBackDartWidth(BWaist, BHip) / 2
        End Select

        Select Case udtStyle.LeotardLegStyle
            ' The side arc's middle point here is 0.25 above dHipDepth, where the non-princess
            ' back routines use 0.5.
            Case 1
                'Curve In/Straight Out
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(BSideWaist, dpP1, dpP2)

                dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                dpP0.Y = -(dHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch - 0.25)

                ' BInseamPt is taken 5 along the reference curve from its inseam end, as in
                ' BackPanelLegCut.
                LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)

                P1.X = RDart1.X
                P1.Y = RDart1.Y - 15
                ' A vertical line from the dart point down 15 is intersected with the reference
                ' curve; Int1 is the leg split point.
                FindArcInt(RDart1, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

                ' The side-back piece gets an arc from the hip point through a point 1.75 inside
                ' and 2 below it to Int1, and its length goes to TempLegLength.
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                dpP1.Y = -(dHipDepth + 2)
                AddArcBP(dpP0, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                ' On the centre-back layer the leg runs from the crotch-line inseam to Int1
                ' through a point 0.25 further out and 0.5 up. The centre dart leg starts half the
                ' dart width toward centre back.
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.5)
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYSBack)
                        gActiveCAD.SetColor(-1, colYSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUSBack)
                        gActiveCAD.SetColor(-1, colUSBack)
                End Select

                ' gdBLegLength sums the side and centre parts; the side dart leg is then drawn
                ' back on the side-back layer.
                gdBLegLength = TempLegLength + LegLength

                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 2 takes P0 halfway along the waist-to-hip curve and P1 as the midpoint from
            ' the inseam to P0. BInseamPt lies 4.5 along a short curve from the inseam toward P1.
            Case 2
                'Pointedest Out/In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                LocateMid(dpP0, P0, P1)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)
                LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                ' Int1 is not an intersection in this style: it lies directly below the dart
                ' point, at BInseamPt's height.
                Int1.X = RDart1.X
                Int1.Y = BInseamPt.Y

                ' One-piece bodysuits and maillots put the leg curve's middle point directly above
                ' BInseamPt; other garments put it 0.5 further out. Both are 0.25 higher.
                If giGarmentType = gc1PieceBodysuit Or giGarmentType = gcMaillot Then
                    dpP1.X = BInseamPt.X
                Else
                    dpP1.X = BInseamPt.X + 0.5
                End If
                dpP1.Y = BInseamPt.Y + 0.25
                AddArcBP(P0, dpP1, Int1)
                gdBLegLength = LENGTHOFARC(P0, dpP1, Int1)
                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                ' The centre-back piece's leg edge is an arc from the raised crotch point to Int1,
                ' bowing 0.25 off centre back; its length is not recorded.
                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = BCrotchPt.Y
                AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 3 follows style 2 with the quarter point, and then moves BInseamPt.X to the
            ' dart's X so that BInseamPt and Int1 coincide.
            Case 3
                'Straight Out/In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                LocateMid(dpP0, P0, P1)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)
                LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)

                ' With BInseamPt moved under the dart, the middle point offsets are 0.25 for
                ' bodysuits and maillots and 0.5 otherwise.
                BInseamPt.X = RDart1.X
                Int1.X = RDart1.X
                Int1.Y = BInseamPt.Y

                If giGarmentType = gc1PieceBodysuit Or giGarmentType = gcMaillot Then
                    dpP1.X = BInseamPt.X + 0.25
                Else
                    dpP1.X = BInseamPt.X + 0.5
                End If
                dpP1.Y = BInseamPt.Y + 0.25
                AddArcBP(P0, dpP1, Int1)
                gdBLegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = BCrotchPt.Y
                AddArcBP(BCrotchPt, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 4 places P0 and P1 on the hip line, then sets BInseamPt as the midpoint from
            ' the crotch-line inseam to P0.
            Case 4
                'Curve Out/Straight In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                LocateMid(dpP0, P0, BInseamPt)
                ' Int1 is where the vertical from the dart point down 20 meets the arc from the
                ' crotch point through (BCrotchPt.X + 0.25, −(Crotch − 4)) to BInseamPt. P3 is
                ' 0.25 along that arc from BInseamPt.
                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = -(Crotch - 4)

                P1.X = RDart1.X
                P1.Y = RDart1.Y - 20
                FindArcInt(RDart1, P1, BCrotchPt, dpP1, BInseamPt, Int1, Int2, lReturnVal)

                LocatePtArc(BInseamPt, dpP1, BCrotchPt, 0.25, P3)
                ' The side-back leg is the curve from BInseamPt to P0 plus the curve from Int1
                ' through P3 to BInseamPt; no leg length is stored for this style.
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(BInseamPt, dpP1, P0)
                AddArcBP(Int1, P3, BInseamPt)

                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select


                ' The centre-back piece's edge is the crotch-point arc to Int1, followed by its
                ' own dart leg.
                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = BCrotchPt.Y
                AddArcBP(BCrotchPt, dpP1, Int1)
                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            Case Else
        End Select

        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYBack)
                gActiveCAD.SetColor(-1, colYBack)
            Case Else
                gActiveCAD.SetLayer(-1, ccUBack)
                gActiveCAD.SetColor(-1, colUBack)
        End Select

        ' BCrotchLength is measured along the arc from the crotch point to BInseamPt, bowing 0.25
        ' off centre back; CrotchPanel lays the same length along the panel's back edge.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)
        ' For two-piece bodysuits, DrawCB lines extend by the seam allowance above the waist and
        ' below the crotch point. SeamAll 0.375, waist Y 0 and crotch Y −7 give a line from 0.375
        ' to −7.375. Each such line is tagged as a mirror line when gActiveCAD.Last succeeds.
        Select Case giGarmentType
            Case gc2PieceBodysuit
                Select Case udtStyleText.BodiceStyle
                    Case "One Shoulder", "Ballerina"
                        Select Case udtStyleText.UStyle
                            Case "Maillot"
                                ' Under One Shoulder or Ballerina, a Maillot bottom of length 1 or
                                ' 2 gets the extended centre back; other lengths draw none.
                                If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then 'Short/long
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    DrawCB(dpP0, dpP1)
                                    bReturnVal = (gActiveCAD.Last(glEHandle0))
                                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                                End If
                            Case "Bikini", "Tankini"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                DrawCB(dpP0, dpP1)
                                bReturnVal = (gActiveCAD.Last(glEHandle0))
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)
                            Case Else
                        End Select
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Maillot"
                                ' Maillot bottoms of length 1 or 2 get a plain waist-to-crotch
                                ' line; other lengths get the extended, tagged centre back.
                                Select Case udtStyle.ULength
                                    Case 1, 2
                                        AddLineBP(CbWaistPt, BCrotchPt)
                                    Case Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        DrawCB(dpP0, dpP1)
                                        bReturnVal = (gActiveCAD.Last(glEHandle0))
                                        If bReturnVal Then SetMirrorLineXData(glEHandle0)
                                End Select
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                DrawCB(dpP0, dpP1)
                                bReturnVal = (gActiveCAD.Last(glEHandle0))
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
            ' One-piece bodysuits draw only the straight crotch line from the crotch point to
            ' BInseamPt here.
            Case gc1PieceBodysuit
                AddLineBP(BCrotchPt, BInseamPt)
        End Select

        'PURPOSE: Draw the leg style for a Princess Crotch Panel
        If udtStyle.CrotchPanel And giBBodySide = 0 And udtStyleText.LeotardLegStyle <> "Little Boy" Then
            ' CrotchPanel reads the BCrotchLength and Crotch set above, and the FInseamPt left by
            ' the front routine.
            CrotchPanel()
        End If

    End Sub
    ''' <summary>
    ''' Draws a front princess panel whose crotch is a separate seam. The crotch point and inseam
    ''' sit on the crotch line lowered by the seam allowance, and for styles 1 to 4 the leg curve is
    ''' split at the front dart into side and centre pieces whose dart legs meet at Int1.
    ''' gdFLegLength is set to the sum of both parts. Style 5 draws only a centre-front line to
    ''' MidHip; other styles finish with DrawLegStylesCenterFront.
    ''' </summary>
    Friend Sub FrontPrincessLegCut(ByVal FSideWaist As Point2d, ByVal CfWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        'PURPOSE: Draw the leg style for a Princess Front Leg Cut
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetLeotardLegStylesFrontWaistHip(FWaist, FHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        FInseam = udtSetting.CrotchWidth / 2

        'determine front dart location and width
        GetFrontDartPoint(RDart1, LDart1)
        ' The dart points are pinned to the waist heights so the dart legs start on the waist
        ' line.
        RDart1.Y = CfWaistPt.Y
        LDart1.Y = FSideWaist.Y

        ' Yoke components use no dart width and the yoke side layer; others use half the front
        ' dart width on the side layer.
        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYSFront)
                gActiveCAD.SetColor(-1, colYSFront)
                FWDart = 0
            Case Else
                gActiveCAD.SetLayer(-1, ccUSFront)
                gActiveCAD.SetColor(-1, colUSFront)
                FWDart = GetFrontDartWidth(FWaist, FHip) / 2
        End Select

        ' With Crotch 10, SeamAll 0.375 and CrotchWidth 3, FCrotchPt is (0, −10.375) and FInseamPt
        ' (−1.5, −10.375).
        FCrotchPt.X = 0
        FCrotchPt.Y = -(Crotch + udtSetting.SeamAll)
        FInseamPt.X = -(udtSetting.CrotchWidth / 2)
        FInseamPt.Y = FCrotchPt.Y

        Select Case udtStyle.LeotardLegStyle
            Case 1
                'Curve In/Straight Out
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(FSideWaist, dpP1, dpP2)

                ' For style 1 the leg curve runs from the hip point through a point 0.25 above the
                ' crotch-line inseam to that inseam. The dart vertical, taken down to 1 below the
                ' crotch line, meets it at Int1.
                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(FInseam)
                dpP1.Y = -(Crotch) + 0.25
                dpP2.X = -(FInseam)
                dpP2.Y = -(Crotch)
                P0.X = LDart1.X
                P0.Y = -(Crotch + 1)
                FindArcInt(LDart1, P0, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = -(FHip)
                dpP0.Y = -(dHipDepth - 0.125)
                ' The side curve's middle point lies 0.25 from the hip point toward Int1 and is
                ' raised 0.1; LegLength keeps this side part.
                Locate(dpP0, Int1, 0.25, dpP1)
                dpP1.Y = dpP1.Y + 0.1
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                ' The centre curve ends at FInseamPt, below the crotch line by the seam allowance,
                ' and passes 0.05 inside the inseam and 0.25 above the crotch line. gdFLegLength
                ' totals both parts.
                dpP1.X = -FInseam + 0.05
                dpP1.Y = -(Crotch - 0.25)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength
            ' Style 2 takes P3 halfway along the curve from (−FWaist, 0). The intersection curve
            ' runs from P3 through a point 0.25 above the inseam down to the crotch-line inseam.
            Case 2
                'Pointedest Out/In
                dpP0.X = -(FWaist)
                dpP0.Y = 0
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P3)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P3)

                ' The dart vertical reaches 1 below the crotch line so that it crosses the curve
                ' end sitting on the crotch line.
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -(Crotch)
                P0.X = LDart1.X
                P0.Y = -(Crotch + 1)
                FindArcInt(LDart1, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 0.25)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 3 uses the quarter point P3, and its intersection curve passes 0.25 inward of
            ' P3 and 0.05 lower.
            Case 3
                'Straight Out/In
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P3)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P3)

                ' The intersection curve for style 3 starts at P3 and ends at the crotch-line
                ' inseam.
                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y - 0.05
                dpP2.X = -FInseam
                dpP2.Y = -(Crotch)
                P0.X = LDart1.X
                P0.Y = -(Crotch + 1)
                FindArcInt(LDart1, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 0.25)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 4 places P3 and P1 on the hip line with Locate, then intersects the dart
            ' vertical with the curve from P3 to the inseam.
            Case 4
                'Curve Out/Straight In
                dpP1.X = -(FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = (-FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P3)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(FSideWaist, P1, P3)

                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -(Crotch)
                P0.X = LDart1.X
                P0.Y = -(Crotch + 1)
                FindArcInt(LDart1, P0, P3, dpP1, dpP2, Int1, Int2, lReturnVal)

                ' The side arc bows 0.25 inward and 0.1 up from P3; the centre arc passes 0.1
                ' inside the inseam.
                dpP1.X = P3.X + 0.25
                dpP1.Y = P3.Y + 0.1
                AddArcBP(P3, dpP1, Int1)
                LegLength = LENGTHOFARC(P3, dpP1, Int1)
                dpP0.X = LDart1.X - FWDart
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYFront)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUFront)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                dpP1.X = -(FInseam - 0.1)
                dpP1.Y = -(Crotch - 0.25)
                AddArcBP(FInseamPt, dpP1, Int1)
                gdFLegLength = LENGTHOFARC(FInseamPt, dpP1, Int1) + LegLength

                dpP0.X = RDart1.X + FWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            Case Else
        End Select

        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYFront)
                gActiveCAD.SetColor(-1, colYFront)
            Case Else
                gActiveCAD.SetLayer(-1, ccUFront)
                gActiveCAD.SetColor(-1, colUFront)
        End Select
        ' For Straight Argyle only a centre-front line to MidHip is drawn, starting from fixed
        ' points rather than CfWaistPt. It starts at the origin, or 2 below it for a two-piece Cut
        ' Out bodice, and is not drawn for One Shoulder or Ballerina. MidHip holds the value last
        ' set by an argyle branch.
        Select Case udtStyle.LeotardLegStyle
            Case 5
                If giGarmentType = gc2PieceBodysuit Then
                    Select Case udtStyleText.BodiceStyle
                        Case "One Shoulder", "Ballerina"
                        Case "Cut Out"
                            dpP0.X = 0
                            dpP0.Y = -2
                            AddLineBP(dpP0, MidHip)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = 0
                            AddLineBP(dpP0, MidHip)
                    End Select
                Else
                    dpP0.X = 0
                    dpP0.Y = 0
                    AddLineBP(dpP0, MidHip)
                End If
            Case Else
                DrawLegStylesCenterFront(CfWaistPt, FCrotchPt, FInseamPt, iLayerNum, LayerColor)
        End Select
    End Sub
    ''' <summary>
    ''' Draws a back princess panel with a separate crotch seam. For styles 1 to 4 the leg curve is
    ''' split at the back dart into side-back and centre-back parts; style 5 draws the Straight
    ''' Argyle construction instead. The routine then draws the centre back and crotch line by
    ''' garment type. gdBLegLength is set for styles 1 to 5.
    ''' </summary>
    Friend Sub BackPrincessLegCut(ByVal BSideWaist As Point2d, ByVal CbWaistPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetLeotardLegStylesBackWaistHip(BWaist, BHip)
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        dHipDepth = Crotch / 2 - 1
        BInseam = udtSetting.CrotchWidth / 2

        ' The crotch and inseam points lie on the crotch line; the argyle branch moves BCrotchPt
        ' past centre back.
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch)
        BInseamPt.X = -(gdBodyWidth - BInseam)
        BInseamPt.Y = -(Crotch)

        ' Only RDart1 is used; GetBackDartPoint writes it through both arguments and its Y is then
        ' pinned to the centre-back waist.
        GetBackDartPoint(RDart1, RDart1)
        RDart1.Y = CbWaistPt.Y

        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYSBack)
                gActiveCAD.SetColor(-1, colYSBack)
                BWDart = 0
            Case Else
                gActiveCAD.SetLayer(-1, ccUSBack)
                gActiveCAD.SetColor(-1, colUSBack)
                BWDart = GetBackDartWidth(BWaist, BHip) / 2
        End Select

        Select Case udtStyle.LeotardLegStyle
            ' Style 1 uses the same reference curve as the crotch-panel version. A vertical line
            ' down 15 from the dart point finds Int1, and the leg length adds the side-back and
            ' centre-back arcs.
            Case 1
                'Curve In/Straight Out
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(BSideWaist, dpP1, dpP2)

                dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                dpP0.Y = -(dHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch - 0.25)

                P1.X = RDart1.X
                P1.Y = RDart1.Y - 15
                FindArcInt(RDart1, P1, dpP0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                dpP1.Y = -(dHipDepth + 2)
                AddArcBP(dpP0, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.5)
                AddArcBP(dpP0, dpP1, Int1)
                LegLength = LENGTHOFARC(dpP0, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYSBack)
                        gActiveCAD.SetColor(-1, colYSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUSBack)
                        gActiveCAD.SetColor(-1, colUSBack)
                End Select

                gdBLegLength = TempLegLength + LegLength
                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Style 2 cuts the side seam at the halfway point P0. Int1 is where a vertical line
            ' down 10 from the dart meets the curve from P0 through a point 0.125 further out and
            ' 0.25 up from the inseam.
            Case 2
                'Pointedest Out/In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)

                ' The dart vertical reaches 10 below the waist here, against 15 for style 1 and 20
                ' for style 4.
                P1.X = RDart1.X
                P1.Y = RDart1.Y - 10
                FindArcInt(RDart1, P1, P0, dpP1, dpP2, Int1, Int2, lReturnVal)

                ' The side-back part bows 0.25 toward centre back and 0.25 below P0. The
                ' centre-back part follows the original short curve from the inseam.
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P0, dpP1, Int1)
                LegLength = LENGTHOFARC(P0, dpP1, Int1)

                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                ' The centre-back part runs from the crotch-line inseam up to Int1, and its length
                ' is TempLegLength.
                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)
                AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                ' gdBLegLength is the centre part plus the side part.
                gdBLegLength = TempLegLength + LegLength
            ' Style 3 repeats style 2 with P0 at a quarter of the measured waist-to-hip curve.
            Case 3
                'Straight Out/In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)

                P1.X = RDart1.X
                P1.Y = RDart1.Y - 10
                FindArcInt(RDart1, P1, P0, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P0, dpP1, Int1)
                LegLength = LENGTHOFARC(P0, dpP1, Int1)
                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)
                AddArcBP(dpP2, dpP1, Int1)
                TempLegLength = LENGTHOFARC(dpP2, dpP1, Int1)

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                gdBLegLength = TempLegLength + LegLength
            ' Style 4 places P0 and P1 on the hip line, resets P1 to the midpoint from the inseam
            ' to P0, and finds Int1 where the dart vertical down 20 meets the curve from P1 to the
            ' inseam.
            Case 4
                'Curve Out/Straight In
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -(Crotch)
                LocateMid(dpP0, P0, P1)
                dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)

                ' The dart vertical's lower end is kept in P3 so that P1 can still serve as the
                ' curve start.
                P3.X = RDart1.X
                P3.Y = RDart1.Y - 20
                FindArcInt(RDart1, P3, P1, dpP1, dpP2, Int1, Int2, lReturnVal)

                dpP0.X = RDart1.X + BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

                ' The side-back leg is the curve P1 to P0 plus the curve P1 to Int1 bowing 0.25
                ' toward centre back.
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(P1, dpP1, P0)
                LegLength = LENGTHOFARC(P1, dpP1, P0)
                dpP0.X = P1.X - 0.25
                dpP0.Y = P1.Y
                AddArcBP(P1, dpP0, Int1)
                TempLegLength = LENGTHOFARC(P1, dpP0, Int1)

                Select Case giComponentFlag
                    Case ccYoke
                        gActiveCAD.SetLayer(-1, ccYBack)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, ccUBack)
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch)
                AddArcBP(dpP2, dpP1, Int1)
                ' gdBLegLength adds three arcs; lengths 2.5, 1.2 and 0.8 give 4.5.
                gdBLegLength = LENGTHOFARC(dpP2, dpP1, Int1) + TempLegLength + LegLength

                dpP0.X = RDart1.X - BWDart
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, Int1)

            ' Straight Argyle repeats BackLegCut's argyle construction: BCrotchPt moves BCrotchExt
            ' past centre back, and the centre back is drawn through MidHip and MidCrotch.
            Case 5
                'Straight Argyle
                FCrotchExt = (FHip * gdFCrotch) - 0.5
                BCrotchExt = (BHip * gdBCrotch)
                Inseam.X = -(gdBodyWidth + (BCrotchExt - 1.5))
                Inseam.Y = -(Crotch + 3)
                Ss.X = -(gdBodyWidth - BHip + 0.5)
                Ss.Y = -(Crotch)
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth)
                AddArcBP(BSideWaist, dpP1, dpP2)
                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth)
                AddLineBP(dpP0, Ss)

                ' The moved BCrotchPt is also the end used by the garment-type centre-back and
                ' crotch lines below.
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = -(Crotch)
                AddLineBP(BCrotchPt, Inseam)

                dpP1.X = Ss.X - 0.5
                dpP1.Y = Ss.Y
                AddArcBP(Inseam, dpP1, Ss)
                gdBLegLength = LENGTHOFARC(Inseam, dpP1, Ss)

                dpP1.X = BCrotchPt.X + 0.25
                dpP1.Y = BCrotchPt.Y
                dpP2.X = -gdBodyWidth
                dpP2.Y = -dHipDepth
                P0.X = -gdBodyWidth
                P0.Y = -(dHipDepth - 0.25)
                FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
                LocateMid(BCrotchPt, CrotchInt, MidCrotch)
                LocateMid(dpP2, CrotchInt, MidHip)
                MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)

                P1.X = MidCrotch.X + 0.25
                P1.Y = MidCrotch.Y
                AddArcBP(MidCrotch, P1, MidHip)
                AddLineBP(BCrotchPt, MidCrotch)
                AddLineBP(CbWaistPt, MidHip)
        End Select

        Select Case giComponentFlag
            Case ccYoke
                gActiveCAD.SetLayer(-1, ccYBack)
                gActiveCAD.SetColor(-1, colYBack)
            Case Else
                gActiveCAD.SetLayer(-1, ccUBack)
                gActiveCAD.SetColor(-1, colUBack)
        End Select
        ' Maillots and one-piece bodysuits draw the centre back from the waist to the crotch point
        ' without seam extension and tag it as a mirror line. Each listed garment case then draws
        ' the crotch line from BCrotchPt to BInseamPt.
        Select Case giGarmentType
            Case gcMaillot, gc1PieceBodysuit
                DrawCB(CbWaistPt, BCrotchPt)
                bReturnVal = (gActiveCAD.Last(glEHandle0))
                If bReturnVal Then SetMirrorLineXData(glEHandle0)
                AddLineBP(BCrotchPt, BInseamPt)
            Case gcSwimSuit
                ' Swimsuits with an indented centre back, or with BClosure 1, get a plain line.
                ' Otherwise DrawCB runs down to the seam allowance below the crotch point and is
                ' tagged.
                If gdCbIndent > 0 Then
                    AddLineBP(CbWaistPt, BCrotchPt)
                Else
                    If udtStyle.BClosure = 1 Then
                        AddLineBP(CbWaistPt, BCrotchPt)
                    Else
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                        DrawCB(CbWaistPt, dpP1)
                        bReturnVal = (gActiveCAD.Last(glEHandle0))
                        If bReturnVal Then SetMirrorLineXData(glEHandle0)
                    End If
                End If
                AddLineBP(BCrotchPt, BInseamPt)
            Case gc2PieceBodysuit
                ' Two-piece bodysuits choose the centre back the same way as
                ' BackPanelPrincessLegCut does.
                Select Case udtStyleText.BodiceStyle
                    Case "One Shoulder", "Ballerina"
                        Select Case udtStyleText.UStyle
                            Case "Maillot"
                                If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then 'Short/long
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    DrawCB(dpP0, dpP1)
                                    bReturnVal = (gActiveCAD.Last(glEHandle0))
                                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                                End If
                            Case "Bikini", "Tankini"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                DrawCB(dpP0, dpP1)
                                bReturnVal = (gActiveCAD.Last(glEHandle0))
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)
                            Case Else
                        End Select
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Maillot"
                                Select Case udtStyle.ULength
                                    Case 1, 2
                                        AddLineBP(CbWaistPt, BCrotchPt)
                                    Case Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        DrawCB(dpP0, dpP1)
                                End Select
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                DrawCB(dpP0, dpP1)
                                bReturnVal = (gActiveCAD.Last(glEHandle0))
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End Select
                End Select
                AddLineBP(BCrotchPt, BInseamPt)
            Case Else
        End Select

    End Sub
    ''' <summary>
    ''' Draws the one-piece crotch panel on layer ccUCBack, adds seams and passes it to
    ''' SeparatePieces. Its front edge repeats the front panel's crotch arc to FInseamPt, and its
    ''' back edge is laid out to the length BCrotchLength, so the front and back routines must have
    ''' set both. It adds each inseam edge's length to gdFLegLength and gdBLegLength and overwrites
    ''' BInseamPt.
    ''' </summary>
    Friend Sub CrotchPanel()
        'PURPOSE: Draw and layout the 1-piece crotch panel
        gActiveCAD.SetLayer(-1, ccUCBack)
        gActiveCAD.SetColor(-1, colUCBack)

        ' The centre-front fold runs from 2.5 above to 4 below the crotch line, extended by the
        ' seam allowance at both ends. With Crotch 10 and SeamAll 0.375 it spans Y −7.125 to
        ' −14.375.
        dpP0.X = 0
        dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        bReturnVal = (gActiveCAD.Last(glEHandle0))
        If bReturnVal Then SetMirrorLineXData(glEHandle0)

        ' The fold-line label sits just left of the fold, 3 below the crotch line.
        dpP0.X = -0.125
        dpP0.Y = -(Crotch + 3)
        DrawFoldlineText(dpP0)

        ' The front edge uses the same crotch point and 0.25 bow as the front panel's crotch arc,
        ' ending at FInseamPt.
        dpP0.X = 0
        dpP0.Y = -(Crotch - 2.5)
        dpP1.X = -0.25
        dpP1.Y = -(Crotch - 2.5)
        AddArcBP(dpP0, dpP1, FInseamPt)

        ' This inseam edge runs from the crotch-line inseam up to FInseamPt, and its length is
        ' added so the front leg length includes the panel.
        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -(Crotch)
        dpP1.X = -(udtSetting.CrotchWidth / 2)
        dpP1.Y = -(Crotch) + 0.25
        AddArcBP(dpP0, dpP1, FInseamPt)
        gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, FInseamPt)

        ' A provisional end, 2.5 past half the crotch width and 3.625 below the crotch line, fixes
        ' the back arc's direction from (0, −(Crotch + 4)). LocatePtArc then replaces BInseamPt
        ' with the point BCrotchLength along that arc, so the panel's back seam matches the back
        ' panel's crotch arc.
        dpP0.X = 0
        dpP0.Y = -(Crotch + 4)
        dpP1.X = -0.25
        dpP1.Y = -(Crotch + 4)
        BInseamPt.X = -(udtSetting.CrotchWidth / 2 + 2.5)
        BInseamPt.Y = -(Crotch + 3.625)
        LocatePtArc(dpP0, dpP1, BInseamPt, BCrotchLength, BInseamPt)
        AddArcBP(dpP0, dpP1, BInseamPt)

        ' The back inseam edge runs from the crotch-line inseam down to BInseamPt through a point
        ' 0.125 out and 0.25 below; its length goes into gdBLegLength.
        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -(Crotch)
        dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
        dpP1.Y = -(Crotch + 0.25)
        AddArcBP(dpP0, dpP1, BInseamPt)
        gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, BInseamPt)

        ' The piece label is drawn from gsPieceName near the panel's middle.
        dpP0.X = -1.5
        dpP0.Y = -(Crotch + 1)
        gsPieceName = "Crotch Panel"
        DrawText(dpP0, ccUCBack)

        ' Seam allowance is added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(ccUCBack, colUCBack, True)

        ' SeparatePieces receives the panel layer and a point chosen by garment and style.
        ' Maillots use (8, −8), One Shoulder, Halter or Ballerina bodices use (18, 20), Body
        ' Shaper uses (8, 8), and the rest use (8, 1.5 × Cf), so Cf 14 gives (8, 21).
        Select Case giGarmentType
            Case gcMaillot
                dpP0.X = 8
                dpP0.Y = -8
            Case Else
                Select Case udtStyleText.BodiceStyle
                    Case "One Shoulder", "Halter", "Ballerina"
                        dpP0.X = 18
                        dpP0.Y = 20
                    Case Else
                        If udtStyleText.UStyle = "Body Shaper" Then
                            dpP0.X = 8
                            dpP0.Y = 8
                        Else
                            dpP0.X = 8
                            dpP0.Y = udtMeas.Cf * 1.5
                        End If
                End Select
        End Select
        SeparatePieces(ccUCBack, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the front crotch connection and the centre-front edge. With a crotch panel, the crotch
    ''' point and inseam are joined by an arc bowing 0.25 off centre front; without one, by a
    ''' straight line. For giFBodySide 1 the inseam and middle X values are negated. The
    ''' centre-front edge is either a plain line or a DrawCF line extended by the seam allowance at
    ''' both ends, chosen by bodice style, bottom length, closure and neckline code.
    ''' </summary>
    Friend Sub DrawLegStylesCenterFront(ByVal CfWaistPt As Point2d, ByVal FCrotchPt As Point2d, ByVal FInseamPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        FMidCrotchPt.X = FCrotchPt.X - 0.25
        FMidCrotchPt.Y = FCrotchPt.Y

        ' FCrotchPt stays on centre front at X = 0, so only the inseam point and the middle point
        ' need negating for side 1.
        If udtStyle.CrotchPanel Then
            Select Case giFBodySide
                Case 1
                    FInseamPt.X = -FInseamPt.X
                    FMidCrotchPt.X = -FMidCrotchPt.X
                    AddArcBP(FCrotchPt, FMidCrotchPt, FInseamPt)
                Case Else
                    AddArcBP(FCrotchPt, FMidCrotchPt, FInseamPt)
            End Select
        Else
            Select Case giFBodySide
                Case 1
                    FInseamPt.X = -FInseamPt.X
                    AddLineBP(FCrotchPt, FInseamPt)
                Case Else
                    AddLineBP(FCrotchPt, FInseamPt)
            End Select
        End If

        ' One Shoulder and Ballerina are tested first; other bodice styles go on to the Plunge,
        ' Cut Out and closure tests.
        Select Case udtStyleText.BodiceStyle
            Case "One Shoulder", "Ballerina"
                ' Lengths 1 and 2 with UClosure 2 get a plain line; other closures and other
                ' lengths get the extended DrawCF line.
                Select Case udtStyle.ULength
                    Case 1, 2
                        If udtStyle.UClosure = 2 Then
                            AddLineBP(CfWaistPt, FCrotchPt)
                        Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                            dpP1.X = FCrotchPt.X
                            dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                            DrawCF(dpP0, dpP1)
                        End If
                    Case Else
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                        dpP1.X = FCrotchPt.X
                        dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                End Select
            Case Else
                ' Plunge always takes the plain line, and Cut Out starts the centre front 2 below
                ' the waist, with the seam allowance added above that.
                Select Case udtStyleText.BodiceStyle
                    Case "Plunge"
                        AddLineBP(CfWaistPt, FCrotchPt)
                    Case "Cut Out"
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y - 2 + udtSetting.SeamAll
                        dpP1.X = FCrotchPt.X
                        dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                    Case Else
                        ' UClosure 2 takes the plain line before the neckline code is consulted.
                        If udtStyle.UClosure = 2 Then
                            AddLineBP(CfWaistPt, FCrotchPt)
                        Else
                            ' Neckline codes 10, 11, 12, 33 and 38 take the plain line; other
                            ' codes take the extended DrawCF line.
                            Select Case udtStyle.FNeckline
                                Case 10, 11, 12, 33, 38 'round, sweetheart, square, straight fold over, petal v
                                    AddLineBP(CfWaistPt, FCrotchPt)
                                Case Else
                                    dpP0.X = CfWaistPt.X
                                    dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = FCrotchPt.X
                                    dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
                                    DrawCF(dpP0, dpP1)
                            End Select
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Draws the centre-back edge from CbWaistPt to BCrotchPt, either as a plain line or as a
    ''' DrawCB line extended by the seam allowance at both ends. The choice depends on garment type,
    ''' bodice and bottom styles, length, closure, neckline code and centre-back indent. One branch
    ''' instead draws the mirrored crotch arc from LBInseamPt, the module field set by
    ''' BackPanelLegCut.
    ''' </summary>
    Friend Sub DrawLegStylesCenterBack(ByVal CbWaistPt As Point2d, ByVal BCrotchPt As Point2d, ByVal BInseamPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Maillots and one-piece bodysuits get the extended line, except for the Body Shaper
        ' bottom.
        Select Case giGarmentType
            Case gcMaillot, gc1PieceBodysuit
                Select Case udtStyleText.UStyle
                    Case "Body Shaper"
                        AddLineBP(CbWaistPt, BCrotchPt)
                    Case Else
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                        dpP1.X = BCrotchPt.X
                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                        DrawCB(dpP0, dpP1)
                End Select
            Case gc2PieceBodysuit
                Select Case udtStyleText.BodiceStyle
                    Case "One Shoulder", "Ballerina"
                        Select Case udtStyleText.UStyle
                            Case "Maillot"
                                Select Case udtStyle.ULength
                                    Case 1, 2
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        DrawCB(dpP0, dpP1)
                                    Case Else
                                        ' For a Maillot bottom of other lengths, side 1 draws an
                                        ' arc from the mirrored inseam through the crotch point to
                                        ' BInseamPt, and no centre back.
                                        If giBBodySide = 1 Then AddArcBP(LBInseamPt, BCrotchPt, BInseamPt)
                                End Select
                            Case "Bikini", "Tankini"
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                dpP1.X = BCrotchPt.X
                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                DrawCB(dpP0, dpP1)
                        End Select
                    Case Else
                        ' An indented centre back takes the plain line. So do neckline codes 14,
                        ' 15, 17 to 21, 23 to 25, 27, 31 to 33 and 39 to 41; for example 19
                        ' matches and 22 does not.
                        If gdCbIndent > 0 Then
                            AddLineBP(CbWaistPt, BCrotchPt)
                        Else
                            Select Case udtStyle.BNeckline
                                Case 14, 15, 17 To 21, 23 To 25, 27, 31 To 33, 39 To 41
                                    AddLineBP(CbWaistPt, BCrotchPt)
                                Case Else
                                    dpP0.X = CbWaistPt.X
                                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    dpP1.X = BCrotchPt.X
                                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                    DrawCB(dpP0, dpP1)
                            End Select
                        End If
                End Select
            Case Else
                ' Other garment types draw a centre back only on side 0.
                Select Case giBBodySide
                    Case 0
                        Select Case udtStyleText.BodiceStyle
                            Case "One Shoulder", "Ballerina"
                                ' Length 1 or 2 draws a plain line when BClosure is 1 and the
                                ' extended DrawCB line otherwise; other lengths draw nothing.
                                If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                                    If udtStyle.BClosure = 1 Then
                                        AddLineBP(CbWaistPt, BCrotchPt)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        DrawCB(dpP0, dpP1)
                                    End If
                                ElseIf udtStyle.ULength = 2 Then
                                    If udtStyle.BClosure = 1 Then
                                        AddLineBP(CbWaistPt, BCrotchPt)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        dpP1.X = BCrotchPt.X
                                        dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                        DrawCB(dpP0, dpP1)
                                    End If
                                End If
                            Case Else
                                ' The indent, then the neckline code, then BClosure 1 each select
                                ' the plain line; the extended DrawCB line is drawn only when none
                                ' of them applies.
                                If gdCbIndent > 0 Then
                                    AddLineBP(CbWaistPt, BCrotchPt)
                                Else
                                    Select Case udtStyle.BNeckline
                                        Case 14, 15, 17 To 21, 23 To 25, 27, 31 To 33, 39 To 41
                                            AddLineBP(CbWaistPt, BCrotchPt)
                                        Case Else
                                            If udtStyle.BClosure = 1 Then
                                                AddLineBP(CbWaistPt, BCrotchPt)
                                            Else
                                                dpP0.X = CbWaistPt.X
                                                dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                                                dpP1.X = BCrotchPt.X
                                                dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                                                DrawCB(dpP0, dpP1)
                                            End If
                                    End Select
                                End If
                        End Select
                End Select
        End Select
    End Sub
End Module
