' Drafts a two-piece sleeve, a back piece on layer 119 and a front piece on layer 120, whose tops
' run up to the neckline. It works from armhole lengths and settings held in module-level globals.
' The caps are solved as right triangles, then curve points are placed along each cap. Bodice
' shoulder, neck and chest points are moved onto each cap, and both pieces are joined at one
' shared neckline point and a center line. After that it draws the underarm seam, wrist, hem
' allowance, labels and seams. It ends by moving the pieces apart and writing sleeve width and
' offset globals for later code. Scratch points such as dpP0, P0–P5 and Cap1–Cap6 are shared and
' reassigned constantly, so each value is only valid until its next assignment.
Option Explicit On
Partial Module modSleeves

    Friend Sub RaglanTwoPieceSleeve()
        Dim BNeckPt As Point2d, FNeckPt As Point2d
        Try
            ' Each capline is its armhole length plus 0.15 plus the cap ease setting; for example
            ' an 8.0 arm length with zero ease gives 8.15.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            ' With gdCapIncrement at 0 the cap takes 70% of the averaged capline; a larger
            ' increment gives a lower cap and so a wider bicep.
            CapHeight = 0.7 - gdCapIncrement

            ' Worked example: both caplines at 8.15, CapHeight 0.7 and no extra cap height give
            ' Cap = 8.15 × 0.7 = 5.705.
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            ' Each half-bicep is the other leg of a right triangle whose hypotenuse is the capline
            ' and whose height is Cap: sqrt(8.15² − 5.705²) ≈ 5.82. If Cap is larger than a
            ' capline, Math.Sqrt returns NaN, and that NaN then reaches every point derived from
            ' it.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))

            Bicep = BBicep + FBicep

            ' Elbow is used only to place PtB below. Example: a drafted bicep of 11.64 against a
            ' measured 12 takes the else branch, giving Elbow = 11.39.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' This equals (FBicep − BBicep) / 2 and is the shift from x = 0 to the middle of the
            ' bicep line. It is 0 when both halves match, and 0.19 for halves of 5.82 and 6.2.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            ' Back cap construction runs from a point 7/8 of the back half-bicep out from center
            ' (−5.09 for 5.82) toward the cap top at x = −Bicep/8.
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            ' Cap2 is written back into itself, offset 0.25 relative to PtA. The negative distance
            ' sets the direction of the move.
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            Dim a As Double, b As Double
            Dim FNeck As Point2d, FChest As Point2d
            Dim BCenter As Point2d, BNeck As Point2d, BChest As Point2d
            Dim MidCenter As Point2d
            BCenter.X = 0
            ' Bicep points use x = −BBicep on the back and x = +FBicep on the front, so the bicep
            ' line spans BBicep + FBicep across x = 0.
            BCenter.Y = FUarmPt.Y + Cap + gdFShLth
            MidCenter.X = CenterBicep
            MidCenter.Y = FUarmPt.Y + Cap

            '///////////////////Back /////////////////
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' dpP1 sits 0.25 inside the back underarm point. It sets the curvature of the arc from
            ' BUArmPt through Cap1 whose length becomes BCap1.
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' The remaining back armhole length, gdBLowerArmLength minus the arc already used,
            ' places Cap2. LocatePtArc then refines Cap2 against the full lower-arm length.
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)

            ' a and b are the shift that puts the bodice mid-arm point onto Cap2. The same shift
            ' is applied to the bodice shoulder, neck and chest points, so the bodice shape moves
            ' as one piece.
            a = Cap2.X - gdpBMidArm.X
            b = Cap2.Y - gdpBMidArm.Y
            dpP1.X = gdpBShldPt.X + a
            dpP1.Y = gdpBShldPt.Y + b
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25
            ' The angle is measured at Cap2 between the shifted shoulder point and a point just
            ' above the cap top. The neck and chest points are then placed by that angle.
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            BNeck.X = gdpBMidNeck.X + a
            BNeck.Y = gdpBMidNeck.Y + b
            LegLength = LINELENGTH(DartPoint, BNeck)
            LinePt(Cap2, BNeck, LegLength, dAngle, BNeck)
            BChest.X = gdpBMidChest.X + a
            BChest.Y = gdpBMidChest.Y + b
            LegLength = LINELENGTH(DartPoint, BChest)
            LinePt(Cap2, BChest, LegLength, dAngle, BChest)
            ' The neck point moves by the full center shift but the chest point only by half, so
            ' the two are shifted by different amounts.
            BNeck.X = BNeck.X + CenterBicep
            BChest.X = BChest.X + CenterBicep / 2

            '/////////////////Front /////////////////
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)
            LocatePtArc(FUarmPt, dpP1, Cap6, gdFLowerArmLength, Cap6)

            a = Cap6.X - gdpFMidArm.X
            b = Cap6.Y - gdpFMidArm.Y
            dpP1.X = gdpFShldPt.X + a
            dpP1.Y = gdpFShldPt.Y + b
            dpP2.X = 0
            ' The reference point sits 1.25 above the sleeve length for the front, against 0.25
            ' for the back, so the front angle is measured to a higher point.
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)
            FNeck.X = gdpFMidNeck.X + a
            FNeck.Y = gdpFMidNeck.Y + b
            LegLength = LINELENGTH(DartPoint, FNeck)
            LinePt(Cap6, FNeck, LegLength, dAngle, FNeck)
            FChest.X = gdpFMidChest.X + a
            FChest.Y = gdpFMidChest.Y + b
            LegLength = LINELENGTH(DartPoint, FChest)
            LinePt(Cap6, FChest, LegLength, dAngle, FChest)
            FNeck.X = FNeck.X + CenterBicep
            FChest.X = FChest.X + CenterBicep / 2

            '////////////////Draw Sleeve///////////////
            LocateMid(FNeck, BNeck, BCenter)
            Locate(BNeck, BCenter, 2, BNeckPt)
            Locate(FNeck, BCenter, 2, FNeckPt)

            LegLength = LINELENGTH(BNeckPt, MidCenter)
            Locate(MidCenter, FNeckPt, LegLength, FNeckPt)
            LocateMid(FNeckPt, BNeckPt, P0)

            ' Front and back neck points are both set to the single midpoint P0, so the two pieces
            ' meet at exactly one neckline point.
            FNeckPt.X = P0.X
            FNeckPt.Y = P0.Y
            BNeckPt.X = P0.X
            BNeckPt.Y = P0.Y

            Locate(FNeckPt, FNeck, 1, FNeck)
            Locate(BNeckPt, BNeck, 1, BNeck)

            ' The final neck points lie on the lines from each cap point, at the upper-arm lengths
            ' from the armhole, so the raglan seams match the bodice.
            Locate(Cap6, FNeck, gdFUpperArmLength, FNeck)
            Locate(Cap2, BNeck, gdBUpperArmLength, BNeck)

            FWristPt.X = FUarmPt.X
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            BUArmPt.Y = FUarmPt.Y
            BWristPt.Y = FWristPt.Y

            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)
            AddLineBP(BNeck, Cap2)
            ' Only "Straight", "Curved" and "Flared" get their own drawing; any other value,
            ' "Tapered" included, falls to Case Else and runs the wrist line along SleeveLength.
            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    BWristPt.X = BUArmPt.X
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)
                Case "Curved"
                    BWristPt.X = MidCenter.X - udtSetting.SleeveHemCir / 2
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    AddArcBP(BUArmPt, dpP1, BWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)
                Case "Flared"
                    BWristPt.X = MidCenter.X - udtSetting.SleeveHemCir / 2
                    BElbowPt.Y = FElbowPt.Y
                    AddLineBP(BUArmPt, BElbowPt)
                    dpP0.X = 0
                    dpP0.Y = 2
                    dpP1.X = 0
                    dpP1.Y = SlvLength
                    ' The flare angle is worked out from SleeveFlare against a vertical reference
                    ' from y = 2 to the sleeve length. The back rotates by −dAngle and the front
                    ' by +dAngle, so the two flares mirror each other.
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
                    dpP1.X = BElbowPt.X
                    dpP1.Y = 0
                    LegLength = LINELENGTH(BElbowPt, dpP1)
                    LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)
                    AddLineBP(BElbowPt, BWristPt)
                    dpP2.X = MidCenter.X
                    dpP2.Y = BWristPt.Y - 0.25
                    dpP1.X = MidCenter.X - 0.25
                    dpP1.Y = BWristPt.Y - 0.25
                    AddArcBP(BWristPt, dpP1, dpP2)
                    dpP0.X = MidCenter.X
                    dpP0.Y = BWristPt.Y
                    dpP1.X = MidCenter.X
                    dpP1.Y = BWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1)
                Case Else
                    BWristPt.X = MidCenter.X - udtSetting.SleeveHemCir / 2
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)
            End Select

            ' "Flared" is not in this list, so a flared sleeve gets no hem allowance. When SeamAll
            ' is 0 or less, hem allowance and seams are both skipped.
            Select Case udtStyleText.SleeveSeam
                Case "Tapered", "Curved", "Straight"
                    If udtSetting.SeamAll > 0 Then
                        Locate(BUArmPt, BWristPt, udtSetting.SeamAll, P0)
                        Locate(BWristPt, BUArmPt, udtSetting.SeamAll, P1)
                        ' Both ends are offset by SeamAll, with gdRAngle applied in opposite signs
                        ' at the two ends, so P0 and P1 lie off the seam line on the same side.
                        LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                        LinePt(BWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                        Locate(P1, P0, udtSetting.SleeveHemWidth, P2)
                        dpP1.X = P1.X - udtSetting.SleeveHemWidth
                        dpP1.Y = P1.Y
                        ' DartAngle is measured at P1 from a horizontal line to P2. Rotating by
                        ' twice that angle and resetting the length to SleeveHemWidth sets the
                        ' slant of the hem turn-back edge.
                        DartAngle = CalcAngle(P1, dpP1, P2)
                        LinePt(P1, P2, udtSetting.SleeveHemWidth, -(DartAngle * 2), P2)
                        Locate(P1, P2, udtSetting.SleeveHemWidth, P2)
                        DrawHemline(P1, P2)

                        P3.X = MidCenter.X + udtSetting.SeamAll
                        P3.Y = P2.Y
                        DrawHemlineSeam(P2, P3)
                        dpP0.X = MidCenter.X + udtSetting.SeamAll
                        dpP0.Y = FWristPt.Y
                        DrawHemlineSeam(P3, dpP0)
                    End If
            End Select

            dpP0.X = MidCenter.X
            dpP0.Y = FWristPt.Y
            ' Int1 is where the line through both neck points crosses the vertical center line at
            ' MidCenter.X. Both pieces end at this point.
            FindInt(BNeck, FNeck, MidCenter, dpP0, Int1)

            AddLineBP(BNeck, Int1)
            ' The back neck length is added to whatever gdBNeckLength already holds; nothing in
            ' this method resets it.
            gdBNeckLength = gdBNeckLength + LINELENGTH(BNeck, Int1)
            dpP0.X = MidCenter.X
            dpP0.Y = BWristPt.Y
            AddLineBP(dpP0, Int1)

            dpP0.X = MidCenter.X - 2
            dpP0.Y = SlvLength - 5
            dpP1.X = dpP0.X
            dpP1.Y = SlvLength - 7
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = MidCenter.X - 2
            dpP0.Y = 5
            gsPieceName = udtStyleText.SleeveStyle & "Back Sleeve"
            DrawText(dpP0, 119)

            ' Everything drawn from here on goes to the front piece's layer (120) and colour.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            AddLineBP(FNeck, Int1)
            gdFNeckLength = gdFNeckLength + LINELENGTH(FNeck, Int1)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, Cap6)
            FilledRectangleMarking(Cap6)
            AddLineBP(FNeck, Cap6)

            ' Both elbow points move by the center shift before the front seam is drawn, and the
            ' flared front uses the moved FElbowPt.
            FElbowPt.X = FElbowPt.X + CenterBicep
            BElbowPt.X = BElbowPt.X + CenterBicep

            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    AddLineBP(FUarmPt, FWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
                Case "Curved"
                    FWristPt.X = MidCenter.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    AddArcBP(FUarmPt, dpP1, FWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
                Case "Flared"
                    ' FElbowPt gets its depth from the front underarm here rather than from
                    ' ShldElbow.
                    FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth
                    AddLineBP(FUarmPt, FElbowPt)
                    dpP0.X = 0
                    dpP0.Y = 2
                    dpP1.X = 0
                    dpP1.Y = SlvLength
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
                    dpP1.X = FElbowPt.X
                    dpP1.Y = 0
                    Dim ElbowLength As Double = LINELENGTH(FElbowPt, dpP1)
                    LinePt(FElbowPt, dpP1, ElbowLength, dAngle, FWristPt)
                    AddLineBP(FElbowPt, FWristPt)
                    dpP2.X = MidCenter.X
                    dpP2.Y = FWristPt.Y - 0.25
                    dpP1.X = MidCenter.X + 0.25
                    dpP1.Y = FWristPt.Y - 0.25
                    AddArcBP(FWristPt, dpP1, dpP2)
                    dpP0.X = MidCenter.X
                    dpP0.Y = FWristPt.Y
                    dpP1.X = MidCenter.X
                    dpP1.Y = FWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1)
                Case Else
                    FWristPt.X = MidCenter.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                    AddLineBP(FUarmPt, FWristPt)
                    dpP0.X = MidCenter.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)
            End Select

            dpP0.X = MidCenter.X
            dpP0.Y = BWristPt.Y

            AddLineBP(dpP0, Int1)
            dpP0.X = MidCenter.X + 2
            dpP0.Y = SlvLength - 5
            dpP1.X = dpP0.X
            dpP1.Y = SlvLength - 7
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            Select Case udtStyleText.SleeveSeam
                Case "Tapered", "Curved", "Straight"
                    If udtSetting.SeamAll > 0 Then
                        ' The front hem allowance mirrors the back, with the gdRAngle signs
                        ' reversed and dpP1 placed to the right of P4 instead of the left.
                        Locate(FUarmPt, FWristPt, udtSetting.SeamAll, P3)
                        Locate(FWristPt, FUarmPt, udtSetting.SeamAll, P4)
                        LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                        LinePt(FWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        Locate(P4, P3, udtSetting.SleeveHemWidth, P5)
                        dpP1.X = P4.X + udtSetting.SleeveHemWidth
                        dpP1.Y = P4.Y
                        DartAngle = CalcAngle(P4, dpP1, P5)
                        LinePt(P4, P5, udtSetting.SleeveHemWidth, -(DartAngle * 2), P5)
                        Locate(P4, P5, udtSetting.SleeveHemWidth, P5)
                        DrawHemline(P4, P5)
                        ' P2 now holds a point on the front piece at MidCenter.X − SeamAll, so the
                        ' earlier back-piece value is gone.
                        P2.X = MidCenter.X - udtSetting.SeamAll
                        P2.Y = P5.Y
                        DrawHemline(P2, P5)

                        dpP0.X = MidCenter.X - udtSetting.SeamAll
                        dpP0.Y = FWristPt.Y
                        DrawHemline(P2, dpP0)
                    End If
            End Select

            dpP0.X = MidCenter.X + 1
            dpP0.Y = 5
            gsPieceName = udtStyleText.SleeveStyle & "Front Sleeve"
            DrawText(dpP0, 120)

            ' Seams are added only after both pieces are fully outlined on their layers.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            ' A detachable sleeve adds a labelled lower-sleeve piece on layer 126, with seams when
            ' SeamAll is above zero. That layer is then moved 5 units down.
            If udtStyle.SleeveDetachable = True Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then AddSeams(126, colSleeveShort, True)
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If
            ' The front layer is moved 3 units right so it does not sit on top of the back piece.
            dpP0.X = 3
            dpP0.Y = 0
            SeparatePieces(120, dpP0)

            ' These globals are reset and published for later drafting code. If an exception
            ' occurs earlier, none of them are updated.
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength

            ' Both underarm points share the same y, so this is the full horizontal bicep width,
            ' BBicep + FBicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
        Catch ex As Exception
            ' Any failure is passed on with this method's name. Everything drawn up to that point
            ' stays on the layers.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
