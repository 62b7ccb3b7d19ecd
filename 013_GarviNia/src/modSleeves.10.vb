' Drafts a two-panel coat sleeve pattern into the active CAD drawing, with the back panel on layer
' 119 and the front panel on layer 120. It reads the shared measurement, setting and style records
' and writes its results to module-level globals. First it derives the cap height and bicep widths
' from the arm lengths with Pythagoras and places sketch reference points. It then draws the back
' outline, wrist, hem and placket marks, and builds the front panel from the back's Cap0 and Cap3.
' Scratch points such as dpP0, dpP1, P0 and P1 are reused throughout, so each block must set them
' just before the call that reads them.
Option Explicit On

Imports CADEngineCameo.NET

Partial Module modSleeves

    Friend Sub CoatSleeve()
        Dim lSleevePtr As Long
        Dim dCircum As Double
        Dim dHemCir As Double
        Dim sKey As String
        Dim dWidth As Double
        Dim FElbow1 As Double
        Dim BElbow1 As Double
        Dim dpTop As modStructures.Point2d
        Dim dpBottom As modStructures.Point2d
        Dim DartTopPt As modStructures.Point2d
        Dim DartBotPt As modStructures.Point2d
        Dim CapTopPt As modStructures.Point2d
        Dim FTai1 As Double
        Dim BTai1 As Double

        Try
            gbShirtSleeve = False
            ' Each capline is the armhole length for that side plus the setting's cap ease. It is
            ' the hypotenuse of the right triangle formed by cap height and half-bicep.
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase

            ' The cap height is a fraction of the average capline, reduced by gdCapIncrement. Any
            ' ArmholeType other than 1–3 leaves CapHeight at whatever value it already holds.
            Select Case udtStyle.ArmholeType
                Case 1 ' High
                    CapHeight = 0.7 - gdCapIncrement
                Case 2 ' Medium
                    CapHeight = 0.5 - gdCapIncrement
                Case 3 ' Low
                    CapHeight = 0.3 - gdCapIncrement
            End Select

            ' Example: with both caplines at 10, medium armhole, zero increment and zero
            ' cap-height setting, CapHeight = 0.5 and Cap = 10 × 0.5 = 5.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' Each half-bicep is the other leg of the triangle: sqrt(10² − 5²) ≈ 8.66, giving
            ' Bicep ≈ 17.32. If Cap exceeds a capline, Math.Sqrt gets a negative argument and
            ' returns NaN, which then flows into every later coordinate.
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' The elbow is taken from the smaller of the drafted and measured bicep. A drafted
            ' 17.32 against a measured 16 gives Elbow = 15.875. A drafted 15 against a measured 16
            ' gives 14.75.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' The Y axis runs up the sleeve. The wrist sits at UArmLength − SleeveLength = 0, the
            ' underarm at SleeveLength, and the cap top at SlvLength, which adds the cap and
            ' shoulder height.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the midpoint between the back underarm (−BBicep) and the front
            ' underarm (+FBicep). With BBicep = 8 and FBicep = 7, Bicep = 15 and CenterBicep = −(8
            ' − 7.5) = −0.5.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' This is the default half wrist, the smaller of the hem circumference and the bicep,
            ' halved. The seam branches below may replace it.
            dHalfWrist = If(Bicep > udtSetting.SleeveHemCir, udtSetting.SleeveHemCir / 2, Bicep / 2)

            'DRAWS SKETCH DRAFT
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Cap1 comes from the segment running from seven-eighths of the back bicep at underarm
            ' height to the point Bicep/8 behind centre at cap height, with the distance BBicep/8.
            ' Cap3, Cap4 and Cap5 are built the same way from the opposite ends or the front side.
            Locate(dpP0, dpP1, Distance, Cap1)


            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is the crossing of the line from mid-back-bicep toward the elbow point with the
            ' back cap guide line. It is then shifted 0.25 along the line toward PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'ESTABLISH ANGLE
            dpP1.X = 0
            dpP1.Y = Cap1.Y
            ' dAngle is computed from Cap1, the point on the centre line at Cap1's height, and
            ' 1.5. The same value later orients Cap3, Cap0 and P1 about Cap1.
            dAngle = INCHtoRAD(Cap1, dpP1, 1.5)

            ' create arm point
            BUArmPt.X = -BBicep
            ' The underarm points mark the full drafted bicep: the back at −BBicep and the front
            ' at +FBicep, both at underarm height.
            BUArmPt.Y = UArmLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            ' create basic rectangle for sleeve
            Select Case udtStyle.SleeveSeam
                Case 1 'One Piece With Seam
                    ' For a seamed one-piece sleeve the wrist is centred under CenterBicep rather
                    ' than under X = 0.
                    CenterBicep = -(BBicep - (Bicep / 2))

                    ' The wrist is narrowed only when the bicep is wider than the hem. Most cuffs
                    ' use the cuff length, with 1 extra when the placket is neither "Tailored" nor
                    ' "Bias Bound". Cuff 17 adds 1 to the hem circumference. Otherwise half the
                    ' bicep is used, so the sleeve hangs straight.
                    If Bicep > udtSetting.SleeveHemCir Then
                        If udtStyle.SleeveCuff > 0 Then
                            Select Case udtStyle.SleeveCuff
                                Case 2
                                    dHalfWrist = udtSetting.SleeveCuffLength / 2
                                Case 1, 4, 12, 13, 14, 19
                                    Select Case udtStyleText.SleevePlacket
                                        Case "Tailored", "Bias Bound"
                                            dHalfWrist = udtSetting.SleeveCuffLength / 2
                                        Case Else
                                            dHalfWrist = (udtSetting.SleeveCuffLength + 1) / 2
                                    End Select
                                Case 17 ' sleeve placket faux
                                    dHalfWrist = (udtSetting.SleeveHemCir + 1) / 2
                                Case Else
                                    dHalfWrist = udtSetting.SleeveHemCir / 2
                            End Select
                        Else
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                        End If
                    Else
                        dHalfWrist = Bicep / 2
                    End If

                    ' Example: CenterBicep −0.5 and dHalfWrist 6 put the back wrist at X = −6.5, Y
                    ' = 0.
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 2 ' two piece straight
                    ' A two-piece straight sleeve keeps the wrist directly below the back
                    ' underarm, and dHalfWrist stays at the default from above.
                    BWristPt.X = BUArmPt.X
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 3 'One Piece Straight
                    If Bicep > udtSetting.SleeveHemCir Then
                        If udtStyle.SleeveCuff > 0 Then
                            Select Case udtStyle.SleeveCuff
                                Case 2
                                    dHalfWrist = udtSetting.SleeveCuffLength / 2
                                Case 1, 4, 12, 13, 14, 19
                                    Select Case udtStyleText.SleevePlacket
                                        Case "Tailored", "Bias Bound"
                                            dHalfWrist = udtSetting.SleeveCuffLength / 2
                                        Case Else
                                            dHalfWrist = (udtSetting.SleeveCuffLength + 1) / 2
                                    End Select
                                Case 17 ' placket faux
                                    dHalfWrist = (udtSetting.SleeveHemCir + 1) / 2
                                Case Else
                                    dHalfWrist = udtSetting.SleeveHemCir / 2
                            End Select
                        Else
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                        End If
                    Else
                        dHalfWrist = Bicep / 2
                    End If

                    ' A straight one-piece sleeve centres the wrist on X = 0 instead of
                    ' CenterBicep.
                    BWristPt.X = -dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            End Select

            'Set Layer
            gActiveCAD.SetLayer(-1, 119)
            ' Every entity added from here to the U-sleeve section goes to layer 119 in the back
            ' sleeve colour.
            gActiveCAD.SetColor(-1, colSleeve)

            'BUILDS '''''''''''''''''''''UPPER CIRCUMFERENCE
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    'REPOSITIONS
                    LegLength = LINELENGTH(Cap1, Cap3)
                    ' The current Cap1–Cap3 length and dAngle are passed to LinePt, which
                    ' overwrites Cap3. The center-line block later reads this new Cap3.Y.
                    LinePt(Cap1, Cap3, LegLength, dAngle, Cap3)
                    dpP1.X = BUArmPt.X + (1 / 4)
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    ' The back cap length is kept as three parts: the underarm arc (BCap1), the
                    ' straight guide (BCap2) and the top arc (BCap3). Their sum is gdBCapLength.
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    'LOCATES EASE PT
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    'LOCATES ELBOW
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    'SIMULATES HIGH ARM tangent
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    ' Cap0 (from the cap top on the centre line) and P1 (from a point 0.25 behind
                    ' it) are both placed relative to Cap1 with dAngle. Cap0 is shared with the
                    ' front panel and with the centre arc below.
                    LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -(0.25)
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, P1)
                    AddArcBP(Cap3, P1, Cap0)
                    BCap3 = LENGTHOFARC(Cap0, P1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)
            End Select

            'adds shoulder end of arm to template
            Select Case udtStyle.ArmholeType
                Case 3 'LOW
                    'SIMULATES HIGH ARM tangent
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -(0.25)
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, P1)
                    ' For a low armhole P1 is lifted 0.05, and one arc runs from the underarm
                    ' straight to Cap0, so the whole back cap length is that single arc.
                    P1.Y = P1.Y + 0.05
                    AddArcBP(BUArmPt, P1, Cap0)
                    gdBCapLength = LENGTHOFARC(Cap0, P1, BUArmPt)

                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)
            End Select

            'adds appropriate wrist to template
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    AddLineBP(BUArmPt, BWristPt)
                Case 3
                    ' A straight one-piece sleeve gets a curved underarm seam whose middle point
                    ' sits 0.25 above the wrist corner.
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    AddArcBP(BUArmPt, dpP1, BWristPt)
            End Select

            'LINE TO CENTER BOTTOM 
            dpP0.X = 0
            ' The centre line runs from the wrist up to the height of the repositioned Cap3. The
            ' arc then closes the cap from Cap0 down to that point through a point 0.25 above it.
            dpP0.Y = BWristPt.Y
            dpP1.X = 0
            dpP1.Y = Cap3.Y
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            dpP1.X = 0
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0
            dpP2.Y = Cap3.Y
            AddArcBP(Cap0, dpP1, dpP2)

            dpP0.X = -dHalfWrist
            dpP0.Y = BWristPt.Y
            dpP1.X = 0
            dpP1.Y = BWristPt.Y

            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3 'one piece with seam, one piece straight
                        ' Without a cuff, the hem runs from the back wrist to the centre line.
                        ' dpP1 still holds (0, wrist Y) from the assignment just above.
                        DrawHemline(BWristPt, dpP1)

                        If udtSetting.SeamAll > 0 Then
                            ' With a seam allowance, the edge is offset outward by SeamAll, and P0
                            ' is placed SleeveHemWidth up that offset seam.
                            dpP0.X = BUArmPt.X - udtSetting.SeamAll
                            dpP0.Y = BUArmPt.Y
                            dpP1.X = BWristPt.X - udtSetting.SeamAll
                            dpP1.Y = BWristPt.Y
                            Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P0)   'locates dart mark on top seam
                            dpP0.X = dpP1.X - 1
                            dpP0.Y = BWristPt.Y
                            DartAngle = CalcAngle(dpP0, dpP1, P0) 'calculates angle created by dart 
                            ' P0 is reset using dpP0, which sits 1 unit further out on the wrist
                            ' line, and twice the negated angle from CalcAngle. This places the
                            ' allowance mark for the turned-up hem.
                            LinePt(dpP0, P0, udtSetting.SleeveHemWidth, -DartAngle * 2, P0)  'locates dart mark on bottom seam
                            dpP0.X = BWristPt.X - udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            ' Three hem allowance lines follow: the wrist corner to P0, P0 across
                            ' to X = SeamAll at P0's height, and a vertical line at X = SeamAll
                            ' from the wrist to that height.
                            DrawHemlineSeam(dpP0, P0)
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            DrawHemlineSeam(P0, dpP1)
                            dpP0.X = udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Case 2 'two piece straight sleeve
                        AddLineBP(BWristPt, dpP1)
                End Select
            Else
                AddLineBP(BWristPt, dpP1)
            End If

            'LOCATES FRONT WRIST
            ' The front wrist X follows the back rules: centre plus half wrist, straight below the
            ' front underarm, or +dHalfWrist.
            Select Case udtStyle.SleeveSeam
                Case 1
                    ' The front wrist follows the back rules: centre plus half wrist, straight
                    ' below the front underarm, or +dHalfWrist.
                    FWristPt.X = CenterBicep + dHalfWrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 2
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 3
                    FWristPt.X = dHalfWrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            End Select
            ' gdFinWrist is the straight distance between the back and front wrist corners. For
            ' seam type 3 it is 2 × dHalfWrist.
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            'adds sleeve placket
            Select Case udtStyle.SleeveCuff
                Case 1, 2, 4, 12, 13, 14, 17, 19
                    Select Case udtStyleText.SleevePlacket
                        Case "Tailored"
                            Dim dKeyDistance As Double

                            dKeyDistance = 4.5
                            ' The placket position is a quarter of the finished wrist minus 0.5,
                            ' measured from the back wrist. Example: gdFinWrist 10 gives 2.0.
                            Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, DartTopPt)
                            dpP1.X = DartTopPt.X
                            ' The tailored slash line rises 4.5 straight up from the wrist mark.
                            dpP1.Y = DartTopPt.Y + dKeyDistance
                            DrawDartLeg(DartTopPt, dpP1)
                            dpP0.X = DartTopPt.X
                            ' Y = 2.5 is an absolute height, 2.5 above the wrist line at Y = 0.
                            dpP0.Y = 2.5
                            gsPieceName = "Slash Line"
                            DrawTextToAngle(dpP0, gdRAngle)

                        Case "Bias Bound"
                            Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, DartTopPt)
                            ' The bias-bound placket draws three legs to one apex, 0.125 right of
                            ' DartTopPt and 3 above the wrist. They start from DartTopPt, from the
                            ' point straight above it, and from DartBotPt 0.25 further toward the
                            ' front wrist.
                            Locate(DartTopPt, FWristPt, 0.25, DartBotPt)
                            dpP1.X = DartTopPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(DartTopPt, dpP1)
                            dpP0.X = DartTopPt.X + 0.125
                            dpP0.Y = DartTopPt.Y
                            dpP1.X = DartTopPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(dpP0, dpP1)
                            dpP1.X = DartTopPt.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(DartBotPt, dpP1)

                        Case Else
                            Select Case udtStyle.SleeveCuff
                                Case 2
                                    Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, DartTopPt)
                                    Locate(DartTopPt, FWristPt, 0.25, DartBotPt)
                                    dpP1.X = DartTopPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(DartTopPt, dpP1)
                                    dpP0.X = DartTopPt.X + 0.125
                                    dpP0.Y = DartTopPt.Y
                                    dpP1.X = DartTopPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(dpP0, dpP1)
                                    dpP1.X = DartTopPt.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(DartBotPt, dpP1)
                                Case Else
                                    ' Other placket styles get only two circle marks, 1 apart
                                    ' along the wrist line.
                                    Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, DartTopPt)
                                    Locate(DartTopPt, FWristPt, 1, DartBotPt)
                                    CircleMarking(DartTopPt)
                                    CircleMarking(DartBotPt)
                            End Select
                    End Select
            End Select

            'Draw Grainlines
            dpP0.X = -(BBicep / 2.5)
            ' The back grainline runs from 1 above the wrist to 4 below the cap top, at X =
            ' −BBicep/2.5.
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -(BBicep / 2.5)
            dpP1.Y = SlvLength - 4
            DrawGrainline(dpP0, dpP1)

            ''''''''''''''''''''''''''''U-SLEEVE COATING

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            'ESTABLISH ANGLE
            dpP1.X = 0
            ' The front panel goes to layer 120. Its angle is taken at Cap4 and applied with the
            ' opposite sign, so the front guide mirrors the back.
            dpP1.Y = Cap4.Y
            dAngle = INCHtoRAD(Cap4, dpP1, 1.5)
            LegLength = LINELENGTH(Cap4, Cap5)
            ' Cap5 is overwritten the same way Cap3 was on the back.
            LinePt(Cap4, Cap5, LegLength, -dAngle, Cap5)

            ' create basic rectangle for sleeve
            Select Case udtStyle.ArmholeType
                Case 1, 2 ' creates underarm pt
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    ' Forcing P0 to Cap0's height keeps the front and back cap tops level where
                    ' they meet at the centre line. This requires the back section above to have
                    ' set Cap0.
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    AddArcBP(Cap5, P1, P0)
                    FCap1 = LENGTHOFARC(P0, P1, Cap5)
                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3

                    EaseCircleMarking(Cap4)

                    ' The front notch is found as on the back, using gdFArmBot and the front
                    ' underarm arc FCap3. It is drawn as a filled rectangle instead of a filled
                    ' circle.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)
                Case 3 ' LOW
                    'SIMULATES HIGH ARM tangent
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    ' For a low armhole the front control point is lifted 0.15, against 0.05 on
                    ' the back.
                    P1.Y = P1.Y + 0.15
                    AddArcBP(FUarmPt, P1, P0)
                    gdFCapLength = LENGTHOFARC(FUarmPt, P1, P0)

                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
            End Select

            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    AddLineBP(FUarmPt, FWristPt)
                Case 3
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    AddArcBP(FUarmPt, dpP1, FWristPt)
            End Select

            'LINE TO CENTER BOTTOM 
            dpP0.X = 0
            dpP0.Y = FWristPt.Y
            dpP1.X = 0
            dpP1.Y = Cap3.Y
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            dpP1.X = 0
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0
            dpP2.Y = Cap3.Y
            ' The centre line and arc are drawn again on layer 120 from the same Cap3 height, this
            ' time closing the front cap from P0.
            AddArcBP(P0, dpP1, dpP2)
            dpP0.X = 0
            dpP0.Y = FWristPt.Y

            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3 ' one piece sleeve
                        DrawHemline(dpP0, FWristPt)

                        If udtSetting.SeamAll > 0 Then

                            ' This is the mirror of the back hem allowance: +SeamAll outward, the
                            ' reference point 1 to the right, and the inner line at X = −SeamAll.
                            dpP0.X = FUarmPt.X + udtSetting.SeamAll
                            dpP0.Y = FUarmPt.Y
                            dpP1.X = FWristPt.X + udtSetting.SeamAll
                            dpP1.Y = FWristPt.Y
                            Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P1) 'locates dart mark on top seam
                            dpP0.X = dpP1.X + 1
                            dpP0.Y = FWristPt.Y
                            DartAngle = CalcAngle(dpP0, dpP1, P1)             'calculates angle created by dart 
                            ' As on the back, the hem-width mark P1 is reset using twice the
                            ' negated angle from CalcAngle.
                            LinePt(dpP0, P1, udtSetting.SleeveHemWidth, -DartAngle * 2, P1)     'locates dart mark on bottom seam
                            dpP0.X = FWristPt.X + udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y

                            DrawHemlineSeam(dpP0, P1)
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            DrawHemlineSeam(P1, dpP1)

                            dpP0.X = -udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Case 2 'two piece straight sleeve
                        AddLineBP(dpP0, FWristPt)
                End Select
            Else
                AddLineBP(dpP0, FWristPt)
            End If
            'Draw Grainlines
            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 4
            dpP1.X = FBicep / 3
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            'Add Text
            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Front Sleeve"
            ' Each label is passed the layer number of the panel it names: 120 for the front and
            ' 119 for the back.
            DrawText(dpP0, 120)

            'Add Text
            dpP0.X = -(BBicep / 3)
            dpP0.Y = SlvLength - 3
            gsPieceName = "Back Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowances are added to each layer only when SeamAll is positive, after both
            ' outlines are complete.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            ' CapDiff is computed from both underarm points and the cap top height after both caps
            ' are drawn.
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            dpP0.X = 3
            dpP0.Y = 0
            ' SeparatePieces is passed layer 120 and the offset (3, 0), after every layer-120
            ' entity above, seams included, has been added.
            SeparatePieces(120, dpP0)
        Catch ex As Exception
            Dim ProcName As String

            ' Any exception is reported with this method's name. Nothing in the handler removes
            ' entities that were already added before the failure.
            ProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
        End Try

    End Sub

End Module
