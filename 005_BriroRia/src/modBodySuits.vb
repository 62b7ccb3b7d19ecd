''' <summary>
''' Drafts stretch bodysuit and leggings pattern pieces as lines and three-point arcs on CAD layers.
''' BodysuitFront builds the front on layer 100 and then calls BodysuitBack, which builds the back
''' on layer 104 and moves it apart with SeparatePieces. TightsFront builds a one-piece legging on
''' layer 108. All three share the module-level points and sizes below and recompute the widths they
''' need before drawing. BodysuitBack reads the shoulder length gdFShLth that BodysuitFront stores,
''' so it must run after the front. The waist lies on Y = 0, with the body above it and the leg
''' below, and the front crotch line runs down X = 0.
''' </summary>
Module modBodySuits

    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim dpTNotch As Point2d
    Dim dpBNotch As Point2d
    Dim ArmscyeTop As Point2d
    Dim FlaredSs As Point2d
    Dim FlaredInseam As Point2d
    Dim dAngle As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim P0 As Point2d
    Dim LegLength As Double
    ''' <summary>
    ''' Scratch points: dpP0, dpP1 and dpP2 are reassigned before nearly every drawing call, so
    ''' their values matter only between one assignment and the next call.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    ''' <summary>
    ''' Per-piece widths and depths, overwritten from the current measurements by each drafting
    ''' routine.
    ''' </summary>
    Dim FHip As Double
    Dim FCrotchExt As Double
    Dim BHip As Double
    Dim BCrotchExt As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim KneeDepth As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim Crotch As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim Inseam As Point2d
    Dim Depth As Double
    Dim Ss As Point2d

    Friend Sub BodysuitFront()
        Try

            ' The swimwear helpers supply the front and back chest, waist and hip widths. Depth,
            ' 0.44 of udtMeas.Cb, is the chest height above the waist.
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)
            Depth = udtMeas.Cb * 0.44

            ' The crotch extension is a third of the front hip, scaled. -(FHip - FGrain) is then
            ' the X halfway between the side hip at -FHip and the crotch tip at FCrotchExt. E.g.
            ' FHip 9 and StretchReduction 0.9 give FCrotchExt 2.7 and FGrain 5.85.
            FCrotchExt = (FHip / 3) * udtSetting.StretchReduction

            FGrain = (FHip + FCrotchExt) / 2

            Crotch = gdCrotchDepth * udtSetting.StretchReduction

            KneeDepth = udtSetting.KneeDepth * udtSetting.StretchReduction
            ' The front hem is half the hem circumference less 0.25. BodysuitBack adds the same
            ' 0.25, so the two halves still total PantHemCir times StretchReduction.
            FHem = (CDbl(udtSetting.PantHemCir) / 2 - 0.25) * udtSetting.StretchReduction

            ' FArmDepth is located Armdrop along the side line from the chest side at (-FChest,
            ' Depth) toward the waist side.
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            dpP0.X = -FHip : dpP0.Y = -udtSetting.HipDepth
            dpP1.X = -FWaist : dpP1.Y = 0
            ' FSideWaist lies 2 from the waist toward the hip. FSideHip lies 2 from the hip toward
            ' the outer knee.
            Locate(dpP1, dpP0, 2, FSideWaist)
            dpP0.X = -FHip : dpP0.Y = -udtSetting.HipDepth
            ' The outer knee X is the knee centre minus half of FHem plus KneeCir; the inner knee
            ' uses the opposite signs. E.g. centre -3.15, FHem 4 and KneeCir 1 give an outer X of
            ' -6.15 and an inner X of -0.15.
            dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
            dpP1.Y = -KneeDepth
            Locate(dpP0, dpP1, 2, FSideHip)
            'Neck and Shoulder
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            DrawNecklineFront(0, 0, 100, colUFront)

            ' Ss and Inseam return as the side seam and inseam ends at the hem, and every leg
            ' branch below finishes at them.
            Call BodysuitFrontPantLength(Ss, Inseam)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The armhole's middle point gets its height from a construction half the
            ' shoulder-to-armhole drop off the neck-shoulder line. Its X is then reset to 0.125
            ' right of the shoulder, so only the Y of LinePt's result survives.
            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, ArmscyeTop)
            LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.125
            AddLineBP(NeckPt, ShoulderPt)
            ' The shoulder length is recomputed here, and BodysuitBack later reads it to give the
            ' back shoulder the same length. The armhole arc length is kept in gdFArmLength.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
            gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)
            'Waist
            dpP1.X = -FWaist : dpP1.Y = 0
            ' dpTNotch sits 1 from the waist toward the armhole depth. The side curve runs from it
            ' through the 0.75 point of the waist-to-hip arc to dpBNotch, the 1 point.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)
            dpP0.X = -FWaist : dpP0.Y = 0
            dpP1.X = -FHip : dpP1.Y = -(udtSetting.HipDepth - 0.5)
            dpP2.X = -FHip : dpP2.Y = -(udtSetting.HipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            ' dpP0 is both the arc start and the output here. This call must therefore follow the
            ' one that computes dpBNotch from the original waist point.
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)
            'Side Hip
            dpP0.X = -FHip : dpP0.Y = -udtSetting.HipDepth
            AddArcBP(dpBNotch, dpP0, FSideHip)
            'Crotch
            dpP0.X = 0 : dpP0.Y = 0
            ' The straight centre line ends FCrotchExt above the crotch depth, and an arc then
            ' reaches the crotch tip. E.g. Crotch 10 and FCrotchExt 2.7 end the line at Y -7.3 and
            ' put the tip at (2.7, -10).
            dpP1.X = 0 : dpP1.Y = -Crotch + FCrotchExt
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = -Crotch + FCrotchExt
            dpP1.X = 0 : dpP1.Y = -Crotch + (FCrotchExt - 0.25)
            dpP2.X = FCrotchExt : dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)
            ' A leg longer than the knee-to-crotch distance gets knee shaping and a leg style. A
            ' shorter leg runs straight from the side hip to the hem in the Else branch.
            If udtSetting.PantsFinLength > KneeDepth - Crotch Then
                'Side Seam to Inseam
                dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir) : dpP1.Y = -KneeDepth
                AddLineBP(FSideHip, dpP1)
                dpP0.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir) : dpP0.Y = -KneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir) : dpP1.Y = -KneeDepth + 0.25
                dpP2.X = FCrotchExt : dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP0.Y = -KneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP1.Y = -KneeDepth
                DrawKneeline(dpP0, dpP1)

                Select Case udtStyle.PantLegStyle
                    Case 3
                        dpP0.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                        dpP0.Y = -KneeDepth
                        ' For flare, each knee-to-hem line keeps its length but is rotated by the
                        ' angle INCHtoRAD gives for half of PantFlare, with the inseam and the
                        ' side seam turned in opposite directions. The hem then becomes an arc
                        ' through a point 1 toward the side and 0.25 below the flared inseam end.
                        dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Inseam)
                        LinePt(dpP0, Inseam, LegLength, dAngle, FlaredInseam)
                        AddLineBP(dpP0, FlaredInseam)
                        dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                        dpP0.Y = -KneeDepth
                        dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                        LegLength = LINELENGTH(dpP0, Ss)
                        LinePt(dpP0, Ss, LegLength, -dAngle, FlaredSs)
                        AddLineBP(dpP0, FlaredSs)
                        dpP1.X = FlaredInseam.X - 1 : dpP1.Y = FlaredInseam.Y - 0.25
                        AddArcBP(FlaredSs, dpP1, FlaredInseam)
                    Case Else
                        'Normal
                        dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                        dpP0.Y = -KneeDepth
                        AddLineBP(dpP0, Ss)
                        dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                        dpP1.Y = -KneeDepth
                        AddLineBP(Inseam, dpP1)
                        ' The hem line is closed only when PantsHemline is 0. When it is 1,
                        ' StirrupsFront is drawn further down.
                        If udtStyle.PantsHemline = 0 Then AddLineBP(Ss, Inseam)
                End Select
            Else
                'Side Seam to Inseam
                dpP1.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP1.Y = -KneeDepth
                AddLineBP(FSideHip, Ss)
                ' For a short leg, the inseam curves from the crotch tip to the hem through a
                ' point 0.25 above the inseam end.
                dpP0.X = FCrotchExt
                dpP0.Y = -Crotch
                dpP1.X = Inseam.X
                dpP1.Y = Inseam.Y + 0.25
                AddArcBP(dpP0, dpP1, Inseam)
                AddLineBP(Ss, Inseam)
            End If

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -1
            dpP1.Y = 0
            DrawWaistline(dpP0, dpP1)

            If udtStyle.PantsHemline = 1 Then
                dpP0.X = -(FHip - FGrain + FHem / 2 + udtSetting.KneeCir)
                dpP0.Y = -KneeDepth
                dpP1.X = -(FHip - FGrain - FHem / 2 - udtSetting.KneeCir)
                dpP1.Y = -KneeDepth
                ' StirrupsFront gets the hem ends, then the inseam-side knee point, then the
                ' side-seam knee point.
                Call StirrupsFront(Ss, Inseam, dpP1, dpP0)
            End If

            ' DrawDOGS gets the hem midpoint and a point straight above it at Y = 1.
            LocateMid(Ss, Inseam, P0)
            dpP0.X = P0.X : dpP0.Y = 1
            DrawDOGS(P0, dpP0)

            ' A seam allowance is added only for a positive SeamAll. The label goes 1 right of the
            ' shoulder at chest height.
            If udtSetting.SeamAll > 0.0 Then AddSeams(100, colUFront, True)
            dpP0.X = gdpFShldPt.X + 1
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' BodysuitBack has no handler of its own, so any exception in it is caught below and
            ' reported under this routine's name.
            gdSloperYOffset = gdSideseam
            Call BodysuitBack()

        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back as a mirror of the front about the centre back at X = -gdBodyWidth: side
    ''' widths lie to the right of it and the crotch extension to the left. It reuses the module
    ''' state and needs gdFShLth from BodysuitFront.
    ''' </summary>
    Friend Sub BodysuitBack()
        ' The back centre seam starts this far right of the centre back at the waist.
        Dim dHipWidth As Double = 0.5
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)
        Depth = udtMeas.Cb * 0.44

        ' The back crotch extension is a third of BHip plus 0.75, scaled. BGrain reduces to two
        ' thirds of BHip because gdBodyWidth cancels, so BHip 9 gives 6.
        BCrotchExt = (BHip / 3 + 0.75) * udtSetting.StretchReduction
        BGrain = ((gdBodyWidth + BHip / 3) - (gdBodyWidth - BHip)) / 2

        Crotch = gdCrotchDepth * udtSetting.StretchReduction

        KneeDepth = udtSetting.KneeDepth * udtSetting.StretchReduction
        ' The back hem takes the 0.25 the front hem gave up.
        BHem = (CDbl(udtSetting.PantHemCir) / 2 + 0.25) * udtSetting.StretchReduction

        DrawNecklineBack(0, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Back side points are measured from the centre back, so a width w lands at X =
        ' -(gdBodyWidth - w).
        dpP0.X = -(gdBodyWidth - BChest) : dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(udtSetting.HipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)
        dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = -udtSetting.HipDepth
        dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir) : dpP1.Y = -KneeDepth
        Locate(dpP0, dpP1, 2, BSideHip)
        Locate(gdpBShldPt, gdpBNeckPt, (gdpBShldPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(gdpBShldPt, ArmscyeTop, (gdpBShldPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ArmscyeTop.X + 0.5 + udtSetting.BChestWidth
        ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.BChestLevel

        'Hemline
        Call BodysuitBackPantLength(Ss, Inseam)

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        ' Moves the back shoulder point along the neck-to-shoulder line to the front length
        ' gdFShLth, so the two shoulder seams match.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ' As a mirror of the front, the armhole middle point sits 0.125 left of the shoulder.
        ArmscyeTop.X = ShoulderPt.X - 0.125
        AddLineBP(NeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
        gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)
        AddLineBP(BArmDepth, dpTNotch)
        dpP0.X = -(gdBodyWidth - BWaist) : dpP0.Y = 0
        AddLineBP(dpP0, BSideWaist)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(udtSetting.HipDepth - 0.125)
        ' dpP1 is read as an arc point and then replaced by the 0.75 point of the side arc.
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)
        ' The hip arc's middle point is 0.2 nearer the centre back than the hip width.
        dpP0.X = -(gdBodyWidth - (BHip - 0.2)) : dpP0.Y = -udtSetting.HipDepth
        AddArcBP(dpBNotch, dpP0, BSideHip)

        ' The centre back seam slants from dHipWidth right of the centre back at the waist to the
        ' centre back line at the top of the crotch curve.
        dpP0.X = -(gdBodyWidth - dHipWidth) : dpP0.Y = 0
        dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch + BCrotchExt
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth : dpP0.Y = -Crotch + BCrotchExt
        dpP1.X = -(gdBodyWidth + (BCrotchExt - 0.25)) : dpP1.Y = -(Crotch - 0.01)
        dpP2.X = -(gdBodyWidth + BCrotchExt) : dpP2.Y = -Crotch
        ' For a hip circumference over 44, the crotch arc's middle point drops from 0.01 above the
        ' crotch depth to 0.05 below it.
        If udtMeas.HipCir > 44 Then dpP1.Y = -(Crotch + 0.05)
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.PantsFinLength > KneeDepth - Crotch Then

            ' Because the piece is mirrored, the inseam knee point here is the more negative X
            ' (+BHem/2 + KneeCir), the opposite of the front.
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir) : dpP1.Y = -KneeDepth
            AddLineBP(BSideHip, dpP1)
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP1.Y = -KneeDepth + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP2.Y = -KneeDepth
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -KneeDepth
            DrawKneeline(dpP0, dpP1)

            Select Case udtStyle.PantLegStyle
                Case 3
                    ' The flare rotations carry the opposite signs to the front, and the hem arc
                    ' point sits 1 to the right, matching the mirroring.
                    dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
                    dpP0.Y = -KneeDepth
                    dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Inseam)
                    LinePt(dpP0, Inseam, LegLength, -dAngle, FlaredInseam)
                    AddLineBP(dpP0, FlaredInseam)
                    dpP0.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
                    dpP0.Y = -KneeDepth
                    dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(dpP0, Ss)
                    LinePt(dpP0, Ss, LegLength, dAngle, FlaredSs)
                    AddLineBP(dpP0, FlaredSs)
                    dpP1.X = FlaredInseam.X + 1 : dpP1.Y = FlaredInseam.Y - 0.25
                    AddArcBP(FlaredSs, dpP1, FlaredInseam)
                Case Else
                    dpP0.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
                    dpP0.Y = -KneeDepth
                    AddLineBP(dpP0, Ss)
                    dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
                    dpP0.Y = -KneeDepth
                    AddLineBP(dpP0, Inseam)
                    If udtStyle.PantsHemline = 0 Then AddLineBP(Ss, Inseam)
            End Select
        Else

            ' For a short back leg, the side runs straight to the hem and the inseam curves from
            ' the crotch tip through a point 0.25 above Inseam.
            AddLineBP(BSideHip, Ss)
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = -Crotch
            dpP1.X = Inseam.X : dpP1.Y = Inseam.Y + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir) : dpP2.Y = -KneeDepth
            AddArcBP(dpP0, dpP1, Inseam)
            AddLineBP(Ss, Inseam)
        End If

        If udtStyle.PantsHemline = 1 Then
            dpP0.X = -(gdBodyWidth - BHip + BGrain + BHem / 2 + udtSetting.KneeCir)
            dpP0.Y = -KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - BHem / 2 - udtSetting.KneeCir)
            dpP1.Y = -KneeDepth
            ' As in the front call, the inseam-side knee point is passed before the side-seam one.
            StirrupsBack(Ss, Inseam, dpP0, dpP1)
        End If

        LocateMid(Ss, Inseam, P0)
        dpP0.X = P0.X : dpP0.Y = 1
        DrawDOGS(P0, dpP0)
        ' The label sits 2 left of the centre back at chest height.
        dpP0.X = -(gdBodyWidth + 2) : dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0.0 Then AddSeams(104, colUBack, True)

        ' SeparatePieces moves layer 104 by the offset from GetSeparatePiecesBackOffset, after the
        ' seams are added.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdSloperYOffset = gdSideseam

    End Sub

    ''' <summary>
    ''' Drafts leggings as one piece: front and back meet at a side line marked at X = -FHip rather
    ''' than sewn, with the front crotch at X = 0 and the back crotch around X = -gdBodyWidth.
    ''' </summary>
    Friend Sub TightsFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Body/hip depth
            FWaist = udtSetting.LowWaist / 4 * udtSetting.StretchReduction
            BWaist = udtSetting.LowWaist / 4 * udtSetting.StretchReduction

            FHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
            ' The user's crotch extension is added before scaling. E.g. FHip 9, FCrotchExt setting
            ' 0.5 and StretchReduction 0.9 give (3 + 0.5) × 0.9 = 3.15.
            FCrotchExt = (FHip / 3 + udtSetting.FCrotchExt) * udtSetting.StretchReduction
            FGrain = (FHip + FCrotchExt) / 2 * udtSetting.StretchReduction
            Crotch = gdCrotchDepth * udtSetting.StretchReduction

            FHem = CDbl(udtSetting.PantHemCir) / 2 * udtSetting.StretchReduction


            BHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
            BCrotchExt = (BHip / 3 + 0.75 + udtSetting.BCrotchExt) * udtSetting.StretchReduction
            BGrain = ((gdBodyWidth + BHip / 3) - (gdBodyWidth - BHip)) / 2 * udtSetting.StretchReduction
            BHem = CDbl(udtSetting.PantHemCir) / 2 * udtSetting.StretchReduction


            ' The front waist ends FWaist right of the side line, and the back waist BWaist left
            ' of it and 2 higher. E.g. FHip 9 and FWaist 8 put CF at X -1 and CB at X -17.
            CfWaistPt.X = -(FHip - FWaist) : CfWaistPt.Y = 0
            CbWaistPt.X = -(FHip + BWaist) : CbWaistPt.Y = 2
            FSideWaist.X = -FHip : FSideWaist.Y = 0
            'Hemline
            Call BodysuitFrontPantLength(Ss, Inseam)
            ' Only the hem heights from BodysuitFrontPantLength are kept. The hem X values are
            ' reset to span FHem toward the front and BHem toward the back of the side line.
            Inseam.X = FSideWaist.X + FHem
            Ss.X = FSideWaist.X - BHem

            dpP1.X = -FHip
            dpP1.Y = Inseam.Y
            ' Marks the side line from the waist down to the hem height.
            DrawMarkings(FSideWaist, dpP1)

            dpP1.X = -FHip : dpP1.Y = 0

            'Waist
            AddArcBP(CfWaistPt, dpP1, CbWaistPt)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, CbWaistPt)

            'Crotch notch
            dpP1.X = 0 : dpP1.Y = -Crotch + FCrotchExt
            AddLineBP(CfWaistPt, dpP1)
            ' Each crotch length adds its straight centre line to its crotch arc, with front and
            ' back kept separately.
            gdFCrotchLength = LINELENGTH(CfWaistPt, dpP1)
            dpP0.X = 0 : dpP0.Y = -Crotch + FCrotchExt
            dpP1.X = 0.1 : dpP1.Y = -Crotch + (FCrotchExt - 0.25)
            dpP2.X = FCrotchExt : dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)
            gdFCrotchLength = gdFCrotchLength + LENGTHOFARC(dpP0, dpP1, dpP2)
            'Back crotch
            dpP1.X = -gdBodyWidth : dpP1.Y = -Crotch + BCrotchExt
            AddLineBP(CbWaistPt, dpP1)
            gdBCrotchLength = LINELENGTH(CbWaistPt, dpP1)
            dpP0.X = -gdBodyWidth : dpP0.Y = -Crotch + BCrotchExt
            dpP1.X = -(gdBodyWidth + (BCrotchExt - 0.25)) : dpP1.Y = -(Crotch - 0.1)
            dpP2.X = -(gdBodyWidth + BCrotchExt) : dpP2.Y = -Crotch
            AddArcBP(dpP0, dpP1, dpP2)

            gdBCrotchLength = gdBCrotchLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            'Hemline
            dpP0.X = FCrotchExt : dpP0.Y = -Crotch
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

            ' A knee line reaching 4 either side of the side line is drawn only when the leg
            ' passes the knee. This test uses the unscaled KneeDepth and gdCrotchDepth.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = -(FHip + 4)
                dpP0.Y = -udtSetting.KneeDepth
                dpP1.X = -(FHip - 4)
                dpP1.Y = -udtSetting.KneeDepth
                DrawKneeline(dpP0, dpP1)
            End If
            ' The back inseam curves from the back crotch tip to Ss through a point 0.25 above it.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = Ss.X
            dpP1.Y = Ss.Y + 0.25
            AddArcBP(dpP0, dpP1, Ss)
            AddLineBP(Ss, Inseam)
            ' gdFHemline keeps the full hem width from Ss to Inseam.
            gdFHemline = LINELENGTH(Ss, Inseam)
            If udtSetting.SeamAll > 0.0 Then AddSeams(108, colLFront, True)
            LocateMid(Ss, Inseam, P0)
            dpP0.X = P0.X : dpP0.Y = -3
            ' DrawDOGS runs between a point 1 plus GodetHeight above the hem midpoint and the
            ' point at Y = -3 below it.
            P0.Y = P0.Y + 1 + udtSetting.GodetHeight
            DrawDOGS(P0, dpP0)

            dpP0.X = -4
            dpP0.Y = -4
            gsPieceName = "Leggings"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

End Module
