' modSkirtHemlineShapes routines of modSkirtHemlineShapes.vb that 013 also compile (linked).

Partial Module modSkirtHemlineShapes

	Friend Sub GetBackFishTailHem(ByRef CbHem As Point2d, ByRef BSideHem As Point2d)
		Dim dSideHip As Double
		Dim dHemWidth As Double

		' ** BSideHem.Y is guaranteed to be valid because of the warning
		' ** for King of the Jungle (hem width must be at least 2").

		GetHip(dSideHip, dHemWidth)
		' Example for Top: FinLength 40, KneeDepth 10, gdBodyWidth 18 and dHemWidth 6 give CbHem
		' (-18, 24) and BSideHem (-14, 28). HipBlock2 lengths not listed leave both points
		' unchanged.
		Select Case giGarmentType
			Case eGarmentType.Top
				CbHem.X = -gdBodyWidth
				CbHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 6)

				BSideHem.X = -(gdBodyWidth - (dHemWidth - 2))
				BSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
			Case eGarmentType.HipBlock2
				Select Case udtStyle.ULength
					Case eUSkirtLength.UShort, eUSkirtLength.UMidCalf
						CbHem.X = -gdBodyWidth
						CbHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 6)

						BSideHem.X = -(gdBodyWidth - (dHemWidth - 2))
						BSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
					Case eUSkirtLength.UMicro, eUSkirtLength.UMini
						CbHem.X = -gdBodyWidth
						' Example: KneeDepth 10 gives CbHem.Y -13 and BSideHem.Y -8.
						CbHem.Y = -(udtSetting.KneeDepth + 3)

						BSideHem.X = -(gdBodyWidth - (dHemWidth - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
				End Select
			Case Else
				CbHem.X = -gdBodyWidth
				CbHem.Y = -(udtSetting.KneeDepth + 3)
				' Only this branch depends on body side. The right side point lies dHemWidth - 2
				' beyond the body width instead of inside it. Example: body 18 and hem 6 give X
				' -14 on the left and -22 on the right. Any other side value leaves BSideHem
				' unchanged.
				Select Case giBBodySide
					Case 0 'Left
						BSideHem.X = -(gdBodyWidth - (dHemWidth - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
					Case 1 'Right
						BSideHem.X = -(gdBodyWidth + (dHemWidth - 2))
						BSideHem.Y = -(udtSetting.KneeDepth - 2)
				End Select
		End Select

	End Sub

End Module
