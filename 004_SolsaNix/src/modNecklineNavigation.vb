''' <summary>
''' Keeps the style form's neckline choices consistent with each other and with the closure, dart,
''' collar and neck-measurement controls. SetFrontNeckStyles and SetBackNeckStyles react to a front
''' or back neckline held in udtStyle. They pair or clear the opposite neckline and reset closure,
''' dart and collar options that no longer fit. They then call EnableNecklineCombos, which decides
''' which depth, width and neck-point combos are enabled. While gbLoadStyle is True, most resets are
''' skipped so that loaded values survive, and SetNecklinesForLoadStyle fills in the paired back
''' necklines and closures for a loaded style.
''' </summary>
Module modNecklineNavigation
Friend Sub SetFrontNeckStyles()
' Collects whether the back neckline list ends up enabled; the front-neckline cases and the bodice
' check below can turn it off, and it is applied near the end.
Dim bSetBackNeck As Boolean = True

	Try
    
    ' Raised for the duration of this routine and lowered only on the normal path; the Catch does
    ' not clear it.
    gbSetFrontNeck = True

' Enforces three front/back pairs: front 15 with back 8, 46 with 42, and 18 with 16. Each pair
' gets two lines: one sets the paired back value, and the next clears that back value if the front
' no longer matches. For example, changing the front from 15 to 5 leaves back 8 behind, so the
' next line resets it.
If Not gbLoadStyle And udtStyle.FNeckline = 15 Then udtStyle.BNeckline = 8
If Not gbLoadStyle And udtStyle.BNeckline = 8 And udtStyle.FNeckline <> 15 Then Call ResetBackNecklineOption()
If Not gbLoadStyle And udtStyle.FNeckline = 46 Then udtStyle.BNeckline = 42
If Not gbLoadStyle And udtStyle.BNeckline = 42 And udtStyle.FNeckline <> 46 Then Call ResetBackNecklineOption()
If Not gbLoadStyle And udtStyle.FNeckline = 18 Then udtStyle.BNeckline = 16
If Not gbLoadStyle And udtStyle.BNeckline = 16 And udtStyle.FNeckline <> 18 Then Call ResetBackNecklineOption()

' Runs even while loading; values 4 and 43 are reassigned by the front-neckline Select below for
' fronts 6, 7 and 16, and 13 is reassigned for front 14.
Select Case udtStyle.BNeckline
	Case 4, 11, 13, 43
    Call ResetBackNecklineOption()
End Select
' Each upper closure value is kept only with its own front neckline: 13 with 19, 12 with 30, 11
' with 29 and 14 with 20. These are the same pairs that SetNecklinesForLoadStyle writes.
Select Case udtStyle.UClosure
	Case 13
	    If udtStyle.FNeckline <> 19 Then Call ResetFrontClosureOption()

	Case 12
	    If udtStyle.FNeckline <> 30 Then Call ResetFrontClosureOption()

	Case 11
	    If udtStyle.FNeckline <> 29 Then Call ResetFrontClosureOption()

	Case 14
	    If udtStyle.FNeckline <> 20 Then Call ResetFrontClosureOption()

End Select
If Not gbSetBackNeck Then Call EnableBackNecklinesByStyle()

'See if we can enable the combo boxes.
Call EnableNeckShape()

' When giGarmentType is 12, collar width and the closure and dart enabling calls below are all
' skipped.
If giGarmentType <> 12 Then Call ChangeCollarWidth()
cmbShoulderLength.Enabled = True

' Collar and dart resets happen only on interactive changes, never during a style load.
If Not gbLoadStyle Then Call ResetCollarOption()

If Not gbLoadStyle Then Call SetFrontDartStyles()
If Not gbLoadStyle Then Call SetBackDartStyles()

' In every case, closures are re-enabled only while the matching gbSetFrontClosure or
' gbSetBackClosure flag is clear.
Select Case udtStyle.FNeckline
	Case 1, 2, 3, 4, 5, 8, 9, 27, 28	'Normal Necklines
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()

	Case 15		'Crew
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		bSetBackNeck = False

	Case 7		'Ribbed Collar
		' Restores back 4 after the earlier Select cleared it.
		udtStyle.BNeckline = 4
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		Call EnableNeckShape()

	Case 6		'Ribbed Collar
		udtStyle.BNeckline = 4
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()

	Case 16		'Wide Bateau
		udtStyle.BNeckline = 43
		bSetBackNeck = False
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		' For front 16, front dart button 3 is disabled and an already chosen front dart 3 is
		' cleared.
		UFDartBtns(3).Enabled = False
		If udtStyle.FDarts = 3 Then Call ResetFrontDartOption()

	Case 18		'Bateau
		udtStyle.BNeckline = 16
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		If giGarmentType <> 12 Then Call EnableBackDarts(False)
		Call EnableNeckShape()
		If giGarmentType <> 12 Then If Not gbSetFrontDarts Then Call EnableFrontDartsByStyle()
		bSetBackNeck = False
		
	Case 14		'Boat Neck
		udtStyle.BNeckline = 13
		If giGarmentType <> 12 And Not gbSetFrontClosure Then Call EnableFrontClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		If giGarmentType <> 12 And Not gbSetBackDarts Then Call EnableBackDartsByStyle()
		If giGarmentType <> 12 And Not gbSetFrontDarts Then Call EnableFrontDartsByStyle()
		Call EnableNeckShape()
		bSetBackNeck = False

	Case 17		'Notched Collar
		' Collar fronts force front closures on, turn off the back list and enable the collar
		' combo.
		Call EnableFrontClosures(True)
		bSetBackNeck = False
		Call ResetNeckShape()
		cmbCollar.Enabled = True
		
	Case 24		'Petal Collar
		Call EnableFrontClosures(True)
		bSetBackNeck = False
		If Not gbSetFrontDarts Then Call EnableFrontDartsByStyle()
		If Not gbSetBackDarts Then Call EnableBackDartsByStyle()
		cmbBNeckDepth.Enabled = True
		cmbCollar.Enabled = True

	Case 46		'Zipperless Crew
		' SetBackNeckStyles additionally forces the back closure to 0 with the text "No Closure"
		' for this front.
		Call EnableFrontClosures(False)
		Call EnableBackClosures(False)
		bSetBackNeck = False
		
	' These values make no changes here, the same as unlisted values.
	Case 10, 11, 12, 13, 19, 20, 21, 22, 23
		
	Case 25, 26
		
End Select

' Runs after every case has settled BNeckline, so the depth and combo states reflect the final
' pair.
Call ChangeFrontNeckDepth()

Call EnableNecklineCombos()

' These bodice styles disable the back list whatever the front neckline case decided.
Select Case udtStyleText.BodiceStyle
	Case "Halter", "Bandeau", "Spaghetti Strap", "One Shoulder", "Ballerina", "Raglan"
		bSetBackNeck = False

End Select
lstBNeckStyles.Enabled = bSetBackNeck

gbSetFrontNeck = False

	Catch ex As Exception
		Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
	End Try
End Sub

Friend Sub SetBackNeckStyles()
	Try

	gbSetBackNeck = True

' In the first two groups, back closures are enabled by style. In the second and last groups, back
' closure buttons 2 and 4 are disabled and a selected closure 2 or 4 is reset.
Select Case udtStyle.BNeckline		'BNecklineBtns
	Case 1, 4, 8			'Normal Necklines
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()

	Case 2, 3, 5, 6, 26, 28, 29, 34, 36, 37, 42, 43		'Normal Necklines
		If giGarmentType <> 12 And Not gbSetBackClosure Then Call EnableBackClosuresByStyle()
		BClosureBtns(4).Enabled = False
		BClosureBtns(2).Enabled = False
		Select Case udtStyle.BClosure
			Case 2, 4
				Call ResetBackClosureOption()
		End Select


	' For back 9, closures and the back dart are reset, front neckline 22 or 23 is cleared, and
	' front darts 6 and 15 are disabled and cleared if chosen.
	Case 9
		Call EnableBackClosures(False)
		Call ResetBackDartOption()
		If udtStyle.FNeckline = 22 Or udtStyle.FNeckline = 23 Then Call ResetFrontNecklineOption()
		UFDartBtns(15).Enabled = False
		UFDartBtns(6).Enabled = False
		Select Case udtStyle.FDarts
			Case 6, 15
				Call ResetFrontDartOption()
		End Select

	Case 17, 18, 19, 25, 39, 40
		Call EnableBackClosures(False)
		Call ResetBackClosureOption()

	Case 14, 15, 20, 21, 22, 23, 24, 27, 30, 31, 32, 33, 35, 38, 41, 44
		Call EnableBackClosures(True)
		BClosureBtns(4).Enabled = False
		BClosureBtns(2).Enabled = False
		Select Case udtStyle.BClosure
			Case 2, 4
				Call ResetBackClosureOption()
		End Select
	

End Select

' Front closures are re-enabled by style only when no collar is set (CollarStyle 0).
If Not gbSetFrontClosure And udtStyle.CollarStyle = 0 Then Call EnableFrontClosuresByStyle()
If Not gbSetBackClosure Then Call EnableBackClosuresByStyle()

' Unlike SetFrontNeckStyles, this collar reset is not gated by gbLoadStyle.
Call ResetCollarOption()
Call ChangeBackNeckDepth()
Call EnableNecklineCombos()
' Runs after EnableBackClosuresByStyle, so front 46 always ends with no back closure.
Select Case udtStyle.FNeckline
	Case 46
		udtStyle.BClosure = 0
		udtStyleText.BClosure = "No Closure"
End Select

gbSetBackNeck = False

	Catch ex As Exception
		Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
	End Try
End Sub

''' <summary>
''' Applies bEnabled to the back neckline list, except that the listed front necklines force it off.
''' When the list ends up disabled outside a load, the current back neckline is reset unless the
''' bodice style, the front neckline or a kept pair exempts it.
''' </summary>
Friend Sub EnableBackNecklines(ByVal bEnabled As Boolean)
	Try
    
