Option Strict Off
Option Explicit On
Imports BriroRia.modGlobals
Imports BriroRia.modLIBGlobals
Imports BriroRia.modLayerConstants
Imports BriroRia.modStructures

Partial Module modSleeves

	'temporary Points
	'temporary Points

    '************************************************
    'name:      PleatedSleeve
    'parameters:
    'used:      drawing a base pleated sleeve pattern
    'abstract:  draws a two-piece Pleated sleeve pattern
    '*************************************************
    Friend Sub PleatedSleeve()
        Try

            '2-piece sleeves

            'get capline amount for front and back
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' This is the average capline times CapHeight, plus the style's extra cap height.
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight

            ' A cap of 4 or less marks the draft as a shirt sleeve.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If

            'calc back cap amd front bicep
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            'get total bicep
            Bicep = BBicep + FBicep
            'True Elbow = Manual Elbow minus 1/8
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            'get front and back elbow squared to sleeve seam
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            'calc slv length
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            'get length to elbow position
            UArmLength = udtSetting.SleeveLength
            'get location of bicep center
            CenterBicep = -(BBicep - (Bicep / 2))
            ' The elbow height is taken down from the underarm line by the elbow depth setting.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'get wrist length
            Wrist = udtSetting.SleeveHemCir / 4

            'set back style lines layer
            Call gActiveCAD.SetLayer(-1, 119)
            Call gActiveCAD.SetColor(-1, colSleeve)

            '100 Back armscye
            'locate construction point at bicep/cap break
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            'locate Distance is 1/8 of the back bicep
            Distance = BBicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap1)
            'get Cap center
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
            'get cap intersection point bt cb
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap3)

            '250 front armscye
            'locate cap intersection pt
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            'locate Distance is 1/4 of the front bicep
            Distance = FBicep / 4
            Call Locate(dpP0, dpP1, Distance, Cap4)
            'get cap intersection point bt cb
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Call Locate(dpP0, dpP1, Distance, Cap5)

            'reset back armscye construction points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            'reset front armscye construction points
            Dim dYOffset As Double = udtSetting.SleevePleatWidth
            FUarmPt.X = (FBicep) + dYOffset
            FUarmPt.Y = UArmLength
            FElbowPt.X = (FElbow) + dYOffset
            FElbowPt.Y = ShldElbow
            Cap4.X += dYOffset   'shift cap line from CB to pleat width
            Cap5.X += dYOffset

            Dim UnderArmPt As Point2d
            UnderArmPt.X = dYOffset
            UnderArmPt.Y = SlvLength

            'can the back and front seams be sewn together?
            Select Case udtStyle.ArmholeType
                ' Types 1 and 2 fall through to the split underarm arcs. Type 3 draws one arc and
                ' jumps past them, so the whole underarm length is credited to the front and the
                ' back length is zero.
                Case 1
                Case 2
                Case 3  '1 pc sleeve
                    'join the underarm with an arc
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    Call AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
                    GoTo UnderarmMarkings
            End Select

            '400 add back underarm split arcs
            'the arcs are the ease to add for sewing
            dpP1.X = BUArmPt.X + 0.25 'arc spaced to 1/4 from the one on the opposite side
            dpP1.Y = BUArmPt.Y
            Call AddArcBP(BUArmPt, dpP1, Cap1) 'back side
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            Call AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            'move the ease to a location on the back underarm
            Call Locate(Cap1, Cap3, 1.5, dpEasePt)
            Call EaseCircleMarking(dpEasePt)
            ' Places the notch so that the back arc length plus this distance along Cap1 to Cap3
            ' equals gdBArmBot. BCap1 must be computed before this line.
            Call Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            Call FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            Call AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3

            '300 add front underarm split arcs
            dpP1.X = dYOffset + 0.25 'arc spaced to 1/4 from the one on the opposite side
            dpP1.Y = SlvLength
            Call AddArcBP(UnderArmPt, dpP1, Cap5)
            FCap1 = LENGTHOFARC(UnderArmPt, dpP1, Cap5)

            Call AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            Call AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            Call EaseCircleMarking(Cap4)
            ' The same rule for the front: FCap3 plus the distance from Cap4 equals gdFArmBot.
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

