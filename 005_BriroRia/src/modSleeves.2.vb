' Draws flat sleeve pattern pieces in bishop, bell, cap and circle styles onto layer 119 of
' gActiveCAD in the sleeve colour. The inputs are armhole lengths, measurements and sleeve
' settings. The three shaped sleeves share one construction: Pythagoras turns the caplines into a
' cap height and two half-bicep widths, then points are placed with the centre line at X = 0, the
' back at negative X, the front at positive X and the cap top at Y = SlvLength. Arcs, lines and
' placement markings follow. The work points are not local to these routines, so each routine
' overwrites them in sequence. Results are left in globals such as gdBCapLength, gdFCapLength,
' gdFinWrist and gdSleeveSloperYOffset.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Module modSleeves


	''' <summary>
	''' Builds set-in cap guide points, then swings the back and front points about cap points by
	''' multiples of DartAngle before drawing the cap, hem and wrist opening.
	''' </summary>
	Friend Sub BishopSleeve()

        'Draws flat pattern bishop sleeve
        Try
            gbShirtSleeve = False

            ' FCapline, BCapline and CapHeight are read straight after this call, so this is where
            ' they get their values here.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' Cap is the average capline times the height factor plus a setting: calines of 9 and
            ' 9 with factor 0.5 and setting 0.9 give 9 * 0.5 + 0.9 = 5.4.
            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
            ' Each capline is a hypotenuse with Cap as its vertical leg, so with capline 9 and Cap
            ' 5.4 the half-bicep is sqrt(81 - 29.16) = 7.2. If Cap exceeds a capline, Math.Sqrt
            ' returns NaN and every point built from it is NaN.
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = (BBicep + FBicep)

            ' Elbow only feeds PtB. It is 0.125 under the measured bicep when the drafted bicep is
            ' larger, otherwise 0.25 under the drafted bicep.
            If (Bicep > udtMeas.Bicep) Then Elbow = udtMeas.Bicep - 0.125 Else Elbow = Bicep - 0.25

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            ' Y runs from the wrist line at 0 up to the underarm at SleeveLength and the cap top
            ' at SlvLength. ShldElbow sits SleeveElbowDepth below the underarm.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Cap1 and Cap3 lie on the back guide line between (-7/8 BBicep, UArmLength) and
            ' (-Bicep/8, SlvLength). Cap4 and Cap5 lie on the front guide line between (3/4
            ' FBicep, UArmLength) and (Bicep/8, SlvLength). Each is set in from one end by the
            ' given Distance.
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
            ' Cap2 comes from FindInt on PtA–PtB, which runs from mid back bicep toward the elbow,
            ' and PtC–PtD, the same back guide line. Locate then shifts it by -0.25 relative to
            ' PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = (Bicep / 8)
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

            Cap0.X = 0
            Cap0.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -BBicep
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = FBicep
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength


            ' Layer and colour are set before any Add call, so every entity of the piece takes
            ' them.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = Cap2.X
            dpP0.Y = 0
            ' DartAngle comes from INCHtoRAD on Cap2, the point straight below it on Y = 0, and 2.
            ' Each LinePt below keeps a point's measured distance from its pivot and passes 2.5 or
            ' 1.5 times this angle, negative for the back and positive for the front.
            DartAngle = INCHtoRAD(Cap2, dpP0, 2)
            LegLength = LINELENGTH(Cap2, BUArmPt)
            ' BUArmPt and Cap1 swing about the unmoved Cap2, and Cap2 itself moves only
            ' afterwards. The later wrist swing therefore pivots on the moved Cap2.
            LinePt(Cap2, BUArmPt, LegLength, -(DartAngle * 2.5), BUArmPt)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(Cap2, Cap1)
            LinePt(Cap2, Cap1, LegLength, -(DartAngle * 2.5), Cap1)

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            ' Cap2 swings about Cap3, then Cap3 swings about Cap0 at the cap top, so the back cap
            ' segment is drawn between moved ends.
            LegLength = LINELENGTH(Cap3, Cap2)
            LinePt(Cap3, Cap2, LegLength, -(DartAngle * 1.5), Cap2)
            LegLength = LINELENGTH(Cap3, Cap0)
            LinePt(Cap0, Cap3, LegLength, -(DartAngle * 1.5), Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)

            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' The filled circle marks where the cap, measured from the underarm, reaches
            ' gdBArmBot. With gdBArmBot 3 and BCap1 2.2 it sits 0.8 along Cap1–Cap3, and a
            ' gdBArmBot below BCap1 gives a negative distance.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

            ' The three parts are measured after the swing, so the total reflects the swung cap
            ' rather than the guide points.
            gdBCapLength = BCap1 + BCap2 + BCap3

            LegLength = LINELENGTH(Cap2, BWristPt)
            LinePt(Cap2, BWristPt, LegLength, -(DartAngle * 2.5), BWristPt)
            AddLineBP(BUArmPt, BWristPt)

            ' The front mirrors the back: Cap5 swings about Cap0, FUarmPt about Cap4, Cap4 about
            ' Cap5 and FWristPt about Cap5.
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            LegLength = LINELENGTH(Cap0, Cap5)
            LinePt(Cap0, Cap5, LegLength, (DartAngle * 2.5), Cap5)
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            LegLength = LINELENGTH(Cap4, FUarmPt)
            LinePt(Cap4, FUarmPt, LegLength, (DartAngle * 2.5), FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            LegLength = LINELENGTH(Cap5, Cap4)
            LinePt(Cap5, Cap4, LegLength, (DartAngle * 2.5), Cap4)
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            ' The filled rectangle is the front counterpart of the back filled circle, placed
            ' gdFArmBot - FCap3 along Cap4–Cap5.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            LegLength = LINELENGTH(Cap5, FWristPt)
            LinePt(Cap5, FWristPt, LegLength, (DartAngle * 2.5), FWristPt)
            AddLineBP(FUarmPt, FWristPt)

            ' Both hem arcs end at (0, -0.25), just below the wrist line at the centre. gdFinWrist
            ' measures only the back arc.
            dpP0.X = FWristPt.X - 0.25
            dpP0.Y = FWristPt.Y
            dpP1.X = 0
            dpP1.Y = BUArmPt.Y - (udtSetting.SleeveLength + 0.25)
            AddArcBP(FWristPt, dpP0, dpP1)

            dpP0.X = BWristPt.X + 0.25
            dpP0.Y = BWristPt.Y - 0.1
            dpP1.X = 0
            dpP1.Y = BUArmPt.Y - (udtSetting.SleeveLength + 0.25)
            AddArcBP(BWristPt, dpP0, dpP1)
            gdFinWrist = LENGTHOFARC(BWristPt, dpP0, dpP1)

            ' A placket takes priority, so cuff marks are drawn only when SleevePlacket is 0 or
            ' less.
            If (udtStyle.SleevePlacket > 0) Then

                dpP1.X = BWristPt.X + 0.25
                dpP1.Y = BWristPt.Y - 0.1
                dpP0.X = 0
                dpP0.Y = BUArmPt.Y - (udtSetting.SleeveLength + 0.25)
                ' The opening sits gdFinWrist/3 - 0.5 along the back hem arc from BWristPt, so a
                ' back arc of 6 puts it 1.5 in. OpeningPt2 is 0.25 further on, on a straight line
                ' toward the hem centre.
                LocatePtArc(BWristPt, dpP1, dpP0, (gdFinWrist / 3) - 0.5, OpeningPt1)
                Locate(OpeningPt1, dpP0, 0.25, OpeningPt2)

                Select Case udtStyleText.SleevePlacket
                    Case "Tailored"
                        Dim Tailored As Double
                        ' ProgramFlag 1 gives a slash of 6.5, and any other value gives 4.5. The
                        ' slash rises that far from OpeningPt1 and leans 1 toward the front, and
                        ' gsPieceName is set just before the label is drawn.
                        Select Case udtGlobal.ProgramFlag
                            Case 1
                                Tailored = 6.5
                            Case Else
                                Tailored = 4.5
                        End Select

                        dpP1.X = OpeningPt1.X + 1
                        dpP1.Y = OpeningPt1.Y + Tailored
                        DrawDartLeg(OpeningPt1, dpP1)
                        dpP0.X = OpeningPt1.X + 0.5
                        dpP0.Y = 2.5
                        gsPieceName = "Slash Line"
                        DrawTextToAngle(dpP0, gdRAngle)

                    Case "Bias Bound"
                        ' Three lines, from OpeningPt1, from a point 0.125 toward the front and
                        ' from OpeningPt2, all meet at (OpeningPt1.X + 1, FWristPt.Y + 3). Placket
                        ' text other than these two cases draws nothing.
                        dpP1.X = OpeningPt1.X + 1
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(OpeningPt1, dpP1)

                        dpP0.X = OpeningPt1.X + 0.125
                        dpP0.Y = OpeningPt1.Y
                        dpP1.X = OpeningPt1.X + 1
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(dpP0, dpP1)

                        dpP1.X = OpeningPt1.X + 1
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(OpeningPt2, dpP1)

                End Select

            Else 'Cuff

                If (udtStyle.SleeveCuff > 0) Then

                    dpP1.X = BWristPt.X + 0.25
                    dpP1.Y = BWristPt.Y - 0.1
                    dpP0.X = 0
                    dpP0.Y = BUArmPt.Y - (udtSetting.SleeveLength + 0.25)
                    ' Two circle marks are placed 1 apart along the back hem arc, the first at the
                    ' same distance used for a placket opening.
                    LocatePtArc(BWristPt, dpP1, dpP0, gdFinWrist / 3 - 0.5, OpeningPt1)
                    LocatePtArc(OpeningPt1, dpP1, dpP0, 1, OpeningPt2)
                    CircleMarking(OpeningPt1)
                    CircleMarking(OpeningPt2)

                End If

            End If

            ' Parenthesised arguments are passed as copies, so this call cannot change FUarmPt,
            ' BUArmPt or SlvLength. CapDiff, passed bare, positions the notch.
            CalcSleeveCapDiff((FUarmPt), (BUArmPt), (SlvLength), CapDiff)

            gdSleeveSloperYOffset = SlvLength

            ' In this style gdBicepWidth is the straight distance between the swung underarm
            ' points, not BBicep + FBicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -(CapDiff)
            dpP0.Y = SlvLength
            dpP1.X = -(CapDiff)
            dpP1.Y = SlvLength - 0.25
            ' The notch is a 0.25 tick down from the cap top at X = -CapDiff.
            DrawNotch(dpP0, dpP1)

            dpP0.X = -2
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If (udtSetting.SeamAll > 0) Then

                AddSeams(119, colSleeve, True)

            End If

        Catch ex As Exception
            ' Errors are reported with the routine name and then swallowed, so whatever was drawn
            ' before the failure stays.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

	''' <summary>
	''' Caplines come straight from the armhole lengths plus cap ease rather than from
	''' GetSleeveCapline.
	''' </summary>
	Friend Sub BellSleeve()

		'Draws flat pattern bell sleeve
		Try

			gbShirtSleeve = False

			FCapline = gdFArmLength + udtSetting.SleeveCapEase
			BCapline = gdBArmLength + udtSetting.SleeveCapEase

			' ArmholeType 1, 2 and 3 give 0.5, 0.4 and 0.3 minus gdCapIncrement, and any other
			' value leaves CapHeight unchanged.
			Select Case udtStyle.ArmholeType
				Case 1
					CapHeight = 0.5 - gdCapIncrement
				Case 2
					CapHeight = 0.4 - gdCapIncrement
				Case 3
					CapHeight = 0.3 - gdCapIncrement
			End Select

			Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
			BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
			FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
			Bicep = (BBicep + FBicep)

            ' The biceps come from Cap alone, but the cap top also adds ShoulderHeight.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength

			Cap0.X = 0
			Cap0.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BWristPt.X = -BBicep
            BWristPt.Y = 0

            FUarmPt.X = FBicep
            FUarmPt.Y = BUArmPt.Y
            FWristPt.X = FBicep
            FWristPt.Y = BWristPt.Y

			Dim MULFactor As Double

			' With SleeveWristLen 22 the cutoff is 11, so an underarm length of 10 uses 1.5 and
			' one of 12 uses 2.5.
			If UArmLength < udtDefault.SleeveWristLen / 2 Then MULFactor = 1.5 Else MULFactor = 2.5

			gActiveCAD.SetLayer(-1, 119)
			gActiveCAD.SetColor(-1, colSleeve)

			LegLength = LINELENGTH(BUArmPt, Cap0)
			' Cap1 is a third of the way from the back underarm to the cap top. DartAngle is
			' measured from it down to Y = 0.
			Locate(BUArmPt, Cap0, LegLength / 3, Cap1)

			dpP0.X = Cap1.X
			dpP0.Y = 0
			DartAngle = INCHtoRAD(Cap1, dpP0, 2)

			' Type 3 draws one arc over the cap and splits its length evenly between front and
			' back. Other types draw two arcs per side.
			Select Case udtStyle.ArmholeType
				Case 3

					dpP0.X = 0
					dpP0.Y = SlvLength
					AddArcBP((BUArmPt), dpP0, FUarmPt)
					gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt) / 2
					gdBCapLength = gdFCapLength
				Case Else

					dpP1.X = BUArmPt.X + 0.25
					dpP1.Y = BUArmPt.Y
					AddArcBP(BUArmPt, dpP1, Cap1)
					BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

					EaseCircleMarking(Cap1)

					dpP1.X = -0.25
					dpP1.Y = SlvLength
					AddArcBP(Cap0, dpP1, Cap1)
					BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)

					gdBCapLength = BCap1 + BCap2

                    ' dpP1 still holds (-0.25, SlvLength), so the filled circle is placed along
                    ' the second back arc.
                    LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    LegLength = LINELENGTH(FUarmPt, Cap0)
                    Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
                    dpP1.X = 0.25
                    dpP1.Y = SlvLength
                    AddArcBP(Cap0, dpP1, Cap2)
                    FCap1 = LENGTHOFARC(Cap0, dpP1, Cap2)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap2, dpP1, FUarmPt)
                    FCap2 = LENGTHOFARC(Cap2, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2

                    EaseCircleMarking(Cap2)

                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
                    FilledRectangleMarking(dpP0)
            End Select

            ' Each wrist point swings about its own underarm point, the back by
            ' -DartAngle*MULFactor and the front by +DartAngle*MULFactor.
            LegLength = LINELENGTH((BUArmPt), (BWristPt))
            LinePt((BUArmPt), (BWristPt), LegLength, -(DartAngle * MULFactor), BWristPt)
            AddLineBP((BUArmPt), (BWristPt))

            LegLength = LINELENGTH((FUarmPt), (FWristPt))
            LinePt((FUarmPt), (FWristPt), LegLength, (DartAngle * MULFactor), FWristPt)
            AddLineBP((FUarmPt), (FWristPt))

            dpP1.X = 0
            dpP1.Y = BWristPt.Y - 1
            ' The hem arc dips 1 below the swung back wrist height at the centre, and gdFinWrist
            ' measures the whole arc.
            AddArcBP(BWristPt, dpP1, FWristPt)

            gdSleeveSloperYOffset = SlvLength
            gdFinWrist = LENGTHOFARC(BWristPt, dpP1, FWristPt)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -2
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            CalcSleeveCapDiff((FUarmPt), (BUArmPt), (SlvLength), CapDiff)

            dpP0.X = -(CapDiff)
            dpP0.Y = SlvLength
            dpP1.X = -(CapDiff)
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            If (udtSetting.SeamAll > 0) Then AddSeams(119, colSleeve, True)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the bishop sleeve's cap guide points without any swing, and ends the piece just below
    ''' the underarm.
    ''' </summary>
    Friend Sub CapSleeve()

        'Draws flat pattern cap sleeve
        Try
            gbShirtSleeve = False

            GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = (((BCapline + FCapline) / 2) * CapHeight) + udtSetting.SleeveCapHeight
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = (BBicep + FBicep)

            ' Cap drops 0.5 only after the biceps are computed, so the widths keep the full cap
            ' height while the drawn cap top is lower.
            Cap = Cap - 0.5

            If (Bicep > udtMeas.Bicep) Then Elbow = udtMeas.Bicep - 0.125 Else Elbow = Bicep - 0.25

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = Bicep / 2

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
            Distance = (Bicep / 8)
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
            Distance = (Bicep / 8)
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = 0

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = 0

            ' Each wrist point is replaced by the point 1 along its underarm-to-wrist line, then
            ' moved 0.125 toward the centre, so the side seams are short.
            Locate(FUarmPt, FWristPt, 1, FWristPt)
            Locate(BUArmPt, BWristPt, 1, BWristPt)

            FWristPt.X = FWristPt.X - 0.125
            BWristPt.X = BWristPt.X + 0.125

            ' MidHem is derived from BWristPt, BUArmPt, 0.5 and -gdRAngle, then lowered 0.1. It is
            ' the middle point of the hem arc.
            LinePt(BWristPt, BUArmPt, 0.5, -gdRAngle, MidHem)
            MidHem.Y = MidHem.Y - 0.1

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Types 1 and 2 draw the three-part cap and type 3 is handled below. Any other type
            ' draws no cap and leaves both cap-length globals unchanged.
            Select Case udtStyle.ArmholeType
                Case 1, 2

                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)

                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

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

                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    EaseCircleMarking(Cap4)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)
            End Select

            If (udtStyle.ArmholeType = 3) Then

                dpP0.X = 0
                dpP0.Y = SlvLength
                AddArcBP(BUArmPt, dpP0, FUarmPt)

                ' All of the cap length goes into gdFCapLength and none into gdBCapLength, whereas
                ' the bell sleeve splits it in half.
                gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                gdBCapLength = 0
            End If

            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)
            AddArcBP(BWristPt, MidHem, FWristPt)
            CalcSleeveCapDiff((FUarmPt), (BUArmPt), (SlvLength), CapDiff)

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' The grainline lies on X = -CapDiff, the same line as the notch.
            dpP0.X = -(CapDiff)
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -(CapDiff)
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -(CapDiff)
            dpP0.Y = SlvLength
            dpP1.X = -(CapDiff)
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If (udtSetting.SeamAll > 0) Then

                AddSeams(119, colSleeve, True)

            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The inner circle's circumference equals the combined armhole length, and the outer circle
    ''' lies SleeveLength further out. There is no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub CircleSleeve()

		'Draws flat pattern circ sleeve
		gActiveCAD.SetLayer(-1, 119)
		gActiveCAD.SetColor(-1, colSleeve)

		CircleLength = gdBArmLength + gdFArmLength
		' Armholes of 9 and 9 give a radius of 18 / 6.2832 ≈ 2.865, and a sleeve length of 5 puts
		' the outer circle at ≈ 7.865.
		CRadius = CircleLength / (2 * 3.1415926535897931)

        CCenter.X = 0
		CCenter.Y = 0
		' CCircum is a point straight above the centre, so its Y is the radius of the circle
		' added.
		CCircum.X = 0
		CCircum.Y = CRadius
        AddCircleBP(CCenter, CCircum)

        CCircum.Y = udtSetting.SleeveLength + CRadius
        AddCircleBP(CCenter, CCircum)

        If (udtSetting.SeamAll > 0) Then

            ' Seam circles sit SeamAll inside the inner edge and SeamAll outside the outer edge.
            ' Each is recoloured only when gActiveCAD.Last returns True.
            CCircum.Y = CRadius - udtSetting.SeamAll
            AddCircleBP(CCenter, CCircum)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If (bReturnVal = True) Then gActiveCAD.SetColor(glEHandle0, colSeams)

            CCircum.Y = udtSetting.SleeveLength + CRadius + udtSetting.SeamAll
            AddCircleBP(CCenter, CCircum)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If (bReturnVal = True) Then gActiveCAD.SetColor(glEHandle0, colSeams)

        End If

		' Both cap-difference globals are set to zero for this style.
		gdCapDiff = 0
		gdBCapDiff = 0

        ' The label sits on the X axis, 2 beyond the inner radius.
        dpP0.X = CRadius + 2
		dpP0.Y = 0
		gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
		DrawText(dpP0, 119)

	End Sub

End Module
