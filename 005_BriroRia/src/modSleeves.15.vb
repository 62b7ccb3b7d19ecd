' Drafts two flared sleeve patterns onto the active CAD drawing from the shared measurement,
' setting and style records. Each routine first works out the cap height and the back and front
' bicep widths from the sleeve caplines. It then places cap ease, balance and underarm points in
' one frame: the cap top is at x = 0, the back lies on the negative side, and the wrist sits at y
' = 0, the underarm at SleeveLength and the cap top at SlvLength. udtStyle.ArmholeType decides how
' the cap is drawn, and the routines leave cap lengths, sloper offset and bicep width in
' module-level values for later use. FitFlareSleeve cuts the sleeve at the elbow into an upper
' piece (layer 119) and a flared lower piece (layer 120), while FlaredGoredSleeve cuts it
' lengthwise into back, mid and front gores (layers 119, 120, 101). Both overwrite shared point
' variables such as dpP0, dpP1, P0 and P1 step by step, so each value is only good until the next
' assignment.
Partial Module modSleeves

#Region "Common Sleeve Variables"

    '--

#End Region

#Region "Fitted Sleeve Variables"

#End Region

#Region "Flare Sleeve"

    ''' <summary>
    ''' Draws the upper sleeve from cap to elbow first, then reuses its elbow points as the top of a
    ''' lower sleeve whose sides fan out by udtSetting.SleeveFlare. Any exception goes to
    ''' GeneralError with the method name, and whatever was drawn before the failure stays in the
    ''' drawing.
    ''' </summary>
    Friend Sub FitFlareSleeve()
        Try
            'Tag it
            gbShirtSleeve = False

            '*** Get the Capline of a regular sleeve
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            '--Cap height
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            '*** Get the bicep distance from center back to front below the notches
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            ' Each bicep half is the flat leg of a right triangle whose slant side is the capline
            ' and whose height is Cap. For example, caplines 7 and 7.5 with CapHeight 0.8 and
            ' SleeveCapHeight 0.5 give Cap 6.3, so BBicep = sqrt(49 − 39.69) ≈ 3.05. If Cap
            ' exceeds a capline, Math.Sqrt returns NaN instead of throwing, and that NaN flows
            ' into every point below.
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep

            '--Elbow
            If Bicep > udtMeas.Bicep Then
                ' The elbow is taken from whichever is smaller, the drafted bicep or the measured
                ' one, minus a small amount. Drafted 12 against measured 11 gives 10.875; drafted
                ' 11 against measured 12 gives 10.75.
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            ' The elbow points are centred on x = 0, so the elbow line is exactly SleeveElbowCir
            ' wide.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' With Cap 6.3 and SleeveLength 23, the underarm level is y = 23 and the cap top is y
            ' = 29.3, while the wrist works out to y = 0.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' This equals (FBicep − BBicep) / 2, the x of the bicep midpoint. BBicep 5 and FBicep
            ' 6 give 0.5.
            CenterBicep = -(BBicep - (Bicep / 2))
            ' The elbow line lies SleeveElbowDepth below the underarm level.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            '*** Set the layer to 119 and the color to sleeve
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            '*** Back cap ease and balance
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Cap1 starts at a point 7/8 of the way out along the back bicep and moves BBicep/8
            ' toward a point Bicep/8 behind the top. Cap3 below is found on the same segment from
            ' its other end, so the straight back cap line runs along it.
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -1 / 4, Cap2)

            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            '*** Front cap ease and balance
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            ' The front uses a base 3/4 of the way out along FBicep and moves FBicep/4 from it.
            ' Cap5 is then placed from the top end, Bicep/8 along.
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            '*** Set up the baisc points
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength

            BElbowPt.X = -(BElbow)
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' Armhole Type
            Select Case udtStyle.ArmholeType

                ' Each half of the cap is built as underarm arc, straight line and top arc.
                ' ArmholeType values other than 1, 2 and 3 draw no cap and leave gdBCapLength and
                ' gdFCapLength holding their earlier values.
                Case 1, 2 ' 22-23

                    ' This middle point of the arc sits 1/4 in from the underarm at the same
                    ' height, which shapes the underarm curve.
                    dpP1.X = BUArmPt.X + 1 / 4
                    dpP1.Y = BUArmPt.Y

                    '--From back upper arm point to back cap ease
                    AddArcBP(BUArmPt, dpP1, Cap1)

                    '--Get the arc length
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    '--Back cap to back cap ease
                    AddLineBP(Cap1, Cap3)
                    ' BCap1, BCap2 and BCap3 are the three measured parts of the back cap, added
                    ' together below.
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    Locate(Cap1, Cap3, 1.5, dpEasePt)

                    EaseCircleMarking(dpEasePt)

                    ' Subtracting BCap1 makes the notch sit gdBArmBot from the underarm measured
                    ' along the cap. With gdBArmBot 3.5 and BCap1 1.25, it lands 2.25 past Cap1; a
                    ' gdBArmBot shorter than BCap1 gives a negative distance.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)

                    FilledCircleMarking(P0)

                    '--Back cap to sleeve length
                    dpP0.X = 0
                    dpP0.Y = SlvLength

                    dpP1.X = -1 / 4
                    dpP1.Y = SlvLength

                    ' This top arc runs from the centre of the cap to Cap3 and bows through a
                    ' point 1/4 behind the centre.
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = SlvLength

                    dpP1.X = 1 / 4
                    dpP1.Y = SlvLength
                    ' Mirrors the back top arc on the front side, through a point 1/4 ahead of the
                    ' centre.
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

                    '--Front cap ease to front cap
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)

                    EaseCircleMarking(Cap4)

                    '--Just ease and distance
                    dpP1.X = FUarmPt.X - 1 / 4
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    ' FCap3 is the underarm end of the front cap, from Cap4 down to FUarmPt.
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    ' The front notch is measured from Cap4 by gdFArmBot − FCap3, so it lies
                    ' gdFArmBot from the front underarm along the cap.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)

                    FilledRectangleMarking(dpP1)

                ' The shirt cap is one arc from underarm to underarm. Its full length goes into
                ' gdFCapLength and the back length is set to 0.
                Case 3 ' Shirt

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

            End Select

            '*** Draw the lines
            AddLineBP(BUArmPt, BElbowPt)
            ' These two sides plus the elbow line close the upper piece below the cap.
            AddLineBP(FUarmPt, FElbowPt)
            AddLineBP(BElbowPt, FElbowPt)

            '*** Determine the Cap difference
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            '*** Label 1
            dpP0.X = 0
            dpP0.Y = FElbowPt.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            ' The balance notch sits CapDiff behind centre on the cap top and is 1/4 long; CapDiff
            ' comes from CalcSleeveCapDiff just above.
            dpP0.X = -(CapDiff)
            dpP0.Y = SlvLength

            dpP1.X = -(CapDiff)
            dpP1.Y = SlvLength - 1 / 4
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Upper Sleeve"
            DrawText(dpP0, 119)

            '*** Add the seam allowances
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

            ' ****************************************
            '*** Set the colors and draw the lower sleeve
            ' ****************************************

            '*** Set the layer to 120 and the color to green
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            '--Wrist stuff
            CenterBicep = -(BBicep - (Bicep / 2))
            ' Wrist is reused here as half the bicep, so the starting wrist points span the full
            ' bicep width around CenterBicep.
            Wrist = Bicep / 2

            ' These wrist points are passed to LinePt below as its output arguments.
            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            '--Make the elbow line of sleeve longer
            If udtStyle.SleeveHemShape = 3 Then

                ' Hem shape 3 pushes each elbow point outward by half of elbow width ×
                ' SleeveGathers. A 10 wide elbow line with gathers 0.5 moves each end 2.5 out and
                ' becomes 15 wide.
                LegLength = LINELENGTH(BElbowPt, FElbowPt)

                '--Set the ptA and ptB
                dpP0.X = BElbowPt.X - LegLength * udtSetting.SleeveGathers / 2
                dpP1.X = FElbowPt.X + LegLength * udtSetting.SleeveGathers / 2

                '--Set the elbow pts
                BElbowPt.X = dpP0.X
                ' The upper piece is already drawn and seamed, so only the top edge of the lower
                ' piece gets wider.
                FElbowPt.X = dpP1.X

            End If

            '--Draw the line between the elbow pts
            AddLineBP(BElbowPt, FElbowPt)

            '--dpP1 - is straight across from the front elbow pt
            dpP0.X = 0
            dpP0.Y = 2D
            dpP1.X = 0
            dpP1.Y = SlvLength
            ' The flare angle comes from SleeveFlare measured against a vertical reference from
            ' (0, 2) up to the cap top.
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)

            dpP1.X = FElbowPt.X
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            ' LegLength is the straight drop from the elbow to the wrist level, which equals
            ' ShldElbow.
            LegLength = LINELENGTH(FElbowPt, dpP1)

            ' The front side is turned by dAngle and the back side by −dAngle, so the two sides
            ' spread the same amount in opposite directions.
            LinePt(FElbowPt, dpP1, LegLength, dAngle, FWristPt)

            '--Now draw the lines
            AddLineBP(FElbowPt, FWristPt)

            '--dpP1 - is straight across from the back elbow pt
            dpP1.X = BElbowPt.X
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            LegLength = LINELENGTH(BElbowPt, dpP1)

            LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)

            '--Now draw the lines
            AddLineBP(BElbowPt, BWristPt)

            dpP1.X = 0
            ' The hem arc dips 1/4 below the front wrist height at x = 0, which is the centre line
            ' rather than CenterBicep.
            dpP1.Y = FWristPt.Y - (1 / 4)

            AddArcBP(FWristPt, dpP1, BWristPt)

            ' These values are left in module-level fields for other sleeve code.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            '*** Label 1
            dpP0.X = 0
            dpP0.Y = FElbowPt.Y - 1
            dpP1.X = 0
            dpP1.Y = FWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            ' Along with the straight grainline, a bias line is drawn at −gd45Angle from the same
            ' two points.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = -1
            dpP0.Y = FWristPt.Y + 3
            gsPieceName = udtStyleText.SleeveStyle + " Lower Sleeve"
            DrawText(dpP0, 120)

            '*** Add the seam allowances

            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 0
            dpP0.Y = -4
            ' Only layer 120 is passed to SeparatePieces, here with offset (0, −4).
            SeparatePieces(120, dpP0)

        Catch ex As Exception
            ' handle exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Uses the same cap geometry as FitFlareSleeve. For armhole types 1 and 2, it splits the
    ''' sleeve lengthwise into three flared gores; the shirt type gets a single cap arc on layer
    ''' 119.
    ''' </summary>
    Friend Sub FlaredGoredSleeve()

        ' These two points mark where the gore seams meet the hem.
        Dim hemPt1 As Point2d
        Dim hemPt2 As Point2d

        Try

            'Tag it
            gbShirtSleeve = False

            '*** Get the Capline of a regular sleeve
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            '--Cap height
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            '*** Get the bicep distance from center back to front below the notches
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep

            '--Elbow
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Here Wrist is half the hem circumference, so the wrist line spans the full
            ' SleeveHemCir around CenterBicep.
            Wrist = udtSetting.SleeveHemCir / 2

            '*** Back cap ease and balance
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -1 / 4, Cap2)

            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            '*** Front cap ease and balance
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

            '*** Set up the baisc points
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength

            BElbowPt.X = -(BElbow)
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            '--Hem stuff
            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            '--Get the mid pt of the Circle and Rectangle markings
            Locate(BWristPt, FWristPt, udtSetting.SleeveHemCir / 3, hemPt1)
            ' A hem of 12 puts hemPt1 4 in from the back wrist and hemPt2 4 in from the front,
            ' leaving three 4-long gore hems.
            Locate(FWristPt, BWristPt, udtSetting.SleeveHemCir / 3, hemPt2)

            ' Armhole Type
            Select Case udtStyle.ArmholeType

                ' Case 1 and 2 draw the back gore on 119, the mid gore on 120 and the front gore
                ' on 101.
                Case 1, 2 ' 22-23

                    '*** Set the layer to 119 and the color to sleeve
                    gActiveCAD.SetLayer(-1, 119)
                    gActiveCAD.SetColor(-1, colSleeve)

                    dpP1.X = BUArmPt.X + 1 / 4
                    dpP1.Y = BUArmPt.Y

                    '--From back upper arm point to back cap ease
                    AddArcBP(BUArmPt, dpP1, Cap1)

                    '--Get the arc length
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    '--Back cap to back cap ease
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    Locate(Cap1, Cap3, 1.5, dpEasePt)

                    EaseCircleMarking(dpEasePt)

                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)

                    FilledCircleMarking(P0)

                    '--Back under arm curve $$$

                    '*** Calculate a point on the lines
                    Locate(BWristPt, BUArmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)

                    '*** Draw the BICEP to ELBOW line
                    AddLineBP(BUArmPt, P0)

                    ' The elbow point on each seam is found by measuring ShldElbow up from the hem
                    ' along the slanted line, not by height. The back side point P0 just above is
                    ' found the same way.
                    Locate(hemPt1, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P1)

                    AddLineBP(Cap3, P1)

                    '--Now get the pts for a straight line
                    dpP0.X = BWristPt.X - udtSetting.SleeveFlare / 3
                    ' Both hem ends of the back gore move outward by SleeveFlare/3. A flare of 3
                    ' widens this gore's hem by 2.
                    dpP0.Y = BWristPt.Y

                    dpP1.X = hemPt1.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = hemPt1.Y

                    '--Draw the lines to the elbow pt
                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)

                    ' The mid gore marks the same seam point at 509, found in the same way, so the
                    ' two markings match.
                    CircleMarking(P1)

                    '--Draw the connecting line
                    AddLineBP(dpP0, dpP1)

                    ' The grainline x is the midpoint of the two elbow points.
                    LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = gdShWrist - (udtSetting.SleeveLength - 2)

                    DrawGrainline(dpP0, dpP1)

                    '--Write the note
                    dpP0.X = dpP0.X - 2
                    dpP0.Y = SlvLength - 6

                    gsPieceName = udtStyleText.SleeveStyle + " Back Sleeve"
                    DrawText(dpP0, 119)

                    ' Switching to layer 120 before the top arcs puts them on the mid gore, while
                    ' Cap1–Cap3 stays on the back gore.
                    gActiveCAD.SetLayer(-1, 120)
                    gActiveCAD.SetColor(-1, colUSleeve)

                    dpP0.X = 0
                    dpP0.Y = SlvLength

                    dpP1.X = -1 / 4
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    ' BCap3 is the top arc drawn on layer 120, so the back cap length spans two
                    ' layers.
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = SlvLength

                    dpP1.X = 1 / 4
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

                    '--Back under arm curve $$$

                    '*** Calculate a point on the lines
                    Locate(hemPt1, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P0)

                    AddLineBP(Cap3, P0)
                    CircleMarking(P0)

                    Locate(hemPt2, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)

                    AddLineBP(Cap5, P1)
                    ' This rectangle marking matches the one the front gore places on the same
                    ' seam at 588.
                    RectangleMarking(P1)

                    '--Now get the pts for a straight line
                    dpP0.X = hemPt1.X - udtSetting.SleeveFlare / 3
                    dpP0.Y = hemPt1.Y

                    ' The mid gore flares outward on both seams by SleeveFlare/3, just like the
                    ' back gore.
                    dpP1.X = hemPt2.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = hemPt2.Y

                    '--Draw the lines to the elbow pt
                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)

                    '--Draw the connecting line
                    AddLineBP(dpP0, dpP1)

                    '--Draw the grainline
                    dpP0.X = 0
                    dpP0.Y = SlvLength - 2
                    dpP1.X = 0
                    dpP1.Y = BWristPt.Y + 1

                    DrawGrainline(dpP0, dpP1)

                    '--Write the note
                    dpP0.X = -1
                    dpP0.Y = SlvLength - 3

                    gsPieceName = udtStyleText.SleeveStyle + " Mid Sleeve"
                    DrawText(dpP0, 120)

                    ' From here on, the front cap line and front gore are drawn on layer 101.
                    gActiveCAD.SetLayer(-1, 101)
                    gActiveCAD.SetColor(-1, colUCFront)

                    '--Front cap ease to front cap
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)

                    EaseCircleMarking(Cap4)

                    '--Just ease and distance
                    dpP1.X = FUarmPt.X - 1 / 4
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    '*** Determine the Cap difference
                    CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

                    '*** Label 1 on the mid sleeve
                    gActiveCAD.SetLayer(-1, 120)
                    ' The notch is drawn on layer 120 so it belongs to the mid gore, and the layer
                    ' then goes back to 101 for the rest of the front gore.
                    gActiveCAD.SetColor(-1, colUSleeve)
                    dpP0.X = -(CapDiff)
                    dpP0.Y = SlvLength

                    dpP1.X = -(CapDiff)
                    dpP1.Y = SlvLength - 1 / 4
                    DrawNotch(dpP0, dpP1)
                    gActiveCAD.SetLayer(-1, 101)
                    gActiveCAD.SetColor(-1, colUCFront)

                    ' As in FitFlareSleeve, this notch lies gdFArmBot from the front underarm
                    ' along the cap.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)

                    FilledRectangleMarking(dpP1)

                    Locate(FWristPt, FUarmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)

                    AddLineBP(FUarmPt, P0)

                    Locate(hemPt2, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)

                    AddLineBP(Cap5, P1)
                    RectangleMarking(P1)

                    ' The front hem ends move outward by SleeveFlare/3, which mirrors the back
                    ' gore.
                    dpP0.X = FWristPt.X + udtSetting.SleeveFlare / 3
                    dpP0.Y = FWristPt.Y

                    dpP1.X = hemPt2.X - udtSetting.SleeveFlare / 3
                    dpP1.Y = hemPt2.Y

                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)

                    AddLineBP(dpP0, dpP1)

                    LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = BWristPt.Y + 1

                    DrawGrainline(dpP0, dpP1)

                    '--Write the note
                    dpP0.Y = SlvLength - 6

                    gsPieceName = udtStyleText.SleeveStyle + " Front Sleeve"
                    DrawText(dpP0, 101)

                ' Only layer 119 gets geometry in this case. The markings sit gdBArmBot along the
                ' arc from the back underarm end and gdFArmBot from the front end.
                Case 3 ' Shirt

                    '*** Set the layer to 119 and the color to sleeve
                    gActiveCAD.SetLayer(-1, 119)
                    gActiveCAD.SetColor(-1, colSleeve)

                    '--Add the whole bicep line
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUarmPt)

                    '--Label the front notch
                    LocatePtArc(BUArmPt, dpP0, FUarmPt, gdBArmBot, dpP1)
                    FilledRectangleMarking(dpP1)

                    '--Label the back notch
                    LocatePtArc(FUarmPt, dpP0, BUArmPt, gdFArmBot, dpP1)
                    FilledRectangleMarking(dpP1)

                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

            End Select

            '*** Determine the Cap difference
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Seams are requested for all three layers whatever the armhole type, including layers
            ' 120 and 101, which get no geometry in the shirt case.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            '--Identify and seperate the pieces
            dpP0.X = -6
            dpP0.Y = 0
            ' The back gore is shifted −6 in x and the front gore +6 in x. The mid gore on layer
            ' 120 is not passed to SeparatePieces.
            SeparatePieces(119, dpP0)

            dpP0.X = 6
            dpP0.Y = 0
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            ' handle exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
