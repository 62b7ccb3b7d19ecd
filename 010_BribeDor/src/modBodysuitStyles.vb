' Draws stretch bodysuit, leotard and tights pattern pieces in the active CAD drawing from the
' measurements in udtMeas and the options in udtSetting and udtStyle, scaling most widths and
' depths by udtSetting.StretchReduction. BodysuitFront and LeotardFront draw a front on layer 100
' and then call their matching back routine, which draws on layer 104 and shifts that layer with
' SeparatePieces. TightsFront draws one combined piece on layer 108. All routines share the
' module-level points and sizes, and the back routines recompute most of them, so what a front
' leaves in Ss, Inseam or dpP0 to dpP2 is gone once the back has run. Fronts put center front at X
' = 0 with the side toward negative X, backs are mirrored with center back at X = -gdBodyWidth and
' the side toward the right, and the waist is Y = 0 with the legs below.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET

Module modBodysuitStyles

    ' ************************************************************************************
    ' * CLASS MODULE   modBodysuitStyles    Ver.1.00                                      *
    ' ************************************************************************************

    '***********************************************************************
    '*                         NOTES SECTION
    '*
    '* TYPE       Functions
    '*
    '* $DESCRIPTION:
    '* This module draws Leotard or bodysuit styles.
    '*
    '* $ASSUMPTIONS:
    '*
    '***********************************************************************
    Dim NeckPt As Point2d
    ''' <summary>
    ''' Module-level state shared by every routine here; the back routines overwrite values the
    ''' fronts leave behind.
    ''' </summary>
    Dim BNeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    ''' <summary>
    ''' Upper and lower side notches; the side curve below the armhole runs as an arc from dpTNotch
    ''' through a point on the waist-to-hip arc to dpBNotch.
    ''' </summary>
    Dim dpTNotch As Point2d
    Dim dpBNotch As Point2d
    ''' <summary>
    ''' Hem ends of a flared leg (PantLegStyle 3), found by turning the knee-to-hem lines by dAngle
    ''' while passing LegLength.
    ''' </summary>
    Dim FlaredSs As Point2d
    Dim FlaredInseam As Point2d
    Dim dAngle As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim LegLength As Double
    ''' <summary>
    ''' Scratch points reset before each use; some calls take one as both input and output, so never
    ''' rely on their values across steps.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' Quarter-body widths and lengths after the stretch reduction; F names feed front pieces, B
    ''' names back pieces.
    ''' </summary>
    Dim FHip As Double
    Dim FCrotchExt As Double
    Dim BHip As Double
    Dim BCrotchExt As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim Crotch As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FChest As Double
    Dim BChest As Double
    ''' <summary>
    ''' Hem corners at the inseam and side seam, filled by the PantLength routines and used as
    ''' straight hem ends, flare targets and stirrup inputs.
    ''' </summary>
    Dim Inseam As Point2d
    ''' <summary>
    ''' Height of chest level above the waist: Cf less a third of Cb less 1.
    ''' </summary>
    Dim Depth As Double
    Dim Ss As Point2d

    ' ************************************************************************************
    ' *  This program draws the bodysuit style bodice pattern                            *
    ' ************************************************************************************
    Friend Sub BodysuitFront()

        ' This handler also covers BodysuitBack, which has no Try of its own and is called at the
        ' end of this block.
        Try

            ' Front outlines go on layer 100 in colUFront; AddSeams and DrawStyleText below are
            ' given the same layer.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Quarter circumferences scaled for stretch: ChestCir 36 at StretchReduction 0.9 gives
            ' FChest = 9 * 0.9 = 8.1.
            FChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
            FWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
            FHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
            ' Cf 16 and Cb 15 give Depth = 16 - 5 - 1 = 10, the Y of the chest-level side point.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            Dim FHipDepth As Double
            FHipDepth = udtSetting.HipDepth * udtSetting.StretchReduction
            Dim FKneeDepth As Double
            FKneeDepth = udtSetting.KneeDepth * udtSetting.StretchReduction
            ' FHip already carries StretchReduction and these apply it again: HipCir 36 at 0.9
            ' gives FHip 8.1, FCrotchExt 2.7 * 0.9 = 2.43 and FGrain ((8.1 + 2.43) / 2) * 0.9 =
            ' 4.7385.
            FCrotchExt = (FHip / 3) * udtSetting.StretchReduction
            FGrain = ((FHip + FCrotchExt) / 2) * udtSetting.StretchReduction
            Crotch = gdCrotchDepth * udtSetting.StretchReduction
            ' Front hem is half the hem circumference less 0.25; the back adds 0.25, so the back
            ' leg starts 0.5 wider before reduction.
            FHem = ((udtSetting.PantHemCir / 2) - 0.25) * udtSetting.StretchReduction

            'FRONT ARMHOLE DEPTH
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' Locate takes the chest-level side point, the side waist point and udtSetting.Armdrop
            ' and returns FArmDepth, the lower armhole end passed to DrawFrontArmhole.
            Locate(dpP0, dpP1, (udtSetting.Armdrop), FArmDepth)

            'FRONT WAIST
            gdFrontWaist = FWaist

            'FRONT SIDE WAIST
            dpP0.X = -FHip
            dpP0.Y = -FHipDepth
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' FSideWaist is taken 2 units along the side line from the side waist toward the
            ' hip-level side point.
            Locate(dpP1, dpP0, 2, FSideWaist)

            'DRAW SIDE HIP
            dpP0.X = -FHip
            dpP0.Y = -FHipDepth
            ' Leg points hang on a grainline at X = -(FHip - FGrain); the side-seam knee point is
            ' FHem / 2 + KneeCir beyond it toward the side and the inseam knee point the same
            ' distance toward center front, so the knee spans FHem + 2 * KneeCir.
            dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP1.Y = -FKneeDepth
            ' FSideHip lies 2 units from the hip-level side point toward the side-seam knee point
            ' and joins the hip curve to the leg line.
            Locate(dpP0, dpP1, 2, FSideHip)

            DrawNecklineFront(0, 0, 100, colUFront)

            'DETERMINE LOWER LENGTH
            BodysuitFrontPantLength(Ss, Inseam)

            ' The shoulder and armhole calls work from module copies of gdpFNeckPt and gdpFShldPt
            ' taken after the neckline is drawn.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            'ADD FRONT ARMHOLE LINE FROM ARMHOLE TO THE WAIST
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' Locate from the side waist point toward FArmDepth by 1 gives dpTNotch, where the
            ' straight armhole line ends and the side curve begins.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            'FIND THE FRONT BACK NOTCH POINT
            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(FHipDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FHipDepth - 0.125)
            ' dpBNotch comes from the arc from the side waist through two points 0.5 and 0.125
            ' above hip depth; the next call takes 0.75 on the same arc.
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)

            'BACK SIDE HIP DART
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            ' dpP0 now holds the 0.75 point as the through point of the notch-to-notch arc; it is
            ' then reset to the hip-level side point for the curve down to FSideHip.
            AddArcBP(dpTNotch, dpP0, dpBNotch)
            dpP0.X = -FHip
            dpP0.Y = -FHipDepth
            AddArcBP(dpBNotch, dpP0, FSideHip)

            'ADD CREST LINE FROM WAIST TO CROTCH
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -Crotch + FCrotchExt
            AddLineBP(dpP0, dpP1)
            ' gdFCrotchLength sums the crest line and the crotch arc; with Crotch 10 and
            ' FCrotchExt 2.43 the crest ends at (0, -7.57) and the arc at (2.43, -10).
            gdFCrotchLength = LINELENGTH(dpP0, dpP1)

            'FRONT CROTCH CURVE
            dpP0.X = 0
            dpP0.Y = -Crotch + FCrotchExt
            dpP1.X = 0
            dpP1.Y = -Crotch + (FCrotchExt - 0.25)
            dpP2.X = FCrotchExt
            dpP2.Y = -Crotch
            ' The through point is 0.25 below the crest end on center front.
            AddArcBP(dpP0, dpP1, dpP2)
            gdFCrotchLength = gdFCrotchLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            ' A finished length beyond knee depth less crotch depth reaches past the knee, so the
            ' leg is drawn in two stages through a knee line; otherwise both seams run straight to
            ' Ss and Inseam. FKneeDepth is reduced here while gdCrotchDepth is not.
            If udtSetting.PantsFinLength > (FKneeDepth - gdCrotchDepth) Then
                '<<PANT NEW LEG STYLE >>
                dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP1.Y = -FKneeDepth
                AddLineBP(FSideHip, dpP1)
                ' Inseam curve from the inseam knee point, through a point 0.25 above it, to the
                ' crotch point (FCrotchExt, -Crotch).
                dpP0.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP0.Y = -FKneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP1.Y = -FKneeDepth + 0.25
                dpP2.X = FCrotchExt
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)

                'DRAW KNEE LINE
                dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP0.Y = -FKneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP1.Y = -FKneeDepth
                DrawKneeline(dpP0, dpP1)

                ' Only leg styles 1 (straight) and 3 (flared) draw below the knee here.
                Select Case udtStyle.PantLegStyle
                    Case 1
                        'STRAIGHT LEG 1, THIS DRAWS THE PANT TO THE HEM LINE
                        dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                        dpP0.Y = -FKneeDepth
                        AddLineBP(dpP0, Ss)
                        dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                        dpP1.Y = -FKneeDepth
                        AddLineBP(Inseam, dpP1)
                        ' PantsHemline 1 means stirrups, drawn by StirrupsFront below, so the
                        ' straight hem line is left out.
                        If udtStyle.PantsHemline <> 1 Then
                            AddLineBP(Ss, Inseam)
                        End If
                    Case 3  '<< FLARED LEG 2 >>
                        dpP0.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                        dpP0.Y = -FKneeDepth
                        ' Each flared seam keeps its knee-to-hem length: LinePt gets the original
                        ' LINELENGTH and an angle from INCHtoRAD for half of PantFlare, splitting
                        ' the flare between inseam and side seam.
                        dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Inseam)
                        LinePt(dpP0, Inseam, LegLength, dAngle, FlaredInseam)
                        AddLineBP(dpP0, FlaredInseam)
                        dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                        dpP0.Y = -FKneeDepth
                        dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Ss)
                        ' The side seam turns by -dAngle and the inseam by +dAngle, in opposite
                        ' directions; the mirrored back swaps these signs.
                        LinePt(dpP0, Ss, LegLength, -dAngle, FlaredSs)
                        AddLineBP(dpP0, FlaredSs)

                        ' The hem arc passes 1 toward the side seam and 0.25 below the flared
                        ' inseam end.
                        dpP1.X = FlaredInseam.X - 1
                        dpP1.Y = FlaredInseam.Y - 0.25
                        AddArcBP(FlaredSs, dpP1, FlaredInseam)
                End Select
            Else
                'ADD FRONT SS CREASE
                dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP1.Y = -FKneeDepth
                ' Short leg: the side seam runs from FSideHip straight to Ss and the inseam curves
                ' from the crotch point through 0.25 above Inseam.
                AddLineBP(FSideHip, Ss)
                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = (Inseam.X)
                dpP1.Y = (Inseam.Y) + 0.25
                AddArcBP(dpP0, dpP1, Inseam)
                'ADD INSEAM CREASE
                AddLineBP(Ss, Inseam)
            End If

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -1
            dpP1.Y = 0
            ' DrawWaistline receives center front (0, 0) and a point 1 toward the side.
            DrawWaistline(dpP0, dpP1)    'DRAW WAISTLINE

            If udtStyle.PantsHemline = 1 Then    '<< PLACE STIRRUPS ON PANT >>
                dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP0.Y = -FKneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP1.Y = -FKneeDepth
                ' Stirrups get the hem corners, then the inseam-side knee point before the
                ' side-seam knee point; StirrupsBack gets the same order.
                StirrupsFront(Ss, Inseam, dpP1, dpP0)
            End If

            ' Seam allowances are added only when udtSetting.SeamAll is positive, after all
            ' outlines of layer 100 are drawn.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'GRADE RULE TEXT
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'SET THE SLOPER OFFSET Y FOR THE BACK TO THE SIDESEAM VALUE
            gdSloperYOffset = -gdSideseam
            'DRAW THE BACK PATTERN
            BodysuitBack()

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bodysuit back. Widths are measured from center back at X = -gdBodyWidth, so the side waist
    ''' sits at -(gdBodyWidth - BWaist).
    ''' </summary>
    Friend Sub BodysuitBack()
        BChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

        Dim BKneeDepth As Double
        BKneeDepth = udtSetting.KneeDepth * udtSetting.StretchReduction
        Dim BHipDepth As Double
        BHipDepth = udtSetting.HipDepth * udtSetting.StretchReduction
        ' Back extension adds 0.75 to a third of the hip before reducing: BHip 8.1 at 0.9 gives
        ' (2.7 + 0.75) * 0.9 = 3.105.
        BCrotchExt = ((BHip / 3) + 0.75) * udtSetting.StretchReduction
        ' gdBodyWidth cancels, leaving ((BHip / 3 + BHip) / 2) * StretchReduction; BHip 8.1 at 0.9
        ' gives 5.4 * 0.9 = 4.86.
        BGrain = ((gdBodyWidth + (BHip / 3) - (gdBodyWidth - BHip)) / 2) * udtSetting.StretchReduction
        Crotch = gdCrotchDepth * udtSetting.StretchReduction
        BHem = ((udtSetting.PantHemCir / 2) + 0.25) * udtSetting.StretchReduction


        'BACK ARMHOLE DEPTH
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        gdBackWaist = BWaist
        ' BSideWaist stays fixed for the rest of the routine as the start of the side arcs;
        ' gdBackWaist records the back waist width.
        Locate(dpP0, BSideWaist, (udtSetting.Armdrop), BArmDepth)
        'BACK TSHOULDER NOTCH
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        'FIND THE BACK NOTCH POINT
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        'BACK SIDE HIP DART
        dpP0.X = -(gdBodyWidth - BHip)
        dpP0.Y = -BHipDepth
        dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
        dpP1.Y = -BKneeDepth
        ' BSideHip is 2 units from the hip-level side point toward the side-seam knee point,
        ' mirroring FSideHip.
        Locate(dpP0, dpP1, 2, BSideHip)

        DrawNecklineBack(0, 0, 104, colUBack)

        'DETERMINE LOWER LENGTH
        BodysuitBackPantLength(Ss, Inseam)

        ' Layer 104 and colUBack are set again after DrawNecklineBack, so the rest of the back
        ' outline lands there.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth)


        'ADD BACK ARMHOLE LINE
        AddLineBP(BArmDepth, dpTNotch)

        'FIND THE BACK NOTCH POINT
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BHipDepth - 0.125)
        ' The 0.75 point on the notch arc replaces dpP1 and becomes the through point of the curve
        ' from dpTNotch to dpBNotch.
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)
        ' The hip curve passes 0.2 inside the hip-level side point on its way to BSideHip.
        dpP0.X = -(gdBodyWidth - (BHip - 0.2))
        dpP0.Y = -BHipDepth
        AddArcBP(dpBNotch, dpP0, BSideHip)

        'ADD CREST LINE FROM WAIST TO CROTCH
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = -gdBodyWidth
        dpP1.Y = -Crotch + BCrotchExt
        AddLineBP(dpP0, dpP1)
        ' As on the front, gdBCrotchLength is the crest plus the crotch arc; the back curve
        ' reaches BCrotchExt beyond center back toward negative X.
        gdBCrotchLength = LINELENGTH(dpP0, dpP1)

        'ADD BACK WAIST LINE TO CURVE
        dpP0.X = -(gdBodyWidth - BWaist)
        dpP0.Y = 0
        AddLineBP(dpP0, BSideWaist)

        'BACK CROTCH CURVE
        dpP0.X = -gdBodyWidth
        dpP0.Y = -Crotch + BCrotchExt
        dpP1.X = -(gdBodyWidth + (BCrotchExt - 0.25))
        dpP1.Y = -(Crotch - 0.01)
        dpP2.X = -(gdBodyWidth + BCrotchExt)
        dpP2.Y = -Crotch
        AddArcBP(dpP0, dpP1, dpP2)
        gdBCrotchLength = gdBCrotchLength + LENGTHOFARC(dpP0, dpP1, dpP2)

        ' Same knee test as the front, using BKneeDepth.
        If udtSetting.PantsFinLength > (BKneeDepth - gdCrotchDepth) Then
            ' << PANT STRAIGHT LEG 1/FLARED >>
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -BKneeDepth

            AddLineBP(BSideHip, dpP1)
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            ' On the mirrored back the inseam knee point lies toward center back, BHem / 2 +
            ' KneeCir left of the grainline at -(gdBodyWidth - BHip + BGrain).
            dpP1.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP1.Y = -BKneeDepth + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP2.Y = -BKneeDepth
            AddArcBP(dpP0, dpP1, dpP2)

            'DRAW KNEE LINE
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -BKneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -BKneeDepth
            DrawKneeline(dpP0, dpP1)

            Select Case udtStyle.PantLegStyle
                Case 1
                    dpP0.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
                    dpP0.Y = -BKneeDepth
                    AddLineBP(dpP0, Ss)
                    dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
                    dpP0.Y = -BKneeDepth
                    AddLineBP(dpP0, Inseam)
                    If udtStyle.PantsHemline <> 1 Then
                        AddLineBP(Ss, Inseam)
                    End If

                Case 3  '<< FLARED LEG 2 >>
                    dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
                    dpP0.Y = -BKneeDepth
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Inseam)
                    ' Signs are opposite to the front's because X runs the other way across the
                    ' back leg.
                    LinePt(dpP0, Inseam, LegLength, -dAngle, FlaredInseam)
                    AddLineBP(dpP0, FlaredInseam)

                    dpP0.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
                    dpP0.Y = -BKneeDepth
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, FlaredSs)
                    AddLineBP(dpP0, FlaredSs)

                    ' The hem arc passes 1 toward the side seam and 0.25 below the flared inseam
                    ' end, mirroring the front offset.
                    dpP1.X = (FlaredInseam.X + 1)
                    dpP1.Y = (FlaredInseam.Y - 0.25)
                    AddArcBP(FlaredSs, dpP1, FlaredInseam)
            End Select
        Else
            ' Short back leg: side seam straight to Ss, then the inseam curves from the back
            ' crotch point through 0.25 above Inseam.
            AddLineBP(BSideHip, Ss)
            'ADD INSEAM CREASE
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = (Inseam.X)
            dpP1.Y = (Inseam.Y) + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP2.Y = -BKneeDepth
            AddArcBP(dpP0, dpP1, Inseam)
            AddLineBP(Ss, Inseam)
        End If

        If udtStyle.PantsHemline = 1 Then    'PLACE STIRRUPS ON PANT
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -BKneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -BKneeDepth
            ' Knee points are passed inseam side first, as for StirrupsFront.
            StirrupsBack(Ss, Inseam, dpP0, dpP1)
        End If

        'BACK GRADE RULE TEXT
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'MOVE THE BACK FOR SHOW WITH THE FRONT SINCE IT'S THE LAST PIECE
        GetSeparatePiecesBackOffset(dpP0)
        ' SeparatePieces runs after all back outlines, seams and text are on layer 104.
        SeparatePieces(104, dpP0)

        'SET THE SLOPER OFFSET Y FOR THE BACK TO THE SIDESEAM VALUE
        gdSloperYOffset = -gdSideseam
    End Sub

    ' ************************************************************************************
    ' *  This program draws the Leotard front bodice pattern                             *
    ' ************************************************************************************
    Friend Sub LeotardFront()

        ' This handler also covers LeotardBack, called at the end without a Try of its own.
        Try

            'SET THE LAYER TO THE FRONT
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'SET THE VARIABLES
            FChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
            FWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
            FHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            ' Crotch comes from CrotchLength: 28 at 0.9 gives (14 - 1.25) * 0.9 = 11.475, hip
            ' depth is half of that less 1, 4.7375, and CrotchWidth is halved but not reduced.
            Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

            Dim FHipDepth As Double
            FHipDepth = (Crotch / 2) - 1
            Dim FCrotchWidth As Double
            FCrotchWidth = (udtSetting.CrotchWidth) / 2

            'FRONT ARMHOLE DEPTH
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            DrawNecklineFront(0, 0, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            'ADD FRONT ARMHOLE LINE FROM ARMHOLE TO THE WAIST
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' Armhole, notch and side curve follow the bodysuit front, but the hip arc uses the
            ' leotard hip depth.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            'FIND THE FRONT BACK NOTCH POINT
            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(FHipDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)

            'BACK SIDE HIP DART
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            ' dpBNotch, the lower end of this side curve, is where MaillotFrontLegCut starts the
            ' leg opening, with the widths and crotch values set above.
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            'DRAW FRONT LEG CUT
            MaillotFrontLegCut(dpBNotch, FWaist, FHip, FHipDepth, FCrotchWidth, Crotch)

            'FRONT GRADE RULE TEXT
            dpP0.X = -5
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seams go on layer 100 before LeotardBack switches to layer 104.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'DRAW THE BACK PATTERN
            LeotardBack()

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leotard back; follows the BodysuitBack armhole and notch steps but ends at a leg cut instead
    ''' of a pant leg.
    ''' </summary>
    Friend Sub LeotardBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'SET THE VARIABLES
        BChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        ' Same crotch, hip-depth and crotch-width rules as LeotardFront, recomputed here rather
        ' than taken from the front.
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

        Dim BHipDepth As Double
        BHipDepth = (Crotch / 2) - 1
        Dim BCrotchWidth As Double
        BCrotchWidth = (udtSetting.CrotchWidth) / 2

        'BACK ARMHOLE DEPTH
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth

        ' BSideWaist starts both notch placements and the side arc.
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)

        'BACK TSHOULDER NOTCH
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        'FIND THE BACK NOTCH POINT
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        DrawNecklineBack(0, 0, 104, colUBack)

        ' Layer and color are set again after DrawNecklineBack so later lines go on layer 104 in
        ' colUBack.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(NeckPt, ShoulderPt)
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        'ADD BACK ARMHOLE LINE
        AddLineBP(BArmDepth, dpTNotch)

        'FIND THE BACK NOTCH POINT
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        ' Side curve from dpTNotch through the 0.75 point to dpBNotch, which MaillotBackLegCut
        ' then takes as its start.
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        'DRAW BACK LEG CUT
        MaillotBackLegCut(dpBNotch, BWaist, BHip, BHipDepth, BCrotchWidth, Crotch)

        'BACK GRADE RULE TEXT
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'MOVE THE BACK FOR SHOW WITH THE FRONT SINCE IT'S THE LAST PIECE
        GetSeparatePiecesBackOffset(dpP0)
        ' The back layer is shifted last, after seams and text.
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' One tights piece on layer 108 holding front and back: side line at X = -FHip, front crotch
    ''' at X = 0, back crotch at X = -gdBodyWidth, joined by one waist arc and one hem line.
    ''' </summary>
    Friend Sub TightsFront()

        Try

            'SET THE LAYER TO THE LOWER FRONT
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'SET THE VARIABLES
            FWaist = (udtSetting.LowWaist / 4) * udtSetting.StretchReduction
            BWaist = (udtSetting.LowWaist / 4) * udtSetting.StretchReduction
            FHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
            FCrotchExt = (FHip / 3) * udtSetting.StretchReduction
            FGrain = ((FHip + FCrotchExt) / 2) * udtSetting.StretchReduction
            Crotch = gdCrotchDepth * udtSetting.StretchReduction
            FHem = (udtSetting.PantHemCir / 2) * udtSetting.StretchReduction

            BHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
            BCrotchExt = ((BHip / 3) + 0.75) * udtSetting.StretchReduction
            ' gdBodyWidth cancels here as in BodysuitBack; the hems have no 0.25 offsets, so front
            ' and back hem halves match.
            BGrain = ((gdBodyWidth + (BHip / 3) - (gdBodyWidth - BHip)) / 2) * udtSetting.StretchReduction
            BHem = (udtSetting.PantHemCir / 2) * udtSetting.StretchReduction

            'ADD FRONT SIDE WAIST DART
            CfWaistPt.X = -(FHip - FWaist)
            CfWaistPt.Y = 0
            CbWaistPt.X = -(FHip + BWaist)
            CbWaistPt.Y = 2
            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            ' Only the Y values from BodysuitFrontPantLength are kept; the X values are replaced
            ' so the hem spans FHem to the front side and BHem to the back side of the side line.
            BodysuitFrontPantLength(Ss, Inseam)
            'SET THE SS AND INSEAM FOR STRAIGHT LEG 0
            Inseam.X = FSideWaist.X + FHem
            Ss.X = FSideWaist.X - BHem

            'ADD FRONT TIGHTS SIDE LINE FOR LOWER BODY PANT CYCLE
            dpP1.X = -FHip
            dpP1.Y = Inseam.Y
            ' DrawMarkings marks the side line from the side waist down to hem level.
            DrawMarkings(FSideWaist, dpP1)

            'ADD FRONT TIGHTS WAISTLINE
            dpP1.X = -FHip
            dpP1.Y = 0
            AddArcBP(CfWaistPt, dpP1, CbWaistPt)
            ' gdFWaistLength is the whole waist arc, front and back.
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, CbWaistPt)

            'ADD CREST LINE FROM WAIST TO CROTCH
            dpP1.X = 0
            dpP1.Y = -Crotch + FCrotchExt
            AddLineBP(CfWaistPt, dpP1)

            'ADD FRONT CROTCH CURVE
            dpP0.X = 0
            dpP0.Y = -Crotch + FCrotchExt
            ' The crotch through point is 0.1 off center front, where the bodysuit uses 0.
            dpP1.X = 0.1
            dpP1.Y = -Crotch + (FCrotchExt - 0.25)
            dpP2.X = FCrotchExt
            dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)

            'ADD BACK CREST LINE FROM WAIST TO CROTCH
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch + BCrotchExt
            AddLineBP(CbWaistPt, dpP1)

            'BACK CROTCH CURVE FOR LOWER BODY PANT
            dpP0.X = -gdBodyWidth
            dpP0.Y = -Crotch + BCrotchExt
            ' The back through point is 0.1 above crotch level here, against 0.01 in BodysuitBack.
            dpP1.X = -(gdBodyWidth + (BCrotchExt - 0.25))
            dpP1.Y = -(Crotch - 0.1)
            dpP2.X = -(gdBodyWidth + BCrotchExt)
            dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)

            ''ADD BACK INSEAM CREASE FOR LOWER BODY PANT
            dpP0.X = FCrotchExt
            dpP0.Y = -Crotch
            dpP1.X = (Inseam.X)
            dpP1.Y = (Inseam.Y) + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

            ' The knee line, 4 each side of the side line, is drawn only for legs past the knee;
            ' here KneeDepth is used without the stretch reduction.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then

                'ADD KNEE LINE
                dpP0.X = -(FHip + 4)
                dpP0.Y = -udtSetting.KneeDepth
                dpP1.X = -(FHip - 4)
                dpP1.Y = -udtSetting.KneeDepth
                DrawKneeline(dpP0, dpP1)
            End If

            'TIGHTS INSEAM TO SS CREASES
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = Ss.X
            dpP1.Y = Ss.Y + 0.25
            AddArcBP(dpP0, dpP1, Ss)

            ' CREATE THE HEMLINE
            AddLineBP(Ss, Inseam)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            'DRAW GRADE RULE TEXT
            dpP0.X = -4
            dpP0.Y = -4
            gsPieceName = "Tights"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try

    End Sub

End Module
