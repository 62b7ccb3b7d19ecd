' modCalcSkirtDarts routines of modCalcSkirtDarts.vb that 004, 007 also compile each (linked).

Partial Module modCalcSkirtDarts

    '*****************************************************************************************************
    Friend Sub GetSkirtDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d, ByRef FSideWaist As Point2d, _
    ByRef BSideWaist As Point2d, ByRef FSideHip As Point2d, ByRef BSideHip As Point2d, ByRef FCwd As Double, ByRef BCwd As Double, _
    ByRef FWaist As Double, ByRef BWaist As Double, ByRef FDart As Double, ByRef BDart As Double)

        ' Ease stays 0 unless CalcSkirtDartUptake runs. When it does, it holds the side seam's
        ' share of the uptake.
        Dim Ease As Double
        ' A zero LowWaist is replaced in the shared settings, so later callers and
        ' CalcSkirtDartUptake see the body waist.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir

        Sideseam = udtSetting.SkirtFinLength

        'item 2-- get the basic waist and hip points
	    '(1) HipWidths--this is the default case with no side seam adjustments

	    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
	    BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
	    FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
	    BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction

	    ' LooseFit moves the waist halfway to the hip, so 7.75 and 10.5 give 9.125. BodyFit sets
	    ' the waist equal to the hip, leaving no shaping.
	    Select Case udtStyle.WaistFit
            Case eGarmentFit.LooseFit
                FWaist = FWaist + ((FHip - FWaist) / 2)
                BWaist = BWaist + ((BHip - BWaist) / 2)
            Case eGarmentFit.BodyFit
                FWaist = FHip
                BWaist = BHip
        End Select

	    'Part A b. Adding an adjustment to front or back only
	    'We have now provided for the option of adding some Front width with reduced back width
	    '(or vice versa). No matter what Sides Move distance we specify, we always maintain
	    'the same Front+Back width in the Waist and the Hip as is originally specified in the measurements.
	    If udtSetting.SSMove > 0 Then
		    FWaist = FWaist + udtSetting.SSMove
		    BWaist = BWaist - udtSetting.SSMove
	    ElseIf udtSetting.SSMove < 0 Then
		    FWaist = FWaist + udtSetting.SSMove
		    BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If
	    If udtSetting.SSMove > 0 Then
		    FHip = FHip + udtSetting.SSMove
		    BHip = BHip - udtSetting.SSMove
	    ElseIf udtSetting.SSMove < 0 Then
		    FHip = FHip + udtSetting.SSMove
		    BHip = BHip + Math.Abs(udtSetting.SSMove)
	    End If

	    CFront = udtSetting.SkirtFinLength
	    CBack = udtSetting.SkirtFinLength
	    Sideseam = udtSetting.SkirtFinLength

	    ' These globals are set after the SSMove shift, so they hold the adjusted front and back
	    ' hip widths.
	    gdFrontHip = FHip
		gdBackHip = BHip

	    ' Straight and elastic waists get no computed uptake. Ease stays 0, and FDart and BDart
	    ' keep the values passed in.
	    If udtStyle.LWaist <> eWaistType.StraightSkirtWaist And udtStyle.LWaist <> eWaistType.ElasticWaist Then
		    CalcSkirtDartUptake(FDart, BDart, Ease)
        End If
	    ' BodyFit clears the uptake after it is computed, in line with the waist having been set
	    ' equal to the hip.
	    Select Case udtStyle.WaistFit
            Case eGarmentFit.BodyFit
                FDart = 0
                BDart = 0
                Ease = 0
        End Select
	    'item 3 -- Define position of Lower Waist Dartpoint
        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeDress
                FCwd = udtSetting.FTorsoDartPosition
                BCwd = udtSetting.BTorsoDartPosition
            Case Else
                FCwd = udtSetting.FDartPosition
                BCwd = udtSetting.BDartPosition
        End Select
        '----------------------------------------------------------------------------------
        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack

        'item 5-- calc the hips points
        Select Case udtStyle.LWaist
            Case eWaistType.StraightSkirtWaist, eWaistType.ElasticWaist
                FSideWaist.X = -FWaist
                BSideWaist.X = -(gdBodyWidth - BWaist)
            Case Else
                FSideWaist.X = -(FHip - Ease)
                BSideWaist.X = -(gdBodyWidth - (BHip - Ease))

        End Select

		FSideWaist.Y = Sideseam
		BSideWaist.Y = Sideseam
		FSideHip.X = -FHip
		FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
		BSideHip.X = -(gdBodyWidth - BHip)
		BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

	    ' A drop lowers only the centre point. The side waist keeps its level, so the waistline
	    ' slopes toward the centre.
	    If udtSetting.CfDrop <> 0 Then
		    CfWaistPt.X = 0
            CfWaistPt.Y = CFront - udtSetting.CfDrop
        End If
	    If udtSetting.CbDrop <> 0 Then
		    CbWaistPt.X = -gdBodyWidth
		    CbWaistPt.Y = CBack - udtSetting.CbDrop
        End If
        'Item 8--Drop Side Series--this is an advanced feature, it is not inteneded for
	    'use in the everyday pattern-- it is to help improve the fit of a garmnet
	    'with extreme fitting problems. You can provide a separate reduction for the
	    'side seams, disturbing the hip width
        If udtSetting.SsDrop <> 0 Then
		    dpP0.X = FSideHip.X
		    dpP0.Y = FSideHip.Y + 0.25
		    LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)
		    dpP0.X = BSideHip.X
		    dpP0.Y = BSideHip.Y + 0.25
		    LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)

	    End If
        'item 15-- Redistribute dart uptake between waist and hip darts
        FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
        BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)
        ' The early exit needs both sides to match exactly as Doubles. Otherwise both adjustments
        ' below run, and a side whose lengths already match gets a zero change.
        If FWaistLen = FWaist And BWaistLen = BWaist Then Exit Sub
        If udtStyle.NumFWaistDarts > 0 Then FDart = FDart + (FWaistLen - FWaist) / udtStyle.NumFWaistDarts
		If udtStyle.NumBWaistDarts > 0 Then BDart = BDart + (BWaistLen - BWaist) / udtStyle.NumBWaistDarts
	End Sub

    ''' <summary>
    ''' LHipWd is half the hip less half the waist, both with ease. It is split 30% front, 30% back
    ''' and 40% side. A negative SSMove makes it 40/20/40 and a positive one 20/40/40. The front and
    ''' back shares are divided among that side's darts, and the side share is halved between the
    ''' two side seams. Each result is rounded to 3 places. Example: hip plus ease 42 and waist plus
    ''' ease 30 give 6, so two front darts get 0.9 each and SDart is 1.2.
    ''' </summary>
    Friend Sub CalcSkirtDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        Dim LHipWd As Double
        Dim cfhip, cbhip, cship As Double
        Select Case giGarmentType
            Case GarmentCodes.GarmentTypeSkirt
                LHipWd = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtMeas.WaistCir + udtSetting.WaistEase) / 2

            Case Else
                LHipWd = (udtMeas.HipCir + udtSetting.HipEase) / 2 - (udtSetting.LowWaist + udtSetting.WaistEase) / 2
        End Select
        If udtSetting.SSMove = 0 Then
            cfhip = 0.3
            cbhip = 0.3
            cship = 0.4
        ElseIf udtSetting.SSMove < 0 Then
            cfhip = 0.4
            cbhip = 0.2
            cship = 0.4
        ElseIf udtSetting.SSMove > 0 Then
            cfhip = 0.2
            cbhip = 0.4
            cship = 0.4
        End If
        If udtStyle.NumFWaistDarts > 0 Then FDart = Math.Round(LHipWd * cfhip / udtStyle.NumFWaistDarts, 3)
        If udtStyle.NumBWaistDarts > 0 Then BDart = Math.Round(LHipWd * cbhip / udtStyle.NumBWaistDarts, 3)

        SDart = Math.Round(LHipWd * cship / 2, 3)
    End Sub

End Module
