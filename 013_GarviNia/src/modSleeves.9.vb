' Drafts sleeve pattern pieces into the active CAD drawing from measurements, settings and bodice
' points held in shared module-level variables. RaglanOnePieceSleeve and SplitSleeve both derive
' cap height and front and back bicep widths from the armhole lengths. They then place cap guide
' points around a vertical centre at X = 0, with the cap top at Y = SlvLength, and draw outlines,
' marks, labels and seams on numbered layers. RaglanOnePieceSleeve also grafts moved and rotated
' bodice raglan points onto its cap, while RuffleSleeve and ShortFlangeSleeve draw flat strips
' sized from gdBArmTop plus gdFArmTop. Each routine reports an exception through
' modErrorCodes.GeneralError with its own name and leaves whatever it had already drawn.
Option Strict Off
Option Explicit On
Partial Module modSleeves
    
    ''' <summary>
    ''' Drafts a one-piece raglan sleeve on layer 119, plus a lower-sleeve label on layer 126 when
    ''' the sleeve is detachable, and publishes the bicep width and sleeve offset for later
    ''' drafting.
    ''' </summary>
    Sub RaglanOnePieceSleeve()

        Dim dX, dY As Double
        Dim pA, pB, pC, pD, pE, pF, pG, pH, pZ0 As modStructures.Point2d

        Try

            ' Each capline is the armhole length plus 0.15 plus the cap ease setting.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

            CapHeight = 0.7 - gdCapIncrement
            ' Cap height is the mean capline times CapHeight plus the cap height setting. For
            ' example, caplines of 10 and 9, with gdCapIncrement 0 and setting 0, give Cap = 9.5 ×
            ' 0.7 = 6.65.
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            ' Each capline acts as a hypotenuse over the vertical cap height: sqrt(10² − 6.65²) ≈
            ' 7.47 for the back and sqrt(9² − 6.65²) ≈ 6.06 for the front. If Cap exceeds a
            ' capline, Math.Sqrt returns NaN instead of throwing, and that NaN reaches every point
            ' below.
            BBicep = System.Math.Sqrt((System.Math.Pow(BCapline, 2)) - (System.Math.Pow(Cap, 2)))
            FBicep = System.Math.Sqrt((System.Math.Pow(FCapline, 2)) - (System.Math.Pow(Cap, 2)))

            Bicep = BBicep + FBicep

            ' Elbow feeds only PtB, the guide used to find Cap2. When the drafted bicep is wider
            ' than the measured one, Elbow is held just under the measurement.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' The cap top at SlvLength is raised above the cap by the shoulder height setting. The
            ' underarm line stays at Y = UArmLength.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the sideways shift that centres the bicep line on X = 0; in the
            ' example above it is −(7.47 − 6.77) ≈ −0.70.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 4

            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -Bicep / 8
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            ' Cap1 comes from the line running from 7/8 of the back bicep out on the underarm line
            ' toward (−Bicep/8, SlvLength), using the distance BBicep/8.
            modCalc.Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength

            ' Cap2 starts where line PtA–PtB crosses line PtC–PtD. The negative distance then
            ' moves it 0.25 along the Cap2–PtA direction, on the side away from PtA.
            modCalc.FindInt(PtA, PtB, PtC, PtD, Cap2)

            modCalc.Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            modCalc.Locate(dpP0, dpP1, Distance, Cap3)

            ' The front guides mirror the back ones, but Cap4 starts 3/4 of FBicep out and uses
            ' FBicep/4 as its distance.
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            modCalc.Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            modCalc.Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' Layer 119 holds the whole one-piece outline, and the seam, text and separation calls
            ' below all name this layer.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' BCap1 is the length of the underarm curve from BUArmPt to Cap1, bending through a
            ' point 0.25 inside the underarm point.
            BCap1 = modCalc.LENGTHOFARC(BUArmPt, dpP1, Cap1)

            ' Cap2 is replaced by the point on Cap1→Cap3 at which the curve plus the straight part
            ' add up to gdBLowerArmLength.
            modCalc.Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)

            DartPoint.X = 0
            DartPoint.Y = SlvLength

            dAngle = modCalc.DEG2RAD(10)
            LegLength = modCalc.LINELENGTH(BUArmPt, DartPoint)

            ' BUArmPt, Cap1 and Cap2 are each swung 10 degrees about the cap top while keeping
            ' their distance from it. All three use the same pivot and angle so the curve keeps
            ' its shape.
            modCalc.LinePt(DartPoint, BUArmPt, LegLength, -dAngle, BUArmPt)

            LegLength = modCalc.LINELENGTH(Cap1, DartPoint)
            modCalc.LinePt(DartPoint, Cap1, LegLength, -dAngle, Cap1)

            LegLength = modCalc.LINELENGTH(Cap2, DartPoint)
            modCalc.LinePt(DartPoint, Cap2, LegLength, -dAngle, Cap2)

            ' After the swing, Cap2 is placed again at gdBLowerArmLength along the arc through the
            ' three points. This final Cap2 carries the back match mark and anchors the raglan
            ' section.
            modFunctionCalls.LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
            modMarkings.FilledCircleMarking(Cap2)

            modFunctionCalls.AddArcBP(BUArmPt, Cap1, Cap2)

            ' dX and dY move the bodice so that its back mid-arm point lands on Cap2. The back
            ' shoulder, neck, raglan mid-neck and mid-chest points are then rotated about Cap2 by
            ' the angle between the moved shoulder and a point 0.25 above the cap top.
            dX = Cap2.X - gdpBMidArm.X
            dY = Cap2.Y - gdpBMidArm.Y

            DartPoint.X = Cap2.X
            DartPoint.Y = Cap2.Y

            dpP1.X = gdpBShldPt.X + dX
            dpP1.Y = gdpBShldPt.Y + dY
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25

            dAngle = modCalc.CalcAngle(Cap2, dpP1, dpP2)

            pA.X = gdpBShldPt.X + dX
            pA.Y = gdpBShldPt.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pA)

            modCalc.LinePt(DartPoint, pA, LegLength, dAngle, pA)

            pB.X = gdpBNeckPt.X + dX
            pB.Y = gdpBNeckPt.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pB)

            modCalc.LinePt(DartPoint, pB, LegLength, dAngle, pB)

            pC.X = gdpRaglanBMidNeck.X + dX
            pC.Y = gdpRaglanBMidNeck.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pC)

            modCalc.LinePt(DartPoint, pC, LegLength, dAngle, pC)

            pD.X = gdpBMidChest.X + dX
            pD.Y = gdpBMidChest.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pD)

            modCalc.LinePt(DartPoint, pD, LegLength, dAngle, pD)

            ' The neck points take the full centring shift but mid-chest takes only half, so the
            ' curve pC–pD–Cap2 runs from the shifted neck to the unshifted Cap2. pA is shifted
            ' later, just before it is used.
            pB.X = pB.X + CenterBicep
            pC.X = pC.X + CenterBicep
            pD.X = pD.X + (CenterBicep / 2)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = modCalc.LENGTHOFARC(Cap4, dpP1, FUarmPt)

            ' Cap6 plays the front role of Cap2. The front curve length FCap3 is measured before
            ' the swing, and Cap6 is set so that FCap3 plus the straight part reaches
            ' gdFLowerArmLength.
            modCalc.Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)

            DartPoint.X = 0
            DartPoint.Y = SlvLength

            ' The front swings 13 degrees with the opposite sign to the back's 10 degrees. Its
            ' rotation reference sits 1.25 above the cap top rather than 0.25.
            dAngle = modCalc.DEG2RAD(13)
            LegLength = modCalc.LINELENGTH(FUarmPt, DartPoint)

            modCalc.LinePt(DartPoint, FUarmPt, LegLength, dAngle, FUarmPt)

            LegLength = modCalc.LINELENGTH(Cap4, DartPoint)
            modCalc.LinePt(DartPoint, Cap4, LegLength, dAngle, Cap4)

            LegLength = modCalc.LINELENGTH(Cap6, DartPoint)
            modCalc.LinePt(DartPoint, Cap6, LegLength, dAngle, Cap6)

            modFunctionCalls.LocatePtArc(FUarmPt, Cap4, Cap6, gdFLowerArmLength, Cap6)

            modMarkings.FilledRectangleMarking(Cap6)
            modFunctionCalls.AddArcBP(FUarmPt, Cap4, Cap6)

            dX = Cap6.X - gdpFMidArm.X
            dY = Cap6.Y - gdpFMidArm.Y
            DartPoint.X = Cap6.X
            DartPoint.Y = Cap6.Y

            dpP1.X = gdpFShldPt.X + dX
            dpP1.Y = gdpFShldPt.Y + dY
            dpP2.X = 0
            dpP2.Y = SlvLength + 1.25

            dAngle = modCalc.CalcAngle(Cap6, dpP1, dpP2)

            pE.X = gdpFShldPt.X + dX
            pE.Y = gdpFShldPt.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pE)

            modCalc.LinePt(DartPoint, pE, LegLength, dAngle, pE)

            pF.X = gdpFNeckPt.X + dX
            pF.Y = gdpFNeckPt.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pF)

            modCalc.LinePt(DartPoint, pF, LegLength, dAngle, pF)

            pG.X = gdpRaglanFMidNeck.X + dX
            pG.Y = gdpRaglanFMidNeck.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pG)

            modCalc.LinePt(DartPoint, pG, LegLength, dAngle, pG)

            pH.X = gdpFMidChest.X + dX
            pH.Y = gdpFMidChest.Y + dY
            LegLength = modCalc.LINELENGTH(DartPoint, pH)

            modCalc.LinePt(DartPoint, pH, LegLength, dAngle, pH)

            pF.X = pF.X + CenterBicep
            pG.X = pG.X + CenterBicep
            pH.X = pH.X + (CenterBicep / 2)

            pF.Y = pF.Y

            modFunctionCalls.AddLineBP(pF, pG)

            ' The sleeve's raglan neck edge is added to the running front neck total, so
            ' gdFNeckLength must already hold the bodice part; calling this routine again would
            ' add the edge a second time.
            gdFNeckLength = gdFNeckLength + modCalc.LINELENGTH(pF, pG)

            modFunctionCalls.AddArcBP(pG, pH, Cap6)

            pE.X = pE.X + CenterBicep
            pA.X = pA.X + CenterBicep

            ' pZ0 lies halfway between the centred shoulder points pE and pA, at the height of pE,
            ' and is the apex of the shoulder shaping drawn next.
            LegLength = System.Math.Abs(pE.X - pA.X) / 2
            pZ0.X = pE.X - LegLength
            pZ0.Y = pE.Y

            Dim pJ, pK As modStructures.Point2d

            modCalc.LocateMid(pF, pZ0, pJ)

            LegLength = modCalc.LINELENGTH(pZ0, pF)

            ' pB is moved along the line from pZ0 until it is as far from pZ0 as pF is, so the
            ' back leg matches the front leg in length.
            modCalc.Locate(pZ0, pB, LegLength, pB)

            modCalc.LocateMid(pB, pZ0, pK)

            modFunctionCalls.AddLineBP(pF, pJ)

            ' pZ0 is lowered by 2 to become the tip. Each leg runs straight to its midpoint and
            ' then curves through a point 0.25 above the tip.
            pZ0.Y = pE.Y - 2

            dpP1.X = pZ0.X
            dpP1.Y = pZ0.Y + 0.25

            modFunctionCalls.AddArcBP(pJ, dpP1, pZ0)
            modFunctionCalls.AddLineBP(pB, pK)
            modFunctionCalls.AddArcBP(pK, dpP1, pZ0)
            modFunctionCalls.AddLineBP(pB, pC)

            ' The back neck total grows by the sleeve's back raglan neck edge in the same way as
            ' the front total.
            gdBNeckLength = gdBNeckLength + modCalc.LINELENGTH(pB, pC)

            modFunctionCalls.AddArcBP(pC, pD, Cap2)

            modCollectionsSleeves.DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            dpP0.X = 0
            dpP0.Y = SlvLength - 3
            dpP1.X = 0
            dpP1.Y = SlvLength - 8

            ' The grainline runs on the centre from 3 to 8 below the cap top and is drawn on the
            ' bias.
            modMarkings.DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = pE.X + 1
            dpP0.Y = pE.Y - 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"

            modText.DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(119, colSleeve, True)

            ' FWristPt is not set in this routine, so the lower-sleeve label is placed from
            ' whatever wrist point earlier drafting left in the shared variable.
            If udtStyle.SleeveDetachable Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"

                modText.DrawText(dpP0, 126)

                If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(126, colSleeveShort, True)

                dpP0.X = 0
                dpP0.Y = -5

                modMarkings.SeparatePieces(126, dpP0)

            End If

            ' Both cap differences are cleared and SlvLength is published for later sleeve-based
            ' drafting. gdBicepWidth is measured between the swung underarm points, so it need not
            ' equal Bicep.
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = modCalc.LINELENGTH(BUArmPt, FUarmPt)

        Catch ex As System.Exception
            ' Any exception goes to GeneralError with this routine's name, and nothing already
            ' drawn is undone. If the failure happens earlier, the shared values above are not
            ' set.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a two-piece sleeve, with a back piece on layer 119 and a front piece on layer 120
    ''' that share the dividing seam pA–P0.
    ''' </summary>
    Sub SplitSleeve()

        Dim pA As modStructures.Point2d

        Try

            ' The caplines and CapHeight come from GetSleeveCapline here, instead of being built
            ' inline as in the raglan routine.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            BBicep = System.Math.Sqrt((System.Math.Pow(BCapline, 2)) - (System.Math.Pow(Cap, 2)))
            FBicep = System.Math.Sqrt((System.Math.Pow(FCapline, 2)) - (System.Math.Pow(Cap, 2)))

            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Without the shoulder-height term, SlvLength − Cap equals UArmLength, which is why
            ' the back underarm curve below uses SlvLength − Cap as its height.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Half the wrist never exceeds half the bicep. With Bicep at 13.5, a hem of 10 gives 5
            ' and a hem of 15 gives 6.75.
            If (Bicep > udtSetting.SleeveHemCir) Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -Bicep / 8
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            modCalc.Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            modCalc.FindInt(PtA, PtB, PtC, PtD, Cap2)

            modCalc.Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            modCalc.Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            modCalc.Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            modCalc.Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            '  *** CALCULATE WRIST ***
            Call GetWristPts(0, BWristPt, FWristPt, 0)

            '  *** DRAW B SLEEVE ***
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, modLayerConstants.colSleeve)

            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap

            ' The back underarm curve runs from BUArmPt through a point 0.25 inside it to Cap1,
            ' and its length starts the back cap total.
            modFunctionCalls.AddArcBP(BUArmPt, dpP1, Cap1)

            BCap1 = modCalc.LENGTHOFARC(BUArmPt, dpP1, Cap1)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y

            ' pA is placed along the line from Cap1 toward a point 0.23 right of Cap2, so that the
            ' curve plus this line equal gdBArmBot. If BCap1 already exceeds gdBArmBot, the
            ' distance is negative.
            modCalc.Locate(Cap1, dpP0, gdBArmBot - BCap1, pA)
            modFunctionCalls.AddLineBP(Cap1, pA)

            BCap2 = modCalc.LINELENGTH(Cap1, pA)

            ' Asymmetrical armholes get no ease mark and no match mark.
            If udtStyle.ArmholeType <> eArmType.Asymmetrical Then
                modCalc.Locate(Cap1, Cap3, 1.5, dpEasePt)
                modMarkings.EaseCircleMarking(dpEasePt)
                modMarkings.FilledCircleMarking(pA)
            End If

            modFunctionCalls.AddLineBP(BUArmPt, BWristPt)

            ' P0, the wrist end of the dividing seam, lies two thirds of dHalfWrist from BWristPt
            ' toward FWristPt and is then moved 0.5 to the left.
            modCalc.Locate(BWristPt, FWristPt, dHalfWrist * 2 / 3, P0)

            P0.X = P0.X - 0.5

            modFunctionCalls.AddLineBP(BWristPt, P0)
            modFunctionCalls.AddLineBP(pA, P0)

            dpP0.X = BWristPt.X + 0.5
            dpP0.Y = BUArmPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 2

            modMarkings.DrawGrainline(dpP0, dpP1)

            '  *** DRAW LOWER SLEEVE ***
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength

            ' Layer 120 begins with the back cap section from the cap top down to pA, so
            ' gdBCapLength covers the whole back cap: the underarm curve, the straight part and
            ' the top curve.
            modFunctionCalls.AddArcBP(dpP0, dpP1, pA)
            BCap3 = modCalc.LENGTHOFARC(dpP0, dpP1, pA)

            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength

            ' The front cap has three parts: a top curve to Cap5, a straight Cap5–Cap4 and an
            ' underarm curve to FUarmPt. Their sum is gdFCapLength.
            modFunctionCalls.AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = modCalc.LENGTHOFARC(dpP0, dpP1, Cap5)

            modFunctionCalls.AddLineBP(Cap4, Cap5)
            FCap2 = modCalc.LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength

            modFunctionCalls.AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = modCalc.LENGTHOFARC(Cap4, dpP1, FUarmPt)

            gdFCapLength = FCap1 + FCap2 + FCap3

            If udtStyle.ArmholeType <> eArmType.Asymmetrical Then
                modMarkings.EaseCircleMarking(Cap4)
                ' The front match mark sits along Cap4→Cap5 at gdFArmBot minus the front underarm
                ' curve.
                modCalc.Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                modMarkings.FilledRectangleMarking(dpP1)
            End If

            modFunctionCalls.AddLineBP(FUarmPt, FWristPt)
            modFunctionCalls.AddLineBP(P0, FWristPt)
            ' pA–P0 is drawn again on this layer so that each piece carries its own copy of the
            ' shared seam.
            modFunctionCalls.AddLineBP(pA, P0)

            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2

            modMarkings.DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            modMarkings.DrawNotch(dpP0, dpP1)

            '  *** DRAW PIECE ***
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            modText.DrawText(dpP0, 120)

            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5
            gsPieceName = "Sleeve Back"
            modText.DrawText(dpP0, 119)

            ' Runs only after gdBCapLength and gdFCapLength have both been set for this draft.
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(120, colUSleeve, True)

            dpP0.X = -3
            dpP0.Y = 0

            ' Only the back piece on layer 119 is moved, by 3 to the left.
            modMarkings.SeparatePieces(119, dpP0)

        Catch ex As System.Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a flat ruffle strip on layer 120 and then a bound armhole facing, except for boat-neck
    ''' garments.
    ''' </summary>
    Sub RuffleSleeve()
        Try

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSleeve)

            ' These Dim lines make the variables local, so the shared SlvLength used by the other
            ' sleeve routines is left unchanged.
            Dim SlvLength, Height, X As Double

            ' The strip is 2.5 times the combined armhole tops. For example, 8 + 7 gives a length
            ' of 37.5 and X = 9.375, and the height of 3 gives a total width of 6.
            SlvLength = (gdBArmTop + gdFArmTop) * 2.5
            Height = 3
            X = SlvLength / 4

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = SlvLength
            dpP1.Y = 0

            modMarkings.DrawMarkings(dpP0, dpP1)
            modMarkings.FilledCircleMarking(dpP0)
            modMarkings.FilledRectangleMarking(dpP1)

            dpP0.X = SlvLength / 2
            dpP0.Y = Height
            dpP1.X = SlvLength / 2
            dpP1.Y = Height - 0.25
            modMarkings.DrawNotch(dpP0, dpP1)

            dpP0.X = SlvLength / 2
            dpP0.Y = -Height
            dpP1.X = SlvLength / 2
            dpP1.Y = -(Height - 0.25)
            modMarkings.DrawNotch(dpP0, dpP1)

            ' The top and bottom edges are straight only between X and SlvLength − X.
            dpP0.X = X
            dpP0.Y = Height
            dpP1.X = SlvLength - X
            dpP1.Y = Height

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = X
            dpP0.Y = -Height
            dpP1.X = SlvLength - X
            dpP1.Y = -Height

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            ' Each corner curves from an end of the centre line at Y = 0 into a straight edge,
            ' bending through a point 0.25 before X, so the strip tapers to a point at both ends.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = X - 0.25
            dpP1.Y = Height
            dpP2.X = X
            dpP2.Y = Height

            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = SlvLength
            dpP0.Y = 0
            dpP1.X = SlvLength - (X - 0.25)
            dpP1.Y = Height
            dpP2.X = SlvLength - X
            dpP2.Y = Height

            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = X - 0.25
            dpP1.Y = -Height
            dpP2.X = X
            dpP2.Y = -Height

            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = SlvLength
            dpP0.Y = 0
            dpP1.X = SlvLength - (X - 0.25)
            dpP1.Y = -Height
            dpP2.X = SlvLength - X
            dpP2.Y = -Height

            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(120, colUSleeve, True)

            dpP0.X = SlvLength / 2
            dpP0.Y = Height / 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            modText.DrawText(dpP0, 120)

            dpP0.X = 5
            dpP0.Y = 4

            modMarkings.SeparatePieces(120, dpP0)

            ' The facing is skipped for boat-neck garments.
            If giGarmentType <> eGarmentType.BoatNeck Then modArmholeFacings.BoundArmholeFacing()

        Catch ex As System.Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a straight band on layer 120 that is as long as the combined armhole tops and 6 high,
    ''' then always adds the bound armhole facing.
    ''' </summary>
    Sub ShortFlangeSleeve()

        ' X is never assigned in this routine, so it keeps the Double default of 0.
        Dim SlvLength, Height, X As Double

        Try

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, modLayerConstants.colUSleeve)

            SlvLength = gdBArmTop + gdFArmTop
            Height = 6

            dpP0.X = 0
            dpP0.Y = Height / 2
            dpP1.X = SlvLength
            dpP1.Y = Height / 2

            ' The markings run along the mid-height line, with circle and rectangle marks at its
            ' two ends.
            modMarkings.DrawMarkings(dpP0, dpP1)
            modMarkings.FilledCircleMarking(dpP0)
            modMarkings.FilledRectangleMarking(dpP1)

            dpP0.X = 0
            dpP0.Y = Height
            dpP1.X = 0
            dpP1.Y = 0

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = SlvLength
            dpP0.Y = Height
            dpP1.X = SlvLength
            dpP1.Y = 0

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = SlvLength / 2
            dpP0.Y = 0
            dpP1.X = SlvLength / 2
            dpP1.Y = 0.25

            modMarkings.DrawNotch(dpP0, dpP1)

            dpP0.X = SlvLength / 2
            dpP0.Y = Height
            dpP1.X = SlvLength / 2
            dpP1.Y = Height - 0.25

            modMarkings.DrawNotch(dpP0, dpP1)

            ' Because X is 0, the bottom and top edges span the full length from 0 to SlvLength
            ' and close the rectangle with the two end lines.
            dpP0.X = X
            dpP0.Y = 0
            dpP1.X = SlvLength - X
            dpP1.Y = 0

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            dpP0.X = X
            dpP0.Y = Height
            dpP1.X = SlvLength - X
            dpP1.Y = Height

            modFunctionCalls.AddLineBP(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then modMarkings.AddSeams(120, colUSleeve, False)

            dpP0.X = SlvLength / 2
            dpP0.Y = 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            modText.DrawText(dpP0, 120)

            dpP0.X = 5
            dpP0.Y = 0

            modMarkings.SeparatePieces(120, dpP0)

            ' Unlike RuffleSleeve, this routine adds the facing without checking the garment type.
            modArmholeFacings.BoundArmholeFacing()

        Catch ex As System.Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
