' Drafts front and back pattern pieces for coveralls, oversized coveralls, overalls and
' bib-and-top garments in the active CAD drawing, with fronts on layer 100 and backs on layer 104.
' Each front routine loads chest and hip widths and the finish length into the shared module
' fields, draws and labels its piece, then calls its matching back routine. The back reads globals
' left by the neckline and measurement calls. Fronts measure outward from centre front at X = 0,
' backs measure inward from centre back at X = -gdBodyWidth, and Y falls below zero toward hip
' depth. Only the front routines catch exceptions, so an error inside a back called from a front
' is reported under the front's name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modJumpsuitStyles
	'These routines are for drawing Jumpsuit and Slacks based garments.
	'   OverallsFront, OverallsBack
	'   BibTopFront, BibTopBack
	'   CoverallFront, CoverallBack
	'   OversizedCoverallFront, OversizedCoverallBack
	
	
	'Common variables
	Dim FWaist As Double
	''' <summary>
	''' Module-level state shared by every routine here: fronts fill these fields and the backs they
	''' call reuse or recompute them. FinLength is a negative Y offset below zero; for example,
	''' HipDepth 8 gives -4 for the coveralls.
	''' </summary>
	Dim FinLength As Double
	Dim BNeckPt As Point2d
	Dim BArmDepth As Point2d
	Dim FExtension As Double
	Dim BExtension As Double
	Dim FMidCrotch As Point2d
	Dim BMidCrotch As Point2d
	Dim FMidHip As Point2d
	Dim BMidHip As Point2d
	Dim CfWaistPt As Point2d
	Dim CbWaistPt As Point2d
	Dim BSideWaist As Point2d
	Dim FSideHip As Point2d
	Dim BSideHip As Point2d
	Dim FCrotchPt As Point2d
	Dim BCrotchPt As Point2d
	Dim FSideWaist As Point2d
	Dim ArmscyeTop As Point2d
	Dim ArmscyeBottom As Point2d
	Dim NeckPt As Point2d
	Dim ShoulderPt As Point2d
	Dim LArmMid As Point2d
	Dim UarmMid As Point2d
	''' <summary>
	''' Scratch points reused for every line, arc and label. Each step sets only the coordinates it
	''' needs, so any coordinate left unassigned keeps the previous step's value.
	''' </summary>
	Dim dpP0, dpP1, dpP2 As Point2d
	''' <summary>
	''' Vertical position used for labels. Only the two coverall routines compute it; every other
	''' routine reads whatever value it last held, which is zero if it was never set.
	''' </summary>
	Dim Depth As Double
	Dim BChest As Double
	Dim FChest As Double
	Dim FHip As Double
	Dim BHip As Double
	Dim FArmDepth As Point2d
	Dim BWaist As Double
	Dim BustAdj As Double
	
	'Routines to Draw a coverall front and back
	
	Friend Sub CoverallFront()
		Try
			gActiveCAD.SetLayer(-1, 100)
			gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
			
			'cache Front & back waist lines
			modDartCalculations.BustCupAdjustment(BustAdj)

			' Half hip depth below zero is the lower end of the line used to place the arm depth,
			' while the side seam itself runs to full hip depth.
			FinLength = -udtSetting.HipDepth / 2

			modDartCalculations.GetChest(FChest, BChest)
			modDartCalculations.GetHip(FHip, BHip)

			Depth = udtMeas.Cf / 3 * 2
			' Simplifies to Cb/2 - 0.625, so the Cf term cancels out; Cb 17 gives Depth 7.875.
			Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 0.375)
			
			dpP0.X = -FChest
			dpP0.Y = Depth
			dpP1.X = -FHip
			dpP1.Y = FinLength
			' Arm depth comes from Locate on the line from the chest point at Depth to the hip
			' point at FinLength, using the Armdrop setting, and is then raised by 0.5.
			Locate(dpP0, dpP1, (udtSetting.Armdrop), FArmDepth)
			FArmDepth.Y = FArmDepth.Y + 0.5
			
			DrawNecklineFront(0, FinLength, BustAdj, 100, modLayerConstants.colUFront)
			
			' Shoulder and armhole points must be calculated into the module fields first, because
			' the shoulder-line and armhole drawing calls consume them.
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
			DrawBustPt()
			
			DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop, LArmMid)
			
			FSideWaist.X = -FHip
			FSideWaist.Y = -(udtSetting.HipDepth)
			' Straight side seam from arm depth to the hip point at full hip depth; its length is
			' kept in gdFSideseamLength.
			AddLineBP(FArmDepth, FSideWaist)
			
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			'Add a piece name
			dpP0.X = ShoulderPt.X + 2
			dpP0.Y = Depth + 4
			gsPieceName = "Front"
			DrawStyleText(dpP0, 100)
			
			'now draw the back
			CoverallBack()
		Catch ex As Exception
			' GetCurrentMethod here names CoverallFront, so a failure inside the CoverallBack call
			' is reported under that name.
			GeneralError((System.Reflection.MethodInfo.GetCurrentMethod.Name), ex)
		End Try
	End Sub
	
	''' <summary>
	''' Repeats the front's finish length, width and Depth setup, so those values don't depend on
	''' the front. It still reads the global neck, shoulder and arm-depth points, and it has no
	''' error handler of its own.
	''' </summary>
	Friend Sub CoverallBack()
		gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
		
		FinLength = -udtSetting.HipDepth / 2
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
		Depth = Depth - (Depth + 1 - udtMeas.Cb / 2 - 0.375)
		
		'Draw the back
		DrawNecklineBack(FinLength, 104, modLayerConstants.colUBack)
        ' Layer and colour are set again after the neckline call, so the remaining back geometry
        ' lands on layer 104 in the back colour.
        gActiveCAD.SetLayer(-1, 104)
		gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
		
		' Back neck and shoulder are copied from global points, which must already hold values for
		' the current draft.
		BNeckPt.X = gdpBNeckPt.X
		BNeckPt.Y = gdpBNeckPt.Y
		
		ShoulderPt.X = gdpBShldPt.X
		ShoulderPt.Y = gdpBShldPt.Y
		
		' Widths are measured inward from centre back: body width 30 and BChest 10 put arm depth
		' at X -20. Y comes from the global gdpFArmDepth, not from the module FArmDepth.
		BArmDepth.X = -(gdBodyWidth - BChest)
		BArmDepth.Y = gdpFArmDepth.Y
		
		BSideWaist.X = -(gdBodyWidth - BHip)
		BSideWaist.Y = -(udtSetting.HipDepth)
		
		DrawBackShoulderLine(BNeckPt, ShoulderPt)
		
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        AddLineBP(BArmDepth, BSideWaist)
		dpP0.X = -(gdBodyWidth - 3)
		dpP0.Y = Depth + 2
		gsPieceName = "Back"
		DrawText(dpP0, 104)

        'Put some markings for slash lines
        GetSeparatePiecesBackOffset(dpP0)
        ' dpP0 is overwritten with the returned offset, replacing the label position, and its X is
        ' kept in gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
	
	'Routines to Draw an overalls front and back.
	' Essentially does a crotch spread
    Friend Sub OverallsFront()
        Try
            ' Chest, waist and hip widths, the neckline and the neck-shoulder points are prepared
            ' before the centre front is drawn.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints(0)

            FinLength = (-udtSetting.HipDepth / 2)

            'Use the shoulder width
            Dim FSideWaistXPosition As Double = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth

            ' Side position example: FWidth 14, ease 1 and FChestWidth 0.5 give 7 + 1 - 0.25 + 0.5
            ' = 8.25. The bust line starts on centre front 3 below Cf and stops 0.5 short of the
            ' side, at X -7.75.
            Dim BustControlLine As Point2d
            BustControlLine.X = 0
            BustControlLine.Y = udtMeas.Cf - 3

            GetExtensions(FExtension, BExtension)

            'Draw MidFront
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            'The front neckline and the centre front line
            modNecklineClosuresFront.DrawAlternateCenterFront(BustControlLine, FinLength, FExtension, 100, modLayerConstants.colUFront)

            dpP1.X = -(FSideWaistXPosition - 0.5)
            dpP1.Y = BustControlLine.Y
            AddLineBP(BustControlLine, dpP1)

            'Level with bust point
            dpP0.X = -(FSideWaistXPosition - 0.5)
            dpP0.Y = BustControlLine.Y
            dpP1.X = -(FSideWaistXPosition - 0.5)
            dpP1.Y = BustControlLine.Y - 0.25
            dpP2.X = -(FChest)
            dpP2.Y = 0.5
            ' Arc through three points: the bust-line end, a point 0.25 below it, and the chest
            ' side at Y 0.5. It turns the top edge down into the side.
            AddArcBP(dpP2, dpP1, dpP0)

            'Crotch line
            dpP0.X = -(FChest)
            dpP0.Y = 0.5
            dpP1.X = -(FHip)
            dpP1.Y = -(udtSetting.HipDepth + 1)
            ' Marks the slash line from the chest side at 0.5 to the hip side 1 below hip depth.
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -(FChest)
            dpP0.Y = 0.5
            dpP1.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = 0.5
            ' These three lines build a spread panel outside the side, 2 × ButtonWidth + SeamAll
            ' wide; 0.75 and 0.5 give 2.0. Its top and bottom are horizontal and its outer edge is
            ' parallel to the slash line.
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP0.Y = 0.5
            dpP1.X = -(FHip + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(FHip + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP0.Y = -(udtSetting.HipDepth + 1)
            dpP1.X = -(FHip)
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)

            'Add a piece name
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            ' Depth is not set in this routine, so the label height is whatever Depth last held.
            dpP0.X = -5
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'now draw the back
            modJumpsuitPantStyles.OverallSlacksFront()
            OverallsBack()
        Catch ex As Exception
            GeneralError((System.Reflection.MethodInfo.GetCurrentMethod.Name), ex)
        End Try
    End Sub
	''' <summary>
	''' Draws the centre back and strap, a slash marking, the spread panel and the label, then
	''' separates the pieces and draws the back pants.
	''' </summary>
	Friend Sub OverallsBack()
		
		Dim CbStrapPt As Point2d
		Dim FWaistpdim As Double = 0
		Dim BWaistpdim As Double = 0
		Dim FSidedim As Double = 0
		Dim BSidedim As Double = 0
		Dim FHipsdim As Double = 0
		Dim BHipsdim As Double = 0
		Dim FSidehipdim As Double = 0
		Dim BSidehipdim As Double = 0
		Dim FCrotchdim As Double = 0
		Dim BCrotchdim As Double = 0
		Dim FCntrcrotchDim As Double = 0
        'Calculate the waist dimensions
        modCalcPantDarts.GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaistpdim, BWaistpdim, FSidedim, BSidedim, FHipsdim, BHipsdim, FSidehipdim, BSidehipdim, FCrotchdim, BCrotchdim, FCntrcrotchDim)

        ' The pant-dimension call above fills the module waist, hip and crotch points; chest,
        ' waist and hip widths are then reloaded.
        modDartCalculations.GetChest(FChest, BChest)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)

        ' The strap starts on centre back 3 below Cb. Centre back runs from there down to
        ' FinLength, which is 0.25 lower than the coverall's half hip depth.
        CbStrapPt.X = -(gdBodyWidth)
        CbStrapPt.Y = udtMeas.Cb - 3
        FinLength = -((udtSetting.HipDepth / 2) + 0.25)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        dpP1.X = -(gdBodyWidth)
        dpP1.Y = FinLength
        AddLineBP(CbStrapPt, dpP1)
		
		' The strap top extends StrapWidth toward the side, then a straight edge runs to the chest
		' side at Y 0.5.
		dpP0.X = CbStrapPt.X + udtSetting.StrapWidth
		dpP0.Y = CbStrapPt.Y
		AddLineBP(CbStrapPt, dpP0)
		
		dpP0.X = CbStrapPt.X + udtSetting.StrapWidth
		dpP0.Y = CbStrapPt.Y
		dpP1.X = -(gdBodyWidth - BChest)
		dpP1.Y = 0.5
		AddLineBP(dpP0, dpP1)
		
		'Level with bust point
		dpP0.X = -(gdBodyWidth - BChest)
		dpP0.Y = 0.5
		dpP1.X = -(gdBodyWidth - BHip)
		dpP1.Y = -(udtSetting.HipDepth + 1)
		DrawMarkings(dpP0, dpP1)
		
		'Crotch line
		dpP0.X = -(gdBodyWidth - BChest)
		dpP0.Y = 0.5
		' The panel's outer edge sits 2 × ButtonWidth + SeamAll beyond the hip side, away from
		' centre back. Body width 30, BHip 10, ButtonWidth 0.75 and SeamAll 0.5 give X -18,
		' against the hip side at -20. Unlike the front, this edge is vertical.
		dpP1.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
		dpP1.Y = 0.5
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
		dpP0.Y = 0.5
		dpP1.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
		dpP1.Y = -(udtSetting.HipDepth + 1)
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
		dpP0.Y = -(udtSetting.HipDepth + 1)
		dpP1.X = -(gdBodyWidth - BHip)
		dpP1.Y = -(udtSetting.HipDepth + 1)
		AddLineBP(dpP0, dpP1)
		
		'Add a piece name
		dpP0.X = -(gdBodyWidth) + 1
        ' Label height uses the module Depth, which this routine does not set.
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'Put some markings for slash lines
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' The back pants use the coverall slacks back routine, whereas the front used the overall
        ' slacks routine.
        modJumpsuitPantStyles.CoverallSlacksBack()
    End Sub
	
	
    'Routines to Draw a coverall front and back
    Friend Sub OversizedCoverallFront()
        Try
            ' The oversized front has no armhole: the shoulder runs level from the neck out to hip
            ' width, and a straight side drops to hip depth.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'cache Front & back waist lines
            BustCupAdjustment(BustAdj)

            ' Only the full jumpsuit ends at half hip depth and the overshirt RaiseWaist above hip
            ' depth; other types use the finish length setting.
            Select Case giGarmentType
                ' HipDepth 8 and RaiseWaist 2 give -4 for a full jumpsuit and -6 for an overshirt.
                ' OversizedCoverallBack repeats this choice, so the two must change together.
                Case GarmentTypes.U_FullJumpsuit
                    FinLength = -udtSetting.HipDepth / 2
                Case GarmentTypes.U_Overshirt
                    FinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                Case Else
                    FinLength = -udtSetting.FinLength
            End Select

            ' Only hip widths are loaded, because FHip sets both the shoulder X and the side X.
            modDartCalculations.GetHip(FHip, BHip)


            DrawNecklineFront(0, FinLength, BustAdj, 100, modLayerConstants.colUFront)
            ' NeckPt is copied from the global front neck point after the neckline has been drawn.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            DrawBustPt()

            ShoulderPt.X = -(FHip)
            ShoulderPt.Y = NeckPt.Y

            FSideWaist.X = -(FHip)
            FSideWaist.Y = -(udtSetting.HipDepth)

            'Draw the Neckline to shoulder line
            If udtStyle.FNeckline <> 8 Then
                ' When FNeckline is 8, this line is skipped and gdFShLth keeps its previous value.
                AddLineBP(NeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            End If

            AddLineBP(ShoulderPt, FSideWaist)

            ' Depth is not set here, so the label height depends on earlier routines.
            dpP0.X = -5
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'now draw the back
            OversizedCoverallBack()
        Catch ex As Exception
            GeneralError((System.Reflection.MethodInfo.GetCurrentMethod.Name), ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the front from centre back but uses FHip rather than BHip, so the back is as wide as
    ''' the front hip.
    ''' </summary>
    Friend Sub OversizedCoverallBack()
        Select Case giGarmentType
            Case modStructures.GarmentTypes.U_FullJumpsuit
                FinLength = -udtSetting.HipDepth / 2
            Case modStructures.GarmentTypes.U_Overshirt
                FinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
            Case Else
                FinLength = -udtSetting.FinLength
        End Select


        modDartCalculations.GetHip(FHip, BHip)

        'Draw the back neckline
        DrawNecklineBack(FinLength, 104, modLayerConstants.colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' The shoulder is level with the back neck point. Body width 30 and FHip 11 put both the
        ' shoulder and the side at X -19.
        ShoulderPt.X = -(gdBodyWidth - FHip)
        ShoulderPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, ShoulderPt)

        BSideWaist.X = -(gdBodyWidth - FHip)
        BSideWaist.Y = -(udtSetting.HipDepth)
        AddLineBP(BSideWaist, ShoulderPt)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'Put some markings for slash lines
        GetSeparatePiecesBackOffset(dpP0)
        ' The returned offset replaces dpP0, and its X is kept in gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    'Draw a set of Bibs & Top Front and Back
    Friend Sub BibTopFront()
        Try
            ' The T-shirt chest call supplies the hip widths; its FChest is overwritten just
            ' below.
            modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)

            ' The bib ends at Y 0. Chest width is FWidth/2 - 0.25 + FChestWidth with no design
            ' ease, so 14 and 0.5 give 7.25.
            FinLength = 0
            FChest = udtMeas.FWidth / 2 - 0.25 + udtSetting.FChestWidth

            Dim BustControlLine As Point2d
            BustControlLine.X = 0
            BustControlLine.Y = udtMeas.Cf - 3

            GetExtensions(FExtension, BExtension)

            'Draw MidFront
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
            'The front neckline and the centre front line
            modNecklineClosuresFront.DrawAlternateCenterFront(BustControlLine, FinLength, FExtension, 100, modLayerConstants.colUFront)

            dpP1.X = -(FChest - 0.5)
            dpP1.Y = BustControlLine.Y
            AddLineBP(BustControlLine, dpP1)

            'Level with bust point
            dpP0.X = -(FChest - 0.5)
            dpP0.Y = BustControlLine.Y
            dpP1.X = -(FChest - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            dpP2.X = -(FHip)
            dpP2.Y = 2
            ' Arc from the bust-line end, through a point 0.25 lower, to the hip side at Y 2; it
            ' curves the top edge into the side.
            AddArcBP(dpP2, dpP1, dpP0)

            dpP0.X = -(FHip)
            dpP0.Y = 2
            dpP1.X = -(FHip)
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)
            ' dpP1.X still holds -FHip from the side line, so the hem runs from (0, 0) to (-FHip,
            ' 0).
            dpP0.X = 0
            dpP0.Y = FinLength
            dpP1.Y = -(FHip)
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)

            'The center front seam allowance
            If udtSetting.SeamAll > 0 Then AddSeams(100, modLayerConstants.colUFront, True) 'Add the edit seams

            'Add a piece name
            dpP0.X = -5
            dpP0.Y = udtMeas.Cf - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'now draw the back
            BibTopBack()

            'Bibs and top have straight straps
            udtStyle.StrapStyle = CurvedStyles.C_Straight
            ' The strap style is changed in the shared style record before the straps are drawn,
            ' so it stays straight after this routine returns.
            StraightStraps()
        Catch ex As Exception
            GeneralError((System.Reflection.MethodInfo.GetCurrentMethod.Name), ex)
        End Try
    End Sub

    Friend Sub BibTopBack()
        modDartCalculations.GetTShirtChest(FChest, BChest, FHip, BHip)

        FinLength = 0
        BChest = udtMeas.BWidth / 2 - 0.25 + udtSetting.BChestWidth

        Dim BustControlLine As Point2d
        BustControlLine.X = -gdBodyWidth
        BustControlLine.Y = udtMeas.Cb - 5

        GetExtensions(FExtension, BExtension)

        'Draw MidBack
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        'The back neckline and the centre back line
        modNecklineClosuresBack.DrawAlternateCenterBack(BustControlLine, FinLength, BExtension, 104, modLayerConstants.colUBack)

        ' BWidth 15 and BChestWidth 0.5 give BChest 7.75, so with body width 30 the line ends 7.25
        ' in from centre back, at X -22.75.
        dpP1.X = -(gdBodyWidth - (BChest - 0.5))
        dpP1.Y = BustControlLine.Y
        AddLineBP(BustControlLine, dpP1)

        'Level with bust point
        dpP0.X = -(gdBodyWidth - (BChest - 0.5))
        dpP0.Y = BustControlLine.Y
        dpP1.X = -(gdBodyWidth - (BChest - 0.5))
        dpP1.Y = udtMeas.Cb - 5.25
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = 2
        ' Same three-point arc as the front: bust-line end, 0.25 below it, then the hip side at Y
        ' 2.
        AddArcBP(dpP2, dpP1, dpP0)

        dpP0.X = -(gdBodyWidth - BHip)
        dpP0.Y = 2
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        ' Hem along Y 0 from centre back to the hip side.
        AddLineBP(dpP0, dpP1)

        'Add a piece name
        dpP0.X = -4
        dpP0.Y = Depth
        gsPieceName = "Bib Top Back"

        'The center back seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(104, modLayerConstants.colUBack, True) 'Add the edit seams

        ' The drawn label reads "Bib Back", placed 2 in from centre back and 7 below Cb.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = udtMeas.Cb - 7
        gsPieceName = "Bib Back"
        DrawText(dpP0, 104)

        'Put some markings for slash lines
        GetSeparatePiecesBackOffset(dpP0)
        ' Pieces are separated using the offset returned into dpP0.
        SeparatePieces(104, dpP0)
    End Sub
End Module
