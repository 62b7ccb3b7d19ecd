Option Strict Off
Option Explicit On

Partial Module modSleeves
	
	' *****************************************************************************************
	'   Procedure:      GetSleeveCapline
	'   Description:    Determines the appropriate sleeve cap-line and cap height
	'                   for sleeve armhole arc calculations below,
    '
    '                   TO GET FRONT AND BACK ARMHOLE ARC!!!
	'   Created:        June 10, 1996
	'   Parameters:     FCapline (double) - Out.  Front cap line
	'                   BCapline (double) - Out.  Back cap line
	'                   CapHeight (double) - Out.  Cap Height
	' *****************************************************************************************
	Friend Sub GetSleeveCapline(ByRef FCapline As Double, ByRef BCapline As Double, ByRef CapHeight As Double)

		' This writes the shared style, so a type 1 armhole with shoulder length over 3/8 stays
		' type 2 for every later caller, CalcSleeveCapDiff included.
		If udtSetting.ShoulderLength > 3 / 8 And udtStyle.ArmholeType = 1 Then
			udtStyle.ArmholeType = 2
		End If

		' Types other than 1, 2 and 3 leave all three outputs as the caller passed them.
		Select Case udtStyle.ArmholeType
			Case 1
				Select Case giGarmentType
					Case 13 'raglin sleeve
						' Only type 1 adds 0.15 beyond the cap ease. Base heights are 0.3 for
						' raglan, 0.5 otherwise, 0.4 for type 2, 0.3 for type 3, each less the
						' increment.
						FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
						BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
						CapHeight = (2 / 3 * 0.45) - gdCapIncrement
					Case Else
						FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
						BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
						CapHeight = (2 / 3 * 0.75) - gdCapIncrement
				End Select
			Case 2
				FCapline = gdFArmLength + udtSetting.SleeveCapEase
				BCapline = gdBArmLength + udtSetting.SleeveCapEase
				CapHeight = (2 / 3 * 0.6) - gdCapIncrement
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						CapHeight = (2 / 3 * 0.6) - gdCapIncrement
				End Select
			Case 3
				FCapline = gdFArmLength + udtSetting.SleeveCapEase
				BCapline = gdBArmLength + udtSetting.SleeveCapEase
				CapHeight = (2 / 3 * 0.45) - gdCapIncrement
		End Select

	End Sub
	
	' *****************************************************************************************
	'   Procedure:      CalcSleeveCapDiff
	'   Description:    Calculates the difference between sleeve cap-line and armhole arm
    '
    '                   TO GET DIFFERENCE OF BACK AND FRONT ARMHOLE ARC
    '                   AND DIFFERENCE OF BACK AND FRONT CAPLENGTH
	'   Created:        June 10, 1996
	'   Parameters:     FUarmPt (POINT2D) - In.  Front Underarm Point
	'                   BUarmPt (POINT2D) - In.  Back Underarm Point
	'                   SlvLength (double) - In.  Sleeve Length
	'                   CapDiff (double) - Out.  Difference of front and back cap length
	' *****************************************************************************************
    Friend Sub CalcSleeveCapDiff(ByVal FUarmPt As modStructures.Point2d, ByVal BUarmPt As modStructures.Point2d, ByVal SlvLength As Double, ByRef CapDiff As Double)
        ' The parameters hide the module fields of the same names, so those fields are not written
        ' here.
        gdFCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
        gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits

        gdCapDiff = RoundNum(gdFCapDiff + gdBCapDiff)
        ' The back difference cancels, leaving about half the front one: front 1.0, back 0.6 gives
        ' (1.6 - 0.6) / 2 = 0.5.
        CapDiff = RoundNum((gdCapDiff - gdBCapDiff) / 2)

        ' CapDiff is already set, so only the total is zeroed for type 3.
        If udtStyle.ArmholeType = 3 Then
            gdCapDiff = 0
        End If

        gdSleeveSloperYOffset = SlvLength
        gdBicepWidth = LINELENGTH(BUarmPt, FUarmPt)

    End Sub
	
	' *****************************************************************************************
	'   Procedure:      SetShirtSleeve
	'   Description:    Determines whether garment can be fitted with a shirt sleeve
	'   Created:        June 10, 1996
	'   Parameters:     bShirtSleeve (boolean) - Out.  Specifies if shirt sleeve is possible
	' *****************************************************************************************
	Friend Sub SetShirtSleeve(ByRef bShirtSleeve As Boolean)
		'calculate cap
		GetSleeveCapline(FCapline, BCapline, CapHeight)
		Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
		
		'if cap is less then 4 inches then shirt sleeve
		If Cap <= 4 Then
			bShirtSleeve = True
		Else
			bShirtSleeve = False
		End If
		
	End Sub
	
End Module