Select Case udtStyle.FNeckline
	' These front necklines override the passed value and always disable the back neckline
	' list.
	Case 6, 7, 13, 14, 15, 16, 17, 18, 20, 21, 22, 23, 24, 46, 100
		bEnabled = False
		
	Case 8, 9, 10, 11, 12, 19

End Select

' For example, front 17 with bodice "Classic" forces bEnabled to False; 17 is not among the exempt
' fronts and is not a kept pair, so the back neckline is reset.
If Not bEnabled And Not gbLoadStyle Then
	Select Case udtStyleText.BodiceStyle
		Case "Strapped", "Off Shoulder", "Sundress", "Halter"		'No Neckline

		Case Else
			Select Case udtStyle.FNeckline
				Case 14, 16, 18, 21, 31
				
				Case Else
                    If Not gbLoadStyle Then
                        ' Keeps the pairs 15/8 and 46/42 that SetFrontNeckStyles creates.
                        If udtStyle.FNeckline = 15 And udtStyle.BNeckline = 8 Then
                        Else
                            If udtStyle.FNeckline = 46 And udtStyle.BNeckline = 42 Then
                            Else
                                Call ResetBackNecklineOption()
                            End If
                        End If
					End If
                End Select
	End Select
End If

Call EnableNecklineCombos()
lstBNeckStyles.Enabled = bEnabled

	Catch ex As Exception
		Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
	End Try
