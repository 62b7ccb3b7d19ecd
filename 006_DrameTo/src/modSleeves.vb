''' <summary>
''' Drafts a fitted sleeve pattern piece on the active CAD drawing and stores its cap, bicep and hem
''' measurements in shared globals. FittedSleeve drives the work. GetSleeveCapline turns the armhole
''' lengths into front and back cap lines and a cap-height factor, and FittedSleeve builds the cap
''' outline from them. DrawSleeveUnderarmSeam then draws the underarm seams and hem line, and for
''' garment types other than 1 it calls AddSleeveHem for the hem allowance. The routines share
''' module-level points and widths, so BBicep, Bicep, BUArmPt and FUarmPt must be set before the
''' seam and hem routines run. In drawing space x = 0 is the cap centre, the back lies at negative x
''' and the front at positive x, and the cap top sits at y = SlvLength.
''' </summary>
Module modSleeves

    Private dpP0, dpP1, dpEasePt, FUarmPt, BUArmPt, FElbowPt, BElbowPt, FWristPt, BWristPt As Point2d
    Private BCap1, BCap2, BCap3, FCap1, FCap2, FCap3, UArmLength, CapDiff, SlvLength, Distance, BCapline, FCapline, FBicep, BBicep, Bicep, Cap, BElbow, FElbow, Elbow, Wrist As Double
    Private ShldElbow, CenterBicep As Double
    Private PtA, PtB, PtD, PtC, Cap1, Cap2, Cap3, Cap4, Cap5 As Point2d
    Private CapHeight, DartAngle As Double
    Private P0, P1, P2, P3, P4, P5 As Point2d
    Friend Sub FittedSleeve()
        Try

            ' The three arguments are the module fields themselves, so GetSleeveCapline writes
            ' them directly; for a body or armhole type it does not list, they keep their previous
            ' values.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            '*** Sleeve Cap Length
            '*** Measure cap line

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight

            ' Cap is the cap height: the average cap line scaled by the height factor, plus the
            ' user setting. For example, cap lines of 10 and 10 with factor 0.5 and a setting of 1
            ' give 10 × 0.5 + 1 = 6. A cap of 4 or less flags a shirt sleeve.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            ' Adjust Cap Line
            udtSetting.SleeveLength = udtMeas.ShWrist - Cap
            ' The sleeve length below the bicep line is the shoulder-to-wrist measurement less the
            ' cap. Each cap line is treated as a hypotenuse whose vertical leg is Cap, so the
            ' horizontal leg is that side's bicep half-width: cap lines of 10 and a Cap of 6 give
            ' √(100 − 36) = 8 per side and Bicep = 16. If Cap exceeds a cap line, Math.Sqrt
            ' returns NaN.
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            ' Elbow only feeds the PtB guide for Cap2. It is the measured bicep less 0.125 when
            ' the drafted bicep is larger, otherwise the drafted bicep less 0.25.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Vertical layout: the wrist sits near y = 0 and the bicep line at UArmLength. The
            ' elbow line is SleeveElbowDepth below the bicep line, and the cap top is at
            ' SlvLength, which adds the cap height and ShoulderHeight above the bicep line.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep equals (FBicep − BBicep) / 2, the x of the bicep midpoint, so the wrist
            ' is centred under the bicep rather than under the cap top; equal halves give 0.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Everything drawn after this goes to layer 34 in the sleeve colour, and AddSeams
            ' later works on that same layer.
            gActiveCAD.SetLayer(-1, 34)
            gActiveCAD.SetColor(-1, colSleeve)

            '*** Arm Length
            dpP0.X = -(BBicep - (BBicep / 8))
            ' The back guide runs from 7/8 of the back half-bicep on the bicep line to Bicep/8
            ' back of centre at the cap top. With BBicep 8 and Bicep 16 that is (−7, UArmLength)
            ' to (−2, SlvLength), and Locate derives Cap1 from it with distance 1.
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength

            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            '*** Minus .25" Cap
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            '*** Top Arm 2
            dpP0.X = -(Bicep / 8)
            ' The same guide is reversed, so Cap3 is derived from the cap-top end with distance
            ' Bicep/8; Cap1 and Cap3 bound the straight back cap segment.
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            '*** Front Arm 1
            dpP0.X = FBicep / 2 + FBicep / 4
            ' The front guide starts at 3/4 of the front half-bicep rather than 7/8. For FBicep 8
            ' that is x = 6, which is 2 in from the underarm where the back guide is 1 in.
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength

            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            '*** Front Arm 2
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength

            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            ' Bicep width
            BUArmPt.X = -BBicep
            ' The underarm points mark the full bicep width at −BBicep and +FBicep. The elbow
            ' points sit half the elbow circumference either side of x = 0.
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            If giGarmentType = 1 Then DrawMarkings(FUarmPt, BUArmPt)

            ' Armhole types 1 and 2 build each cap half from a lower arc, a straight segment and
            ' an upper arc meeting at the cap top, and sum the three lengths. Type 3 uses a single
            ' arc from back underarm to front underarm.
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    ' In every AddArcBP call in this branch, the middle point lies 0.25 along the
                    ' horizontal from the first point, either at the underarm or at the cap top.
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)
                    ' The balance dot goes where the cap length measured from the back underarm
                    ' reaches gdBArmBot. The arc already supplies BCap1, so Locate is given the
                    ' remainder along Cap1–Cap3; for example, gdBArmBot 3 and BCap1 2 leave 1.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    ' Bottom Arm Cap
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    EaseCircleMarking(Cap4)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    ' The front mark mirrors the back dot, using the remainder gdFArmBot − FCap3
                    ' measured from Cap4 along the front straight segment.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)
                Case 3
                    ' Bottom Arm Cap
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    ' The whole length of this arc through the cap top is booked as front cap
                    ' length and the back as 0; the ease below is then forced to 0 for this type.
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
            End Select

            'Measure bicep point to elbow plus wrist height to set sleeve length
            DrawSleeveUnderarmSeam(SlvLength, 0)

            '*** Add a Sleeve Cap Ease based on the difference of the front and back
            ' caplines of the armhole and the front and back caplines of the sleeve
            Select Case udtGlobal.iUnits
                Case UnitsOfMeasure.UnitsEnglish
                    ' Ease per side is sleeve cap length minus armhole length. CapDiff is half of
                    ' front minus back, and gdCapDiff becomes the total. For example, front 9.5
                    ' against 9.0 and back 10.0 against 9.75 give 0.5 and 0.25, so CapDiff is
                    ' 0.125 and gdCapDiff is 0.75.
                    gdCapDiff = Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff

                Case UnitsOfMeasure.UnitsMetric
                    ' Metric scales both ease values by udtGlobal.dUnits before the same split,
                    ' and rounds only CapDiff and the total.
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select
            '*** End sleeve ease

            If udtStyle.ArmholeType = 3 Then
                ' Type 3 has no back cap length, so both ease figures are cleared and the notch
                ' stays at the cap centre.
                CapDiff = 0
                gdCapDiff = 0
            End If

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            ' Grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            ' BWristPt is set by DrawSleeveUnderarmSeam, so the grainline must come after that
            ' call; it runs from 2 below the cap top to 1 above the wrist.
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            ' Notch
            dpP0.X = -CapDiff
            ' The cap notch moves off centre by CapDiff, toward the back when front ease is
            ' larger. With CapDiff 0.125 it sits at x = −0.125 and is 0.25 long.
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            DrawNotch(dpP0, dpP1)
            '*** Add in Name of Piece
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            ' DrawText receives only a point and a layer, so the piece name must already be in
            ' gsPieceName before the call.
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 34)
            ' Sleeve seam allowances
            If udtSetting.SeamAll > 0 Then AddSeams(34, colSleeve, True)

        Catch ex As Exception
            ' Any error is reported under this method's name, and the piece is left as drawn up to
            ' that point.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws both underarm seams and the hem line from the module's bicep points, then records hem
    ''' width and overarm length. SlvLength here is the parameter, not the module field, and XOffset
    ''' widens only the front wrist.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmSeam(ByVal SlvLength As Double, ByRef XOffset As Double)

        ' Measure Bicep
        CenterBicep = -(BBicep - Bicep / 2)

        ' The hem never comes out wider than the bicep. For example, Bicep 16 with a hem
        ' circumference of 10 gives Wrist 5, while a hem setting of 20 gives 8.
        If Bicep > udtSetting.SleeveHemCir Then
            Wrist = udtSetting.SleeveHemCir / 2
        Else
            Wrist = Bicep / 2
        End If

        BWristPt.X = CenterBicep - Wrist
        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        FWristPt.X = CenterBicep + Wrist + XOffset
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        ' Locate re-derives each wrist point from its underarm point toward the first position,
        ' with SleeveLength as the distance. The front Y is then copied from the back so the hem
        ' line is level.
        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
        FWristPt.Y = BWristPt.Y
        AddLineBP(BUArmPt, BWristPt)
        AddLineBP(FUarmPt, FWristPt)
        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
        AddLineBP(BWristPt, FWristPt)
        ' Garment type 1 gets no hem allowance here, even when seam allowance is on.
        If giGarmentType <> 1 Then
            If udtSetting.SeamAll > 0 Then AddSleeveHem()
        End If
        gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
        gdSleeveOverarmLength = SlvLength - BWristPt.Y
    End Sub

    ''' <summary>
    ''' Draws the turned-up hem allowance below the wrist, choosing its shape by how much narrower
    ''' the wrist is than the bicep. It reads BUArmPt, FUarmPt, BWristPt and FWristPt, so
    ''' DrawSleeveUnderarmSeam must set them first. It also overwrites the shared dpP0 and dpP1.
    ''' </summary>
    Friend Sub AddSleeveHem()
        Dim BWristDif, FWristDif As Double

        ' Testing curved hemline
        BWristDif = LINELENGTH(BUArmPt, FUarmPt)
        FWristDif = LINELENGTH(BWristPt, FWristPt)

        ' BWristDif holds the bicep width and FWristDif the hem width. Equal widths mean vertical
        ' seams, so the hem edges drop straight down SeamAll outside each wrist point.
        If Math.Abs(BWristDif - FWristDif) = 0 Then
            '*** Draw Straight Lines on Front and Back
            dpP0.X = BWristPt.X - udtSetting.SeamAll
            dpP0.Y = BWristPt.Y
            dpP1.X = BWristPt.X - udtSetting.SeamAll
            dpP1.Y = BWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FWristPt.X + udtSetting.SeamAll
            dpP0.Y = FWristPt.Y
            dpP1.X = FWristPt.X + udtSetting.SeamAll
            dpP1.Y = FWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

            ' sewing line
            dpP0.X = BWristPt.X - udtSetting.SeamAll
            dpP0.Y = BWristPt.Y - udtSetting.SleeveHemWidth
            dpP1.X = FWristPt.X + udtSetting.SeamAll
            dpP1.Y = FWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

        ElseIf Math.Abs(BWristDif - FWristDif) > 0 And Math.Abs(BWristDif - FWristDif) < 3 Then

            '*** Draw Slightly Curved Angle Lines on Front and Back
            dpP0.X = BWristPt.X - udtSetting.SeamAll
            ' A difference under 3, such as bicep 16 against hem 14, moves each hem edge 0.25
            ' farther outward at the hem depth than at the wrist.
            dpP0.Y = BWristPt.Y
            dpP1.X = BWristPt.X - 0.25 - udtSetting.SeamAll
            dpP1.Y = BWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FWristPt.X + udtSetting.SeamAll
            dpP0.Y = FWristPt.Y
            dpP1.X = FWristPt.X + 0.25 + udtSetting.SeamAll
            dpP1.Y = FWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

            ' sewing line
            dpP0.X = BWristPt.X - 0.25 - udtSetting.SeamAll
            dpP0.Y = BWristPt.Y - udtSetting.SleeveHemWidth
            dpP1.X = FWristPt.X + 0.25 + udtSetting.SeamAll
            dpP1.Y = FWristPt.Y - udtSetting.SleeveHemWidth
            DrawHemlineSeam(dpP0, dpP1)

        Else
            '*** Draw Curved Angle Lines on Front and Back
            '*** Back Top Line
            Locate(BUArmPt, BWristPt, udtSetting.SeamAll, P0)
            ' Larger tapers, such as 16 against 10, follow the seam itself. P0 and P1 are derived
            ' SeamAll in from each end of the back seam and turned with LinePt by gdRAngle, and P2
            ' is taken from the P1–P0 line at the hem depth.
            Locate(BWristPt, BUArmPt, udtSetting.SeamAll, P1)
            LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
            LinePt(BWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)
            Locate(P1, P0, udtSetting.SleeveHemWidth, P2)
            dpP1.X = P1.X - udtSetting.SleeveHemWidth
            dpP1.Y = P1.Y
            ' DartAngle is measured at P1 between P2 and a horizontal ray pointing outward from
            ' the sleeve, and LinePt then turns P2 about P1 by twice that angle.
            DartAngle = CalcAngle(P1, dpP1, P2)
            LinePt(P1, P2, udtSetting.SleeveHemWidth, -(DartAngle * 2), P2)

            ' Front Top Line
            Locate(FUarmPt, FWristPt, udtSetting.SeamAll, P3)
            Locate(FWristPt, FUarmPt, udtSetting.SeamAll, P4)
            LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
            LinePt(FWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)
            Locate(P4, P3, udtSetting.SleeveHemWidth, P5)
            dpP1.X = P4.X + udtSetting.SleeveHemWidth
            dpP1.Y = P4.Y
            DartAngle = CalcAngle(P4, dpP1, P5)
            LinePt(P4, P5, udtSetting.SleeveHemWidth, -(DartAngle * 2), P5)
            ' The front end point is re-derived at the hem depth from P4 after turning, as the
            ' back one is below. The two hem edges and the line joining P2 to P5 are then drawn.
            Locate(P4, P5, udtSetting.SleeveHemWidth, P5)
            DrawHemlineSeam(P4, P5)

            ' Sewing hem
            Locate(P1, P2, udtSetting.SleeveHemWidth, P2)
            DrawHemlineSeam(P1, P2)
            DrawHemlineSeam(P2, P5)
        End If
    End Sub

    ''' <summary>
    ''' Returns the front and back cap lines and the cap-height factor for the current body and
    ''' armhole type. Cap lines are the armhole lengths plus SleeveCapEase, with 0.15 more for
    ''' armhole type 1 in body types 0 and 2. The factor drops from armhole type 1 to type 3 and is
    ''' lowered by gdCapIncrement. Unlisted combinations leave all three arguments unchanged.
    ''' </summary>
    Friend Sub GetSleeveCapline(ByRef FCapline As Double, ByRef BCapline As Double, ByRef CapHeight As Double)
        '*** Sleeve Height cap line
        Select Case udtGlobal.BodyType
            Case 0
                Select Case udtStyle.ArmholeType
                    Case 1
                        FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                        ' For example, armhole lengths of 9 front and 9.5 back with ease 0.25 and
                        ' no increment give cap lines of 9.4 and 9.9 and a factor of 0.7.
                        CapHeight = 0.7 - gdCapIncrement
                    Case 2
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.5 - gdCapIncrement
                    Case 3
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.3 - gdCapIncrement
                End Select

            Case 1
                Select Case udtStyle.ArmholeType
                    Case 1
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.5 - gdCapIncrement
                    Case 2
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.4 - gdCapIncrement
                    Case 3
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.3 - gdCapIncrement
                End Select

            Case 2
                Select Case udtStyle.ArmholeType
                    Case 1
                        FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                        CapHeight = 0.6 - gdCapIncrement
                    Case 2
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.5 - gdCapIncrement
                    Case 3
                        FCapline = gdFArmLength + udtSetting.SleeveCapEase
                        BCapline = gdBArmLength + udtSetting.SleeveCapEase
                        CapHeight = 0.3 - gdCapIncrement
                End Select

        End Select
    End Sub

End Module