' This is reached both by falling through and by the GoTo, so everything after it must not depend
' on points set only in the split-arc branch.
UnderarmMarkings:
            '**************************************************************
            'underarm pleat markings
            P0.X = dYOffset
            P0.Y = SlvLength
            dpP1.X = dYOffset
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            Call DrawMarkings(P0, dpP1)

            P1.X = 0
            P1.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            Call DrawMarkings(P1, dpP1)

            ' The middle marking at half the pleat width lies between the two pleat edges at x = 0
            ' and x = pleat width.
            dpP0.X = udtSetting.SleevePleatWidth / 2
            dpP0.Y = SlvLength
            dpP1.X = udtSetting.SleevePleatWidth / 2
            dpP1.Y = BUArmPt.Y - udtSetting.SleeveLength
            Call DrawMarkings(dpP0, dpP1)
            '*************************************************************

            Select Case udtStyle.ArmholeType
                ' A one-piece sleeve skips the joining line because its single arc already spans
                ' the gap.
                Case 3
                Case Else
                    Call AddLineBP(P0, P1)
            End Select

            'draw the layer to finish the underarm of the sleeve
            Call DrawSleeveUnderarmSeam(SlvLength, dYOffset)

            Call CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)

            'store the y offset of the slv slopers into a global
            gdSleeveSloperYOffset = SlvLength
            ' This includes the pleat width because FUarmPt was shifted. With BBicep 7, FBicep 6
            ' and pleat 2 it gives 15.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
            Call DrawText(dpP0, 119)

            ' Seam allowances are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then Call AddSeams(119, colSleeve, True)

        Catch ex As Exception
            ' Any exception is reported under this method's name. Items drawn before the failure
            ' stay drawn.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

	''' <summary>
	''' The ByRef parameters BWristPt and FWristPt hide the module fields of the same name, so
	''' writes reach the caller's variables, not the fields. BBicep, Bicep, BUArmPt and FUarmPt are
	''' read from the module, so PleatedSleeve must have run first.
	''' </summary>
	Private Sub GetWristPts(ByVal XOffset As Double, ByRef BWristPt As Point2d, ByRef FWristPt As Point2d)
		'locate the back and front wrist points so we can
		'find the length of the leg of this triangle


		Select Case udtStyle.SleeveSeam
			Case 1, 3
				'slv length is pl, l or n
				CenterBicep = -(BBicep - (Bicep / 2))

                
                        
                ' When the bicep is no wider than the hem, the wrist uses half the bicep, so the
                ' sleeve never widens toward the hem.
                If Bicep > udtSetting.SleeveHemCir Then
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 2, 17
                                dHalfWrist = udtSetting.SleeveCuffLength / 2
                            Case 1, 4, 12, 13, 14, 19
                                Select Case udtStyleText.SleevePlacket
                                    Case "Tailored", "Bias Bound"
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                    Case Else
                                        dHalfWrist = udtSetting.SleeveCuffLength / 2
                                End Select
                            Case Else
                                dHalfWrist = udtSetting.SleeveHemCir / 2
                        End Select
                    Else
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                    End If
                Else
                    'slv length is sleeveless, pl, l or n
                    dHalfWrist = Bicep / 2
                End If

			' The double-point sleeve drops the wrist straight below each underarm point. The
			' second Select does nothing for this case, so these points stand.
			Case 2
				'double-point sleeve
				BWristPt.X = BUArmPt.X
				BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
				FWristPt.X = FUarmPt.X
				FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
			' Only the half wrist is set here. Neither Select moves the wrist points for seams 4
			' and 5, so they keep the values passed in.
			Case 4, 5
				dHalfWrist = udtSetting.SleeveHemCir / 4
			Case 6
				'slv length is sh pl, sh l or n
				CenterBicep = -(BBicep - (Bicep / 2))

                
                        
                If Bicep > udtSetting.SleeveHemCir Then
                    dHalfWrist = udtSetting.SleeveHemCir / 2
                Else
                    'slv length is pl, l or n
                    dHalfWrist = Bicep / 2
                End If

				'slv length is pl, l or n
				BWristPt.X = CenterBicep - dHalfWrist
				BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
				FWristPt.X = CenterBicep + dHalfWrist + XOffset
				FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
		End Select

		' Only seams 1 and 3 are finished here. The wrist points from seam 6 above stand as set.
		Select Case udtStyle.SleeveSeam
			Case 1, 3
				Select Case udtStyle.SleeveHemShape
					Case 1, 7
						Dim dWristLength As Double = udtSetting.SleeveLength
						If udtStyle.SleeveStyle = 11 Then
                            'pleated
                            If udtStyle.SleevePleat = 2 Then
                                dWristLength = udtSetting.SleeveLength + udtSetting.SleevePleatWidth
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - (udtSetting.SleeveLength + udtSetting.SleevePleatWidth)
                            Else
                                BWristPt.X = CenterBicep - dHalfWrist
                                BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                                FWristPt.X = CenterBicep + dHalfWrist + XOffset
                                FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            End If
                        Else
                            BWristPt.X = CenterBicep - dHalfWrist
                            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                            FWristPt.X = CenterBicep + dHalfWrist + XOffset
                            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        End If
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, dWristLength, BWristPt)
						Call Locate(FUarmPt, FWristPt, dWristLength, FWristPt)
						'set the same height
						FWristPt.Y = BWristPt.Y
					Case 2
						'SLV LENGTH bp
						BWristPt.X = -(dHalfWrist + 0.25)
						BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						FWristPt.X = (dHalfWrist + 0.25) + XOffset
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
						' This copies the back leg length to the front instead of levelling the
						' hem.
						LegLength = LINELENGTH(BUArmPt, BWristPt)
						Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
					Case 3
						'SLV LENGTH is p
						'narrow
						BWristPt.X = BUArmPt.X - 2
						FWristPt.X = FUarmPt.X + 2
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
						Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
						'set the same height
						FWristPt.Y = BWristPt.Y
					Case 4
						'side pleat
						BWristPt.X = -(dHalfWrist + udtSetting.SleevePleatWidth + 0.25)
						BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						FWristPt.X = (dHalfWrist + udtSetting.SleevePleatWidth + 0.25) + XOffset
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
						LegLength = LINELENGTH(BUArmPt, BWristPt)
						Call Locate(FUarmPt, FWristPt, LegLength, FWristPt)
					Case 5
						'front side pleat
						BWristPt.X = CenterBicep - dHalfWrist
						BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						FWristPt.X = CenterBicep + dHalfWrist + XOffset
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
						Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
						'set the same height
						FWristPt.Y = BWristPt.Y
					Case 6 'box pleat is default sleeve method
						'center on sleeve length line
						BWristPt.X = CenterBicep - dHalfWrist
						BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						FWristPt.X = CenterBicep + dHalfWrist + XOffset
						FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
						'center on sleeve length line
						Call Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
						Call Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
						'set the same height
						FWristPt.Y = BWristPt.Y
					' The wrist stays on the hem line Y = 0 with no Locate, so the leg lengths
					' follow the wrist width.
					Case 8
						CenterBicep = -(BBicep - (Bicep / 2))
                        
                        If Bicep > udtSetting.SleeveHemCir Then
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                        Else
                            dHalfWrist = Bicep / 2
                        End If
                        'center on sleeve length line
                        BWristPt.X = CenterBicep - dHalfWrist
                        BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                        FWristPt.X = CenterBicep + dHalfWrist + XOffset
                        FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
				End Select
			Case 2
				
		End Select
        
    End Sub

End Module
