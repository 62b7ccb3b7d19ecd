Partial Module modSleeves
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' These fields are shared by every draft in this module. Each draft overwrites what it uses,
    ''' and a field it reads without setting keeps the value the previous draft left.
    ''' </summary>
    Dim TopCap As Point2d
    'sleeve vars
    Dim XOffset As Double
    Dim Ph0 As Point2d 'pnt on forwd astrag line
    Dim Ph1 As Point2d
    Dim Ph2 As Point2d 'midpt of 2 ref pts
    Dim Ph3 As Point2d
    Dim Ph4 As Point2d 'pnt on astrag line
    Dim MidWrist As Point2d
    Dim FCapUnderInt As Point2d 'cap distance under arm
    Dim BCapUnderInt As Point2d
    Dim FElbowUnderInt As Point2d 'fwd elbow distance under arm
    Dim BElbowUnderInt As Point2d
    Dim FWristUnderInt As Point2d 'fwd wrist distance under arm
    Dim BWristUnderInt As Point2d

    Dim BUarmLength1 As Double
    Dim BUarmLength2 As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim dpEasePt As Point2d

    Dim Pivot1 As Point2d
    Dim Pivot2 As Point2d
    Dim DartPoint As Point2d
    Dim DartBottom As Point2d

    Dim FUarmPt As Point2d 'DOM 18
    Dim BUArmPt As Point2d
    Dim FElbowPt As Point2d
    Dim BElbowPt As Point2d
    Dim FWristPt As Point2d
    Dim BWristPt As Point2d
    Dim MidHem As Point2d
    Dim Cap0 As Point2d 'DOM 25
    Dim BCap1 As Double 'DOM 26
    Dim BCap2 As Double
    Dim BCap3 As Double
    Dim FCap1 As Double
    Dim FCap2 As Double
    Dim FCap3 As Double
    Dim UArmLength As Double
    Dim CapDiff As Double
    Dim dAngle As Double
    Dim SlvLength As Double
    Dim Distance As Double
    Dim BCapline As Double ' length of bicep back cap line
    Dim FCapline As Double
    Dim FBicep As Double ' fwd bicep
    Dim BBicep As Double ' back bicep
    Dim Bicep As Double 'Bicep circumference /2
    Dim Cap As Double 'cap height
    Dim BElbow As Double 'back half of elbow
    Dim FElbow As Double 'fwrd 1/2 of elbow
    Dim dHalfWrist As Double 'Halfsleeve hem
    Dim Elbow As Double
    Dim ShldElbow As Double
    Dim CenterBicep As Double
    Dim PtA As Point2d
    Dim PtB As Point2d
    Dim PtD As Point2d
    Dim PtC As Point2d
    Dim Cap1 As Point2d
    Dim Cap2 As Point2d
    Dim Cap3 As Point2d
    Dim Cap4 As Point2d
    Dim Cap5 As Point2d
    Dim Cap6 As Point2d
    Dim Int1 As Point2d

    Dim Gathers As Double
    Dim GAmount As Double
    Dim CapHeight As Double
    Dim DartAngle As Double
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d

    Friend Sub FittedSleeve()

        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            'back half of shirt sleeve if cap is < 4"
            ' Gussets added which makes the sleeve cap for a normal man's size 42x34 is = 4"
            '  Then you create a half-shirt sleeve. This would be the design of a youth size.
            '  The size you minipulate to change is the "cap height." for 42 x 34 cap height is = 2.375"

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight '  Defined Dec 7, 2010
            ' Cap is the average cap line times the CapHeight ratio plus the style offset. Cap
            ' lines of 7 and 6, ratio 0.5 and offset 0.25 give 3.5. A cap of exactly 4 still
            ' counts as a shirt sleeve.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Pythagoras on the cap triangle: the cap line is the hypotenuse and Cap is the rise,
            ' so FCapline 5 with Cap 3 gives FBicep 4. If Cap is longer than the cap line,
            ' Math.Sqrt returns NaN rather than throwing, and every point built from the bicep
            ' becomes NaN.
            FBicep = Math.Sqrt(((FCapline) ^ 2) - (Cap) ^ 2)
            BBicep = Math.Sqrt(((BCapline) ^ 2) - (Cap) ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow only feeds the PtB guide point; the drawn elbow points use SleeveElbowCir / 2.
            ' A measured bicep below the drafted one limits Elbow to the measurement less 1/8.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125 'elbow smaller than bicep
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Underarm points sit at Y = SleeveLength and the cap top at SlvLength. Back points
            ' have negative X and front points positive X. This draft also adds ShoulderHeight to
            ' the cap top.
            SlvLength = (Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight)
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the midpoint of the bicep line, (FBicep - BBicep) / 2. BBicep 4 and
            ' FBicep 3 put it at -0.5, halfway between -4 and 3.
            CenterBicep = -((BBicep - (Bicep / 2)))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' With BBicep 4 and Bicep 7, this guide sits at X -3.5 on the underarm line, aims at X
            ' -0.875 on the cap top line, and uses a distance of 0.5.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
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
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            ' This guide is 3/4 of FBicep out from the centre, where the back uses 7/8 of BBicep.
            ' FBicep 4 puts it at X 3.
            dpP0.X = (FBicep / 2) + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + FBicep / 4
            dpP1.Y = UArmLength
            Distance = (Bicep / 8)
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' Layer 119 identifies the sleeve piece. DrawText, AddSeams and SeparatePieces later
            ' address the piece by that number, so the layer has to be set before any sleeve
            ' geometry or marking is added.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            Call DrawMarkings(FUarmPt, BUArmPt)

            ' Types 1 and 2 build each cap half from an arc, a straight line and another arc. Type
            ' 3 uses one arc over the whole cap. Any other value draws no cap and leaves
            ' gdFCapLength and gdBCapLength as they were.
            Select Case udtStyle.ArmholeType
                Case 1, 2 'fitted or crease/encase sleeve armholes
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    ' It is measured with the same three points the arc was drawn through, so the
                    ' stored length matches the drawn curve.
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)
                    'create point on bottom of back cap 1/2 back arm inch from bottom of point cap 1 to 3
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -0.25
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = (BCap1 + BCap2 + BCap3)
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
                    gdFCapLength = (FCap1 + FCap2 + FCap3)
                    ' The same rule applies to the front, measured from Cap4. The front uses a
                    ' rectangle where the back uses a circle.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

                Case 3 ' one piece sleeve
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    ' The one arc spans both halves, so its full length is stored as the front and
                    ' the back is zeroed. The two totals still add up to the whole cap.
                    gdBCapLength = 0 '14May2014
            End Select
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            'notch to help minimize the complication of attaching the sleeve cap to the armole
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            XOffset = 0

            DrawSleeveTreatment(SlvLength, FUarmPt, BUArmPt, XOffset)

            'Sleeve name
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            ' Seam allowances are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

            '6 Jan 2008 instructions on front upper and lower seperately upper plus 2, seams and lower plus 2 seams,
            If udtStyle.SleeveDetachable Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                'Historic pattern originally used this term to describe a red coat sleeve made up of seperate upper and lower seams.
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then AddSeams(126, colSleeveShort, True)
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If

        Catch ex As Exception
            ' Exceptions are reported under this method's name and then swallowed. The caller
            ' carries on with whatever part of the piece and the module fields was already set.
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other drafts, this one has no Try block, so exceptions reach the caller. The
    ''' piece lies along X and runs left from the centre line at X = 0 to the hem at X = -SlvLength.
    ''' </summary>
    Friend Sub CaftanSleeve()
        Dim pt0 As Point2d
        Dim pt1 As Point2d

        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        pt0.X = 0
        pt0.Y = gdpFShldPt.Y ' gbHistoricDesign one piece sleeve starts under the armhole


        pt1.X = 0
        pt1.Y = -udtSetting.FinLength

        ' Example: a sleeve length of 32 less a front shoulder length of 7 gives 25.
        SlvLength = udtSetting.SleeveLength - gdFShLth

        AddLineBP(pt0, pt1)

        dpP1.X = -SlvLength
        dpP1.Y = pt0.Y
        AddLineBP(pt0, dpP1)

        dpP0.X = -SlvLength
        dpP0.Y = pt0.Y
        dpP1.X = -SlvLength
        dpP1.Y = (pt0.Y - (udtSetting.SleeveHemCir / 2))
        AddLineBP(dpP0, dpP1)

        dpP0.X = -SlvLength
        dpP0.Y = (pt0.Y - (udtSetting.SleeveHemCir / 2))
        dpP1.X = -(SlvLength - 1 / 4)
        dpP1.Y = (pt0.Y - (udtSetting.SleeveHemCir / 2))
        ' The underarm curve ends halfway along the sleeve and a third of its length below the hem
        ' edge. SlvLength 24 with a hem of 12 gives X -12 and Y pt0.Y - 14.
        dpP2.X = -(SlvLength - (SlvLength / 2))
        dpP2.Y = pt0.Y - (udtSetting.SleeveHemCir / 2 + SlvLength / 3)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -(SlvLength - (SlvLength / 2))
        dpP0.Y = pt0.Y - (udtSetting.SleeveHemCir / 2 + SlvLength / 3)
        AddLineBP(dpP0, pt1)

        dpP0.X = -3
        dpP0.Y = SlvLength - 3

        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

    End Sub

    Friend Sub MockTwoPcSleeve()
        Try
            Dim BCapBot As Point2d

            ' 20Jan2014 not integrated yet

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            'back half of shirt sleeve if cap is < 4"
            ' Gussets added which makes the sleeve cap for a normal man's size 42x34 is = 4"
            '  Then you create a half-shirt sleeve. This would be the design of a youth size.
            '  The size you minipulate to change is the "cap height." for 42 x 34 cap height is = 2.375"
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight '  Defined Dec 7, 2010
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            BBicep = Math.Sqrt(((BCapline) ^ 2) - (Cap) ^ 2)
            FBicep = Math.Sqrt(((FCapline) ^ 2) - (Cap) ^ 2)
            Bicep = BBicep + FBicep
            'should probably review the pattern and all sleeve related measurements, levels and limits.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125 'elbow smaller than bicep
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = (Cap + udtSetting.SleeveLength)
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' Calculate wrist widths
            dHalfWrist = udtSetting.SleeveHemCir / 2
            Cap0.X = 0
            Cap0.Y = SlvLength

            'get the points for cap
            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' LegLength / 3 is the distance used for the back seam start; a leg of 9 gives 3.
            Locate(BUArmPt, Cap0, LegLength / (3), BCapBot)

            'back bicep line
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' This back underarm segment is measured for gdBCapLength, but no arc is added for it
            ' here.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, BCapBot)


            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, BCapBot)
            BCap2 = LENGTHOFARC(Cap0, dpP1, BCapBot)
            gdBCapLength = BCap1 + BCap2

            ' BicepDif is the horizontal gap between the back underarm point and the back seam
            ' start, and the front seam start is pushed the same amount past FUarmPt. BUArmPt.X -5
            ' and BCapBot.X -3.5 give 1.5, so with FUarmPt.X 4, FCapBot lands at 5.5.
            Dim BicepDif As Double = Math.Abs((BUArmPt.X - BCapBot.X))

            dpP1.X = 0.25
            dpP1.Y = SlvLength
            LocateMid(Cap0, FUarmPt, Cap1)
            AddArcBP(Cap0, dpP1, Cap1)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap1)
            dpP2.X = FUarmPt.X - 0.25
            dpP2.Y = FUarmPt.Y
            AddArcBP(Cap1, dpP2, FUarmPt)
            FCap2 = LENGTHOFARC(Cap1, dpP2, FUarmPt)
            gdFCapLength = FCap1 + FCap2

            ' create fwd cap seam line and determine wrist width
            Dim FCapBot As Point2d
            FCapBot.X = (FUarmPt.X + BicepDif)
            FCapBot.Y = BCapBot.Y

            dpP1.X = FUarmPt.X + 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, FCapBot)

            ' The wrist points start centred on CenterBicep, then each is relocated SleeveLength
            ' along its underarm line.
            BWristPt.X = CenterBicep - dHalfWrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + dHalfWrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            'draw banders, back to front, then front to backs
            Dim BSeam As Point2d
            BSeam.X = BCapBot.X
            BSeam.Y = BWristPt.Y
            AddLineBP(BCapBot, BSeam)
            AddLineBP(FCapBot, FWristPt)
            dpP1.X = 2
            dpP1.Y = FWristPt.Y + 0.25
            dpP2.X = 0
            dpP2.Y = FWristPt.Y
            AddArcBP(FWristPt, dpP1, dpP2)
            ' This replaces the straight wrist width set above. The final gdFinWrist is the sum of
            ' the front and back hem arcs.
            gdFinWrist = LENGTHOFARC(FWristPt, dpP1, dpP2)
            dpP0.X = BSeam.X
            dpP0.Y = FWristPt.Y

            dpP1.X = -2
            dpP1.Y = FWristPt.Y - 0.25
            dpP2.X = 0
            dpP2.Y = FWristPt.Y
            AddArcBP(BSeam, dpP1, dpP2)
            gdFinWrist += LENGTHOFARC(BSeam, dpP1, dpP2)

            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            '10 June 2008 draw grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            'Sleeve name
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

            'cuff = 20 for historic kirtle sleeves
            If udtStyle.SleeveCuff = 20 Then HistoricKirtleSleeveFacing(BSeam, FWristPt, FCapBot)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