End Sub

''' <summary>
''' Disables the front neckline list for the listed upper and bodice styles or for front dart 3, and
''' clears the front neckline when disabled. It then refreshes the neck shape and combos in either
''' case.
''' </summary>
Friend Sub EnableFrontNecklinesByStyle()
Dim bEnabled As Boolean = True
	Try

Select Case udtStyleText.UStyle
	Case "Classic", "Bodysuit", "Leotard"
		Select Case udtStyleText.BodiceStyle
			Case "Bandeau", "One Shoulder", "Ballerina", "Spaghetti Strap"		'No Neckline
				bEnabled = False
			Case Else
		End Select
		
	Case "Yoga Top", "Hoodie", "Warm Up", "Scarf Wrap"		'No Neckline
		bEnabled = False
	Case Else
End Select

Select Case udtStyle.FDarts
	Case 3		'Halter top cannot have darts
		bEnabled = False
	Case Else
		
End Select

lstFNeckStyles.Enabled = bEnabled
If Not bEnabled Then Call ResetFrontNecklineOption()
Call EnableNeckShape()
Call EnableNecklineCombos()

	Catch ex As Exception
		Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
	End Try
End Sub

''' <summary>
''' Sets the back list state from the upper style, bodice style and front neckline. Unlisted upper
''' styles, and "Classic", "Bodysuit" or "Leotard" with an unlisted bodice, leave the list enabled
''' without other changes.
''' </summary>
Friend Sub EnableBackNecklinesByStyle()
Dim bEnabled As Boolean = True
	Try

