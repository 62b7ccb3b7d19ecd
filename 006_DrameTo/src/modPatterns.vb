Module modPatterns
	' Previously 'GeneralSlopers' which drew "ALL" patterns
	' REM code has been moved into individual drafting modules

	Friend Sub DrawWomenSlopers()

		giFBodySide = 0  'Should the front sloper be placed on the left or right?
		giBBodySide = 0  'Back placement match front - 0= Left  1= right
		' Set RIGHT=1 or LEFT=0

		gActiveCAD.Visible = False
		' The drawing is hidden while drafting and shown again at the end. It is cleared on every
		' call, so pieces from an earlier style never remain.
		gActiveCAD.ClearDrawing()

		'adjust for any ease in the center
		' based on the chest measurement
		' changed to CHEST January 14, 2011
		gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

		' gdBodyWidth above is half of chest plus ease: chest 36 and ease 2 give 19. gdCbIndent is
		' reset here so only Leotard drafts with 1 and no earlier value carries over.
		gdCbIndent = 0                                           '0=back is even w/front waist

		Dim ptOffset As Point2d

		' Style names must match exactly. An unmatched name leaves an empty drawing that is still
		' shown and zoomed.
		Select Case udtStyleText.UStyle
			Case "Sheath"
				Call SheathFront()
				Call SheathBack()
				Call FittedSleeve()
				' SeparatePieces runs only after every piece of the style has been drafted.
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)
			Case "Dress"
				SheathFront()
				SheathBack()
				FittedSleeve()
				StraightDartedSkirtFront()
				StraightDartedSkirtBack()
				ptOffset.X = 15 : ptOffset.Y = -5
				SeparatePieces(34, ptOffset)
				' The skirt pieces move down by the skirt length plus 5 (their waist stands at
				' SkirtFinLength), so 24 gives Y -29, 5 below the bodice. The offset is set again before each call.
				ptOffset.X = 0 : ptOffset.Y = -(udtSetting.SkirtFinLength + 5)
				SeparatePieces(8, ptOffset)
				ptOffset.X = 0 : ptOffset.Y = -(udtSetting.SkirtFinLength + 5)
				SeparatePieces(9, ptOffset)

			Case "Princess Sheath"
				SheathShoulderPrincessFront()
				SheathShoulderPrincessBack()
				FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				SeparatePieces(34, ptOffset)

			Case "Strapless Sheath"
				Call StraplessSheathStraightFront()

			Case "Slacks"
				Call DartedSlacks()
				Call DartedSlacksBack()
				Call PantWaistband()

			Case "Skirt"
				Call StraightDartedSkirtFront()
				Call StraightDartedSkirtBack()
				Call PantWaistband()

			Case "Knit Sheath"
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)

			Case "Knit Pants"
				Call SlacksFront()
				Call SlacksBack()

			Case "Knit Skirt"
				Call StraightSkirtFront()
				Call StraightSkirtBack()

			Case "Leotard"
				gdCbIndent = 1
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)

			Case "Bodysuit"
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				Call SlacksFront()
				Call SlacksBack()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)

			Case "Bra"
				' These override any bra options chosen earlier, so UnderwireBraBase always drafts
				' with option 1 of each.
				udtStyle.BraLowerBand = 1 '1=plain'udtStyle.FrontBand : 1=plain
				udtStyle.BraClosure = 1 '1=Center Back  2=underarm closure
				udtStyle.BraCupCut = 1 ' FrontCupCut     1=same for all cups  2=contoured 3=supported
				udtStyle.StrapStyle = 1 ' StrapQty         1=one strap  2=two straps
				udtStyle.BraNumCupSeams = 1 '1=two seams  2=three seams in cup
				udtStyle.BraUpperCupStyle = 1 '1=Straight 2=Coutoured 3=Dart
				udtStyle.BraBackStyle = 1 '1=Plain Back   2=t-back    3=Racer back
				Call UnderwireBraBase()

			Case "Corset"
				Call CorsetStraightFront()

		End Select

		gActiveCAD.Visible = True

		gActiveCAD.ZoomAllTool()

	End Sub

	Friend Sub DrawMenSlopers()

		gActiveCAD.Visible = False
		gActiveCAD.ClearDrawing()

		Dim ptOffset As Point2d

		' gdCbIndent is not reset before this select. Only Leotard sets it, so other styles keep
		' the value from the previous draw.
		Select Case udtStyleText.UStyle
			Case "Shirt"
				Call ClassicShirtFront()
				Call ClassicShirtBack()
				Call FittedSleeve()

				ptOffset.X = 12 : ptOffset.Y = -4
				Call SeparatePieces(34, ptOffset)
				'shirt, neckband, cuff

			Case "Slacks"
				Call DartedSlacks()
				Call DartedSlacksBack()
				Call PantWaistband()

			Case "Knit Shirt"
				Call MensKnitShirtFront()
				Call MensKnitShirtBack()
				Call FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)

			Case "Knit Pants"
				Call SlacksFront()
				Call SlacksBack()
			Case "Leotard"
				gdCbIndent = 0
				Call MensKnitShirtFront()
				Call MensKnitShirtBack()
				Call FittedSleeve()
				ptOffset.X = 12 : ptOffset.Y = -4
				Call SeparatePieces(34, ptOffset)

			Case "Jumpsuit"
				Call ClassicShirtFront()
				Call ClassicShirtBack()
				Call FittedSleeve()
				Call JumpsuitSlacks()
				Call JumpsuitSlacksBack()
				ptOffset.X = 12 : ptOffset.Y = -4
				Call SeparatePieces(34, ptOffset)
		End Select

		gActiveCAD.Visible = True

		gActiveCAD.ZoomAllTool()

	End Sub

	Friend Sub DrawChildrenSlopers()

		gActiveCAD.Visible = False
		gActiveCAD.ClearDrawing()

		' Reset so that only Leotard drafts with 1.
		gdCbIndent = 0                                           '0=back is even w/front waist

		Dim ptOffset As Point2d

		Select Case udtStyleText.UStyle
			Case "Top"
				Call ClassicShirtFront()
				Call ClassicShirtBack()
				Call FittedSleeve()
				ptOffset.X = 12 : ptOffset.Y = -4
				Call SeparatePieces(34, ptOffset)

			Case "Dress"
				Call DressFront()
				Call DressBack()
				Call FittedSleeve()
				Call StraightDartedSkirtFront()
				Call StraightDartedSkirtBack()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)
				'sheath front and back, sleeve
				ptOffset.X = 0 : ptOffset.Y = -(udtSetting.SkirtFinLength + 5)
				Call SeparatePieces(8, ptOffset)
				ptOffset.X = 0 : ptOffset.Y = -(udtSetting.SkirtFinLength + 5)
				Call SeparatePieces(9, ptOffset)

			Case "Skirt"
				Call StraightDartedSkirtFront()
				Call StraightDartedSkirtBack()
				Call PantWaistband()

			Case "Slacks"
				Call DartedSlacks()
				Call DartedSlacksBack()
				Call PantWaistband()

			Case "Knit Shirt"
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)

			Case "Knit Pants"
				Call SlacksFront()
				Call SlacksBack()
			Case "Knit Skirt"
				Call StraightSkirtFront()
				Call StraightSkirtBack()
			Case "Leotard"
				gdCbIndent = 1
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)
			Case "Bodysuit"
				Call KnitSheathFront()
				Call KnitSheathBack()
				Call FittedSleeve()
				Call SlacksFront()
				Call SlacksBack()
				ptOffset.X = 15 : ptOffset.Y = -5
				Call SeparatePieces(34, ptOffset)
				'sheathes front and back
				'sleeves
				'pants front and back
		End Select

		gActiveCAD.Visible = True

		gActiveCAD.ZoomAllTool()

	End Sub

End Module
