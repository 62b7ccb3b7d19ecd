' Chooses and places the neckline, collar, closure, opening and placket-extension drawing symbols
' for the current garment style. It reads the style codes in modStructures.udtStyle and
' udtStyleText and the garment type in modLIBGlobals.giGarmentType. GetNeckClosure turns those
' codes into four name fragments, and the drawing routines join the fragments with fixed prefixes
' or suffixes to form each name passed to modFunctionCalls.PlaceDrawingSymbolBP.
' GetNecklineDrawing is the entry point: it places raglan and neckline or collar drawings, then
' openings, then calls GetNecklineExtensionDrawing for placket extensions. The fragments, the
' length code and SymbolName are module fields shared by all routines, so each routine that alters
' a fragment first rebuilds them with GetNeckClosure.
Option Strict Off
Option Explicit On

Module modDrawingsNecklines
	''' <summary>
	''' Name of the symbol most recently chosen. Routines that assign it only in some branches leave
	''' the previous name in place for the others, and that previous name is then placed again.
	''' </summary>
	Private SymbolName As String
	''' <summary>
	''' Length code passed to GetDrawingLength. The branches below treat 1 as short, 2 as knee and 3
	''' as long; any other value falls to the default or short case, or places nothing.
	''' </summary>
	Private iLength As Integer = 0
	''' <summary>
	''' Passed as the point argument of every placement call. Nothing in this module assigns it, so
	''' every symbol gets the same point.
	''' </summary>
	Dim dpP0 As modStructures.Point2d
	''' <summary>
	''' Passed with iLength to GetDrawingLength; nothing in this module reads them afterwards.
	''' </summary>
	Dim sLength As String
	Dim sPantLeg As String
	''' <summary>
	''' Name fragments that GetNeckClosure fills through its ByRef parameters. Those parameters
	''' share the field names, so inside that routine the names refer to whatever arguments are
	''' passed, which here are always these fields.
	''' </summary>
	Dim sClosure As String
	Dim sNeck As String
	Dim sCollar As String
	Dim sOpenExt As String
	
	''' <summary>
	''' Maps style codes to four name fragments: closure, neck, collar and open extension. The
	''' selects run in order, and later ones may overwrite earlier results: the collar select can
	''' clear the closure, the collar-based extension select overrides the neckline-based one, and
	''' the last step appends a suffix to the collar.
	''' </summary>
	Friend Sub GetNeckClosure(ByRef sClosure As String, ByRef sNeck As String, ByRef sCollar As String, ByRef sOpenExt As String)

		Dim bTrue As Boolean
		bTrue = True ' for "Select" results on boolean cases
		' All four fragments are cleared first, so a code that matches no case below yields an
		' empty fragment instead of one left over from an earlier call.
		sClosure = String.Empty
		sNeck = String.Empty
		sCollar = String.Empty
		sOpenExt = String.Empty

		' Codes 0, 7 and 14 all map to Back. Code 16, and any code not listed, leaves the closure
		' empty.
		Select Case modStructures.udtStyle.UClosure
			Case 1 : sClosure = "Sng"
			Case 2 : sClosure = "Dbl"
			Case 3 : sClosure = "Zip"
			Case 14 : sClosure = "Back"
			Case 4 : sClosure = "Bp"
			Case 5 : sClosure = "Hid"
			Case 0, 7 : sClosure = "Back"
			Case 12 : sClosure = "Diagonal"
			Case 10 : sClosure = "Surplice"
			Case 16 : sClosure = String.Empty
		End Select

		' Necklines 10 and 11 give no neck fragment. Unlisted codes use the style's neckline text
		' as it stands.
		Select Case modStructures.udtStyle.FNeckline
			Case 12 : sNeck = "SurpliceNeck"
			Case 2 : sNeck = "JeweledVee"
			Case 3 : sNeck = "Crew"
			Case 5 : sNeck = "VNeck"
			Case 6 : sNeck = "CurvedVee"
			Case 8 : sNeck = "VeeBoat"
			Case 10, 11 : sNeck = String.Empty
			Case Else : sNeck = modStructures.udtStyleText.FNeckline
		End Select

		Select Case modStructures.udtStyle.CollarStyle
			Case 0, 23 : sCollar = String.Empty
			Case 1, 2
				Select Case modStructures.udtStyle.CollarStyleLine
					Case 1
						If modStructures.udtStyle.CollarBand Then sCollar = "DressShirt" Else sCollar = "Convertible"
					Case 2
						If modStructures.udtStyle.CollarBand Then sCollar = "DressShirt" Else sCollar = "WingTip"
					Case 3
						If modStructures.udtStyle.CollarBand Then sCollar = "ScallopedBand" Else sCollar = "Scalloped"
				End Select
			Case 26 : sCollar = "DressShirt"
			Case 7 : sCollar = "WingTip"
			Case 21 : sCollar = "StandFall"
			Case 8 : sCollar = "KnitBand"
			Case 29 : sCollar = "MockTurtleneck"
			' Tab collars, and Henley collars (28) below, clear the closure. GetCollarDrawing then
			' places the collar name alone, for example TabCollar instead of SngTabCollar.
			Case 10 : sCollar = "TabCollar" : sClosure = String.Empty
			Case 35 : sCollar = "CutOnBand"
			Case 31 : sCollar = "VeeNotched"
			Case 32 : sCollar = "VeeStar"
			Case 33 : sCollar = "VeeWing"
			Case 34 : sCollar = "VeeClover"
			Case 12 : sCollar = "FittedHood"
			Case 27 : sCollar = "SportHood"
			Case 22 : sCollar = "BoatNeck"
			Case 13 : sCollar = "VeeNeck"
			Case 15 : sCollar = "InsetSailor"
			Case 24 : sCollar = "VeeRibbing"
			' Henley names depend on the neckline. Necklines other than 1, 3, 4, 5 and 6 leave the
			' collar empty.
			Case 28
				Select Case modStructures.udtStyle.FNeckline
					Case 1, 3 : sCollar = "HenleyJewel"
					Case 4 : sCollar = "HenleyScoop"
					Case 5 : sCollar = "HenleyVee"
					Case 6 : sCollar = "HenleyCurvedVee"
				End Select
				sClosure = String.Empty
			Case 25 : sCollar = "Crossover"
			Case 11
				Select Case modStructures.udtStyle.FNeckline
					Case 4 : sCollar = "ScoopRibbing"
					Case Else : sCollar = "Ribbing"
				End Select
			Case 14 : sCollar = "Sailor"
			Case 17 : sCollar = "MockCowl"
			' Shawl collars: ShawlType 3 needs a NotchShape of 1 to 3, and any other ShawlType or
			' notch leaves the collar empty.
			Case 20
				Select Case modStructures.udtStyle.ShawlType
					Case 1 : sCollar = "Shawl"
					Case 2 : sCollar = "WingShawl"
					Case 3
						Select Case modStructures.udtStyle.NotchShape
							Case 1 : sCollar = "VNotchShawl"
							Case 2 : sCollar = "SquareNotchShawl"
							Case 3 : sCollar = "RoundNotchShawl"
						End Select
				End Select
			' Lapel collars: LapelStyle 2 is peaked, 3 is squared and anything else is plain.
			' LapelShape 2 and NotchShape 2 select the Clover variants; for example, style 2,
			' shape 2 and notch 2 give PeakedCloverClover.
			Case 18
				Select Case modStructures.udtStyle.LapelStyle
					Case 2
						Select Case modStructures.udtStyle.LapelShape
							Case 2
								Select Case modStructures.udtStyle.NotchShape
									Case 2 : sCollar = "PeakedCloverClover"
									Case Else : sCollar = "PeakedCloverStraight"
								End Select
							Case Else
								Select Case modStructures.udtStyle.NotchShape
									Case 2 : sCollar = "PeakedStraightClover"
									Case Else : sCollar = "LapelPeaked"
								End Select
						End Select
					Case 3
						Select Case modStructures.udtStyle.LapelShape
							Case 2 : sCollar = "LapelCloverSquared"
							Case Else : sCollar = "LapelStraightSquared"
						End Select
					Case Else
						Select Case modStructures.udtStyle.LapelShape
							Case 2
								Select Case modStructures.udtStyle.NotchShape
									Case 2 : sCollar = "LapelClover"
									Case Else : sCollar = "LapelCloverStraight"
								End Select
							Case Else
								Select Case modStructures.udtStyle.NotchShape
									Case 2 : sCollar = "LapelStraightClover"
									Case Else : sCollar = "Lapel"
								End Select
						End Select
				End Select
			Case 19
				Select Case modStructures.udtStyle.LapelStyle
					Case 2
						Select Case modStructures.udtStyle.LapelShape
							Case 2 : sCollar = "ReverePeakedClover"
							Case Else : sCollar = "ReverePeaked"
						End Select
					Case Else
						Select Case modStructures.udtStyle.LapelShape
							Case 2 : sCollar = "RevereClover"
							Case Else : sCollar = "Revere"
						End Select
				End Select
			' Unlisted collar styles fall back to the collar text from udtStyleText.
			Case Else : sCollar = modStructures.udtStyleText.CollarStyle
		End Select

		' The open extension is chosen first from the neckline. The collar select below runs
		' afterwards and overrides it for every collar style it lists except 17, so the neckline
		' value survives only for collar 17 and unlisted collars.
		Select Case modStructures.udtStyle.FNeckline
			Case 1, 3 : sOpenExt = "OpenJewel"
			Case 2 : sOpenExt = "OpenJeweledVee"
			Case 4 : sOpenExt = "OpenScoop"
			Case 5
				Select Case modStructures.udtStyle.CollarStyle
					Case 32 : sOpenExt = "OpenVeeStar"
					Case Else : sOpenExt = "OpenVNeck"
				End Select
			Case 6 : sOpenExt = "OpenCurvedVee"
			Case 7 : sOpenExt = "OpenBoat"
			Case 8 : sOpenExt = "OpenVeeBoat"
			Case 9 : sOpenExt = "OpenSquare"
			Case 15 : sOpenExt = "OpenShelley"
			' Neckline 10 sets an extension only with collar 18 or 19; other collars leave it
			' empty here.
			Case 10
				Select Case modStructures.udtStyle.CollarStyle
					Case 18 : sOpenExt = "OpenLapel"
					Case 19 : sOpenExt = "OpenRevere"
				End Select
			Case 11 : sOpenExt = "OpenShawl"
		End Select

		Select Case modStructures.udtStyle.CollarStyle
			Case 1, 2, 21
				' Matching against bTrue tests the Boolean band flag. Banded collars get
				' OpenDressShirt, and unbanded ones follow the neckline.
				Select Case modStructures.udtStyle.CollarBand
					Case bTrue : sOpenExt = "OpenDressShirt"
					Case Else
						Select Case modStructures.udtStyle.FNeckline
							Case 2 : sOpenExt = "OpenJeweledVee"
							Case 5, 6
								Select Case modStructures.udtStyle.CollarStyle
									Case 32 : sOpenExt = "OpenVeeStar"
									Case Else : sOpenExt = "OpenVNeck"
								End Select
							Case Else : sOpenExt = "OpenConvertible"
						End Select
				End Select
			Case 26 : sOpenExt = "OpenDressShirt"
			' Collar 17 has an empty case, which keeps the extension chosen from the neckline
			' above.
			Case 17
			Case 35 : sOpenExt = "OpenCutOnBand"
			Case 3, 4, 5, 6, 29
				Select Case modStructures.udtStyle.FNeckline
					Case 2 : sOpenExt = "OpenJeweledVee"
					Case 5, 6 : sOpenExt = "OpenMandarinVNeck"
					Case Else : sOpenExt = "OpenBand"
				End Select
			Case 7, 8
				Select Case modStructures.udtStyle.FNeckline
					Case 2 : sOpenExt = "OpenJeweledVee"
					Case Else : sOpenExt = "OpenWingTip"
				End Select
			Case 30 : sOpenExt = "OpenFlat"
			Case 12, 27 : sOpenExt = "OpenFittedHood"
			Case 11
				Select Case modStructures.udtStyle.FNeckline
					Case 4 : sOpenExt = "OpenRibbingScoop"
					Case 5, 6 : sOpenExt = "OpenVNeck"
					Case Else : sOpenExt = "OpenRibbing"
				End Select
			Case 13 : sOpenExt = "OpenVNeck"
			Case 14 : sOpenExt = "OpenSailor"
			' Inset sailor collars clear any extension derived from the neckline.
			Case 15 : sOpenExt = String.Empty
			Case 16 : sOpenExt = "OpenItalian"
			Case 22 : sOpenExt = "OpenBoatNeck"
		End Select

		' Collar names get a neckline suffix: JeweledVee for neckline 2 with any collar, so even
		' an empty collar becomes JeweledVee, and VNeck for necklines 5 and 6 with collars 1, 2,
		' 4, 6, 7, 11 or 21. Example: UClosure 1, FNeckline 5, CollarStyle 1, CollarStyleLine 1
		' and no band give Sng, VNeck, ConvertibleVNeck and OpenVNeck.
		Select Case modStructures.udtStyle.FNeckline
			Case 2 : sCollar &= "JeweledVee"
			Case 5, 6
				Select Case modStructures.udtStyle.CollarStyle
					Case 1, 2, 4, 6, 7, 11, 21 : sCollar &= "VNeck"
					Case 3
					Case 5
					Case 8
					Case 9
					Case 10
				End Select
		End Select

		' A front yoke removes the open extension as the final step, after every other rule.
		' Callers that place sOpenExt then pass an empty name.
		If modStructures.udtStyle.FYoke Then sOpenExt = String.Empty

	End Sub

	''' <summary>
	''' Entry point for the neck area. It refreshes the length code and the fragments, and places a
	''' raglan drawing when SleeveStyle is 12; the rest still runs after that. It then places either
	''' neckline-only drawings or the collar drawings, then lining openings, then placket extensions
	''' for garment types 2, 4 and 5.
	''' </summary>
	Friend Sub GetNecklineDrawing()

		' iLength must be refreshed before the length branches below read it. GetCollarDrawing
		' also reads it without refreshing it.
		modDrawingsBack.GetDrawingLength(iLength, sLength, sPantLeg)
		GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

		' determine raglan collar "CollarStyle" drawing first ----------------------------------------------------
		If modStructures.udtStyle.SleeveStyle = 12 Then GetRaglanDrawing()

		' -----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
		' begin to determine drawings from "NecklineLib.xls" for mens, womens with neckline and not raglan or no collar
		' -----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
		Select Case modStructures.udtStyle.CollarStyle

			' Styles 0 and 23 have no collar, so the drawings come from the closure and neckline
			' alone.
			Case 0, 23
				' determine drawings from "NecklineLib.xls" without collars ------------------------------------------------------------------------------------------------------------------------------

				Select Case modStructures.udtStyle.UClosure
					' Diagonal closures place the back jewel, the jewel-for-jewel opening and the
					' diagonal jewel, then a diagonal front chosen by garment type and length.
					Case 12
						' determine back and front openings from "NecklineLib.xls" -----------------------------------------------------------------------------------------------------------------------
						SymbolName = "BackJewel"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = "JewelForJewel"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = "DiagonalJewel"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

						Select Case modLIBGlobals.giGarmentType
							' Garment types 3 and 5 use ULength, with 0 for jumpsuit and 1 for
							' waist; other ULength values add nothing.
							Case 3, 5

								' determine jumpsuit and dress top from "NecklineLib.xls" ----------------------------------------------------------------------------------------------------------
								Select Case modStructures.udtStyle.ULength
									Case 0
										SymbolName = "DiagonalJumpsuit"
										modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
									Case 1
										SymbolName = "DiagonalWaist"
										modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
								End Select


							Case Else

								' determine drawings for various lengths and styles from "NecklineLib.xls" -------------------------------------------------------------------------------------------------
								Select Case modStructures.udtStyleText.UStyle
									Case "Peplum"
										SymbolName = "DiagonalWaist"
										modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

									Case Else
										' An iLength outside 1 to 3 adds no diagonal front.
										Select Case iLength
											Case 1
												Select Case modStructures.udtStyleText.UStyle
													Case "Crop Top", "Cropped", "Box"
														SymbolName = "DiagonalWaist"
														modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
													Case Else
														SymbolName = "DiagonalShort"
														modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
												End Select
											Case 2 ' knee
												SymbolName = "DiagonalKnee"
												modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
											Case 3 ' long
												SymbolName = "DiagonalLong"
												modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
										End Select
								End Select
						End Select
						' end of dress tops, jumpsuits section from "NecklineLib.xls" -------------------------------------------------------------------------------------------------

					Case 10
						' determine surplice with, without jumpsuit (F & B) drawings from "NecklineLib.xls" ---------------------------------------------------------------------------------
						Select Case modLIBGlobals.giGarmentType
							Case 5 : SymbolName = "SurpliceJumpsuit"
							Case Else : SymbolName = "SurpliceNeck"
						End Select
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

					Case 16
						' determine no closure with, without jumpsuit (F & B) drawings from "NecklineLib.xls" ---------------------------------------------------------------------------------

						Select Case modLIBGlobals.giGarmentType
							Case 5 : SymbolName = "BandNeckForJumpsuit"
							Case Else : SymbolName = "BandNeck"
						End Select
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

					' Other closures join the closure and neck fragments; for example, UClosure 2
					' with FNeckline 3 gives DblCrew. A closure left empty gives the bare neck
					' name.
					Case Else
						' front and back closure openings ----------------------------------------------------------------------------------------------------------------------------------------
						' note: dpTP0 are the coordinates from the Screen floorspace modelspace matrix to the modelspace drawing

						' dress top "JewelSng, Zip..." drawing at "NecklineLib.xls" ------------------------------------------------------------------------------------------------------------------

						SymbolName = sClosure & sNeck
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

						' bib tops do not have a neck opening drawing
						If modStructures.udtStyleText.UStyle <> "Bib Top" Then

							' no jewel neck opening if neckline is V or jeweled neck
							Select Case modStructures.udtStyle.FNeckline
								' Necklines 1, 2 and 17 add the jewel-for-jewel opening only with
								' back neckline 1. Necklines 4, 5, 6 and 9 add JewelFor plus the
								' neck fragment, for example JewelForVNeck.
								Case 1, 2, 17
									Select Case modStructures.udtStyle.BNeckline
										Case 1
											SymbolName = "JewelForJewel"
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
									End Select

								Case 4, 5, 6, 9
									Select Case modStructures.udtStyle.BNeckline
										Case 1
											SymbolName = "JewelFor" & sNeck
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
									End Select

								Case 3 ' no extensions
								Case 7 ' no extensions
								Case 8 ' no extensions
							End Select
						End If


						' special conditions for "NecklineLib.xls" closure -----------------------------------------------------------------------------------------------------------------------
						' box-pleated dress tops and jumpsuits don't have placket extensions at their closures

						If modStructures.udtStyle.CFBoxPleat Then

							' dress tops albeit with boxpleats do have front closure placket extensions
							Select Case modStructures.udtStyleText.UStyle
								' Yoked styles only clear SymbolName and place nothing.
								Case "Yoked" : SymbolName = String.Empty
								Case "Crop Top", "Cropped", "Box"
									SymbolName = "JewelBoxPleatWaist"
									modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

								Case Else
									' Other styles pick the box-pleat front by iLength.
									' Jeweled-vee necklines then also get the pleat drawing for
									' jeweled necks.
									Select Case iLength
										Case 3
											SymbolName = "JewelBoxPleatLong"
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
										Case 2
											SymbolName = "JewelBoxPleatKnee"
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
										Case 1
											SymbolName = "JewelBoxPleatShort"
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
									End Select

									Select Case modStructures.udtStyle.FNeckline
										Case 2
											SymbolName = "CfPleatForJeweled"
											modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
									End Select
							End Select
						End If
				End Select
			Case Else
				' Every collar style other than 0 and 23 is handled by GetCollarDrawing, which
				' rebuilds the fragments and changes sClosure.
				GetCollarDrawing()
		End Select


		' determine 'lining' openings drawings from "NecklineLib.xls" ---------------------------------------------------------------------------------------------------------------------
		' openings differ for back closures, hidden closures, jackets versus pants
		' other closures also have openings but do not receive placket extensions

		If modLIBGlobals.giGarmentType = 5 Then
			' Type 5 places the open extension only for closure codes 0 and 7, which
			' GetNeckClosure maps to Back.
			Select Case modStructures.udtStyle.UClosure
				Case 0, 7
					SymbolName = sOpenExt
					modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
			End Select
		Else
			' Other types place it for closure 14, front-darts code 4 or a box pleat. The name may
			' be empty when no rule set an extension or a yoke cleared it.
			If modStructures.udtStyle.UClosure = 14 Or modStructures.udtStyle.FDarts = 4 Or modStructures.udtStyle.CFBoxPleat Then
				SymbolName = sOpenExt
				modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
			End If
		End If

		' determine placket extension drawings from NecklineLib.xls -----------------------------------------------------------------------------------------------------------------------

		' pants do have fly closures
		Select Case modLIBGlobals.giGarmentType
			' Type 5 can place PantCrotch twice: once for closures 0, 7 and 16, and again for
			' neckline 14 with ULength 1.
			Case 5
				Select Case modStructures.udtStyle.UClosure
					Case 0, 7, 16
						SymbolName = "PantCrotch"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
				End Select
				If modStructures.udtStyle.FNeckline = 14 Then
					Select Case modStructures.udtStyle.ULength
						Case 1
							SymbolName = "PantCrotch"
							modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
					End Select
				End If

				' jackets do not have closure openings without lapels coat drawings from "NecklineLib.xls"
				If modStructures.udtStyle.HemShape <> 4 Then GetNecklineExtensionDrawing()

			' Types 2 and 4: peplums always get extensions, and otherwise only diagonal closure 12
			' skips them. Garment types other than 2, 4 and 5 get no extensions.
			Case 2, 4

				' dress tops, etc. peplums do not have placket extensions, others do have placket extensions
				Select Case modStructures.udtStyleText.UStyle
					Case "Peplum" : GetNecklineExtensionDrawing()
					Case Else
						Select Case modStructures.udtStyle.UClosure
							Case 12

							Case Else : GetNecklineExtensionDrawing()
						End Select
				End Select
		End Select

	End Sub

	''' <summary>
	''' Places the collar drawing, a box-pleat front opening and, for diagonal closures, a diagonal
	''' placket drawing. It rebuilds the fragments first because it appends to and overwrites
	''' sClosure, and those changes stay in the module field. It uses iLength as last set by the
	''' caller.
	''' </summary>
	Friend Sub GetCollarDrawing()

		' IF INTERFACING THEN COLLAR OPENINGS WILL OFFSET COLLAR BY THE INTERFACING WIDTH FROM GRADE RULLING
		GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

		' looking upward, the constructionist can see garment and material closure drawings that have been placed on the garment at the neck area prior to the Select
		' the closures from those drawings determine the collar drawing necessary for construction
		Select Case modStructures.udtStyle.FNeckline
			' Jeweled-vee necklines place the collar alone, since its name already ends in
			' JeweledVee, and then the closure with ForJeweled, for example SngForJeweled. The
			' suffix stays in sClosure for the rest of this routine.
			Case 2
				SymbolName = sCollar
				modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
				sClosure &= "ForJeweled"
				SymbolName = sClosure
				modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

			' Other necklines join closure and collar, for example SngConvertible. Closures
			' cleared by tab or Henley collars give the collar name alone.
			Case Else
				' place collar drawing
				SymbolName = sClosure & sCollar
				modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
		End Select

		' determine collars front openings from "NecklineLib.xls" ----------------------------------------------------------------------------------------------------------------------------------------
		If modStructures.udtStyle.CFBoxPleat Then
			Select Case modStructures.udtStyle.FNeckline
				Case 2
					SymbolName = "CfPleatForJeweled" ' only jeweled necks have their box pleats stitched with only 5/8 inch on each side of the box pleat
				Case Else
					' Other necklines build the name from FOpen and the neckline text passed
					' through RemoveSpaces.
					SymbolName = "FOpen" & RemoveSpaces(modStructures.udtStyleText.FNeckline)
			End Select
			modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
		End If

		' determine collar placket extensions for garment front closures -----------------------------------------------------------------------------------------------------------------
		Select Case modStructures.udtStyle.UClosure
			Case 12

				Select Case modLIBGlobals.giGarmentType
					' For types 3 and 5, only ULength 0 and 1 change the name. Any other length
					' keeps "Diagonal" from GetNeckClosure.
					Case 3, 5
						Select Case modStructures.udtStyle.ULength
							Case 0
								sClosure = "DiagonalJumpsuit"
							Case 1
								sClosure = "DiagonalWaist"
						End Select
					' Other garment types pick by iLength, as GetNecklineDrawing does. Outside 1
					' to 3, sClosure keeps Diagonal, or DiagonalForJeweled when neckline 2 added
					' the suffix above.
					Case Else
						Select Case iLength
							Case 1
								Select Case modStructures.udtStyleText.UStyle
									Case "Crop Top", "Cropped", "Box"
										sClosure = "DiagonalWaist"
									Case Else
										sClosure = "DiagonalShort"
								End Select

							Case 2
								sClosure = "DiagonalKnee"
							Case 3
								sClosure = "DiagonalLong"
						End Select
				End Select

				' close neck openings must often be eased
				SymbolName = sClosure
				modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
		End Select
	End Sub

	''' <summary>
	''' Places placket-extension drawings named from the closure fragment plus a length suffix. It
	''' refreshes iLength and the fragments itself, so earlier changes such as ForJeweled or the
	''' Diagonal names do not carry in. It then renames a few closures: 16 becomes Hid, 14 becomes
	''' Open, and 3 becomes JacketZip for garment type 4 or Zip otherwise.
	''' </summary>
	Friend Sub GetNecklineExtensionDrawing()

		' determine drawings from "NecklineLib.xls" relative to garment length, width ------------------------------------------------------------------------------------------------------
		modDrawingsBack.GetDrawingLength(iLength, sLength, sPantLeg)
		GetNeckClosure(sClosure, sNeck, sCollar, sOpenExt)

		' determine various closure drawings ------------------------------------------------------------------------------------------------------------------------------------------------------
		Select Case modStructures.udtStyle.UClosure
			Case 16 : sClosure = "Hid"
			Case 14 : sClosure = "Open"
			Case 3
				Select Case modLIBGlobals.giGarmentType
					Case 4 : sClosure = "JacketZip"
					Case Else : sClosure = "Zip"
				End Select
		End Select

		' determine front openings for coats --------------------------------------------------------------------------------------------------------------------------------------------------------
		Select Case modStructures.udtStyleText.UStyle
			' Tail coats place no closure extension.
			Case "Tail Coat"
				' THE HEIGHT OF THE CLOSURE ABOVE THE FRONT OPENING AND THE HEIGHT OF COATS W/CLOSURES VARY TOGETHER 8/10/2007

			Case "Peplum"
				Select Case modStructures.udtStyleText.PeplumStyle
					Case "Split", "Handkerchief", "Waistband"

					' Peplum styles other than the three listed place every length up to their
					' own; for example, iLength 3 gives SngLong, SngShort and SngKnee. Any code
					' other than 2 or 3 places only Short.
					Case Else
						' coat drawings from "NecklineLib.xls" ----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
						Select Case iLength
							Case 3
								SymbolName = sClosure & "Long"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = sClosure & "Short"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = sClosure & "Knee"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
							Case 2
								SymbolName = sClosure & "Knee"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
								SymbolName = sClosure & "Short"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
							Case Else
								SymbolName = sClosure & "Short"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						End Select
				End Select

			Case Else
				' liners, insulation coat drawings from "NecklineLib.xls" difs by length ---------------------------------------------------------------------------------------------------------
				Select Case iLength
					Case 3
						SymbolName = sClosure & "Long"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = sClosure & "Knee"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = sClosure & "Short"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
					Case 2
						SymbolName = sClosure & "Knee"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
						SymbolName = sClosure & "Short"
						modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
					Case Else
						Select Case modLIBGlobals.giGarmentType
							Case 5
								SymbolName = sClosure & "Jumpsuit"
								modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
							Case Else
								Select Case modStructures.udtStyleText.UStyle
									Case "Classic Vest", "Jeans", "Formal Vest"
										' no back closure drawings either for vests are available ' 20050915
									Case Else
										Select Case modStructures.udtStyle.HemShape
											Case 4 ' no extensions
											Case Else
												' Closure codes 0 and 7 keep Back and are skipped;
												' 14 became Open above, so it is placed. Example:
												' UClosure 2 places DblShort.
												SymbolName = sClosure & "Short"
												If sClosure <> "Back" Then modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
										End Select
								End Select
						End Select
				End Select
		End Select

		' determine front neck extensions ----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
		' the example currently is "1UWCJSngLong(OpenShort)" 20051003

		If modStructures.udtStyle.FDarts = 4 Then
			' Front-darts code 4 adds an open-front drawing for the same length bucket.
			Select Case iLength
				Case 3 : SymbolName = "OpenLong"
				Case 2 : SymbolName = "OpenKnee"
				Case Else : SymbolName = "OpenShort"
			End Select
			modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
		End If

	End Sub

	''' <summary>
	''' Places one raglan neck drawing chosen directly from the style codes, not from the fragments.
	''' Without a collar the neckline decides, defaulting to RaglanJewelNeck; with a collar the
	''' collar style decides, and some styles are refined by neckline or lapel codes. Example:
	''' collar 6 with neckline 5 gives RaglanNehruVNeck.
	''' </summary>
	Friend Sub GetRaglanDrawing()

		' for necklines, collars, coats --------------------------------------------------------------------------------------------------------------------------------------------------------------
		If modStructures.udtStyle.CollarStyle = 0 Or modStructures.udtStyle.CollarStyle = 23 Then
			Select Case modStructures.udtStyle.FNeckline
				Case 5 : SymbolName = "RaglanVNeck"
				Case 4 : SymbolName = "RaglanScoopNeck"
				Case 6 : SymbolName = "RaglanCurvedVeeNeck"
				Case 9 : SymbolName = "RaglanSquareNeck"
				Case 10 : SymbolName = "RaglanLapelNeck"
				Case 3 : SymbolName = "RaglanCrewNeck"
				Case Else : SymbolName = "RaglanJewelNeck"
			End Select
			modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

		Else
			Select Case modStructures.udtStyle.CollarStyle
				Case 3, 4, 5, 29
					' determine raglan mandarins, etc. from "NecklineLib.xls" ---------------------------------------------------------------------------------------------------------------------------------
					Select Case modStructures.udtStyle.FNeckline
						Case 2 : SymbolName = "RaglanMandarinJeweledVee"
						Case 5, 6 : SymbolName = "RaglanMandarinVNeck"
						Case Else : SymbolName = "RaglanMandarin"
					End Select

					' determine drawings by collar type --------------------------------------------------------------------------------------------------------------------------------------------------------
				Case 6
					Select Case modStructures.udtStyle.FNeckline
						Case 2 : SymbolName = "RaglanMandarinJeweledVee"
						Case 5, 6 : SymbolName = "RaglanNehruVNeck"
						Case Else : SymbolName = "RaglanMandarin"
					End Select

					' determine drawings by collar type --------------------------------------------------------------------------------------------------------------------------------------------------------
				Case 1, 2, 7, 8, 26, 35
					'If main Raglan neckline required then overlaps of $.25 each side of placket and 
					'piecing are required 20050906
					Select Case modStructures.udtStyle.FNeckline
						Case 5, 6 : SymbolName = "RaglanConvertibleVNeck"
						Case Else : SymbolName = "RaglanConvertible"
					End Select
				Case 25 : SymbolName = "RaglanCrossover"
				Case 31 : SymbolName = "RaglanVeeNotched"
				Case 32 : SymbolName = "RaglanVeeStar"
				Case 34 : SymbolName = "RaglanVeeClover"
				Case 33 : SymbolName = "RaglanVeeWing"
				Case 30 : SymbolName = "RaglanFlat"
				Case 10 : SymbolName = "RaglanTabCollar"
				Case 17 : SymbolName = "RaglanMockCowl"
				Case 28
					Select Case modStructures.udtStyle.FNeckline
						' Only necklines 1, 3, 4, 5 and 6 set a name here, so any other neckline
						' leaves SymbolName from the previous placement.
						Case 1, 3 : SymbolName = "RaglanJewelHenley"
						Case 4 : SymbolName = "RaglanScoopHenley"
						Case 5, 6 : SymbolName = "RaglanVeeHenley"
					End Select

				Case 13 : SymbolName = "RaglanVNeckCollar"
				Case 16 : SymbolName = "RaglanItalian"
				Case 11
					Select Case modStructures.udtStyle.FNeckline
						Case 4 : SymbolName = "RaglanRibbingScoop"
						Case 5, 6 : SymbolName = "RaglanVNeckCollar"
						Case Else : SymbolName = "RaglanCrewNeck"
					End Select

				Case 14 : SymbolName = "RaglanSailor"
				Case 15 : SymbolName = "RaglanInsetSailor"
				Case 21
					Select Case modStructures.udtStyle.FNeckline
						Case 2 : SymbolName = "RaglanShirtJeweledVee"
						Case 5, 6 : SymbolName = "RaglanStandFallVNeck"
						Case Else : SymbolName = "RaglanStandFall"
					End Select

				' LapelStyle values other than 1 to 3 set no name, so the previous SymbolName is
				' placed again.
				Case 18
					Select Case modStructures.udtStyle.LapelStyle
						Case 1
							Select Case modStructures.udtStyle.NotchShape
								Case 2 : SymbolName = "RaglanNotchClover"
								Case Else : SymbolName = "RaglanLapelNeck"
							End Select
						Case 2
							Select Case modStructures.udtStyle.LapelShape
								Case 2 : SymbolName = "RaglanLapelPeakedClover"
								Case Else : SymbolName = "RaglanLapelPeaked"
							End Select
						Case 3 : SymbolName = "RaglanLapelSquared"
					End Select

				' Unlisted collar styles use the jewel neck drawing, the same default as the
				' collarless case.
				Case Else : SymbolName = "RaglanJewelNeck"
			End Select
			modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
		End If

	End Sub
End Module