Select Case udtStyleText.UStyle		'lstTopStyle.SelectedItem
	Case "Classic", "Bodysuit", "Leotard"
		Select Case udtStyleText.BodiceStyle

			Case "Classic", "Tank"
				Select Case udtStyle.FNeckline
					Case 14, 17, 18, 24, 46		'No Neckline
						bEnabled = False
					Case Else
						Call EnableNeckShape()
				End Select
				cmbBNeckDepth.Enabled = True

			Case "Halter", "Bandeau", "Spaghetti Strap", "One Shoulder", "Ballerina", "Raglan"		'No Neckline
				bEnabled = False
				Call EnableNeckShape()
				Call ResetBackNecklineOption()
				cmbBNeckDepth.Enabled = False
		End Select

	Case "Tank", "Bike Shirt", "Panel Shirt", "Dolman", "Sweatshirt", "Scarf Wrap"
		Select Case udtStyle.FNeckline
			Case 14, 17, 18, 24
				bEnabled = False
			Case Else
				Call EnableBackNecklines(True)
				Call EnableNeckShape()
				' For these styles, back 7 is replaced by 1 ("Jewel"), and the list selection is
				' updated to match.
				If udtStyle.BNeckline = 7 Then
					udtStyle.BNeckline = 1
					udtStyleText.BNeckline = "Jewel"
					lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
				End If
		End Select

	Case "Tee Shirt", "Sports Top"
		Select Case udtStyle.FNeckline
			Case 14, 17, 18, 24
				bEnabled = False
			Case Else
				Call EnableNeckShape()
		End Select

	Case "Yoga Top", "Hoodie", "Warm Up", "Sport Bra"		'No Neckline
		bEnabled = False
		Call EnableNeckShape()

	Case Else

End Select

lstBNeckStyles.Enabled = bEnabled
	Catch ex As Exception
		Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
	End Try
End Sub

