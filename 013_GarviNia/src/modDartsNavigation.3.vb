' Sets which front dart option buttons on the bodice form are enabled for the selected bodice
' style, and calls ResetFrontDartOption when the stored front dart choice is no longer allowed. A
' blanket torso dart pass runs first, then one branch per style. Each branch either enables every
' front dart and disables a blacklist, or disables every front dart and re-enables a whitelist.
' The allowed set is then checked against udtStyle.FDarts. UFDartBtns is indexed by the same code
' that FDarts holds, so button 8 and dart code 8 are one option. Garment types 3 and 5 get a last
' bodice-length pass after the style branch.
Option Strict Off
Option Explicit On

Imports CADEngine
Imports CADEngine_NET
Imports System.String

Partial Module modDartsNavigation
	
	'*******************************************************************************
	'Name: modDartsNavigation
	'
	'Description: This module is primarily for the purpose of putting control
	'             over the UI elements together in a controlled manner, sort of
	'             spreadsheet style, to make the user interface more user friendly
	
	'*** REMEMBER - ANYTHING THAT HANDLES COMPONENTS IS LOCKED BY COMGARM. ***
	'***            SO DO NOT UNLOCK ANYTHING IN HERE.                     ***
	
	Friend Sub EnableFrontDartsByStyle()
		
		' Any exception from a branch or from the closing garment-type pass goes to GeneralError
		' with this method's name. Buttons already changed before the failure keep their new
		' state.
		Try
			
			'This sub will go through and disable front darts that shouldn't be
			'enabled according to the diagram required by the program.
			
			'Blanket enable all the dart options
			EnableFrontTorsoDartsByStyle()
			
			' Only the Strapped branch uses this, setting it False to switch a list of buttons
			' off.
			Dim bEnable As Boolean
			
			' Styles are matched on their display text, not a numeric code. A style missing from
			' every Case gets only the torso dart pass, and the front dart buttons keep whatever
			' state they had.
			Select Case udtStyleText.UStyle
				Case "Classic", "Princess" '                MAIN BODICE
					' Every front dart stays available here, so the current FDarts choice is never
					' reset.
					EnableFrontDarts(True)
					
				Case "Gathered Side" '                     MAIN BODICE
					' Whitelist pattern: everything is off, then only the listed codes come back.
					' A straight silhouette (2) allows codes 0 and 8 only.
					EnableFrontDarts(False)
					Select Case udtStyle.Silhouette
						Case 2 'Straight
							UFDartBtns(0).Enabled = True
							UFDartBtns(8).Enabled = True
							' A Case with an empty body marks the allowed codes; any other code
							' resets. For example, FDarts 5 on a straight silhouette falls to Case
							' Else and is reset.
							Select Case udtStyle.FDarts
								Case 0, 8
									'do nothing
								Case Else
									ResetFrontDartOption()
							End Select
						Case Else 'Pegged
							UFDartBtns(0).Enabled = True
							UFDartBtns(1).Enabled = True
							UFDartBtns(2).Enabled = True
							''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
							'''''Dart Needed for Impossible Shaping in grading'''''
							''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
							UFDartBtns(4).Enabled = True
							''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
							UFDartBtns(5).Enabled = True
							UFDartBtns(8).Enabled = True
							UFDartBtns(9).Enabled = True
							' This list mirrors exactly the seven buttons just enabled for the
							' pegged silhouette.
							Select Case udtStyle.FDarts
								Case 0, 1, 2, 4, 5, 8, 9
									'do nothing
								Case Else
									ResetFrontDartOption()
							End Select
					End Select
				Case "Wrap Dress" '                        MAIN BODICE
					EnableFrontDarts(False)
					UFDartBtns(0).Enabled = True
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(4).Enabled = True
					UFDartBtns(5).Enabled = True
					UFDartBtns(9).Enabled = True
					Select Case udtStyle.FDarts
						Case 0, 1, 2, 4, 5, 9
							'do nothing
						Case Else
							ResetFrontDartOption()
					End Select
				Case "Asian" '                             MAIN BODICE
					EnableFrontDarts(False)
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					' Both inequalities must hold to reset, so only codes 1 and 2 survive. FDarts
					' 0, for instance, is reset.
					If (udtStyle.FDarts <> 1) And (udtStyle.FDarts <> 2) Then
						ResetFrontDartOption()
					End If
				Case "Crop Top", "Cropped" '               MAIN BODICE
					' Blacklist pattern: all codes are enabled, the listed ones are switched off,
					' and a reset happens only if the current code is one of them.
					EnableFrontDarts(True)
					UFDartBtns(2).Enabled = False
					UFDartBtns(16).Enabled = False
					UFDartBtns(3).Enabled = False
					UFDartBtns(13).Enabled = False
					UFDartBtns(10).Enabled = False
					
					Select Case udtStyle.FDarts
						Case 2, 3, 10, 13, 16
							ResetFrontDartOption()
					End Select
				Case "Scarf Wrap" '                        MAIN BODICE
					EnableFrontDarts(True)
					UFDartBtns(7).Enabled = False
					If udtStyle.FDarts = 7 Then
						ResetFrontDartOption()
					End If
				Case "Casual", "Casual Shirt", "Straight Arm", "Curved Yokes", "X Yoke", "Diamond Insets" '     MAIN BODICE
					
					EnableFrontDarts(False)
					' These styles allow no front dart, so the reset is unconditional.
					ResetFrontDartOption()
				Case "Tee Shirt" '                         MAIN BODICE
					EnableFrontDarts(True)
					UFDartBtns(4).Enabled = False
					UFDartBtns(5).Enabled = False
					UFDartBtns(6).Enabled = False
					UFDartBtns(7).Enabled = False
					UFDartBtns(9).Enabled = False
					UFDartBtns(13).Enabled = False
					UFDartBtns(10).Enabled = False
					Select Case udtStyle.FDarts
						Case 4, 5, 6, 7, 9, 10, 13
							ResetFrontDartOption()
					End Select
					
				Case "Sleeveless" '                        MAIN BODICE
					EnableFrontDarts(True)
					
					' The test reads the FDarts value, not the button state, so checking before
					' disabling button 10 gives the same result.
					If udtStyle.FDarts = 10 Then
						ResetFrontDartOption()
					End If
					UFDartBtns(10).Enabled = False
				Case "Tank", "Trench Coat", "Kimono Robe" '       MAIN BODICE
					EnableFrontDarts(False)
					ResetFrontDartOption()
					
				Case "Inset Yoke" '                        MAIN BODICE
					EnableFrontDarts(False)
					ResetFrontDartOption()
					
				Case "Side Placket" '                      MAIN BODICE
					EnableFrontDarts(False)
					UFDartBtns(0).Enabled = True
					UFDartBtns(4).Enabled = True
					UFDartBtns(7).Enabled = True
					UFDartBtns(6).Enabled = True
					UFDartBtns(5).Enabled = True
					Select Case udtStyle.FDarts
						' "0, 4 To 7" keeps codes 0, 4, 5, 6 and 7, matching the five buttons
						' enabled above.
						Case 0, 4 To 7
						Case Else
							ResetFrontDartOption()
					End Select
					
				Case "Pleated" '                           MAIN BODICE
					' All front darts are disabled, but the stored FDarts value is left as it was.
					EnableFrontDarts(False)
				Case "Warm Up", "Oversized Shirt", "Caftan", "Bolero Vest", "Tie Front", "Waistband", "Bib Top", "Box", "Cape", "Peasant", "Oversized", "Panel", "Jeans", "Bolero", "Shrug", "Overalls", "Coveralls", "Belted", "Hoodie", "Asymmetrical", "Hooded Wrap", "Capelet", "Swing Cape", "Motorcycle", "Layered Cape", "Crossover Wrap", "Poncho", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Evening Cloak", "Chemise", "Bustier", "Bias Cut Slip", "Empire Sundress", "Camisole", "Empire Peasant", "Slant Seam", "Blazer"
					EnableFrontDarts(False)
					ResetFrontDartOption()
				Case "Strapless" '                         MAIN BODICE
					EnableFrontDarts(False)
					ResetFrontDartOption()
					
				Case "Victorian" '                         MAIN BODICE
					EnableFrontDarts(False)
					ResetFrontDartOption()
					' Victorian also locks the shoulder dart position combo.
					cmbShoulderDartPos.Enabled = False
					
				Case "Yoked"
					' Without a front yoke every front dart is open, and the front torso darts
					' follow NumFTorsoDarts. With a yoke, YokeSeam decides what comes back.
					If udtStyle.FYoke = False Then
						EnableFrontDarts(True)
						
						EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
					Else
						EnableFrontDarts(False)
						
						Select Case udtStyle.YokeSeam
							Case 2, 4, 5 'Update the front torso darts for the Front Yoke style
								EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
							Case 1
								' For seam 1 the reset always runs after buttons 0, 1 and 8 are
								' enabled, whatever FDarts held.
								EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
								UFDartBtns(0).Enabled = True
								UFDartBtns(1).Enabled = True
								UFDartBtns(8).Enabled = True
								ResetFrontDartOption()
							Case 3
								' Seam 3 turns the front torso darts off with a count of 0.
								' Unlisted seams leave them as the opening torso pass set them.
								EnableFrontTorsoDarts(False, 0)
							Case Else
						End Select
					End If
				Case "Classic Vest", "Pinafore Vest"
					EnableFrontDarts(False)
				Case "Dress Shirt"
					EnableFrontDarts(False)
					UFDartBtns(0).Enabled = True
					UFDartBtns(8).Enabled = True
					UFDartBtns(9).Enabled = True
					Select Case udtStyle.FDarts
						' "8 To 9" together with 0 matches the three buttons enabled above.
						Case 0, 8 To 9
						Case Else
							ResetFrontDartOption()
					End Select
				Case "Weskit"
					EnableFrontDarts(True)
					UFDartBtns(16).Enabled = False
					UFDartBtns(3).Enabled = False
					UFDartBtns(13).Enabled = False
					UFDartBtns(10).Enabled = False
					UFDartBtns(11).Enabled = False
					Select Case udtStyle.FDarts
						' Cases 12, 14 and 15 have empty bodies, so those codes are kept just as
						' any other unlisted code would be.
						Case 3, 10 To 11, 13, 16
							ResetFrontDartOption()
						Case 12
						Case 14
						Case 15
					End Select
				Case "Swing", "Tent"
					EnableFrontDarts(False)
					ResetFrontDartOption()
					' Swing and Tent lock both the shoulder dart position and the dart override
					' combos.
					cmbShoulderDartPos.Enabled = False
					cmbDartOverride.Enabled = False
					
				Case "Yoked Swing"
					EnableFrontDarts(False)
					
					' Codes 4 through 7 are the only ones allowed here.
					UFDartBtns(4).Enabled = True
					UFDartBtns(5).Enabled = True
					UFDartBtns(6).Enabled = True
					UFDartBtns(7).Enabled = True
					Select Case udtStyle.FDarts
						Case 4 To 7
						Case Else
							ResetFrontDartOption()
					End Select
					cmbShoulderDartPos.Enabled = False
					cmbDartOverride.Enabled = False
					
				Case "Sundress"
					EnableFrontDarts(False)
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(11).Enabled = True
					UFDartBtns(3).Enabled = True
					Select Case udtStyle.FDarts
						Case 1, 2, 3, 11
						Case Else
							ResetFrontDartOption()
					End Select
					
				Case "Halter"
					EnableFrontDarts(False)
					UFDartBtns(9).Enabled = True
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(3).Enabled = True
					UFDartBtns(11).Enabled = True
					Select Case udtStyle.FDarts
						Case 1, 2, 3, 9, 11, 16
						Case Else
							ResetFrontDartOption()
					End Select
				Case "Dolman", "Kimono"
					EnableFrontDarts(False)
					UFDartBtns(0).Enabled = True
					UFDartBtns(8).Enabled = True
					Select Case udtStyle.FDarts
						Case 0, 8
						Case Else
							ResetFrontDartOption()
					End Select
					cmbDartOverride.Enabled = False
				Case "Raglan"
					EnableFrontDarts(False)
					
					UFDartBtns(0).Enabled = True
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(3).Enabled = True
					' Button 3 is dropped for garment type 5 every time, and for type 3 only when
					' ULength is 4.
					Select Case giGarmentType
						Case 5
							UFDartBtns(3).Enabled = False
						Case 3
							If udtStyle.ULength = 4 Then UFDartBtns(3).Enabled = False
					End Select
					
					Select Case udtStyle.FDarts
						Case 0 To 2
						Case 3
							' Code 3 is kept only if button 3 survived the garment-type check. For
							' example, type 3 with ULength 4 and FDarts 3 is reset, while ULength
							' 2 keeps it.
							If Not UFDartBtns(3).Enabled Then ResetFrontDartOption()
						Case Else
							ResetFrontDartOption()
					End Select
					' Raglan turns the override combo back on, where Dolman and Kimono turn it
					' off.
					cmbDartOverride.Enabled = True
					
				Case "Tie Top", "Jumper"
					EnableFrontDarts(False)
					ResetFrontDartOption()
					cmbShoulderDartPos.Enabled = False
					cmbDartOverride.Enabled = False
					
				Case "Strapped"
					EnableFrontDarts(True)
					' Strapped starts from all codes enabled and then switches off this list,
					' leaving codes 1, 2, 3, 9 and 11 among those still on.
					bEnable = False
					
					UFDartBtns(0).Enabled = bEnable
					UFDartBtns(16).Enabled = bEnable
					UFDartBtns(4).Enabled = bEnable
					UFDartBtns(6).Enabled = bEnable
					UFDartBtns(7).Enabled = bEnable
					UFDartBtns(8).Enabled = bEnable
					UFDartBtns(12).Enabled = bEnable
					UFDartBtns(13).Enabled = bEnable
					UFDartBtns(10).Enabled = bEnable
					UFDartBtns(14).Enabled = bEnable
					UFDartBtns(15).Enabled = bEnable
					UFDartBtns(18).Enabled = bEnable
					
					' While gbLoadStyle is True the reset is skipped, so a loaded style keeps its
					' stored front dart code.
					If gbLoadStyle = False Then
						Select Case udtStyle.FDarts
							Case 1 To 3, 9, 11
							Case Else
								ResetFrontDartOption()
						End Select
					End If
					cmbShoulderDartPos.Enabled = False
				Case "Off Shoulder"
					'No Front darts are allowed, but because you can have tabs, tucks, gathers and pleats
					EnableFrontDarts(False)
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(9).Enabled = True
					' The allowed codes match the three buttons re-enabled above.
					Select Case udtStyle.FDarts
						Case 1, 2, 9
						Case Else
							ResetFrontDartOption()
					End Select
					cmbShoulderDartPos.Enabled = False
				Case "One Shoulder"
					'No Front darts are allowed, but because you can have tabs, tucks, gathers and pleats
					EnableFrontDarts(False)
					UFDartBtns(1).Enabled = True
					UFDartBtns(2).Enabled = True
					UFDartBtns(4).Enabled = True
					UFDartBtns(5).Enabled = True
					' The allowed codes match the four buttons re-enabled above.
					Select Case udtStyle.FDarts
						Case 1, 2, 4, 5
						Case Else
							ResetFrontDartOption()
					End Select
					cmbShoulderDartPos.Enabled = False
				Case "Criss Cross" '                   MAIN BODICE
					EnableFrontDarts(False)
					UFDartBtns(0).Enabled = True
					UFDartBtns(1).Enabled = True
					
					' Same double-inequality test as Asian, here keeping only codes 0 and 1.
					If (udtStyle.FDarts <> 0) And (udtStyle.FDarts <> 1) Then ResetFrontDartOption()
					
				Case "Twist" 'added 'tips for 1 dart'
					EnableFrontDarts(False)
					ResetFrontDartOption()
					' The vertical dart point combo is enabled after the reset, so it stays
					' available even though every front dart is off.
					cmbDartPtVert.Enabled = True
					
					'added to prevent seg fault when mock wrap chosen for
					'a front torso dart style
				Case "Mock Wrap"
					EnableFrontDarts(False)
					' Instead of calling ResetFrontDartOption, the code and its display text are
					' set directly to 0 and "No Darts". Button 0 is then checked through the
					' shared index.
					udtStyle.FDarts = 0
					udtStyleText.FDarts = "No Darts"
					UFDartBtns(CInt(udtStyle.FDarts)).Checked = True 'only 1 btn on when disabled
					
				Case "Peplum"
					EnableFrontDarts(True)
					UFDartBtns(3).Enabled = False
					' Only codes 3 and 10 are removed, and a reset happens only if one of them was
					' selected.
					UFDartBtns(10).Enabled = False
					
					Select Case udtStyle.FDarts
						Case 3, 10
							ResetFrontDartOption()
					End Select
			End Select
			
			' This runs after every style branch, and only for garment types 3 and 5. Other
			' garment types get no further pass.
			Select Case giGarmentType
				Case 3
					EnableDressDartsByBodiceLength()
				Case 5
					EnableJumpsuitDartsByBodiceLength()
			End Select
			
		Catch ex As Exception
			' *** ER - Error Reporting ***
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
		
	End Sub
	
End Module
