' Builds the back view of a garment's sleeve by placing named drawing symbols, all at the anchor
' point dpP0, chosen from the style settings held in udtStyle and udtStyleText.
' GetSleeveBackDrawing copies the sleeve length option into iLength and then runs a series of
' independent decisions: a tunic base sleeve, a gusset, treatment overlays, and finally the main
' sleeve-style branch. Each decision can add zero, one or several symbols, so the finished drawing
' is the stack of everything placed, in call order. The shared SymbolName variable is written
' immediately before each placement call and passed straight to it. The method ends by drawing the
' right sleeve for most styles, and it always draws the cuff.
Partial Module modDrawingsBack
	
	''' <summary>
	''' Places each symbol through the shared SymbolName variable at dpP0. It reads udtStyle and
	''' udtStyleText and never assigns dpP0, so the style records must be filled and the anchor set
	''' before the call. Nothing is returned; the result is the sequence of symbols placed by
	''' PlaceBackDrawingSymbolBP, followed by whatever the right-sleeve and cuff routines add.
	''' </summary>
	Friend Sub GetSleeveBackDrawing()

		' iLength is copied from SleeveLenOption once here, and later selects read either iLength
		' or SleeveLenOption directly. Both give the same answer as long as nothing in between
		' changes iLength. Values 1 to 4 pick the Short, Elbow, Med and Long symbol variants
		' throughout. Any other value matches no length-keyed case, so those branches place
		' nothing.
		iLength = udtStyle.SleeveLenOption

        ' Only a Kameez Tunic gets a set-in base sleeve placed before the other decisions, matched
        ' against the exact UStyle text. This base is placed regardless of SleeveStyle, so the
        ' style branch further down can add its own symbols on top of it. Lengths outside 1 to 4
        ' place no base here.
        Select Case udtStyleText.UStyle
            Case "Kameez Tunic"
                Select udtStyle.SleeveLenOption
                    Case 1
                        SymbolName = "SetInShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "SetInElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Every other garment style gets no base in this block and relies on the SleeveStyle
            ' branch below for its sleeve body.
            Case Else

        End Select

        ' The gusset symbol is added when either test holds: SleeveGusset is set, or KimonoStyle
        ' equals 2 even with no gusset flag. VB's Or does not short-circuit, so both operands are
        ' always evaluated. Because it is placed before the style branch and ignores SleeveStyle,
        ' a KimonoStyle of 2 with a Bell sleeve draws both the gusset and the Bell body.
        If udtStyle.SleeveGusset Or udtStyle.KimonoStyle = 2 Then
            SymbolName = "SleeveGussetL"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End If

		' Treatment overlays are chosen from the treatment text alone and keyed by length,
		' whatever the SleeveStyle. A treatment not named in this list places nothing here; that
		' includes Angel and Chevron, which are handled later inside the style branches.
		Select Case udtStyleText.SleeveTreatment
			Case "Diamond Inset"
				' For example, Diamond Inset with SleeveLenOption 2 sets iLength to 2 at entry, so
				' this select places DiamondInsetElbowL. The same 1 to 4 mapping repeats for every
				' treatment below.
				Select Case iLength
					Case 1
						SymbolName = "DiamondInsetShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "DiamondInsetElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "DiamondInsetMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "DiamondInsetLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Inset Gathers"
				Select Case iLength
					Case 1
						SymbolName = "InsetGathersShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "InsetGathersElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "InsetGathersMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "InsetGathersLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Inset Pleats"
				Select Case iLength
					Case 1
						SymbolName = "InsetPleatsTrtShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "InsetPleatsTrtElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "InsetPleatsTrtMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "InsetPleatsTrtLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Pointed"
				Select Case iLength
					Case 1
						SymbolName = "PointedTrtShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "PointedTrtElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "PointedTrtMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "PointedTrtLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Rounded"
				Select Case iLength
					Case 1
						SymbolName = "RoundedTrtShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "RoundedTrtElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "RoundedTrtMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "RoundedTrtLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Stepped"
				Select Case iLength
					Case 1
						SymbolName = "SteppedTrtShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "SteppedTrtElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "SteppedTrtMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "SteppedTrtLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case "Teardrop Inset"
				Select Case iLength
					Case 1
						SymbolName = "TeardropInsetShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "TeardropInsetElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "TeardropInsetMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "TeardropInsetLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
		End Select

		' This is the main sleeve branch, keyed by the numeric SleeveStyle code. Each case places
		' the body symbol for that sleeve plus any overlays its sub-options call for. A code
		' matched by no case places nothing here, but the right-sleeve and cuff calls at the end
		' still run.
		Select Case udtStyle.SleeveStyle
			' Mondrian placement depends only on length; treatment, seam and armhole settings are
			' not consulted in this case.
			Case 52			'Mondrian
				Select Case iLength
					Case 1
						SymbolName = "MondrianBackShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "MondrianBackElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "MondrianBackMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "MondrianBackLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			' Codes 2, 3, 20 and 21 share this set-in path. A listed treatment replaces the plain
			' set-in body with its own symbol. An unlisted treatment reaches the Case Else, which
			' draws the body from detachability, length and seam.
			Case 2 To 3, 20 To 21
                ' Only code 3 adds the darted cap marker. It is placed before, and in addition to,
                ' whatever the treatment select below chooses.
                If udtStyle.SleeveStyle = 3 Then
                    SymbolName = "DartedCapL"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
                ' Apart from Low Puff, each named treatment places one fixed long-length symbol
                ' whatever SleeveLenOption is. For example, SleeveStyle 21 with Chevron and
                ' SleeveLenOption 1 still draws ChevronSleeveLongL.
                Select Case udtStyleText.SleeveTreatment	'Mark Cap
					Case "Angel"
                        SymbolName = "AngelSetInL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Back Flounce Inset"
                        SymbolName = "FlounceInsetLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Back Ruffle Inset"
                        SymbolName = "RuffleInsetLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Back Wing Inset"
                        SymbolName = "WingInsetLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Chevron"
                        SymbolName = "ChevronSleeveLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					' Flared Slit is the one treatment in this list that stacks two symbols at the
					' same anchor: first the flared body, then the fit-and-flare marking over it.
					Case "Flared Slit"
                        SymbolName = "FlaredSleeveLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = "FitFlareLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Band with Flounce"
                        SymbolName = "BandFlounceLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Band with Ruffle"
                        SymbolName = "BandRuffleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					' Low Puff is the only treatment in this branch that follows the chosen
					' length, through iLength.
					Case "Low Puff"
						Select Case iLength
							Case 1
								SymbolName = "LowPuffShortL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = "LowPuffElbowL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								SymbolName = "LowPuffMedL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								SymbolName = "LowPuffLongL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
					' With no special treatment, the plain set-in body is drawn, first split on
					' whether the sleeve is detachable.
					Case Else
						' Detachable set-in sleeves have convertible symbols only for lengths 3
						' and 4. Lengths 1 and 2 place no body symbol in this branch.
						If udtStyle.SleeveDetachable Then
							Select Case udtStyle.SleeveLenOption
								Case 3
									SymbolName = "SetInConvertibleMedBack"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 4
									SymbolName = "SetInConvertibleBack"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
						Else
							' For a non-detachable sleeve, each length picks a name in the inner
							' select and places it once afterwards, so the seam only swaps the
							' name. SleeveSeam 6 picks the flared body and any other seam value
							' picks the set-in body. For example, length 2 with seam 6 places
							' FlaredSleeveElbowL.
							Select Case udtStyle.SleeveLenOption
								Case 1
									Select Case udtStyle.SleeveSeam
										Case 6
											SymbolName = "FlaredSleeveShortL"
										Case Else
											SymbolName = "SetInShortL"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2
									Select Case udtStyle.SleeveSeam
										Case 6
											SymbolName = "FlaredSleeveElbowL"
										Case Else
											SymbolName = "SetInElbowL"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3
									Select Case udtStyle.SleeveSeam
										Case 6
											SymbolName = "FlaredSleeveMedL"
										Case Else
											SymbolName = "SetInMedL"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 4
									Select Case udtStyle.SleeveSeam
										Case 6
											SymbolName = "FlaredSleeveLongL"
										Case Else
											SymbolName = "SetInLongL"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
						End If
				End Select
			' For puff sleeves, Angel and Chevron each place one fixed symbol regardless of
			' length. Any other treatment falls back to the puff body keyed by SleeveLenOption.
			Case 8	'Puff
				Select Case udtStyleText.SleeveTreatment
					Case "Angel"
						SymbolName = "AngelPuffL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Chevron"
						SymbolName = "PuffChevronL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case Else
						Select Case udtStyle.SleeveLenOption
							Case 1
								SymbolName = "PuffShortL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = "PuffElbowL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								SymbolName = "PuffMedL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								SymbolName = "PuffLongL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
				End Select

			' Cowl sleeves follow the same pattern as puff: Angel and Chevron take priority over
			' length, and otherwise the cowl body is chosen by length.
			Case 10		'Cowl
				Select Case udtStyleText.SleeveTreatment
					Case "Angel"
						SymbolName = "AngelCowlL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case "Chevron"
						SymbolName = "CowlChevronL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case Else
						Select Case udtStyle.SleeveLenOption
							Case 1
								SymbolName = "CowlShortL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = "CowlElbowL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								SymbolName = "CowlMedL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								' Only the long cowl consults the seam. SleeveSeam 6 swaps in the
								' flared long body instead of CowlLongL, while shorter cowls
								' ignore the seam.
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveLongL"
									Case Else
										SymbolName = "CowlLongL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
				End Select
			' Codes 6, 9, 16 and 47 share this path. The two dart-seam treatments replace the
			' whole body with a single long symbol. Any other treatment draws a body by length and
			' seam, then adds a split overlay that depends on the armhole type.
			Case 6, 9, 16, 47
				Select Case udtStyleText.SleeveTreatment
					Case "Dart Seam Flounce"
						SymbolName = "DartFlounceLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case "Dart Seam Ruffle"
                        SymbolName = "DartRuffleLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' Lengths 1 to 3 follow the same two steps: a body chosen by seam, then a
                        ' split overlay chosen by armhole type. Length 4 varies, as noted below.
                        Select Case udtStyle.SleeveLenOption
                            Case 1
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveShortL"
                                    Case Else
                                        SymbolName = "SetInShortL"
                                End Select
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ' ArmholeType 1 adds the classic split overlay and 2 adds the
                                ' casual one. Any other armhole type adds nothing, leaving only
                                ' the body.
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        SymbolName = "ClassicSplitShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CasualSplitShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveElbowL"
                                    Case Else
                                        SymbolName = "SetInElbowL"
                                End Select
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        SymbolName = "ClassicSplitElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CasualSplitElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 3
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveMedL"
                                    Case Else
                                        SymbolName = "SetInMedL"
                                End Select
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        SymbolName = "ClassicSplitMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CasualSplitMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' In the long length, each placement sits inside its seam case so that
                            ' code 16 can add its two-piece overlay on the set-in path only. With
                            ' SleeveSeam 6 only the flared body is drawn, with no two-piece
                            ' overlay even for code 16; the split overlay after it still applies.
                            Case 4
                                Select Case udtStyle.SleeveSeam
                                    Case 6
                                        SymbolName = "FlaredSleeveLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        If udtStyle.SleeveStyle = 16 Then
                                            SymbolName = "TwoPcSleeveLongL"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                End Select
                                Select Case udtStyle.ArmholeType
                                    Case 1
                                        SymbolName = "ClassicSplitLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "CasualSplitLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                End Select
            ' Capelet, crescent and shaped two-piece sleeves each place a single symbol, with no
            ' variation by length, seam or treatment.
            Case 51
                SymbolName = "CapeletSleeveL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 50
                SymbolName = "CrescentSleeveL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 46    'Shaped Two-piece
                SymbolName = "ShapedTwoPcL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			' Cape sleeves are chosen from WaistFit and HemlineSweep as well as length. WaistFit 1
			' takes the tapered set below, and any other WaistFit value takes the set in the Else.
			Case 45		'Cape
				If udtStyle.WaistFit = 1 Then	'Tapered
					' Within tapered capes, HemlineSweep 3 and 2 have their own symbol sets, and
					' any other sweep value uses the all-straight set. Short and elbow lengths
					' draw the same straight symbols in all three sets.
					Select Case udtStyle.HemlineSweep
						Case 3	'Fullest Dimension Back
							Select Case udtStyle.SleeveLenOption
								Case 1
									SymbolName = "CapeBackStraightShort"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2
									SymbolName = "CapeBackStraightElbow"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3
									' This inner select reads iLength, which was set equal to
									' SleeveLenOption at entry. While it still holds that value,
									' reaching the outer Case 3 means iLength is 3, so
									' CapeBackTaperedMed is chosen; the Case 4 branch below works
									' the same way for the long symbol.
									Select Case iLength
										Case 3
											SymbolName = "CapeBackTaperedMed"
										Case Else
											SymbolName = "CapeBackStraightMed"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 4
									Select Case iLength
										Case 4
											SymbolName = "CapeBackTaperedLong"
										Case Else
											SymbolName = "CapeBackStraightLong"
									End Select
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
						' The deepest-back sweep switches the medium and long lengths to flared
						' cape symbols, keeping straight ones for short and elbow.
						Case 2	'Deepest Dimension Back
							Select Case udtStyle.SleeveLenOption
								Case 1
									SymbolName = "CapeBackStraightShort"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2
									SymbolName = "CapeBackStraightElbow"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3
									SymbolName = "CapeBackFlaredMed"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 4
									SymbolName = "CapeBackFlaredLong"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
						Case Else
							Select Case udtStyle.SleeveLenOption
								Case 1
									SymbolName = "CapeBackStraightShort"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 2
									SymbolName = "CapeBackStraightElbow"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 3
									SymbolName = "CapeBackStraightMed"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								Case 4
									SymbolName = "CapeBackStraightLong"
									PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							End Select
					End Select
				Else	'Straight
					If udtStyle.HemlineSweep = 2 Then
						Select Case udtStyle.SleeveLenOption
							Case 1
								SymbolName = "CapeBackStFlaredShort"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = "CapeBackStFlaredElbow"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								SymbolName = "CapeBackStFlaredMed"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								SymbolName = "CapeBackFlaredLong"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
					Else
						Select Case udtStyle.SleeveLenOption
							Case 1
								SymbolName = "CapeBackStStraightShort"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = "CapeBackStStraightElbow"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								SymbolName = "CapeBackStraightMed"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								SymbolName = "CapeBackStraightLong"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
					End If
				End If

            ' Ruched, Bell and Bishop sleeves each map lengths 1 to 4 onto one body symbol, with
            ' no other options consulted; any other length places nothing.
            Case 41    'Ruched
                Select Case udtStyle.SleeveLenOption
                    Case 1
                        SymbolName = "RuchedShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "RuchedElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "RuchedMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "RuchedLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Petal, short cap, cap and puffed cap sleeves place the same single symbol at every
            ' length.
            Case 4		'Petal
                SymbolName = "BackPetalL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			Case 5		'Bell
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "BellShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "BellElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "BellMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "BellLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 26		'Bishop
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "BishopShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "BishopElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "BishopMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "BishopLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 31		'Cap Short
				SymbolName = "ShortCapL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			Case 7		'Cap (no seam) - no add for smckn as no 1 pc radius short cap
				SymbolName = "CapL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			Case 43		'Puffed (no seam) - no add for smckn as no 1 pc radius short cap
				SymbolName = "PuffedCapL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			' Cutaway stacks two symbols: the plain cap body shared with code 7, then the cut-on
			' cap marking over it.
			Case 27		'Cutaway - no add for smckn as no 1 pc radius short cap
				SymbolName = "CapL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				SymbolName = "CutOnCapL"
				PlaceBackDrawingSymbolBP(SymbolName, dpP0)
			' Pleated codes 11 and 44 depend first on ArmholeType: 1 uses classic pleat markings,
			' and 2 or 3 use the casual ones. Any other armhole type places nothing for this case,
			' not even the sleeve body.
			Case 11, 44		'Pleated
				Select Case udtStyle.ArmholeType
					Case 1
						' Each length places its body first, flared for SleeveSeam 6 and set-in
						' otherwise, then the pleat overlay for that length, so the overlay is
						' always stacked after the body.
						Select Case udtStyle.SleeveLenOption
							Case 1
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveShortL"
									Case Else
										SymbolName = "SetInShortL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "ClassicPleatedShortL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveElbowL"
									Case Else
										SymbolName = "SetInElbowL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "ClassicPleatedElbowL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveMedL"
									Case Else
										SymbolName = "SetInMedL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "ClassicPleatedMedL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveLongL"
									Case Else
										SymbolName = "SetInLongL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "ClassicPleatedLongL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
					' Armhole types 2 and 3 share the casual overlay set, and the body choice is
					' the same as for type 1. For example, type 3 at length 4 with a seam other
					' than 6 places SetInLongL and then CasualPleatedLongL.
					Case 2, 3
						Select Case udtStyle.SleeveLenOption
							Case 1
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveShortL"
									Case Else
										SymbolName = "SetInShortL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "CasualPleatedShortL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveElbowL"
									Case Else
										SymbolName = "SetInElbowL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "CasualPleatedElbowL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 3
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveMedL"
									Case Else
										SymbolName = "SetInMedL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "CasualPleatedMedL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
							Case 4
								Select Case udtStyle.SleeveSeam
									Case 6
										SymbolName = "FlaredSleeveLongL"
									Case Else
										SymbolName = "SetInLongL"
								End Select
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = "CasualPleatedLongL"
								PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						End Select
				End Select
			' Slit, circle, overarm seam, half circle and offset sleeves are plain length lookups:
			' one body symbol per length, and nothing placed for a length outside 1 to 4.
			Case 36		'Slit
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "SlitShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "SlitElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "SlitMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "SlitLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 12		'Circle
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "CircleShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "CircleElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "CircleMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "CircleLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 17		'Overarm Seam
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "OverarmSeamShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "OverarmSeamElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "OverarmSeamMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "OverarmSeamLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 28		'Half Circle
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "HalfCircleShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "HalfCircleElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "HalfCircleMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "HalfCircleLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 13		'Offset Sleeve
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "OffsetSlvShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "OffsetSlvElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "OffsetSlvMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "OffsetSlvLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			' Juliet and pointed Juliet each place one fixed symbol, independent of length.
			Case 14		'Juliet
				SymbolName = "JulietL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 35     'Juliet Pointed
                SymbolName = "JulietPointedL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Shirred sleeves draw a set-in body for every length. A second select then adds
            ' shirring marks only for lengths 3 and 4, so a short or elbow shirred sleeve places
            ' the same symbol as a plain set-in sleeve.
            Case 15		'Shirred
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "SetInShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "SetInElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "SetInMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "SetInLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
				Select Case udtStyle.SleeveLenOption
					Case 3
						SymbolName = "ShirredMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "ShirredLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			' Leg o'Mutton, ruffle and short flange sleeves each place one fixed symbol.
			Case 18		'Leg o'Mutton
				SymbolName = "LegOMuttonL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 19		'Lantern
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "LanternShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "LanternElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "LanternMedL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "LanternLongL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			Case 25		'Ruffle
				SymbolName = "RuffleL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 37		'Short Flange
				SymbolName = "ShortFlangeL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            ' Codes 22 and 23 are drawn as set-in sleeves when the garment style is Shrug, and as
            ' kimono sleeves for every other style.
            Case 22 To 23
                Select Case udtStyleText.UStyle
                    Case "Shrug"
                        ' A detachable Shrug sleeve uses the long convertible symbol at every
                        ' length. By contrast, the set-in branch earlier places convertible
                        ' symbols only for lengths 3 and 4.
                        If udtStyle.SleeveDetachable Then
                            SymbolName = "SetInConvertibleBack"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            Select Case udtStyle.SleeveLenOption
                                Case 1
                                    SymbolName = "SetInShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "SetInElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SetInMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case Else
                        ' Detachable kimono sleeves have symbols only for lengths 3 and 4. A set
                        ' ShoulderPlacket adds a matching placket overlay after the convertible
                        ' body. Lengths 1 and 2 place nothing here.
                        If udtStyle.SleeveDetachable Then
                            Select Case udtStyle.SleeveLenOption
                                Case 3
                                    SymbolName = "KimonoConvertibleMedBack"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtStyle.ShoulderPlacket Then
                                        SymbolName = "SpKimonoConvertibleMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Case 4
                                    SymbolName = "KimonoConvertibleBack"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtStyle.ShoulderPlacket Then
                                        SymbolName = "SpKimonoConvertibleBack"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                        Else
                            ' The non-detachable kimono body is chosen by length alone.
                            Select Case udtStyle.SleeveLenOption
                                Case 1
                                    SymbolName = "KimonoShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "KimonoElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "KimonoMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KimonoLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' The shoulder placket overlay is chosen by a separate select after
                            ' the body, so both symbols for the same length end up stacked. The
                            ' cases are listed in descending order, which does not change which
                            ' one matches.
                            If udtStyle.ShoulderPlacket Then
                                Select Case udtStyle.SleeveLenOption
                                    Case 4
                                        SymbolName = "SpLongL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SpMedL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SpElbowL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "SpShortL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        End If

                End Select
			' The peasant sleeve body is chosen by length only.
			Case 24	'Peasant
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "PeasantShort"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "PeasantElbow"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 3
						SymbolName = "PeasantMed"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 4
						SymbolName = "PeasantLong"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
				End Select
			' Code 29 pairs a set-in body with a flange overlay of the same length, at each of the
			' four lengths.
			Case 29		'Short Sleeve Flange
				Select Case udtStyle.SleeveLenOption
					Case 1
						SymbolName = "SetInShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = "FlangeShortL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = "SetInElbowL"
						PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "SetInMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "SetInLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlangeLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Fit & Flare reads iLength. Short and elbow lengths get only the flared body. Medium
            ' and long also get the fit-and-flare marking, and SleeveHemShape 3 adds gathers on
            ' top. For example, iLength 4 with hem shape 3 places FlaredSleeveLongL, FitFlareLongL
            ' and FitGathersLongL, in that order.
            Case 30		'Fit & Flare
                Select Case iLength
                    Case 1
                        SymbolName = "FlaredSleeveShortL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "FlaredSleeveElbowL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "FlaredSleeveMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareMedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersMedL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 4	'Long
                        SymbolName = "FlaredSleeveLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FitFlareLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveHemShape = 3 Then
                            SymbolName = "FitGathersLongL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select
            ' Codes 32 and 33 are drawn identically. Each places the long set-in body regardless
            ' of SleeveLenOption, then a two-piece overlay for ArmholeType 1 or 2; other armhole
            ' types get only the body.
            Case 32		'Two-piece Leg-o-mutton
                SymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 33		'Two-piece
                SymbolName = "SetInLongL"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Select Case udtStyle.ArmholeType
                    Case 1
                        SymbolName = "ClassicTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "CasualTwoPcLongL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Flared gored sleeves have no separate body call, because the gored symbol for the
            ' armhole type and length is the whole drawing. An ArmholeType outside 1 to 3 places
            ' nothing.
            Case 34
                Select Case udtStyle.ArmholeType 'Flared Gored
                    Case 1
                        Select Case udtStyle.SleeveLenOption
                            Case 1
                                SymbolName = "ClassicFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ClassicFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ClassicFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ClassicFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2 To 3
                        Select Case udtStyle.SleeveLenOption
                            Case 1
                                SymbolName = "CasualFlaredGoredShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "CasualFlaredGoredElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "CasualFlaredGoredMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "CasualFlaredGoredLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            ' Draped code 40 picks one symbol by garment style: the Off Shoulder style gets its
            ' own draped symbol, and every other style gets the generic draped sleeve.
            Case 40
                'Off Shoulder Draped (Box Top)
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        SymbolName = "OffShoulderDrapedL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DrapedSleeveL"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Codes 38 and 42 share the off-shoulder body below. Code 42 first adds a gathers
            ' symbol, which also depends on whether the style is Off Shoulder.
            Case 38, 42 'Off Shoulder
                If udtStyle.SleeveStyle = 42 Then	'Puffed OFF asymmetrical
                    Select Case udtStyleText.UStyle
                        Case "Off Shoulder"
                            SymbolName = "OffShoulderGathersL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FullOffShoulderL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' For the body, the Off Shoulder style uses the knit variants and other styles use
                ' the plain ones. Within each, SleeveSeam 6 chooses the flared set and iLength
                ' picks the length. For example, a non-Off-Shoulder style with seam 6 and iLength
                ' 3 places OffShoulderFlaredMedL.
                Select Case udtStyleText.UStyle
                    Case "Off Shoulder"
                        If udtStyle.SleeveSeam = 6 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredKnitShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredKnitElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredKnitMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredKnitLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderKnitShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderKnitElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderKnitMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderKnitLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    Case Else
                        If udtStyle.SleeveSeam = 6 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderFlaredShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderFlaredElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderFlaredMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderFlaredLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "OffShoulderShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "OffShoulderElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "OffShoulderLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                End Select
        End Select

		    ' The right sleeve is drawn only when the style is none of the three listed and the
		    ' sleeve is not detachable; VB's And evaluates all four tests. For example, a
		    ' detachable set-in sleeve skips this call even though a convertible symbol was placed
		    ' above.
		    If udtStyleText.UStyle <> "One Shoulder" And _
                udtStyleText.UStyle <> "Kaftan Asymmetrical" And _
                udtStyleText.UStyle <> "Peasant" And _
                Not udtStyle.SleeveDetachable Then

                GetSleeveRightBackDrawing()

            End If

        ' The cuff drawing is requested unconditionally and last, after every sleeve body and
        ' overlay. This includes styles whose right sleeve was skipped and SleeveStyle codes that
        ' matched no case.
        GetSleeveCuffBackDrawing()

    End Sub

End Module