''' <summary>
''' Works in three passes where later passes override earlier ones: front neckline first, then the
''' back neckline can re-enable back depth, then the upper style can override everything. For
''' example, front 15 disables both depths, but upper style "Spaghetti Strap" enables them again.
''' </summary>
Friend Sub EnableNecklineCombos()

Select Case udtStyle.FNeckline
	Case 15		'Crew
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = False

	Case 18		'Bateau
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = True
		cmbBNeckDepth.Enabled = True
		cmbNeckPoint.Enabled = False
		cmbNeckWidth.Enabled = False
		' Zeroes the width in both the setting and the combo text so the two agree.
		udtSetting.NeckWidth = 0
		cmbNeckWidth.Text = "0"

	Case 29		'Vee front
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = True
		cmbNeckPoint.Enabled = True
		cmbNeckWidth.Enabled = True

	Case 20		'Band front
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = True
		cmbBNeckDepth.Enabled = True
		cmbNeckWidth.Enabled = True
		cmbNeckPoint.Enabled = False

	Case 19		'Surplice
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = False
		cmbNeckPoint.Enabled = False
		cmbBNeckDepth.Enabled = True
		cmbNeckWidth.Enabled = True

	Case 22, 23		'Zipperless - Lace with contrast
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = True
		cmbNeckWidth.Enabled = False
		cmbNeckPoint.Enabled = False
		udtSetting.NeckWidth = 0
		cmbNeckWidth.Text = "0"

	Case 6, 14, 16, 21		'Ribbed collar, Boat, Wide Bateau and Square neck
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = False
		cmbNeckWidth.Enabled = False
		cmbNeckPoint.Enabled = False

	Case Else
		cmbFNeckDepth.Enabled = True
		cmbBNeckDepth.Enabled = True
		cmbNeckWidth.Enabled = True
		cmbNeckPoint.Enabled = True

End Select

' Only re-enables back depth; a back neckline outside this list never disables it.
Select Case udtStyle.BNeckline
	Case 1, 2, 3, 5, 6, 7, 16
		cmbBNeckDepth.Enabled = True
	Case Else

End Select

Select Case udtStyleText.UStyle	'lstTopStyle.SelectedItem
	Case "Yoga Top", "Scarf Wrap", "Warm Up", "Bandeau", "Hoodie"
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = False
		cmbNeckWidth.Enabled = False
		cmbNeckPoint.Enabled = False

	Case "One Shoulder", "Ballerina"
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = False
		cmbBNeckDepth.Enabled = False
		cmbNeckWidth.Enabled = True
		cmbNeckPoint.Enabled = False

	Case "Spaghetti Strap"
		Call ResetNeckPoint(False)
		cmbFNeckDepth.Enabled = True
		cmbBNeckDepth.Enabled = True
		cmbNeckWidth.Enabled = False
		cmbNeckPoint.Enabled = False

	Case Else


End Select

End Sub

''' <summary>
''' Writes the paired values for a loaded front neckline directly, without the enabling or reset
''' calls the interactive routines make. Closures get matching numeric and text values for both
''' upper and lower parts.
''' </summary>
Friend Sub SetNecklinesForLoadStyle()

Select Case udtStyle.FNeckline
	Case 15
		udtStyle.BNeckline = 8
		udtStyleText.BNeckline = "Crew"

	Case 46
		udtStyle.BNeckline = 42
		udtStyleText.BNeckline = "Tunic"

	Case 29
		udtStyle.UClosure = 11
		udtStyle.LClosure = 11
		udtStyleText.UClosure = "Vee Front"
		udtStyleText.LClosure = "Vee Front"

	Case 30
		udtStyle.UClosure = 12
		udtStyle.LClosure = 12
		udtStyleText.UClosure = "Diagonal"
		udtStyleText.LClosure = "Diagonal"

	Case 7		'Ribbed Collar
		udtStyle.BNeckline = 4

	Case 6		'Ribbed Collar
		udtStyle.BNeckline = 4

	Case 21		'Square Neck
		udtStyle.BNeckline = 11

	Case 16		'Wide Bateau
		udtStyle.BNeckline = 43

	Case 100		'Narrowed Collar
		' A collar style of 28 is kept; any other becomes 26 ("Notched").
		If udtStyle.CollarStyle <> 28 Then
			udtStyle.CollarStyle = 26
			udtStyleText.CollarStyle = "Notched"
		End If

	Case 17, 24		'Notched and Petal Collar
		cmbCollar.Enabled = True

	Case 19		'Surplice
		udtStyle.UClosure = 13
		udtStyleText.UClosure = "Surplice"
		udtStyle.LClosure = 13
		udtStyleText.LClosure = "Surplice"
		
	Case 20		'Band front
		udtStyle.UClosure = 14
		udtStyleText.UClosure = "Band"
		udtStyle.BClosure = 0
		udtStyleText.BClosure = "No Closure"
		udtStyle.LClosure = 14
		udtStyleText.LClosure = "Band"
		
	Case 18		'Bateau
		udtStyle.BNeckline = 16
		
	Case 14		'Boat Neck
		udtStyle.BNeckline = 13
		
	Case 8, 9, 10, 11, 12, 13, 22, 23, 25, 26, 27, 28
		
End Select

' Runs for every front neckline, so the collar list always shows the stored collar text after
' loading.
lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
End Sub
End Module
