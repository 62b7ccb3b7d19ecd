' Drafts three sleeve variants (shirred, cowl and petal) as CAD geometry. In the drawing frame the
' wrist line is at Y = 0, the underarm line at Y = SleeveLength and the cap apex at SlvLength,
' with the back half on negative X and the front half on positive X. Each routine first derives
' the cap height and the back and front bicep half-widths from the cap lines. It then places cap
' construction points Cap1–Cap5 by the same proportional rules, draws arcs and lines on layer 119
' (and 120 for the petal front), and adds markings, grainline, notch, label and optional seams.
' Nearly all working values are shared module-level variables, so each routine overwrites what a
' previous one left, and several results (cap lengths, bicep width, piece name) are left in
' globals for other code. The active layer and colour must be set before any Add call, and
' gsPieceName before DrawText, because none of those calls take them as arguments.
Option Strict Off
Option Explicit On

Partial Module modSleeves

    ''' <summary>
    ''' Drafts a single-piece sleeve on layer 119 from a cap built on GetSleeveCapline's outputs,
    ''' with straight underarm-to-elbow seams and a lower section whose back wrist points are
    ''' rotated about the back elbow midpoint before the hem lines are drawn.
    ''' </summary>
    Friend Sub ShirredSleeve()

        ' Any exception is reported through GeneralError with this method's name and the routine
        ' returns; entities already added to the layer are not removed.
        Try

            gbShirtSleeve = False
            ' FCapline, BCapline and CapHeight are read right after this call, so it must run
            ' first and leave all three filled.
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Drafted bicep 16 against measured 12 gives Elbow 11.875; drafted 11 against 12 gives
            ' 10.75. Elbow only positions PtB for the Cap2 intersection.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If


            ' Both elbow half-widths are the same half of the elbow setting, so the elbow is
            ' symmetric about X = 0 even when the bicep halves differ.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' With UArmLength equal to SleeveLength, the wrist at UArmLength - SleeveLength lands
            ' on Y = 0, and ShldElbow is measured down from the underarm line.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' BBicep 8 and FBicep 6 give Bicep 14 and CenterBicep -1, one unit to the back of the
            ' centre line.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Quarter of the hem circumference; the front wrist X below uses three of these from
            ' the bicep midpoint.
            dHalfWrist = udtSetting.SleeveHemCir / 4

            'draw shirred sleeve start
            gActiveCAD.SetLayer(-1, 119)
            ' Set before the first Add call so every entity of this piece lands on layer 119 in
            ' the sleeve colour.
            gActiveCAD.SetColor(-1, colSleeve)

            ' Cap1 is BBicep/8 along the back diagonal running from seven-eighths of the back
            ' bicep on the underarm line up to Bicep/8 behind the apex; BBicep 8 starts that
            ' diagonal at X = -7.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap1)

            ' Cap2 is where line PtA–PtB (back bicep midpoint to a point at elbow height) crosses
            ' the back diagonal PtC–PtD, then shifted by -0.25 along the Cap2-to-PtA direction.
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            ' Cap3 is measured the other way along the same back diagonal, Bicep/8 down from its
            ' top end, so the straight back cap segment is Cap1–Cap3.
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap3)

            ' The front diagonal starts at three-quarters of FBicep on the underarm line; Cap4 is
            ' FBicep/4 up from that end and Cap5 is Bicep/8 down from its top end at X = Bicep/8,
            ' mirroring Cap1 and Cap3 with different fractions.
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Call Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap5)


            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' The front wrist sits three quarter-hem widths forward of the bicep midpoint on Y =
            ' 0; CenterBicep -1 with hem 10 gives X = 6.5.
            FWristPt.X = CenterBicep + (dHalfWrist * 3)
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' Helper point a quarter unit inward from the back underarm point; it is passed with
            ' BUArmPt and Cap1 to shape the underarm arc.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y

            Call AddArcBP(BUArmPt, dpP1, Cap1)
            ' BCap1, BCap2 and BCap3 are the measured lengths of the underarm arc, straight
            ' segment and apex arc, summed into gdBCapLength for use elsewhere.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            ' The ease mark goes 1.5 along the straight segment from Cap1.
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            ' The filled circle sits at total cap distance gdBArmBot from the underarm point; the
            ' arc already covers BCap1, so only the remainder is measured along the straight
            ' segment. gdBArmBot 3 with BCap1 1.2 places it 1.8 from Cap1.
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            ' The back apex arc starts at the top centre with its helper point 0.25 toward the
            ' back; the front apex arc below mirrors it with +0.25 toward Cap5.
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = -0.25
            dpP1.Y = SlvLength

            Call AddArcBP(dpP0, dpP1, Cap3)

            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0.25
            dpP1.Y = SlvLength

            Call AddArcBP(dpP0, dpP1, Cap5)

            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength

            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            ' Front counterpart of gdBCapLength, summed from the apex arc down to the underarm
            ' arc.
            gdFCapLength = FCap1 + FCap2 + FCap3

            Call EaseCircleMarking(Cap4)
            ' Same remainder rule as the back mark, measured from Cap4 toward Cap5 after the front
            ' underarm arc; gdFArmBot 2.5 with FCap3 1 gives 1.5 from Cap4.
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            ' Straight seams from each underarm point to the elbow points at plus and minus
            ' SleeveElbowCir/2.
            Call AddLineBP(FUarmPt, FElbowPt)
            Call AddLineBP(BUArmPt, BElbowPt)

            ' The front elbow-to-wrist length is reused below as the back leg length, so both
            ' lower seams match.
            LegLength = LINELENGTH(FElbowPt, FWristPt)

            ' Back wrist construction starts at the wrist-line centre; P0 is dHalfWrist toward the
            ' back elbow midpoint, and LinePt with plus and minus gdRAngle produces BWristPt and
            ' P2 on either side of it.
            dpP0.X = 0
            dpP0.Y = BUArmPt.Y - udtSetting.SleeveLength

            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow

            Call Locate(dpP0, dpP1, dHalfWrist, P0)
            Call LinePt(dpP0, P0, dHalfWrist, gdRAngle, BWristPt)
            Call LinePt(dpP0, P0, dHalfWrist, -gdRAngle, P2)
            ' P3 is the front leg length from BWristPt toward the back elbow, pulled to BElbow/2
            ' from the back elbow midpoint dpP0 (-(BElbow - BElbow/2) is -BElbow/2), so dAngle is
            ' the angle at dpP0 between the back elbow point and P3.
            Call Locate(BWristPt, BElbowPt, LegLength, P3)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Call Locate(dpP0, P3, LegLength, P3)
            dAngle = CalcAngle(dpP0, BElbowPt, P3)
            dpP1.X = P2.X + dHalfWrist
            dpP1.Y = P2.Y


            ' P1 is found at distance 2 on the arc through BWristPt, P2 and a point dHalfWrist
            ' horizontally beyond P2.
            Call LocatePtArc(BWristPt, P2, dpP1, 2, P1)

            ' P2 and BWristPt are rotated by -dAngle about dpP0, each keeping its distance to
            ' dpP0, before the back wrist lines are drawn from them.
            LegLength = LINELENGTH(dpP0, P1)
            Call LinePt(dpP0, P1, LegLength, -dAngle, P2)
            LegLength = LINELENGTH(dpP0, BWristPt)
            Call LinePt(dpP0, BWristPt, LegLength, -dAngle, BWristPt)

            Call AddLineBP(BWristPt, BElbowPt)

            Call FilledCircleMarking(BElbowPt)
            Call FilledCircleMarking(FElbowPt)

            Call AddLineBP(BWristPt, P2)

            Call RectangleMarking(BWristPt)
            Call AddLineBP(dpP0, P2)

            Call FilledRectangleMarking(P2)

            dpP1.X = P1.X + dHalfWrist
            dpP1.Y = P1.Y + 0.25

            ' Length of the arc through P1, a point dHalfWrist right and 0.25 up, and FWristPt; it
            ' is reapplied after both ends are moved.
            LegLength = LENGTHOFARC(P1, dpP1, FWristPt)

            ' Negative distances move P1 six units away from dpP0 and FWristPt six units away from
            ' FElbowPt; the front elbow line is then drawn to the moved wrist.
            Call Locate(P1, dpP0, -6, P1)

            Call Locate(FWristPt, FElbowPt, -6, FWristPt)

            'a parallel line
            Call AddLineBP(FElbowPt, FWristPt)

            dpP1.X = P1.X + dHalfWrist
            dpP1.Y = P1.Y

            ' P1 is re-placed at the saved arc length from FWristPt, so the hem edge P1–FWristPt
            ' keeps the length measured before the move.
            Call LocatePtArc(FWristPt, dpP1, P1, LegLength, P1)

            Call AddLineBP(P1, FWristPt)
            Call RectangleMarking(FWristPt)

            Call AddLineBP(dpP0, P1)
            Call FilledRectangleMarking(P1)

            'draw grainline
            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            ' CapDiff from CalcSleeveCapDiff puts the grainline and top notch on the same X; the
            ' grainline runs from 1 above the back wrist to 2 below the apex.
            dpP0.X = -CapDiff
            dpP0.Y = BWristPt.Y + 1

            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2

            Call DrawGrainline(dpP0, dpP1)

            'draw notch
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength

            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            Call DrawNotch(dpP0, dpP1)

            'draw text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            ' DrawText takes only a point and a layer, so the label text must be in gsPieceName
            ' before the call.
            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"

            Call DrawText(dpP0, 119)

            ' Seam allowances are added only when SeamAll is positive; zero or negative leaves the
            ' net outline.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If

            'end of shirred sleeve

            Exit Sub

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a one-piece cowl sleeve. The cap lines are built here from the global arm lengths,
    ''' and the back and front cap points are rotated in opposite directions about one pivot at
    ''' elbow height, so the cap opens at the top between P3 and P2.
    ''' </summary>
    Friend Sub CowlSleeve()

        Try
            Dim P1 As Point2d
            Dim P2 As Point2d
            Dim P3 As Point2d

            gbShirtSleeve = False 'set flap for new shirt sleeve calculations
            ' Cap lines are armhole length plus 0.15 plus cap ease; arm length 9 with ease 0.5
            ' gives 9.65. CapHeight is a ratio reduced by gdCapIncrement.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If


            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            dHalfWrist = udtSetting.SleeveHemCir / 4

            ' The wrist width 2*dHalfWrist is the smaller of bicep and hem circumference: Bicep 14
            ' with hem 10 gives 5, with hem 16 gives 7.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If


            'draw shirred sleeve start
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Call Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap5)


            ' Cap0 keeps the unrotated apex, so both opened top edges are rotated from the same
            ' start point.
            Cap0.X = 0
            Cap0.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            BWristPt.X = -dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            dpP0.X = 0 'cap
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            ' INCHtoRAD receives the vertical centre line from apex to origin and the value 8; the
            ' resulting DartAngle is the single angle applied to every cap point below.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)

            'rotate it
            P1.X = 0  'armpt
            ' Pivot P1 sits on the centre line at elbow height. Each LinePt call passes the pivot,
            ' the point, its current distance to the pivot and the angle, and writes back into the
            ' same point.
            P1.Y = ShldElbow
            LegLength = LINELENGTH(P1, BUArmPt)
            Call LinePt(P1, BUArmPt, LegLength, DartAngle, BUArmPt)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y

            LegLength = LINELENGTH(P1, Cap1)
            ' Each back point is rotated just before its Add call, so arcs, the line and the
            ' marker remainder all use rotated positions.
            Call LinePt(P1, Cap1, LegLength, DartAngle, Cap1)
            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(P1, Cap2)
            Call LinePt(P1, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(P1, Cap3)
            Call LinePt(P1, Cap3, LegLength, DartAngle, Cap3)
            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            ' The apex is rotated both ways from Cap0 with the same LegLength: +DartAngle gives
            ' the back top P3 and -DartAngle the front top P2.
            LegLength = LINELENGTH(P1, Cap0)
            Call LinePt(P1, Cap0, LegLength, DartAngle, P3)
            ' Arc helper points sit 0.25 inward and 0.1 below each rotated apex.
            dpP1.X = P3.X - 0.25
            dpP1.Y = P3.Y - 0.1

            Call AddArcBP(P3, dpP1, Cap3)
            Call LinePt(P1, Cap0, LegLength, -DartAngle, P2)
            dpP1.X = P2.X + 0.25
            dpP1.Y = P2.Y - 0.1

            ' Front points get the negative angle, mirroring the back.
            LegLength = LINELENGTH(P1, Cap5)
            Call LinePt(P1, Cap5, LegLength, -DartAngle, Cap5)
            Call AddArcBP(P2, dpP1, Cap5)
            LegLength = LINELENGTH(P1, Cap4)
            Call LinePt(P1, Cap4, LegLength, -DartAngle, Cap4)
            Call AddLineBP(Cap4, Cap5)
            LegLength = LINELENGTH(P1, FUarmPt)
            Call LinePt(P1, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Call EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            ' Line P2–P3 closes the opened top, and each end gets a 0.25 notch below.
            Call AddLineBP(P2, P3)

            XOffset = 0

            ' The lower sleeve is passed to DrawSleeveTreatment with the apex height, the rotated
            ' underarm points and XOffset 0; this routine adds no wrist lines itself.
            Call DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            'draw notch
            dpP1.X = P2.X
            dpP1.Y = P2.Y - 0.25
            Call DrawNotch(P2, dpP1)
            dpP1.X = P3.X
            dpP1.Y = P3.Y - 0.25
            Call DrawNotch(P3, dpP1)

            ' Globals left for later code: zero cap difference, Y offset at the apex, and bicep
            ' width as the straight distance between the rotated underarm points rather than
            ' Bicep.
            gdCapDiff = 0

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'draw text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"

            Call DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If

            Exit Sub

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Drafts a petal sleeve as two pieces around the centre line X = 0. The back piece is on layer
    ''' 119 and the front on layer 120, and each is cut by an arc from near its own underarm, down
    ''' through (0, SlvLength - 5), up to a point 3.5 along the other half's cap from the apex.
    ''' </summary>
    Friend Sub PetalSleeve()

        Try

            Dim P1 As Point2d
            Dim P2 As Point2d
            Dim P3 As Point2d

            gbShirtSleeve = False

            FCapline = gdFArmLength + udtSetting.SleeveCapEase + 0.15
            BCapline = gdBArmLength + udtSetting.SleeveCapEase + 0.15
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' As in the cowl sleeve, 2*dHalfWrist is the smaller of bicep and hem circumference.
            If Bicep > udtSetting.SleeveHemCir Then
                dHalfWrist = udtSetting.SleeveHemCir / 2
            Else
                dHalfWrist = Bicep / 2
            End If

            'draw shirred sleeve start
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength

            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength

            Call FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4

            Call Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8

            Call Locate(dpP0, dpP1, Distance, Cap5)


            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            ' The wrist points only give directions for the 1.5-unit steps down from the underarm
            ' points.
            BWristPt.X = -dHalfWrist
            BWristPt.Y = 0

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            FWristPt.X = dHalfWrist
            FWristPt.Y = 0

            ' Set after the construction points and before the first Add call.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)


            'draw back sleeve
            Call Locate(BUArmPt, BWristPt, 1.5, P1)
            ' P1, 1.5 down the back seam from the underarm point, is shifted 0.5 toward the centre
            ' to start the back petal edge.
            P1.X = P1.X + 0.5


            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0.25
            dpP1.Y = SlvLength

            ' The front apex arc length is measured without drawing, to place P2 3.5 along the
            ' front cap from the apex: on the straight segment when the arc is shorter (FCap1 1.2
            ' puts P2 2.3 from Cap5 toward Cap4), otherwise on the arc.
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            FCap2 = LINELENGTH(Cap4, Cap5)

            If FCap1 < 3.5 Then
                Call Locate(Cap5, Cap4, 3.5 - FCap1, P2)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = 0.25
                dpP1.Y = SlvLength

                Call LocatePtArc(dpP0, dpP1, Cap5, 3.5, P2)
            End If

            P3.X = 0
            P3.Y = SlvLength - 5

            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y

            Call AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = -0.25
            dpP1.Y = SlvLength

            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3
            ' The petal edge arcs from P1 through P3 to P2 and is joined to the underarm by
            ' BUArmPt–P1.
            Call AddArcBP(P1, P3, P2)
            Call AddLineBP(BUArmPt, P1)

            ' The back piece takes the front cap from the apex to P2, using the same branch that
            ' placed P2 so the path ends exactly there.
            If FCap1 < 3.5 Then
                dpP0.X = 0
                dpP0.Y = SlvLength

                dpP1.X = 0.25
                dpP1.Y = SlvLength

                Call AddArcBP(dpP0, dpP1, Cap5)
                Call AddLineBP(Cap5, P2)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength

                dpP1.X = 0.25
                dpP1.Y = SlvLength

                Call AddArcBP(dpP0, dpP1, P2)
            End If

            'draw grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 1

            dpP1.X = 0
            dpP1.Y = SlvLength - 4.5

            Call DrawGrainline(dpP0, dpP1)

            'draw notch
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25

            Call DrawNotch(dpP0, dpP1)

            'draw text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            gsPieceName = udtStyleText.SleeveStyle + " Back Sleeve"

            Call DrawText(dpP0, 119)

            'draw front sleeve
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            Call Locate(FUarmPt, FWristPt, 1.5, P2)
            ' P2 is reused for the front piece, now 1.5 down the front seam and shifted 0.5 toward
            ' the centre.
            P2.X = P2.X - 0.5
            ' This mirrors the back piece: P1 is 3.5 along the back cap from the apex. When the
            ' apex arc BCap3 is shorter, P1 is taken along the straight section from Cap3 toward Cap1.
            If BCap3 < 3.5 Then
                Call Locate(Cap3, Cap1, 3.5 - BCap3, P1)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength

                dpP1.X = -0.25
                dpP1.Y = SlvLength

                Call LocatePtArc(dpP0, dpP1, Cap3, 3.5, P1)
            End If

            P3.X = 0
            P3.Y = SlvLength - 5

            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0.25
            dpP1.Y = SlvLength

            Call AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y

            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            Call EaseCircleMarking(Cap4)
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            ' Front petal edge from P2 through P3 to P1 on the back cap.
            Call AddArcBP(P2, P3, P1)

            dpP0.X = FBicep
            dpP0.Y = SlvLength - Cap

            Call AddLineBP(FUarmPt, P2)

            ' Carries the back cap from the apex to P1, matching the branch that placed P1.
            If BCap3 < 3.5 Then
                dpP0.X = 0
                dpP0.Y = SlvLength

                dpP1.X = -0.25
                dpP1.Y = SlvLength

                Call AddArcBP(dpP0, dpP1, Cap3)
                Call AddLineBP(Cap3, P1)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength

                dpP1.X = -0.25
                dpP1.Y = SlvLength

                Call AddArcBP(dpP0, dpP1, P1)
            End If

            'draw grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 1

            dpP1.X = 0
            dpP1.Y = SlvLength - 4.5

            Call DrawGrainline(dpP0, dpP1)

            'draw notch
            dpP0.X = 0
            dpP0.Y = SlvLength

            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25

            Call DrawNotch(dpP0, dpP1)

            'draw text
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Front Sleeve"
            Call DrawText(dpP0, 120)

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            'add the seams

            If udtSetting.SeamAll > 0 Then
                ' Seams are added per layer with that layer's colour, each only when SeamAll is
                ' positive.
                Call AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(120, colUSleeve, True)
            End If

            ' Bicep width is reset to 0 for this two-piece sleeve instead of being measured.
            gdBicepWidth = 0

            ' Both pieces were drafted on the same centre line and overlap until SeparatePieces is
            ' given layer 120 and offset (10, 0).
            dpP0.X = 10
            dpP0.Y = 0

            Call SeparatePieces(120, dpP0)

            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try

    End Sub

End Module
