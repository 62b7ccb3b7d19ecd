''' <summary>
''' Drafts historic sleeve pattern pieces into the active CAD drawing. Each drafting routine works
''' out a cap height and back and front bicep half-widths from the armhole cap lines. It places
''' underarm, elbow and wrist points with the sleeve top on the centre line at Y = cap plus sleeve
''' length and the hem near Y = 0, then draws lines and three-point arcs on the sleeve layers. Cap
''' seam pieces are summed into gdBCapLength and gdFCapLength, and several routines compare them
''' with the bodice armhole lengths to give gdCapDiff before adding grainlines, labels, notches,
''' seam allowances and piece separation. All routines share the module-level points and measures,
''' so a facing routine called afterwards reads the bicep values and underarm points its caller
''' left, and each draft overwrites the last. Every routine sets the CAD layer and colour before
''' adding geometry, so call order decides which piece each entity lands on.
''' </summary>
Module modHistoricSleeves
    ''' <summary>
    ''' Working points shared by every routine in the module. Each draft overwrites them, and the
    ''' hem-facing routine reads the underarm points its caller left here, so the calls that build
    ''' one sleeve must not interleave with another draft.
    ''' </summary>
    Dim FMidWrist, MidElbow, BMidWrist, TopCap, dpP0, dpP1, dpP2, dpEasePt, Pivot1, Pivot2, FUarmPt, BUArmPt, FElbowPt, BElbowPt, FWristPt, BWristPt, Cap0, P0, P1, P2, P3, P4, P5 As Point2d
    ''' <summary>
    ''' Shared working measures: cap height, back and front bicep half-widths and their sum, elbow
    ''' and wrist half-widths, and the cap arc segments BCap1..BCap3 and FCap1..FCap3 that are
    ''' summed into the global cap totals.
    ''' </summary>
    Dim BCap1, BCap2, BCap3, FCap1, FCap2, FCap3, UArmLength, SlvLength, Distance, BCapline, FCapline, FBicep, BBicep, Bicep, Cap, BElbow, FElbow, Elbow, Wrist, ShldElbow, CenterBicep As Double
    Dim PtA, PtB, PtD, PtC, Cap1, Cap2, Cap3, Cap4, Cap5 As Point2d
    ''' <summary>
    ''' Gathers and GAmount size the gather spread in the shirred sleeve, DartAngle is the INCHtoRAD
    ''' result used to rotate points, and LegLength is scratch length reused by many steps.
    ''' </summary>
    Dim Gathers, GAmount, CapHeight, DartAngle, LegLength As Double
    ''' <summary>
    ''' Drafts a one-piece fitted sleeve: a two-arc back cap and a two-arc front cap meeting at the
    ''' centre top, straight underarm seams to a hem centred on the bicep midpoint, and then the
    ''' matching hem facing.
    ''' </summary>
    Friend Sub HistoricFittedSleeveWithShapedHem()
        Try
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)
            'set measurements
            'Cap = 0.7 + Cap(0.7)-BCap(0.5)=0.2 (nom)
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the average cap line times the ratio plus the user allowance. For
            ' example, caplines 8 and 9 with ratio 0.7 and allowance 0 give Cap = 8.5 × 0.7 =
            ' 5.95.
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            ' A cap of 4 or lower flags the draft as a shirt sleeve for other code; the 5.95
            ' example leaves the flag False.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Each bicep half-width is the horizontal leg of a right triangle whose hypotenuse is
            ' the cap line and whose height is Cap. With the example, sqrt(64 − 35.40) ≈ 5.35 back
            ' and sqrt(81 − 35.40) ≈ 6.75 front, so Bicep ≈ 12.10. If Cap exceeds a cap line,
            ' Math.Sqrt returns NaN and every later point inherits it.
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            ' Elbow is kept just under the smaller of the drafted and measured bicep: 0.125 under
            ' the measurement when the draft is wider, otherwise 0.25 under the draft.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' The sleeve top sits Cap above the underarm line, and the underarm line sits
            ' SleeveLength above the hem at Y = 0.
            SlvLength = (Cap) + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' Offset of the bicep midpoint from the centre line. The back half-width is negated,
            ' so with back 5.35 and half-bicep 6.05 the midpoint lands at X ≈ +0.70, toward the
            ' front.
            CenterBicep = -(BBicep - Bicep / 2)
            'Sleeve width /4
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            'add wrist points to the outline
            Wrist = udtSetting.SleeveHemCir / 2
            'use cap midpoint as center
            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = 0
            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = 0
            Cap0.X = 0
            ' Cap0 is the top of the cap on the centre line; both cap curves start or end here.
            Cap0.Y = SlvLength
            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' Cap1 is placed a third of the way from the back underarm toward the cap top and
            ' splits the back cap into a lower and an upper arc.
            Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
            ' The middle point of each three-point arc is nudged 0.25 off the end point, so each
            ' arc leaves its end point almost horizontally.
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)
            ' Back cap seam length is the sum of the lower and upper arcs; the unit switch below
            ' compares it with the back armhole length.
            gdBCapLength = BCap1 + BCap2
            ' dpP1 now holds the upper-arc middle point, so the ease mark is placed on the upper
            ' arc. BCap1 is subtracted because that arc starts BCap1 along the seam. For example,
            ' LegLength 9 and BCap1 2.4 put the mark 2.1 past Cap1.
            LocatePtArc(Cap1, dpP1, Cap0, LegLength / 2 - (BCap1), P0)

            EaseCircleMarking(P0)
            'locate bicep width on back cap line for checking grainline of fabric the cap point
            LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            ' The front cap splits at the midpoint of the top-to-underarm chord rather than at a
            ' third, as on the back.
            LocateMid(Cap0, FUarmPt, Cap2)
            AddArcBP(Cap0, dpP1, Cap2)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap2)

            dpP2.X = FUarmPt.X - 0.25
            dpP2.Y = FUarmPt.Y
            AddArcBP(Cap2, dpP2, FUarmPt)
            FCap2 = LENGTHOFARC(Cap2, dpP2, FUarmPt)

            gdFCapLength = FCap1 + FCap2

            EaseCircleMarking(Cap2)
            'locate bicep width on back cap line for checking grainline of fabric the cap point
            LocatePtArc(Cap2, dpP1, Cap0, gdFArmBot - FCap2, dpP1)
            FilledRectangleMarking(dpP1)

            'Add underarm lines
            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)

            ' Each seam is extended by a short segment 0.25 outward and 1 below the wrist. The
            ' shaped hem joins these extended ends, not the wrist points.
            dpP0.X = BWristPt.X - 0.25
            dpP0.Y = BWristPt.Y - 1
            AddLineBP(dpP0, BWristPt)
            dpP2.X = FWristPt.X + 0.25
            dpP2.Y = FWristPt.Y - 1
            AddLineBP(dpP2, FWristPt)
            dpP1.X = CenterBicep
            dpP1.Y = BWristPt.Y - 2
            ' Cuff style 3 gets a straight hem. Every other style gets an arc dipping to 2 below
            ' the wrist line under the bicep midpoint, and its length becomes the finished wrist.
            Select Case udtStyle.SleeveCuff
                Case 3
                    AddLineBP(dpP0, dpP2)
                    gdFinWrist = LINELENGTH(dpP0, dpP2)
                Case Else
                    AddArcBP(dpP0, dpP1, dpP2)
                    gdFinWrist = LENGTHOFARC(dpP0, dpP1, dpP2)
            End Select

            ' Units mode 0 rounds each side's cap-minus-armhole difference to two places before
            ' summing. Mode 1 scales both differences by dUnits and rounds only the total. Any
            ' other mode leaves gdCapDiff and gdBCapDiff as they were.
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            ' Saved so later layout code knows how tall the sleeve sloper is.
            gdSleeveSloperYOffset = SlvLength
            ' Bicep width is the straight distance between the two underarm points.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Grainline runs down the centre line from 2 below the cap top to 1 above the hem.
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            ' DrawText reads the label from the global gsPieceName, so the name must be set before
            ' the call.
            gsPieceName = "Sleeve"
            DrawText(dpP0, LMC.FIRST_SLEEVE)

            ' Seam allowance is added only when SeamAll is positive; zero or a negative value
            ' leaves the net outline.
            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If

            'add historic sleeve hem facing

            DrawHistoricSleeveHemFacing()

        Catch ex As Exception
            ' Errors are reported with the running method's name; nothing drawn before the failure
            ' is removed.
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a gathered sleeve. Fullness is added by rotating the back and front panels outward
    ''' about pivots on the hem line, the cap top is raised by 2, and gathering marks are placed
    ''' down the sleeve according to its length.
    ''' </summary>
    Friend Sub HistoricShirredSleeve()
        Dim CuffPt1, CuffPt2 As Point2d

        Try
            'Define which offset on the closure to mark based on sleeve length, short sleeve is closer to the underarm
            If udtSetting.SleeveLength <= udtDefault.SleeveShortLen Then
                udtStyle.SleeveLenOption = 1 'first marking is closer to underarm
            ElseIf udtSetting.SleeveLength > udtDefault.SleeveShortLen And udtSetting.SleeveLength <= udtDefault.SleeveElbowLen Then
                udtStyle.SleeveLenOption = 2 'first marking is in the middle
            ElseIf udtSetting.SleeveLength > udtDefault.SleeveElbowLen And udtSetting.SleeveLength <= udtDefault.SleeveThreeQtrLen Then
                udtStyle.SleeveLenOption = 3 'first marking is near the wrist
            Else
                udtStyle.SleeveLenOption = 4 'first marking is near the hem
            End If
            'set measurements
            'Cap = 0.7 + Cap(0.7)-BCap(0.5)=0.2 (nom)
            'Lower Case wrist = 9 (nom)
            gbShirtSleeve = False
            ' This draft uses the stored armhole lengths directly as cap lines, and its cap height
            ' has no user allowance added.
            FCapline = gdFArmLength
            BCapline = gdBArmLength
            ' With gdCapIncrement 0 the ratio is 0.7; larger increments lower the cap and widen
            ' the bicep.
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2 * CapHeight)
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = (Cap) + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            'Sleeve width /4
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'add wrist points to the outline
            Wrist = udtSetting.SleeveHemCir / 2

            'ease area for fullness
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'smash curve back balance points
            'left hand locate

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            'right hand locate

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            ' These wrist points only give the initial direction of the underarm seams. They are
            ' rotated, moved to SleeveLength along each seam, and finally snapped under the
            ' underarm points.
            BWristPt.X = -Wrist
            BWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = (BUArmPt.Y - udtSetting.SleeveLength)
            'spread fullness into extra twice the area of the gather
            'Ease area fullness amount
            Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
            GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4
            Cap0.X = 0
            ' The cap top is raised 2 above the normal sleeve top to hold the gathered fullness.
            Cap0.Y = SlvLength + 2
            ' Both pivots sit on the hem line at Y = 0, under Cap2 on the back and Cap4 on the
            ' front.
            Pivot1.X = Cap2.X
            Pivot1.Y = 0
            Pivot2.X = Cap4.X
            Pivot2.Y = 0
            ' DartAngle comes from INCHtoRAD given the back pivot, Cap2 and the spread amount;
            ' every rotation below uses 1.5 times it.
            DartAngle = INCHtoRAD(Pivot1, Cap2, GAmount)

            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)

            'Back miss fitting realign
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            ' LinePt keeps each point's distance from the pivot while turning it. The back points
            ' use a positive angle and the front points below use the negative, so the two sides
            ' open in opposite directions.
            LinePt(Pivot1, BUArmPt, LegLength, DartAngle * 1.5, BUArmPt)
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, DartAngle * 1.5, Cap1)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y + 0.1
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 2
            AddArcBP(Cap0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)
            ' The back notch is placed on the upper back arc at the armhole bottom length minus
            ' the lower arc, the same offset rule as the fitted sleeve.
            LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - (BCap1), P0)
            FilledCircleMarking(P0)
            gdBCapLength = BCap1 + BCap2

            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -(DartAngle * 1.5), Cap4)

            dpP1.X = 0.25
            dpP1.Y = SlvLength + 2
            AddArcBP(Cap0, dpP1, Cap4)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap4)
            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -(DartAngle * 1.5), FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y + 0.1
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap2 = LENGTHOFARC(FUarmPt, dpP1, Cap4)

            gdFCapLength = FCap1 + FCap2

            'locate bicep width on back cap line for checking grainline of fabric the cap point
            dpP1.X = 0.25
            dpP1.Y = SlvLength + 2
            LocatePtArc(Cap4, dpP1, Cap0, gdFArmBot - (FCap2), dpP1)
            FilledRectangleMarking(dpP1)

            'locate wrist on inc and loosen
            LegLength = LINELENGTH(Pivot2, FWristPt)
            LinePt(Pivot2, FWristPt, LegLength, -(DartAngle * 1.5), FWristPt)
            LegLength = LINELENGTH(Pivot1, BWristPt)
            LinePt(Pivot1, BWristPt, LegLength, DartAngle * 1.5, BWristPt)

            ' The wrists are re-placed at exactly SleeveLength along each rotated seam, then moved
            ' directly under the underarm points and levelled to the back wrist height. As a
            ' result the hem width equals the bicep width, not the hem setting.
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            FWristPt.X = FUarmPt.X
            BWristPt.X = BUArmPt.X

            FWristPt.Y = BWristPt.Y
            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)
            AddLineBP(FWristPt, BWristPt)
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)
            ' LegLength is the back seam length; the mark rows below are placed as fractions of
            ' it, each drawn across to the front underarm X at the same height.
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            Select Case udtStyle.SleeveLenOption
                Case 1
                    'open wrist
                    'set the different sleeve length options
                    Locate(BUArmPt, BWristPt, LegLength * 0.5, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                Case 2
                    'quarter length
                    Locate(BUArmPt, BWristPt, LegLength * 0.33, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.67, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                Case 3
                    'three quarter
                    Locate(BUArmPt, BWristPt, LegLength * 0.25, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.5, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.75, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                Case 4
                    'full length
                    Locate(BUArmPt, BWristPt, LegLength * 0.2, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.4, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.6, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
                    Locate(BUArmPt, BWristPt, LegLength * 0.8, P0)
                    P1.X = FUarmPt.X
                    P1.Y = P0.Y
                    DrawMarkings(P0, P1)
            End Select
            ' For cuff style 1, two circle marks 1 apart are set on the hem. The first sits a
            ' quarter of the finished wrist minus 0.5 from the back wrist, so a 10 wrist puts them
            ' at 2 and 3.
            If udtStyle.SleeveCuff = 1 Then  'if 0.5 curve is to be cut for wrist
                Locate(BWristPt, FWristPt, gdFinWrist / 4 - 0.5, CuffPt1)
                Locate(CuffPt1, FWristPt, 1, CuffPt2)
                CircleMarking(CuffPt1)
                CircleMarking(CuffPt2)
            End If

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, LMC.FIRST_SLEEVE)

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If

            ' Clearing the cap ease setting changes later drafts: HistoricLegOMuttonSleeve adds
            ' SleeveCapEase to its cap lines and will read 0 after this runs.
            udtSetting.SleeveCapEase = 0

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a kirtle sleeve on the second sleeve layer. The back cap section is mirrored onto the
    ''' front side, a straight front edge and a straight back line run down to a two-arc hem, and a
    ''' hem facing is added for cuff styles 0 and 20.
    ''' </summary>
    Friend Sub HistoricKirtleSleeve()
        Dim BackCapPt As Point2d
        Try
            gActiveCAD.SetLayer(-1, LMC.SECOND_SLEEVE)
            gActiveCAD.SetColor(-1, colUSleeve)

            'set measurements
            'Cap = 0.7 + Cap(0.7)-BCap(0.5)=0.2 (nom)
            'Lower Case wrist = 9 (nom)
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'Sleeve width /4
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'add wrist points to the outline
            Wrist = udtSetting.SleeveHemCir / 2
            Cap0.X = 0
            Cap0.Y = SlvLength
            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' BackCapPt splits the back cap at a third of the chord from the back underarm to the
            ' cap top. Only the upper back arc is drawn, although both arcs count toward
            ' gdBCapLength.
            Locate(BUArmPt, Cap0, LegLength / 3, BackCapPt)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, BackCapPt)
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, BackCapPt)
            BCap2 = LENGTHOFARC(Cap0, dpP1, BackCapPt)
            gdBCapLength = BCap1 + BCap2

            ' Horizontal distance from the back underarm to the back cap split point; it is reused
            ' to mirror that section beyond the front underarm.
            Dim NewMidAx As Double = Math.Abs(BUArmPt.X - BackCapPt.X)

            'back miss fitting realign
            'use circle mide points to find point

            dpP1.X = 0.25
            dpP1.Y = SlvLength
            ' Cap1 here is the midpoint of the front chord and is where the two front cap arcs
            ' meet.
            LocateMid(Cap0, FUarmPt, Cap1)
            AddArcBP(Cap0, dpP1, Cap1)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap1)

            dpP2.X = FUarmPt.X - 0.25
            dpP2.Y = FUarmPt.Y
            AddArcBP(Cap1, dpP2, FUarmPt)
            FCap2 = LENGTHOFARC(Cap1, dpP2, FUarmPt)

            gdFCapLength = FCap1 + FCap2

            Dim NewMidBCap As Point2d
            ' NewMidBCap places the mirrored back section: as far beyond the front underarm as
            ' BackCapPt is inside the back underarm, at BackCapPt's height.
            NewMidBCap.X = (FUarmPt.X + NewMidAx)
            NewMidBCap.Y = BackCapPt.Y

            dpP1.X = FUarmPt.X + 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, NewMidBCap)

            ' Initial wrists are centred on the bicep midpoint at the hem line, then pushed to
            ' SleeveLength along the lines from the underarm points.
            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            ' This straight-line value is replaced below by the length of the two hem arcs.
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            Dim MidBWrist As Point2d
            MidBWrist.X = BackCapPt.X
            MidBWrist.Y = BWristPt.Y
            ' The back edge drops vertically from BackCapPt to the hem, and the front edge runs
            ' from the mirrored point to the front wrist.
            AddLineBP(BackCapPt, MidBWrist)
            AddLineBP(NewMidBCap, FWristPt)

            ' The hem is two arcs meeting at X = 0 on the hem line, one bowing up 0.25 on the
            ' front side and one bowing down 0.25 on the back side; their summed length is the
            ' finished wrist.
            dpP1.X = 2
            dpP1.Y = FWristPt.Y + 0.25
            dpP2.X = 0
            dpP2.Y = FWristPt.Y
            AddArcBP(FWristPt, dpP1, dpP2)
            gdFinWrist = LENGTHOFARC(FWristPt, dpP1, dpP2)

            dpP0.X = MidBWrist.X
            dpP0.Y = FWristPt.Y
            dpP1.X = -2
            dpP1.Y = FWristPt.Y - 0.25
            dpP2.X = 0
            dpP2.Y = FWristPt.Y
            AddArcBP(MidBWrist, dpP1, dpP2)
            gdFinWrist = gdFinWrist + LENGTHOFARC(MidBWrist, dpP1, dpP2)

            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, LMC.SECOND_SLEEVE)

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.SECOND_SLEEVE, colUSleeve, True)
            End If

            ' The facing receives copies of the hem end points and the mirrored cap point; it
            ' overwrites the shared scratch points but not these.
            If udtStyle.SleeveCuff = 0 Or udtStyle.SleeveCuff = 20 Then
                HistoricKirtleSleeveFacing(MidBWrist, FWristPt, NewMidBCap)
            End If

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the kirtle hem facing from the sleeve's hem arcs up to a depth set 3 along the front
    ''' edge, on the cuff facing layer. It has no error handler, so an exception goes to the caller.
    ''' </summary>
    Friend Sub HistoricKirtleSleeveFacing(ByVal MidBWrist As Point2d, ByVal FWristPt As Point2d, ByVal NewMidBCap As Point2d)
        gActiveCAD.SetLayer(-1, LMC.SLEEVE_CUFF_FACING)
        gActiveCAD.SetColor(-1, colCuff)
        ' end facing for closure add search on the Y 
        dpP1.X = 2
        dpP1.Y = FWristPt.Y + 0.25
        dpP2.X = 0
        dpP2.Y = FWristPt.Y
        AddArcBP(FWristPt, dpP1, dpP2)
        ' The facing depth is set by P0, 3 along the front edge toward the mirrored cap point; the
        ' back side rises vertically to that same height.
        Locate(FWristPt, NewMidBCap, 3, P0)
        AddLineBP(FWristPt, P0)

        dpP0.X = MidBWrist.X
        dpP0.Y = FWristPt.Y
        dpP1.X = -2
        dpP1.Y = FWristPt.Y - 0.25
        dpP2.X = 0
        dpP2.Y = FWristPt.Y
        AddArcBP(MidBWrist, dpP1, dpP2)
        P1.X = MidBWrist.X
        P1.Y = P0.Y
        AddLineBP(MidBWrist, P1)
        AddLineBP(P0, P1)

        ' The facing grainline is placed 4.5 inside the front wrist and runs from just below the
        ' top edge down to Y = 0.25.
        dpP0.X = FWristPt.X - 4.5
        dpP0.Y = P1.Y - 0.5
        dpP1.X = dpP0.X
        dpP1.Y = 0.25
        DrawGrainline(dpP0, dpP1)

        dpP0.X = P1.X + 1
        dpP0.Y = P1.Y - 0.5
        gsPieceName = "Sleeve Hem Facing"
        DrawText(dpP0, LMC.SLEEVE_CUFF_FACING)

        If udtSetting.SeamAll > 0 Then
            AddSeams(LMC.SLEEVE_CUFF_FACING, colCuff, False)
        End If

        ' Moves the facing clear of the sleeve, by 10 across and 12 down.
        dpP0.X = 10
        dpP0.Y = -12
        SeparatePieces(LMC.SLEEVE_CUFF_FACING, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts a leg-of-mutton sleeve: a straight hem, underarm seams that bend through an arc at
    ''' the elbow, and a tall cap arc on each side of the centre top. Each seam is lengthened when
    ''' needed so it is at least the underarm length.
    ''' </summary>
    Friend Sub HistoricLegOMuttonSleeve()
        Try
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)
            gbShirtSleeve = False
            ' Cap lines are the armhole lengths plus 0.15 and the cap ease setting, which
            ' HistoricShirredSleeve resets to 0.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'add wrist points to the outline
            Wrist = udtSetting.SleeveHemCir / 2
            ' The elbow points are ElbowCir/2 out from the centre, and the wrist points are
            ' HemCir/2 out on the hem line.
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = 0

            FWristPt.X = Wrist
            FWristPt.Y = 0
            ' Underarm points sit at elbow height, pushed outward horizontally by the elbow depth.
            ' For example, elbow half-width 5.5 and depth 8 put the back point at X = −13.5.
            BUArmPt.X = BElbowPt.X - (UArmLength - ShldElbow)
            BUArmPt.Y = BElbowPt.Y

            FUarmPt.X = FElbowPt.X + (UArmLength - ShldElbow)
            FUarmPt.Y = FElbowPt.Y

            Cap1.X = 0
            Cap1.Y = SlvLength

            ' P0 and P2 are the midpoints of the upper and lower seam halves. P1, 0.25 inside P0,
            ' is the middle point of the arc that replaces the elbow corner.
            LocateMid(BElbowPt, BUArmPt, P0)
            LocateMid(BElbowPt, BWristPt, P2)
            Locate(BElbowPt, P2, -0.25, P1)
            P1.X = P0.X + 0.25
            P1.Y = P0.Y
            ' The seam length is the hem-to-P2 line plus the P0–P2 arc plus the P0-to-underarm
            ' line. If it falls short of UArmLength, the underarm point is pushed outward along
            ' its line by the shortfall.
            LegLength = LINELENGTH(BWristPt, P2)
            LegLength = LegLength + LENGTHOFARC(P0, P1, P2)
            LegLength = LegLength + LINELENGTH(BUArmPt, P0)
            If LegLength < UArmLength Then
                Locate(BUArmPt, P0, -(UArmLength - LegLength), BUArmPt)
            End If

            AddLineBP(FWristPt, BWristPt)
            gdFinWrist = LINELENGTH(FWristPt, BWristPt)
            AddLineBP(BWristPt, P2)
            AddLineBP(BUArmPt, P0)
            AddArcBP(P0, P1, P2)
            dpP0.X = -0.25
            dpP0.Y = SlvLength
            AddArcBP(Cap1, dpP0, BUArmPt)
            ' The back notch is measured along the back cap arc from the underarm point by the
            ' full back armhole bottom length.
            LocatePtArc(BUArmPt, dpP0, Cap1, gdBArmBot, P0)
            FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = 0
            LocateMid(FElbowPt, FUarmPt, P0)
            LocateMid(FElbowPt, FWristPt, P2)
            Locate(FElbowPt, P2, 0.25, P1)
            P1.X = P0.X - 0.25
            P1.Y = P0.Y
            ' The front seam repeats the back length check with the arc bowing the other way.
            LegLength = LINELENGTH(FWristPt, P2)
            LegLength = LegLength + LENGTHOFARC(P0, P1, P2)
            LegLength = LegLength + LINELENGTH(FUarmPt, P0)
            If LegLength < UArmLength Then
                Locate(FUarmPt, P0, -(UArmLength - LegLength), FUarmPt)
            End If
            AddLineBP(FWristPt, P2)
            AddLineBP(FUarmPt, P0)
            AddArcBP(P0, P1, P2)
            dpP0.X = 0.25
            dpP0.Y = SlvLength
            AddArcBP(Cap1, dpP0, FUarmPt)
            LocatePtArc(FUarmPt, dpP0, Cap1, gdFArmBot, P0)
            FilledRectangleMarking(P0)

            ' The grainline runs up the centre line from 2 above the hem to 2 below the cap top.
            dpP0.X = 0
            dpP0.Y = 2
            dpP1.X = 0
            dpP1.Y = (SlvLength - 2)
            DrawGrainline(dpP0, dpP1)
            gdSleeveSloperYOffset = SlvLength
            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, LMC.FIRST_SLEEVE)

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a two-piece puffed sleeve. A back piece on the first sleeve layer and a front piece
    ''' on the second share a curved split seam starting just inside the back cap balance point, and
    ''' the pieces are separated at the end.
    ''' </summary>
    Friend Sub HistoricSplitPuffSleeve()
        Try
            'set measurements
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' The cap lines are scaled by the gather factor before the cap height is computed.
            ' With no cap allowance, Cap, both bicep half-widths and Bicep all scale by the same
            ' factor.
            FCapline = FCapline * udtSetting.SleeveGathers
            BCapline = BCapline * udtSetting.SleeveGathers

            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))

            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = FElbow
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'ease area for fullness
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            'smash curve back balance points
            'left hand locate

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            ' PtB takes the Elbow value computed above from the bicep.
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            'right hand locate
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            ' Front ease points: Cap4 is set as in the shirred sleeve, and Cap5 is Bicep/8 down
            ' from just in front of the top toward the front.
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

            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)

            'locate arc on left back sleeve splay
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            ' The split seam starts 0.23 right of Cap2, and the same offset is reused wherever the
            ' split point is needed.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            ' The back ease mark is 1.5 along the line from Cap1 toward Cap3.
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' The back outer seam curves from the underarm through the back elbow to a wrist set
            ' 0.5 outside the elbow.
            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            AddArcBP(BUArmPt, BElbowPt, BWristPt)
            LegLength = LINELENGTH(BWristPt, FWristPt)
            ' P0 ends the back hem a fifth of the wrist spacing in from the back wrist. P1 is the
            ' front piece's hem end, HemCir minus that fifth back from the front wrist.
            P0.X = BWristPt.X + (LegLength / 5)
            P0.Y = BWristPt.Y
            AddLineBP(BWristPt, P0)
            P1.X = FWristPt.X - (udtSetting.SleeveHemCir - (LegLength / 5))
            P1.Y = FWristPt.Y
            LocateMid(P0, P1, P2)
            ' The middle point of the split-seam arc is lifted to elbow height before the back
            ' piece's curve is drawn from the split point down to P0.
            P2.Y = BElbowPt.Y
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddArcBP(dpP1, P2, P0)
            dpP2.X = Cap2.X + 0.5
            dpP2.Y = Cap2.Y - 1
            dpP1.X = dpP2.X
            dpP1.Y = Cap2.Y - 6
            DrawGrainline(dpP2, dpP1)
            ' Everything after this goes onto the front piece layer until the labels.
            gActiveCAD.SetLayer(-1, LMC.SECOND_SLEEVE)
            gActiveCAD.SetColor(-1, colUSleeve)

            AddArcBP(FUarmPt, FElbowPt, FWristPt)
            AddLineBP(FWristPt, P1)
            ' The finished wrist is taken directly from the hem setting rather than measured from
            ' the drawn hem.
            gdFinWrist = udtSetting.SleeveHemCir
            P2.X = P0.X - (udtSetting.SleeveHemCir - LegLength) / 2
            P2.Y = BElbowPt.Y
            ' On the front piece the split curve bows through a point 3 inside its hem end at
            ' elbow height.
            P2.X = P1.X - 3
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddArcBP(P1, P2, dpP1)

            'Back Split area
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            ' The segment from the split point to Cap3 plus the arc from the top to Cap3 make the
            ' third back cap segment, so the back cap total has three parts.
            LegLength = LINELENGTH(dpP0, Cap3)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            gdBCapLength = BCap1 + BCap2 + BCap3
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            ' Centre-top notch, 0.25 deep.
            DrawNotch(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = 0
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 4
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, LMC.SECOND_SLEEVE)
            dpP0.X = Cap3.X - 2
            dpP0.Y = Cap2.Y - 5
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, LMC.FIRST_SLEEVE)
            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.SECOND_SLEEVE, colUSleeve, True)
            End If

            dpP0.X = -7
            dpP0.Y = 0
            ' Shifts the back piece 7 to the left so the two pieces do not overlap.
            SeparatePieces(LMC.FIRST_SLEEVE, dpP0)

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a two-piece slit sleeve. Both pieces share a centre line from the hem midpoint up to
    ''' the cap top, and a circle mark 3 up that line is added when a cuff is chosen. The hem
    ''' circumference setting is then rewritten from the drafted hem.
    ''' </summary>
    Friend Sub HistoricSlitSleeve2()
        Try
            'set measurements
            'Cap = 0.7 + Cap(0.7)-BCap(0.5)=0.2 (nom)
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))

            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' The wrist half-width is half the smaller of the hem setting and the bicep. Bicep
            ' 12.1 with a 9 hem gives 4.5; with a 14 hem it gives 6.05.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            'ease area for fullness
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            'smash curve back balance points
            'left hand locate

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            'right hand locate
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
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)

            'locate arc on left back sleeve splay
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            ' The back notch goes along the line from Cap1 toward the split point by the back
            ' armhole bottom length minus the lower arc.
            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)

            LegLength = LINELENGTH(dpP0, Cap3)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            gdBCapLength = BCap1 + BCap2 + BCap3
            'add line down to the center wrist marking and then return to the left wrist position
            AddLineBP(BUArmPt, BWristPt)
            ' P0, midway between the wrists, is where the two hem halves meet and where the shared
            ' slit line rises to the cap top.
            LocateMid(BWristPt, FWristPt, P0)
            AddLineBP(BWristPt, P0)
            Dim BackWrist As Double = LINELENGTH(BWristPt, P0)
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            AddLineBP(P0, dpP1)
            ' P4 is 3 up the slit from the hem, measured toward a point 2 below the top; it is
            ' marked only for cuff styles above 0.
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            dpP0.X = -1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, LMC.SECOND_SLEEVE)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            ' The front notch is measured from Cap4 toward Cap5 by the front armhole bottom length
            ' minus the lower front arc.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            AddLineBP(FUarmPt, FWristPt)
            AddLineBP(P0, FWristPt)
            Dim FrontWrist As Double = LINELENGTH(P0, FWristPt)
            ' The hem setting is overwritten with the sum of the two drafted hem halves, so later
            ' readers of SleeveHemCir see the drafted width, not the user's entry.
            udtSetting.SleeveHemCir = FrontWrist + BackWrist
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = SlvLength
            ' The slit line and its cuff mark are drawn again so they also belong to the front
            ' piece layer.
            AddLineBP(P0, dpP1)
            Locate(P0, dpP0, 3, P4)
            If udtStyle.SleeveCuff > 0 Then
                CircleMarking(P4)
            End If
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 2
            dpP0.Y = SlvLength - 5
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, LMC.SECOND_SLEEVE)
            dpP0.X = Cap1.X + 1
            dpP0.Y = SlvLength - 5
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, LMC.FIRST_SLEEVE)

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.SECOND_SLEEVE, colUSleeve, True)
            End If
            ' Because the wrists sit on Y = 0, the overarm length equals SlvLength, i.e. cap plus
            ' sleeve length.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a two-piece jacket sleeve split along a midline from the cap top through a centre
    ''' elbow point. Each piece has its outer seam and midline rounded at the elbow, and the wrists
    ''' are angled from slanted midline hem points.
    ''' </summary>
    Friend Sub HistoricJacketSleeve()
        Try
            'set measurements
            'Cap = 0.7 + Cap(0.7)-BCap(0.5)=0.2 (nom)
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))

            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep

            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            'ease area for fullness
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            'smash curve back balance points

            'left hand locate
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            'right hand locate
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
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BWristPt.Y

            ' TopCap and MidElbow fix the upper midline on X = 0; below the elbow the midline
            ' slants toward X = ±4 at the hem.
            TopCap.X = 0
            TopCap.Y = SlvLength
            MidElbow.X = 0
            MidElbow.Y = ShldElbow
            FMidWrist.X = 4
            FMidWrist.Y = BWristPt.Y
            ' FMidWrist is moved to ShldElbow along the slant from the elbow, so the lower midline
            ' is as long as the elbow height.
            Locate(MidElbow, FMidWrist, ShldElbow, FMidWrist)
            ' The front wrist is built from a point HemCir/2 up the midline, turned by −gdRAngle
            ' about FMidWrist, at HemCir/2 from it.
            Locate(FMidWrist, MidElbow, udtSetting.SleeveHemCir / 2, P0)
            LinePt(FMidWrist, P0, udtSetting.SleeveHemCir / 2, -gdRAngle, FWristPt)

            ' LegLength is the front outer seam length from underarm through elbow to wrist. Both
            ' front hem points are then moved along their lines by the gap between SleeveLength
            ' and it.
            LegLength = LINELENGTH(FUarmPt, FElbowPt)
            LegLength = LegLength + LINELENGTH(FElbowPt, FWristPt)
            Locate(FMidWrist, MidElbow, -(udtSetting.SleeveLength - LegLength), FMidWrist)

            Locate(FWristPt, FElbowPt, -(udtSetting.SleeveLength - LegLength), FWristPt)
            ' The back midline hem point is built like the front one, mirrored to X = −4 and
            ' turned by +gdRAngle.
            BMidWrist.X = -4
            BMidWrist.Y = BWristPt.Y

            Locate(MidElbow, BMidWrist, ShldElbow, BMidWrist)
            Locate(BMidWrist, MidElbow, udtSetting.SleeveHemCir / 2, P0)
            LinePt(BMidWrist, P0, udtSetting.SleeveHemCir / 2, gdRAngle, BWristPt)

            ' The back hem points are corrected by the front seam's LegLength; the back seam's own
            ' length is not measured.
            Locate(BMidWrist, MidElbow, -(udtSetting.SleeveLength - LegLength), BMidWrist)
            Locate(BWristPt, BElbowPt, -(udtSetting.SleeveLength - LegLength), BWristPt)
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)

            'locate arc on left back sleeve splay
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            ' The back cap is a single arc from the top to the back underarm, so its length alone
            ' is gdBCapLength; the ease mark is 1.5 along it.
            AddArcBP(dpP0, dpP1, BUArmPt)
            LocatePtArc(BUArmPt, dpP1, dpP0, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            gdBCapLength = LENGTHOFARC(dpP0, dpP1, BUArmPt)

            ' Each elbow corner is replaced by short lines ending 1 from the elbow and an arc
            ' through a point 0.75 up, on both the outer seam and the midline.
            Locate(BElbowPt, BUArmPt, 1, P0)
            Locate(BElbowPt, BUArmPt, 0.75, P2)
            AddLineBP(BUArmPt, P0)
            Locate(BElbowPt, BWristPt, 1, P1)
            AddLineBP(P1, BWristPt)
            AddArcBP(P0, P2, P1)

            Locate(MidElbow, TopCap, 1, P0)
            Locate(MidElbow, TopCap, 0.75, P2)
            AddLineBP(TopCap, P0)
            Locate(MidElbow, BMidWrist, 1, P1)
            AddLineBP(P1, BMidWrist)
            AddArcBP(P0, P2, P1)

            ' Joins the back midline hem point to the back wrist to close the back hem.
            AddLineBP(BMidWrist, BWristPt)

            dpP0.X = -1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, LMC.SECOND_SLEEVE)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            'Mark 0.75 at elbow

            Locate(FElbowPt, FUarmPt, 1, P0)
            Locate(FElbowPt, FUarmPt, 0.75, P2)
            AddLineBP(FUarmPt, P0)
            Locate(FElbowPt, FWristPt, 1, P1)
            AddLineBP(P1, FWristPt)
            AddArcBP(P0, P2, P1)

            Locate(MidElbow, TopCap, 1, P0)
            Locate(MidElbow, TopCap, 0.75, P2)
            AddLineBP(TopCap, P0)
            Locate(MidElbow, FMidWrist, 1, P1)
            AddLineBP(P1, FMidWrist)
            AddArcBP(P0, P2, P1)

            AddLineBP(FMidWrist, FWristPt)

            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, LMC.SECOND_SLEEVE)

            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, LMC.FIRST_SLEEVE)

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.SECOND_SLEEVE, colUSleeve, True)
            End If

            ' Shifts the back piece 3 to the left of the front piece.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(LMC.FIRST_SLEEVE, dpP0)

            gdSleeveOverarmLength = SlvLength - BWristPt.Y
        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a gathered mantua sleeve. The back cap ends at a midpoint shifted outward by the
    ''' gather allowance, and the front underarm is pushed out by the same amount. A mirrored
    ''' section beyond the front underarm drops to a curved hem.
    ''' </summary>
    Friend Sub HistoricGatheredMantuaSleeve()
        Dim NewMidBCap As Point2d
        Try
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = (Cap) + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            'Sleeve width bicep /4
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            'ease area for fullness
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            'smash curve back balance points
            'left hand locate
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            'right hand locate
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' This draft sets the wrist half-width to half the bicep regardless of the hem
            ' setting.
            Wrist = Bicep / 2

            Dim ShortGather As Double
            ShortGather = Bicep

            ' NewMidBCap starts halfway between the two back ease points. ShortGather records its
            ' horizontal distance from the back underarm before the shift.
            LocateMid(Cap1, Cap3, NewMidBCap)
            ShortGather = NewMidBCap.X - BUArmPt.X
            ' The shift is a quarter of the bicep times the gather factor. For example, factor 1.5
            ' and bicep 12 move the back point 4.5 outward and the front underarm 4.5 outward.
            Dim NewMiCap As Double = (udtSetting.SleeveGathers * Bicep / 4)
            NewMidBCap.X = NewMidBCap.X - NewMiCap 'create a midpoint to split fullness on the back of the sleeve

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, NewMidBCap)
            BCap3 = LENGTHOFARC(dpP0, dpP1, NewMidBCap)

            ' The back cap total is the arc from the cap top to the back cap midpoint.
            gdBCapLength = BCap3
            EaseCircleMarking(NewMidBCap)

            P0.X = 0
            P0.Y = SlvLength
            P1.X = 0.25
            P1.Y = SlvLength

            FUarmPt.X = FUarmPt.X + NewMiCap 'sharing of fullness on the front also
            ' Cap5, the midpoint of the top and the shifted front underarm, joins the two front
            ' cap arcs and gets an ease mark.
            LocateMid(P0, FUarmPt, Cap5)
            AddArcBP(P0, P1, Cap5)
            dpP2.X = FUarmPt.X - 0.25
            dpP2.Y = FUarmPt.Y
            AddArcBP(Cap5, dpP2, FUarmPt)

            EaseCircleMarking(Cap5)
            RectangleMarking(FUarmPt)

            Dim MidBWrist As Point2d
            MidBWrist.X = NewMidBCap.X
            ' The back wrist sits on the hem line, SleeveLength below the underarm.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            MidBWrist.Y = BWristPt.Y
            AddLineBP(NewMidBCap, MidBWrist)

            Dim NewMidAx As Double
            dpP1.X = BWristPt.X + ShortGather
            dpP1.Y = BWristPt.Y
            ' The mirrored section edge sits ShortGather beyond the shifted front underarm, at the
            ' height of the back cap point.
            NewMidAx = FUarmPt.X + ShortGather

            Dim NewMidBCap1 As Point2d
            NewMidBCap1.X = NewMidAx
            NewMidBCap1.Y = NewMidBCap.Y

            dpP1.X = FUarmPt.X + 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, NewMidBCap1)

            FWristPt.X = NewMidBCap1.X
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            'Return back to the point of fullness on the front sleeve
            AddLineBP(NewMidBCap1, FWristPt)
            ' P1 is the hem point under Cap5. The front hem arc rises to P2, an eighth of the hem
            ' span above the hem line at its midpoint.
            P1.X = Cap5.X
            P1.Y = FWristPt.Y
            LegLength = LINELENGTH(FWristPt, P1)
            P2.X = P1.X + (LegLength / 2)
            P2.Y = P1.Y + (LegLength / 8)
            AddArcBP(FWristPt, P2, P1)
            ' P2 is moved 0.25 along that arc and reused as the middle point of the back hem arc
            ' from MidBWrist to P1.
            LocatePtArc(P1, P2, FWristPt, -0.25, P2)

            AddArcBP(MidBWrist, P2, P1)

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, LMC.FIRST_SLEEVE)
            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If


        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a two-piece surcote sleeve. Each half runs from the centre line out to an underarm
    ''' point set at the armhole length from a raised cap point, straight down to the elbow, then
    ''' through two arcs to the wrist.
    ''' </summary>
    Friend Sub HistoricSurcoteSleeve()
        Try
            gActiveCAD.SetLayer(-1, LMC.FIRST_SLEEVE)
            gActiveCAD.SetColor(-1, colSleeve)
            Cap1.X = 0
            ' Cap1 is the top of the centre line, 4 above the underarm line. It serves as the
            ' origin for placing the underarm points at the armhole lengths.
            Cap1.Y = udtSetting.SleeveLength + 4
            UArmLength = udtSetting.SleeveLength
            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -(udtMeas.Bicep / 2)
            BUArmPt.Y = UArmLength
            ' The back underarm point is moved along its line from Cap1 so its straight distance
            ' from Cap1 equals the back armhole length; the front uses the front length.
            Locate(Cap1, BUArmPt, gdBArmLength, BUArmPt)
            FUarmPt.X = (udtMeas.Bicep / 2)
            FUarmPt.Y = UArmLength
            Locate(Cap1, FUarmPt, gdFArmLength, FUarmPt)
            BElbowPt.X = BUArmPt.X
            ' The elbow points hang straight below the underarm points, at a height equal to the
            ' elbow depth setting itself.
            BElbowPt.Y = udtSetting.SleeveElbowDepth
            FElbowPt.X = FUarmPt.X
            FElbowPt.Y = udtSetting.SleeveElbowDepth

            BWristPt.X = -Wrist
            BWristPt.Y = 0
            FWristPt.X = Wrist
            FWristPt.Y = 0

            P0.X = 0
            P0.Y = 0
            Cap1.X = 0
            Cap1.Y = UArmLength + 4
            AddLineBP(P0, Cap1)
            AddLineBP(Cap1, FUarmPt)
            AddLineBP(FUarmPt, FElbowPt)
            ' The side edge from elbow to wrist is two arcs meeting at their midpoint P1, each
            ' bulging 0.25 vertically from its end point.
            LocateMid(FElbowPt, FWristPt, P1)
            dpP0.X = FWristPt.X
            dpP0.Y = FWristPt.Y + 0.25
            AddArcBP(FWristPt, dpP0, P1)
            dpP0.X = FElbowPt.X
            dpP0.Y = FElbowPt.Y - 0.25
            AddArcBP(FElbowPt, dpP0, P1)
            ' The hem runs from the centre line at the origin straight to the wrist.
            AddLineBP(P0, FWristPt)
            dpP0.X = 1
            dpP0.Y = 5
            gsPieceName = "Front Sleeve"
            DrawText(dpP0, LMC.FIRST_SLEEVE)
            gActiveCAD.SetLayer(-1, LMC.SECOND_SLEEVE)
            gActiveCAD.SetColor(-1, colUSleeve)
            P0.X = 0
            P0.Y = 0
            Cap1.X = 0
            Cap1.Y = UArmLength + 4
            AddLineBP(P0, Cap1)
            AddLineBP(Cap1, BUArmPt)
            AddLineBP(BUArmPt, BElbowPt)
            LocateMid(BElbowPt, BWristPt, P1)
            dpP0.X = BWristPt.X
            dpP0.Y = BWristPt.Y + 0.25
            AddArcBP(BWristPt, dpP0, P1)
            dpP0.X = BElbowPt.X
            dpP0.Y = BElbowPt.Y - 0.25
            AddArcBP(BElbowPt, dpP0, P1)
            AddLineBP(P0, BWristPt)
            dpP0.X = -3
            dpP0.Y = 5
            gsPieceName = "Back Sleeve"
            DrawText(dpP0, LMC.SECOND_SLEEVE)


            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.FIRST_SLEEVE, colSleeve, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(LMC.SECOND_SLEEVE, colUSleeve, True)
            End If

        Catch ex As Exception
            Dim sMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a curved epaulette band with ten evenly spaced cross markings, on its own layer. It
    ''' has no error handler, so an exception goes to the caller.
    ''' </summary>
    Friend Sub HistoricSleeveEpaulette()
        gActiveCAD.SetLayer(-1, LMC.EPAULETTE_LEFTSLEEVE)
        gActiveCAD.SetColor(-1, colLSleeve)
        P0.X = 0
        P0.Y = 0
        P1.X = 0
        P1.Y = 3
        ' The band length is both armhole lengths less 2 each. For example, lengths 9 and 8 give
        ' 13, and the band is 3 tall.
        P2.X = (gdFArmLength - 2) + (gdBArmLength - 2)
        P2.Y = 0
        P3.X = P2.X
        P3.Y = 3
        ' The top arc peaks 1 above the band at mid-length and the bottom arc dips 1 below it.
        P4.X = P2.X / 2
        P4.Y = 4
        P5.X = P4.X
        P5.Y = -1

        AddLineBP(P0, P1)
        AddArcBP(P1, P4, P3)
        AddLineBP(P2, P3)
        AddArcBP(P0, P5, P2)

        ' A lengthwise marking runs across the band at mid-height.
        dpP0.X = 0
        dpP0.Y = 1.5
        dpP1.X = P2.X
        dpP1.Y = 1.5
        DrawMarkings(dpP0, dpP1)

        LegLength = LENGTHOFARC(P1, P4, P3)
        ' The top arc is divided into tenths. Each cross marking joins the point at that distance
        ' on the top arc to the point at the same distance on the bottom arc.
        Dim MarkDist As Double = LegLength / 10
        LocatePtArc(P1, P4, P3, MarkDist, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 2, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 2, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 3, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 3, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 4, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 4, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 5, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 5, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 6, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 6, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 7, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 7, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 8, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 8, dpP1)
        DrawMarkings(dpP0, dpP1)

        LocatePtArc(P1, P4, P3, MarkDist * 9, dpP0)
        LocatePtArc(P0, P5, P2, MarkDist * 9, dpP1)
        DrawMarkings(dpP0, dpP1)
    End Sub
    ''' <summary>
    ''' Draws the sleeve hem facing on the cuff facing layer. It recomputes the wrist points from
    ''' the bicep values and underarm points left by the sleeve draft, so it must run after that
    ''' draft. It has no error handler.
    ''' </summary>
    Friend Sub DrawHistoricSleeveHemFacing()
        gActiveCAD.SetLayer(-1, LMC.SLEEVE_CUFF_FACING)
        gActiveCAD.SetColor(-1, colCuff)
        CenterBicep = -(BBicep - Bicep / 2)

        ' Same rule as the slit sleeve: half the smaller of the hem setting and the bicep.
        If Bicep > udtSetting.SleeveHemCir Then
            Wrist = udtSetting.SleeveHemCir / 2
        Else
            Wrist = Bicep / 2
        End If

        BWristPt.X = CenterBicep - Wrist
        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
        FWristPt.X = CenterBicep + Wrist
        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

        ' The wrists are pushed SleeveLength along each underarm seam and then levelled to the
        ' back wrist's height.
        Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
        Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
        FWristPt.Y = BWristPt.Y

        ' Style 6 gives a 3-deep facing with the same extended, arced hem as the fitted sleeve.
        ' Style 2 gives a full-length outline from underarm to wrist. Any other style draws no
        ' outline but still gets seams and a label.
        Select Case udtStyle.SleeveStyle
            Case 6
                ' Each underarm point is pulled to 3 above its wrist, which sets the facing depth.
                Locate(BWristPt, BUArmPt, 3, BUArmPt)
                AddLineBP(BUArmPt, BWristPt)
                Locate(FWristPt, FUarmPt, 3, FUarmPt)
                AddLineBP(FUarmPt, FWristPt)
                dpP0.X = BWristPt.X - 0.25
                dpP0.Y = BWristPt.Y - 1
                AddLineBP(dpP0, BWristPt)
                dpP2.X = FWristPt.X + 0.25
                dpP2.Y = FWristPt.Y - 1
                AddLineBP(dpP2, FWristPt)
                dpP1.X = CenterBicep
                dpP1.Y = BWristPt.Y - 2
                AddArcBP(dpP0, dpP1, dpP2)
                AddLineBP(BUArmPt, FUarmPt)
            Case 2
                AddLineBP(BUArmPt, BWristPt)
                AddLineBP(FUarmPt, FWristPt)
                AddLineBP(BWristPt, FWristPt)
                AddLineBP(BUArmPt, FUarmPt)
        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(LMC.SLEEVE_CUFF_FACING, colCuff, True)
        End If

        dpP0.X = BWristPt.X + 2
        dpP0.Y = 2
        gsPieceName = "Sleeve Hem Facing"
        DrawText(dpP0, LMC.SLEEVE_CUFF_FACING)
        ' The facing is moved across by twice the hem circumference to clear the sleeve.
        dpP0.X = udtSetting.SleeveHemCir * 2
        dpP0.Y = 0
        SeparatePieces(LMC.SLEEVE_CUFF_FACING, dpP0)

    End Sub

End Module
