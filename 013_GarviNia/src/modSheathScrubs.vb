''' <summary>
''' Drafts sheath dress pattern pieces (a mock-wrap front, a paneled puzzle front, an action-pleat
''' back, a cross-panel front, a vented back and a back vent overlay) by adding lines, arcs and
''' markings to numbered CAD layers. Each routine loads body amounts through GetChest, GetWaist,
''' GetHip and related getters into the module fields, works out key points, draws each piece on its
''' own layer, then adds seam allowances and shifts pieces apart with SeparatePieces. Front points
''' use x = 0 as center front and are mirrored by negating x, while back points are measured from a
''' center back line at x = -gdBodyWidth. The front routines write gdFSideseamLength and gdFShLth,
''' which the back routines read through CalcBackArmDepth and the shoulder Locate, so the back side
''' seam and shoulder follow whichever front was drafted last. giFBodySide and giBBodySide are
''' switched between 0 and 1 to tell the shared drawing helpers which half of the body is being
''' drawn.
''' </summary>
Module modSheathScrubs
	
	''' <summary>
	''' Module-level points and amounts are shared by all the drafting routines and are never reset
	''' between calls, so a field a routine reads without setting it first holds whatever an earlier
	''' call left in it.
	''' </summary>
	Private LNeckPt As Point2d
	Private RFArmDepth, RFSideWaist, RArmscyeTop, RUArmMid, RLArmMid, RFUDartPoint As Point2d
	Private RMidSidePt, CfNeckPt, Int1 As Point2d
	''' <summary>
	''' Receives the status output of FindArcInt in SheathMockWrapFront.
	''' </summary>
	Private lReturnVal As Long = 0
	Private BWDart As Double, BLDartPoint As Point2d, FWDart As Double
	Private SideFrontFinLength, SideBackFinLength As Double
	Private BArmDepth, BNeckPt, FSideHem, FSideHip As Point2d
	Private BUDartPoint As Point2d, FArmDepth As Point2d
	Private ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight As Point2d
	Private NeckPt, ShoulderPt, LArmMid, UarmMid, SideDartCenter, SideDartPt As Point2d
	''' <summary>
	''' Filled by GetLayer with the layer number and color for the piece being drawn, and passed on
	''' to the skirt routines.
	''' </summary>
	Private iLayerNum As Integer, colLayerColor As System.Drawing.Color
	Private SideDartAngle As Double, SideTop, SideBottom, WaistLeftDart, WaistRightDart As Point2d
	Private BChest As Double, BSideWaist, dpP0, dpP1, dpP2 As Point2d
	Private FChest As Double, Depth As Double, FWaist As Double, FSideWaist As Point2d
	Private FUDartPoint As Point2d, LegLength As Double, P0, P1, P2 As Point2d
	Private FLDartPoint As Point2d
	Private FrontFinLength As Double ' Length of skirt on front
	Private BackFinLength As Double ' Length of skirt on back
	Private FHip, BHip, BustAdj As Double, BWaist, BExtension As Double
	'********************************************************************************************************
	'   SheathMockWrapFront
	'
	' Description: This function will draw the front pattern for the Basic Sheath style 1
	' CrossReference:
	'       DrawFront
	'********************************************************************************************************
	Friend Sub SheathMockWrapFront()
		' Errors in any step are reported through GeneralError with this method's name, and
		' geometry added before the failure stays on the drawing.
		Try
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)
            ' The fin lengths give FrontFinLength, which sets the y of the lower end of the line
            ' used to place the armhole depth.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Move depth of armhole down to allow for mock wrap overlap
            Depth -= (Depth + 1 - udtMeas.Cb / 2) - (0.375)
            SideDartAngle = 0
            ' Calculate the location of the armhole depth
            dpP0.x = -FChest
            dpP0.y = Depth
            dpP1.x = -FHip
            dpP1.y = FrontFinLength
            ' FArmDepth is placed along the line from the chest point at the new depth to the hip
            ' point at the front fin length, using the armdrop setting as the distance.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' Waist fit 2 drops the side seam straight down from the armhole, while other fits
            ' bring the waist in to three quarters inside the hip width.
            If udtStyle.WaistFit = 2 Then
                FSideWaist.x = FArmDepth.x
            Else
                FSideWaist.x = -(FHip - cTHREE_QUARTERS)
            End If
            ' The half-unit rise comes after FSideWaist.x has been copied, so only the armhole end
            ' of the side seam moves up.
            FArmDepth.y += 0.5
            FSideWaist.y = 0
            ' The back routines pass this global to CalcBackArmDepth so their side seams match
            ' this front side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' Calculate the neckline
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' Calculate the armhole and draw it
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' LNeckPt keeps the unmirrored neck point, because NeckPt is negated further down and
            ' the upper-front arc search still needs the original one.
            LNeckPt.x = NeckPt.x
            LNeckPt.y = NeckPt.y
            ' Draw the shoulderline
            DrawBustPt()
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            DrawSheathFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)
            ' Draw the style name
            dpP0.x = -3
            dpP0.y = FArmDepth.y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Waist darts are drawn here for the first half and again after the points are
            ' mirrored, so each half of the front gets its own set.
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            ' Draw the skirt
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            ' Save this information from the right side of the body
            giFBodySide = 1
            ' With giFBodySide now 1, the shared helpers draw on the second half, and the points
            ' below are mirrored across center front by negating x.
            DrawBustPt()
            ArmscyeTop.x = -ArmscyeTop.x
            FArmDepth.x = -FArmDepth.x
            FSideWaist.x = -FSideWaist.x
            FUDartPoint.x = -FUDartPoint.x
            UarmMid.x = -UarmMid.x

            ' RMidSidePt is where the wrap edge meets the side seam: halfway up a vertical side
            ' for waist fit 2, otherwise halfway along the drawn side seam, with the lower half
            ' drawn and marked at the waist.
            Select Case udtStyle.WaistFit
                Case 2
                    dpP0.x = FArmDepth.x
                    dpP0.y = 0
                    LocateMid(dpP0, FArmDepth, RMidSidePt)
                Case Else
                    LocateMid(FSideWaist, FArmDepth, RMidSidePt)
                    AddLineBP(RMidSidePt, FSideWaist)
                    DrawDiamondMarking(FSideWaist)
            End Select
            ' Create the mockwrap area on the upper left section
            Locate(NeckPt, ShoulderPt, 0.25, CfNeckPt)
            LinePt(NeckPt, CfNeckPt, 0.25, gdRAngle, CfNeckPt)
            AddArcBP(NeckPt, CfNeckPt, RMidSidePt)

            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            ' For waist fit 2 the skirt on this half starts at the wrap side point instead of the
            ' waist side point.
            If giGarmentType <> 5 Then
            Select Case udtStyle.WaistFit
                Case 2
                    DrawSheathFrontSkirt(RMidSidePt, FHip, iLayerNum, colLayerColor)
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select
            End If

            ' Add the seam allowance
            If udtSetting.SeamAll > cZERO Then AddSeams(100, colUFront, True)
            ' Add a separate piece for the right side face
            GetLayer(iLayerNum, colLayerColor, 9)
            ' Only these three points were still unmirrored, so after this every armhole point for
            ' the upper front piece is on the second half.
            NeckPt.x = -NeckPt.x
            ShoulderPt.x = -ShoulderPt.x
            LArmMid.x = -LArmMid.x
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' Create the mockwrap area on the upper right section
            dpP1.x = 0
            dpP1.y = 20
            dpP2.x = 0
            dpP2.y = -20
            FindArcInt(dpP1, dpP2, LNeckPt, CfNeckPt, RMidSidePt, Int1, dpP0, lReturnVal)
            ' Measuring the arc from the neck to Int1 and stepping a quarter further along it
            ' gives a control point just past center front, so the arc from Int1 to RMidSidePt
            ' follows the lower part of the same wrap edge.
            LegLength = LENGTHOFARC(LNeckPt, CfNeckPt, Int1)
            LocatePtArc(LNeckPt, CfNeckPt, Int1, (LegLength + 0.25), dpP0)
            AddArcBP(Int1, dpP0, RMidSidePt)
            ' Mirroring CfNeckPt makes the neck-to-center-front arc on this piece bow the same way
            ' as on the first half.
            CfNeckPt.x = -CfNeckPt.x
            AddArcBP(NeckPt, CfNeckPt, Int1)
            ' The circle marking at the center front crossing is drawn on both layer 9 and layer 1
            ' so the upper front and the main front carry matching notches, and layer 9 is
            ' selected again for the seams that follow.
            CircleMarking(Int1)
            AddLineBP(FArmDepth, RMidSidePt)
            GetLayer(iLayerNum, colLayerColor, 1)
            CircleMarking(Int1)
            GetLayer(iLayerNum, colLayerColor, 9)
            If udtSetting.SeamAll > cZERO Then AddSeams(131, colYFront, True)
            dpP0.x = 3
            dpP0.y = FArmDepth.y + 3
            gsPieceName = "Upper Front"
            DrawStyleText(dpP0, 131)
            ' Separate the pieces out
            dpP0.x = 3
            dpP0.y = 3
            SeparatePieces(131, dpP0)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	'********************************************************************************************************
	'   SheathPuzzleFront
	'
	' Description: This function will draw the front pattern for the Sheath style 2.
	'********************************************************************************************************
	Friend Sub SheathPuzzleFront()
		Try
            Dim JunkPt, LJunkPt, LSideHem, LSideHip, HemDartLeft, HemDartRight As Point2d
            Dim LeftNeckPt, LeftShoulderPt As Point2d
            ' Locate global front side body part variable to right side of body
            giFBodySide = 0
            ' Get the layer and color for the front patterns
            GetLayer(iLayerNum, colLayerColor, 1)
            ' Get the skirt fin lengths
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            ' Get other amounts needed for final lengths
            BustCupAdjustment(BustAdj)
            ' Unlike the mock wrap, this routine loads the dart points itself, because the dart
            ' apex shapes the seams between the puzzle pieces.
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The drop to the depth of the armhole
            Depth = udtMeas.Cb / 2
            ' Calculate side bust dart taper
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The armhole depth from the side bust dart calculation is raised by twice the bust
            ' cup adjustment.
            FArmDepth.y += BustAdj * 2
            ' The mirrored dart apex sets where the upper pieces meet and where the lower dart and
            ' hem dart sit.
            RFUDartPoint.x = -FUDartPoint.x
            RFUDartPoint.y = FUDartPoint.y
            FSideHip.x = -FHip
            FSideHem.x = FSideHip.x
            ' Draw hemline appropriate to side seam
            If udtSetting.HipDepth >= udtSetting.FinLength Then
                FSideHip.y = 0 - (udtSetting.FinLength - 1)
                FSideHem.y = 0 - udtSetting.FinLength
            Else
                FSideHip.y = -udtSetting.HipDepth
                FSideHem.y = 0 - udtSetting.FinLength
            End If

            ' JunkPt is the arc control point a quarter above the hip on the side line, used when
            ' waist fit 1 or 3 curves the side from waist to hip.
            JunkPt.x = FSideHem.x
            JunkPt.y = FSideHip.y + cQUARTER_INCH
            ' The L points repeat the hip, control and hem points on the positive-x half of the
            ' body.
            LSideHip.x = FHip
            LSideHip.y = FSideHip.y
            LJunkPt.x = LSideHip.x
            LJunkPt.y = JunkPt.y
            LSideHem.x = LSideHip.x
            LSideHem.y = FSideHem.y
            ' The hem dart legs sit one either side of the mirrored dart apex x, so the two lower
            ' pieces flare apart at the hem.
            HemDartLeft.x = RFUDartPoint.x - 1
            HemDartLeft.y = FSideHem.y
            HemDartRight.x = RFUDartPoint.x + 1
            HemDartRight.y = FSideHem.y
            ' ---------------------------------------------------------------------------------
            ' Draw the top section of the front
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            DrawRightFrontNeckline(BustAdj, SideDartAngle)
            ' DrawNecklineFront and DrawRightFrontNeckline leave the neck and shoulder points in
            ' gdpFNeckPt and gdpFShldPt, which are copied here.
            NeckPt.x = gdpFNeckPt.x
            NeckPt.y = gdpFNeckPt.y
            ShoulderPt.x = gdpFShldPt.x
            ShoulderPt.y = gdpFShldPt.y
            LeftNeckPt.x = -NeckPt.x
            LeftNeckPt.y = NeckPt.y
            LeftShoulderPt.x = -ShoulderPt.x
            LeftShoulderPt.y = ShoulderPt.y

            ' With a shoulder length setting, the shoulder point is first raised a quarter before
            ' its length is set.
            If udtSetting.ShoulderLength > cZERO Then ShoulderPt.y = gdpFShldPt.y + cQUARTER_INCH
            ' Establish the length of the shoulder
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The other-side shoulder is rebuilt from the final ShoulderPt so both shoulders use
            ' the adjusted length.
            LeftShoulderPt = ShoulderPt
            LeftShoulderPt.x = -LeftShoulderPt.x
            ' Calculate the armhole for the front of the garment
            UarmMid.x = ShoulderPt.x + cEIGHTH_INCH
            UarmMid.y = ShoulderPt.y - cTHREE_QUARTERS
            ArmscyeTop.x = (UarmMid.x + cQUARTER_INCH) - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - FArmDepth.y) / 2) + udtSetting.FChestLevel
            LArmMid.x = ArmscyeTop.x
            LArmMid.y = ArmscyeTop.y - cQUARTER_INCH

            If udtStyle.WaistFit = 2 Then FSideWaist.x = FArmDepth.x
            RArmscyeTop.x = -ArmscyeTop.x
            RArmscyeTop.y = ArmscyeTop.y
            RFArmDepth.x = -FArmDepth.x
            RFArmDepth.y = FArmDepth.y
            RFSideWaist.x = -FSideWaist.x
            RFSideWaist.y = FSideWaist.y
            RUArmMid.x = -UarmMid.x
            RUArmMid.y = UarmMid.y
            RLArmMid.x = -LArmMid.x
            RLArmMid.y = LArmMid.y
            ' Locate the lower dart point
            LegLength = ArmscyeTop.y - FUDartPoint.y
            FLDartPoint.x = RFUDartPoint.x
            FLDartPoint.y = -LegLength
            ' ---------------------------------------------------------------------------------
            ' Draw the shoulderline
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' Draw left side of body
            giFBodySide = 1
            DrawFrontShoulderLine(LeftNeckPt, LeftShoulderPt, ShoulderRight, ShoulderLeft)
            giFBodySide = 0
            ' ---------------------------------------------------------------------------------
            ' Draw the upper left section
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            ' gdFArmTop and gdFArmBot below add up to the front armhole length in gdFArmLength.
            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(LeftShoulderPt, RUArmMid, RArmscyeTop)
            ' Draw upper right piece
            AddLineBP(ArmscyeTop, RFUDartPoint)
            AddLineBP(RFUDartPoint, RArmscyeTop)

            ' Draw grainline on upper left section
            dpP0.x = 0
            ' The grainline starts one below the front neck depth on center front and runs 4 down.
            dpP0.y = udtMeas.Cf - udtSetting.FNeckDepth - 1
            dpP1.x = dpP0.x
            dpP1.y = dpP0.y - 4
            DrawGrainline(dpP0, dpP1)
            ' Add style name
            dpP0.x = ArmscyeTop.x + 6   ' The style name is located six inches over from the armhole
            dpP0.y = ArmscyeTop.y
            gsPieceName = "Top Section"
            DrawStyleText(dpP0, 100)
            ' ---------------------------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 7)
            ' Draw the lower left piece
            AddLineBP(ArmscyeTop, RFUDartPoint)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            AddLineBP(FArmDepth, FSideWaist)
            ' The back routines read this side seam length to size the back side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            AddLineBP(FSideWaist, FLDartPoint)
            AddLineBP(RFUDartPoint, FLDartPoint)
            ' Draw grainline on lower piece
            dpP0.x = -3
            dpP0.y = FArmDepth.y - 1
            dpP1.x = dpP0.x
            dpP1.y = FSideWaist.y + 1
            DrawGrainline(dpP0, dpP1)
            ' Add style name
            dpP0.x = ArmscyeTop.x + 2
            dpP0.y = ArmscyeTop.y - 4
            gsPieceName = "Middle Left Section"
            DrawText(dpP0, 102)
            ' ---------------------------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 5)
            ' Draw the lower right piece
            AddLineBP(RFUDartPoint, RArmscyeTop)
            AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)
            AddLineBP(RFArmDepth, RFSideWaist)
            AddLineBP(FLDartPoint, RFSideWaist)
            AddLineBP(RFUDartPoint, FLDartPoint)
            ' Draw grainline on lower piece
            dpP0.x = (RFArmDepth.x - 3)
            dpP0.y = FArmDepth.y - 1
            dpP1.x = dpP0.x
            dpP1.y = FSideWaist.y + 1
            DrawGrainline(dpP0, dpP1)
            ' Add style name
            dpP0.x = RArmscyeTop.x
            dpP0.y = RArmscyeTop.y - 4
            gsPieceName = "Middle Right Section"
            DrawText(dpP0, 103)
            ' ---------------------------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 3)
            ' Draw the left lower piece from the side seam to the center mockwrap line
            Select Case udtStyle.WaistFit
                Case 1, 3
                    AddArcBP(FSideWaist, JunkPt, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(HemDartLeft, FSideHem)
            AddLineBP(FSideWaist, FLDartPoint)
            AddLineBP(FLDartPoint, HemDartLeft)
            ' Draw grainline on lower section 
            dpP0.x = (FSideWaist.x + 1)
            dpP0.y = FSideWaist.y - 2
            dpP1.x = dpP0.x
            dpP1.y = HemDartLeft.y + 1
            DrawGrainline(dpP0, dpP1)
            ' Add style name
            dpP0.x = FSideHip.x + 3
            dpP0.y = FSideWaist.y - 4
            gsPieceName = "Lower Left Section"
            DrawText(dpP0, 101)
            ' ---------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Draw the lower right piece from the side seam to the center mockwrap line
            Select Case udtStyle.WaistFit
                Case 1, 3
                    AddArcBP(RFSideWaist, LJunkPt, LSideHip)
                Case Else
                    AddLineBP(RFSideWaist, LSideHip)
            End Select

            AddLineBP(LSideHip, LSideHem)
            AddLineBP(HemDartRight, LSideHem)
            AddLineBP(FLDartPoint, RFSideWaist)
            AddLineBP(FLDartPoint, HemDartRight)
            ' Draw grainline on lower section
            dpP0.x = (RFSideWaist.x - 1)
            dpP0.y = RFSideWaist.y - 2
            dpP1.x = dpP0.x
            dpP1.y = HemDartRight.y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.x = LSideHip.x - 3
            dpP0.y = FSideWaist.y - 4
            gsPieceName = "Lower Right Section"
            DrawText(dpP0, 108)

            ' --------------------------------------------
            ' add seam allowance
            If udtSetting.SeamAll > cZERO Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > cZERO Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > cZERO Then AddSeams(103, colUSSFront, True)
            If udtSetting.SeamAll > cZERO Then AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > cZERO Then AddSeams(108, colLFront, True)

            ' separate the pieces out
            dpP0.x = 0
            dpP0.y = 8
            SeparatePieces(100, dpP0)
            dpP0.x = -3
            dpP0.y = 4
            SeparatePieces(102, dpP0)
            dpP0.x = 3
            dpP0.y = 4
            SeparatePieces(103, dpP0)
            dpP0.x = -3
            dpP0.y = -1
            SeparatePieces(101, dpP0)
            dpP0.x = 3
            dpP0.y = -1
            SeparatePieces(108, dpP0)

		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	'********************************************************************************************************
	'   SheathActionPleatBack
	'
	' Description: This function will draw the back pattern for the Sheath and Cocktail styles 4.
	'********************************************************************************************************
	Friend Sub SheathActionPleatBack()
		' Unlike the front routines, this one has no error handler, so an exception reaches the
		' caller.
		Dim JunkPt, APt, Pt1 As Point2d
		Dim ArmscyeBot, ArmMid, ArmUpperPt As Point2d
		Dim Int1 As Point2d
		' Locate global back side body part variable
		giBBodySide = 0
		' Get the skirt fin lengths
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		' Get other amounts needed for final lengths
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		' Get the back side waist measurement
		GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		' The back armhole depth is two thirds of Cf; with Cf 15, Depth is 10.
		Depth = (udtMeas.Cf / 3) * 2
		' Back x values are offsets from the center back line at -gdBodyWidth, so the armhole
		' depth lies BChest in from center back.
		BArmDepth.x = -(gdBodyWidth - BChest)
		BArmDepth.y = Depth
		BSideWaist.x = -(gdBodyWidth - (BHip - cTHREE_QUARTERS))
		BSideWaist.y = 0

		DrawNecklineBack(BackFinLength, 104, colUBack)

		GetLayer(iLayerNum, colLayerColor, 2)
		' Draw back side seam
		CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

		' Waist fit 2 puts the side waist straight below the armhole depth.
		If udtStyle.WaistFit = 2 Then
			BSideWaist.x = BArmDepth.x
			BSideWaist.y = cZERO
		End If
		
		APt.x = gdpBNeckPt.x
		APt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y
		' The back shoulder is set to the front shoulder length gdFShLth. ShoulderLeft is a
		' quarter of that length in from the shoulder end, and ShoulderRight is midway between
		' ShoulderLeft and the neck; with gdFShLth 4, that is 3 and 1.5 along from the neck.
		Locate(APt, ShoulderPt, gdFShLth, ShoulderPt)
		Locate(ShoulderPt, APt, gdFShLth / 4, ShoulderLeft)
		LocateMid(ShoulderLeft, APt, ShoulderRight)
		' Calculate the length of the back pleat front
		dpP0.x= -gdBodyWidth
		dpP0.y= BSideWaist.y
		LegLength = LINELENGTH(dpP0, BSideWaist)
		Locate(BSideWaist, dpP0, LegLength / 3, JunkPt)

		UarmMid.x = ShoulderPt.x - cEIGHTH_INCH
		UarmMid.y = ShoulderPt.y - cTHREE_QUARTERS
		ArmscyeTop.x = (UarmMid.x - cQUARTER_INCH) + udtSetting.BChestWidth
		ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - BArmDepth.y) / 2) + udtSetting.BChestLevel
		' The length-matched back shoulder is written back to the global for later back routines.
		gdpBShldPt.x = ShoulderPt.x
		gdpBShldPt.y = ShoulderPt.y

		GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
		' gdBArmLength adds this lower back armhole length to gdBArmTop as it stands at this
		' point.
		gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
		gdBArmLength = gdBArmTop + gdBArmBot
		' ArmMid splits the lower armhole arc, and ArmUpperPt and Pt1, a quarter above and below
		' its midpoint along the arc, are the control points for the upper and lower halves drawn
		' on separate side pieces.
		LocateMidArc(BArmDepth, LArmMid, ArmscyeTop, ArmMid)
		LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 + cQUARTER_INCH, ArmUpperPt)
		LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 - cQUARTER_INCH, Pt1)
		' Draw in the bottom piece
		AddLineBP(APt, ShoulderLeft)
		CircleMarking(ShoulderLeft)
		
		dpP0.x = JunkPt.x
		dpP0.y = JunkPt.y + cQUARTER_INCH
		LegLength = LENGTHOFARC(JunkPt,dpP0,ArmMid)
		LocatePtArc(JunkPt, dpP0, ArmMid, (LegLength / 3), ArmscyeBot)
		Locate(ShoulderLeft, APt, 0.25, P0)
		LinePt(ShoulderLeft, P0, 0.25, gdRAngle, P0)
		AddArcBP(ShoulderLeft, P0, ArmscyeBot)
		AddArcBP(JunkPt, dpP0, ArmscyeBot)
		Int1.x = JunkPt.x
		Int1.y = BackFinLength
		RectangleMarking(JunkPt)
		
		dpP0.x= -gdBodyWidth 
		dpP0.y= BSideWaist.y
		' For length 1 only, the back waist from center back to JunkPt is closed here, because the
		' skirt below is drawn only for other lengths.
		If udtStyle.ULength = 1 Then
			AddLineBP(JunkPt, dpP0)
		End If
		
		' gdBWaistLength starts with the center back to JunkPt span and has the JunkPt to side
		' span added further down.
		gdBWaistLength = LINELENGTH(dpP0, JunkPt)

		dpP0.x = -(gdBodyWidth - 1)
		dpP0.y = BArmDepth.y
		gsPieceName = "Back"
		DrawText(dpP0, 104)
		' Draw in the upper piece
		GetLayer(iLayerNum, colLayerColor, 6)
		' Draw the back shoulderline
		AddLineBP(ShoulderPt, ShoulderRight)
		CircleMarking(ShoulderLeft)
		' Draw the back armhole
		DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
		AddArcBP(ArmscyeTop, ArmUpperPt, ArmMid)
		FilledCircleMarking(ArmscyeTop)
		
		dpP0.x = JunkPt.x
		dpP0.y = JunkPt.y + cQUARTER_INCH
		AddArcBP(JunkPt, dpP0, ArmMid)
		Locate(ShoulderRight, APt, cQUARTER_INCH, P1)
		LinePt(ShoulderRight, P1, cQUARTER_INCH, gdRAngle, P1)
		AddArcBP(ShoulderRight, P1, JunkPt)
		RectangleMarking(JunkPt)
		
		dpP0.x= ShoulderRight.x - 0.5
		dpP0.y= BArmDepth.y
		gsPieceName = "Upper Side"
		DrawText(dpP0, 106)

		dpP0.x = ShoulderRight.x + 1
		dpP0.y = ShoulderRight.y - 1
		dpP1.x = dpP0.x
		dpP1.y = JunkPt.y + 3
		DrawGrainline(dpP0, dpP1)
		' The lower side piece takes the lower half of the armhole, from ArmMid to the armhole
		' depth, down to the waist.
		GetLayer(iLayerNum, colLayerColor, 8)
		AddArcBP(ArmMid, Pt1, BArmDepth)
		
		dpP0.x= JunkPt.x
		dpP0.y= JunkPt.y + 0.25
		AddArcBP(JunkPt, dpP0, ArmMid)
		RectangleMarking(JunkPt)

        ' Connect waist lines together
        Select Case udtStyle.WaistFit
			Case 1, 3
				AddLineBP(BArmDepth, BSideWaist)
			Case 2
				If udtStyle.ULength = 1 Then AddLineBP(BArmDepth, BSideWaist)
		End Select
	   
		If udtStyle.ULength = 1 Then AddLineBP(JunkPt, BSideWaist)

		' With a center back to JunkPt span of 6 and a JunkPt to side span of 3, the total back
		' waist length is 9, and it is also stored in gdBStWaistLen.
		gdBWaistLength = gdBWaistLength + LINELENGTH(JunkPt, BSideWaist)
		gdBStWaistLen = gdBWaistLength
		dpP0.x = (ArmscyeBot.x + 1)
		dpP0.y = BArmDepth.y - 2
		gsPieceName = "Lower Side"
		DrawText(dpP0, 105)
       
		dpP0.x = (ArmscyeBot.x + 2)
		dpP0.y = BArmDepth.y - 3
		dpP1.x = dpP0.x
		dpP1.y = BackFinLength + 1
		DrawGrainline(dpP0, dpP1)
		' Draw in the center piece
		GetLayer(iLayerNum, colLayerColor, 4)
		AddLineBP(ShoulderLeft, ShoulderRight)
		
		AddArcBP(ShoulderRight, P1, JunkPt)
		AddArcBP(ShoulderLeft, P0, ArmscyeBot)
		
		dpP0.x= JunkPt.x
		dpP0.y= JunkPt.y + 0.25
		AddArcBP(JunkPt,  dpP0, ArmscyeBot)

		dpP0.x = ShoulderRight.x - 0.5
		dpP0.y = BArmDepth.y
		gsPieceName = "Pleat Facing"
		DrawText(dpP0, 107)

		dpP0.x = ShoulderRight.x
		dpP0.y = ShoulderRight.y - 2
		dpP1.x = dpP0.x
		dpP1.y = JunkPt.y + 5
		DrawGrainline(dpP0, dpP1)

		GetLayer(iLayerNum, colLayerColor, 2)
		
		' For waist fit 2 the side waist is moved to the armhole depth point before the darts and
		' skirt read it.
		If udtStyle.WaistFit = 2 Then
			BSideWaist.x = BArmDepth.x
			BSideWaist.y = BArmDepth.y
		End If
		
		If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
		' Draw the skirt
		If udtStyle.ULength <> 1 Then DrawSheathActionPleatBackSkirt(JunkPt,  BSideWaist, BHip)
		' Add seam allowance
		If udtSetting.SeamAll > cZERO Then AddSeams(104, colUBack, True)
		If udtSetting.SeamAll > cZERO Then AddSeams(107, colUCBack, True)
		If udtSetting.SeamAll > cZERO Then AddSeams(105, colUSBack, True)
		If udtSetting.SeamAll > cZERO Then AddSeams(106, colUSSBack, True)
		' Separate out the pieces
		dpP0.x= -(FHip + 14)
		dpP0.y= cZERO
		SeparatePieces(104, dpP0)
		dpP0.x= -(FHip + 8)
		dpP0.y= cZERO
		SeparatePieces(107, dpP0)
		dpP0.x= -(FHip + cTHREE)
		dpP0.y = 0
		SeparatePieces(106, dpP0)
		GetSeparatePiecesBackOffset(dpP0)
		SeparatePieces(105, dpP0)
		gdBackXOffset = dpP0.x
	End Sub
	'********************************************************************************************************
	'   SheathCrossPanelFront
	'
	' Description: This function will draw the front pattern for the Sheath styles 5 & 6.
	'********************************************************************************************************
	Friend Sub SheathCrossPanelFront()
		Try
            giFBodySide = 0
			' Get the layer and color for the front patterns
			GetLayer(iLayerNum, colLayerColor, 1)
			GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            BustCupAdjustment(BustAdj)
			GetFrontDartPoint(FUDartPoint, FLDartPoint)
			GetChest(FChest, BChest)
			GetWaist(FWaist, BWaist)
			GetHip(FHip, BHip)
			' The waist dart width is split evenly either side of the apex x below; with FWDart
			' 1.5 and FUDartPoint.x -3.5, the legs are at -2.75 and -4.25.
			FWDart = GetFrontDartWidth(FWaist, FHip)
			' Calculate side bust dart taper
			CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
			' The side dart angle is measured from the side dart legs about the bust apex, and the
			' armhole and shoulder points below are turned by it about FUDartPoint.
			SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
			FArmDepth.y += BustAdj * 2
			' The drop to the depth of the armhole
			Depth = udtMeas.Cb / 2
			' Draw the front bust darts
			WaistRightDart.x = FUDartPoint.x + FWDart / 2
			WaistRightDart.y = 0
			WaistLeftDart.x = FUDartPoint.x - FWDart / 2
			WaistLeftDart.y = 0
			If udtStyle.WaistFit = 2 Then FSideWaist.x = FArmDepth.x
			' Draw the neckline
			Dim PlaS As Double = 0
			' Only BExtension is used from the extensions, for the center back that this front
			' routine draws on back layer 104 before going back to layer 1.
			GetExtensions(PlaS, BExtension)
			CalcNeckline()
			CalcNeckShoulderPoints(BustAdj)
			DrawBackNeckline(BackFinLength, 104, colUBack)
            DrawCenterBack(BackFinLength, BExtension, 104, colUBack)
			GetLayer(iLayerNum, colLayerColor, 1)
			' Draw the armhole
			CalcFrontShoulderPt(NeckPt, ShoulderPt)
			CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
			' The panel seam meets the shoulder at half its length plus ShoulderDartPos, before
			' ShoulderPt is turned below.
			LegLength = LINELENGTH(NeckPt, ShoulderPt) / 2 + udtSetting.ShoulderDartPos
			' With a 5-long shoulder and ShoulderDartPos 0.5, the panel seam meets the shoulder 3
			' from the neck.
			Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
			' Adjust pattern according to the new side dart
			LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
			' The turned armhole top goes into ArmscyeBottom and is copied to ArmscyeTop once the
			' other points are turned. Each point keeps its own distance from FUDartPoint.
			LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
			
		   
			LegLength = LINELENGTH(FUDartPoint, LArmMid)
			LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
			LegLength = LINELENGTH(FUDartPoint, FArmDepth)
			LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
			ArmscyeTop.x = ArmscyeBottom.x
			ArmscyeTop.y = ArmscyeBottom.y
			LegLength = LINELENGTH(FUDartPoint, UarmMid)
			LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
			LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
			LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
			LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
			' The turned panel point goes to ShoulderLeft while ShoulderRight stays unturned, so
			' the center front and side front pieces each get their own end of the panel seam at
			' the shoulder.
			LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
			
			' The center front panel runs from the neck along the shoulder to the panel point,
			' down to the apex and on to the right waist dart leg, which gets a notch.
			AddLineBP(NeckPt, ShoulderRight)
			AddLineBP(ShoulderRight, FUDartPoint)
			AddLineBP(FUDartPoint, WaistRightDart)
			dpP1.x = WaistRightDart.x + cQUARTER_INCH
			dpP1.y = WaistRightDart.y
			DrawNotch(WaistRightDart, dpP1)

			' Balance marks 2 from the apex on each edge of each piece line the two panel pieces
			' up when sewing.
			Locate(FUDartPoint, ShoulderRight, 2, P0)
			Locate(FUDartPoint, WaistRightDart, 2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)

			GetLayer(iLayerNum, colLayerColor, 7)
			AddLineBP(ShoulderLeft, ShoulderPt)
			DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
			
			Locate(FUDartPoint, ShoulderLeft, 2, P0)
			Locate(FUDartPoint, WaistLeftDart, 2, P1)
			' P2, 1.75 from the apex toward the left waist leg, is the control point that rounds
			' the side front edge across the bust.
			Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			AddLineBP(ShoulderLeft, P0)
			AddLineBP(WaistLeftDart, P1)
			dpP1.x = WaistLeftDart.x - cQUARTER_INCH
			dpP1.y = WaistLeftDart.y
			DrawNotch(WaistLeftDart, dpP1)

			AddArcBP(P0, P2, P1)
			FilledRectangleMarking(P0)
			FilledRectangleMarking(P1)
			' The back routines read this side seam length through CalcBackArmDepth.
			gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
			
			' Waist fit 1 or 3 draws the side seam; waist fit 2 collapses the side waist onto the
			' armhole depth for the skirt.
			If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
				AddLineBP(FArmDepth, FSideWaist) ' Draw Sideseam
			ElseIf udtStyle.WaistFit = 2 Then
				FSideWaist.x = FArmDepth.x
				FSideWaist.y = FArmDepth.y
			End If
			
			dpP0.x = FArmDepth.x + 3
			dpP0.y = FArmDepth.y
			dpP1.x= FArmDepth.x + 3
			dpP1.y = FrontFinLength  + 3
			DrawGrainline(dpP0, dpP1)

			If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
			If giGarmentType <> 5 Then
				DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
			End If

			dpP0.x= ShoulderRight.x + 3
			dpP0.y= FArmDepth.y - 1
			gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.x= FArmDepth.x + 4
            dpP0.y= FArmDepth.y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            GetLayer(iLayerNum, colLayerColor, 1)
            dpP0.x = 0
            dpP0.y= FrontFinLength
            dpP1.x = 0
            dpP1.y = FUDartPoint.y
            DrawGrainline(dpP0, dpP1)

            ' Save this information from the right side of the body
            giFBodySide = 1
            ArmscyeTop.x = -ArmscyeTop.x
            FArmDepth.x = -FArmDepth.x
            SideTop.x = -SideTop.x
            SideBottom.x = -SideBottom.x
            SideDartPt.x = -SideDartPt.x
            SideDartCenter.x = -SideDartCenter.x
            FSideWaist.x = -FSideWaist.x
            FUDartPoint.x = -FUDartPoint.x
            FLDartPoint.x = -FLDartPoint.x
            UarmMid.x = -UarmMid.x
            LArmMid.x = -LArmMid.x
            WaistRightDart.x = -WaistRightDart.x
            ' Draw the left side of the front
            dpP0.x = udtSetting.DartPtHorz
            dpP0.y = udtSetting.DartPtVert
            ' On the second half, the panel edge runs from the neck through the mirrored apex and
            ' waist dart to the lower dart point, and a line runs from the lower dart point to the
            ' hem at the apex x.
            AddLineBP(NeckPt, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            AddLineBP(WaistRightDart, FLDartPoint)
            dpP1.x = FUDartPoint.x
            dpP1.y = FrontFinLength
            AddLineBP(dpP1, FLDartPoint)
            dpP1.x = WaistRightDart.x - cQUARTER_INCH
            dpP1.y = WaistRightDart.y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P1)
            FilledRectangleMarking(FLDartPoint)

            ' Draw the lower edge of the front
            dpP0.x = 0
            dpP0.y= FrontFinLength
            dpP1.x = FUDartPoint.x
            dpP1.y= FrontFinLength

            ' Garment type 2 with length 4 closes the hem with a plain line. Otherwise hem
            ' markings are drawn, and with a seam allowance a hem-width fold line and a vertical
            ' mark at the seam allowance past the apex x are added.
            If giGarmentType = 2 And udtStyle.ULength = 4 Then
                AddLineBP(dpP0, dpP1)
            Else
                DrawMarkings(dpP0, dpP1)
                If udtSetting.SeamAll > cZERO Then
                    dpP0.x = 0
                    dpP0.y= FrontFinLength - udtSetting.HemWidth
                    dpP1.x = FUDartPoint.x + udtSetting.SeamAll
                    dpP1.y= FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)

                    dpP0.x = FUDartPoint.x + udtSetting.SeamAll
                    dpP0.y= FrontFinLength
                    dpP1.x = FUDartPoint.x + udtSetting.SeamAll
                    dpP1.y= FrontFinLength - udtSetting.HemWidth
                    DrawMarkings(dpP0, dpP1)
                End If
            End If
			' Add seamall allowance
			If udtSetting.SeamAll > cZERO Then AddSeams(100, colUFront, True)
			If udtSetting.SeamAll > cZERO Then AddSeams(102, colUSFront, True)
			' Separate out the pieces
			Select Case udtStyle.HemlineSweep
				Case 1, 3
					dpP0.x= -cFOUR
					dpP0.y= cZERO
				Case 2
					dpP0.x= 0 - (5 + udtSetting.HemFlare)
					dpP0.y= cZERO
			End Select
			SeparatePieces(102, dpP0)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
		End Try
	End Sub
	'********************************************************************************************************
	'   SheathVentBack
	'
	' Description: This function will draw the back pattern for the Sheath Style 5 & 6.
	' Cross References:
	'       DrawBack
	'********************************************************************************************************
	Friend Sub SheathVentBack()
		Dim Pt3 As Point2d
		Dim Jpt As Point2d
		GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		GetBackDartPoint(BUDartPoint, BLDartPoint)
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		' The back waist dart width is centered on the back dart apex x for the two waist dart
		' legs.
		BWDart = GetBackDartWidth(BWaist, BHip)
		Depth = (udtMeas.Cf / 3) * 2
		BArmDepth.x = -(gdBodyWidth - BChest)
		BArmDepth.y = Depth
		' Adjust the sideseams so both sides are equal and fit
		BSideWaist.x = -(gdBodyWidth - (BHip - cTHREE_QUARTERS))
		BSideWaist.y = cZERO
		WaistLeftDart.x = BUDartPoint.x - BWDart / 2
		WaistLeftDart.y = 0
		WaistRightDart.x = BUDartPoint.x + BWDart / 2
		WaistRightDart.y = 0
		' Adjust the sideseams so both sides are equal and fit
		CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
		' Draw the neckline
		Int1.x = -gdBodyWidth
		Int1.y = BArmDepth.y - udtSetting.KickPleatHeight 
		Jpt.x = BUDartPoint.x  
		Jpt.y = Int1.y
		' The back neckline is drawn onto the upper center back layer 106 down to the dividing
		' line.
		DrawNecklineBack(Int1.y, 106, colUSSBack)
        ' ----------------------------------------------------------------------------------------
        ' Draw upper left piece of back
        GetLayer(iLayerNum, colLayerColor, 6)

        ' CalcBackShoulderDarts fills gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt, which
        ' frame the upper pieces below.
        CalcBackShoulderDarts()

		ShoulderPt.x = gdpBShldPt.x
        ShoulderPt.y = gdpBShldPt.y
		BNeckPt.x = gdpBNeckPt.x
		BNeckPt.y = gdpBNeckPt.y

        UarmMid.x = ShoulderPt.x - cEIGHTH_INCH
        UarmMid.y = ShoulderPt.y - cTHREE_QUARTERS
        ArmscyeTop.x = (UarmMid.x - cQUARTER_INCH) + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - BArmDepth.y) / 2) + udtSetting.BChestLevel
        LArmMid.x = ArmscyeTop.x
        LArmMid.y = ArmscyeTop.y - cQUARTER_INCH
        AddLineBP(BNeckPt, gdpLeftBackDt)

        ' Dart shape 2 with 4 darts adds an ease marking halfway along each shoulder section.
        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
            Locate(BNeckPt, gdpLeftBackDt, cHALF, P1)
            FilledEaseCircleMarking(P1)
        End If

        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)
        dpP1.x = BUDartPoint.x
        dpP1.y = Jpt.y + cQUARTER_INCH

        ' The upper center back edge curves from the shoulder dart point to Jpt through a control
        ' point a quarter above Jpt.
        AddArcBP(gdpBShoulderDtPt, dpP1, Jpt)

        ' The dart point marking goes on the upper layer when the apex is above the dividing line
        ' and on layer 2 when it is below, and an apex exactly on the line gets no marking here.
        If BUDartPoint.y > Jpt.y Then FilledCircleMarking(BUDartPoint)

        ' The dividing line is drawn on both layers so the upper and lower center back pieces
        ' share it.
        AddLineBP(Int1, Jpt)
        GetLayer(iLayerNum, colLayerColor, 2)
        AddLineBP(Int1, Jpt)
        If BUDartPoint.y < Jpt.y Then FilledCircleMarking(BUDartPoint)
        ' ----------------------------------------------------------------------------------------
        Pt3.x = Int1.x
        Pt3.y = BackFinLength
        DrawCB(Int1, Pt3)
        
        If udtSetting.SeamAll > cZERO Then
            dpP0.x = Int1.x
            dpP0.y = Int1.y + udtSetting.SeamAll
            DrawHemline(Int1, dpP0)
            dpP0.x = Int1.x
            dpP0.y = BackFinLength
            DrawHemline(Pt3, dpP0)
        End If

        AddLineBP(Jpt, WaistLeftDart)
        dpP0.x = WaistLeftDart.x - cQUARTER_INCH
        dpP0.y = WaistLeftDart.y
        DrawNotch(WaistLeftDart, dpP0)

        GetLayer(iLayerNum, colLayerColor, 8)
        ' Draw upper right piece of back
        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
            Locate(ShoulderPt, gdpRightBackDt, cHALF, P0)
            FilledEaseCircleMarking(P0)
        End If

        ' Armhole type 3 draws the back armhole in one call, and other types draw the upper and
        ' lower parts separately.
        Select Case udtStyle.ArmholeType
            Case 3
                DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

            Case Else
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth, LArmMid)
        End Select

        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.x = BUDartPoint.x
        dpP1.y = BUDartPoint.y + cQUARTER_INCH
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)
        dpP0.x = WaistRightDart.x + cQUARTER_INCH
        dpP0.y = WaistRightDart.y
        DrawNotch(WaistRightDart, dpP0)

        ' Waist fit 1 or 3 draws the side seam; waist fit 2 collapses the side waist onto the
        ' armhole depth for the skirt.
        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
            AddLineBP(BArmDepth, BSideWaist)
        ElseIf udtStyle.WaistFit = 2 Then
            BSideWaist.x = BArmDepth.x
            BSideWaist.y = BArmDepth.y
        End If

        dpP0.x = BArmDepth.x - cTHREE
        dpP0.y = BArmDepth.y
        dpP1.x = (BArmDepth.x - cTHREE)
        dpP1.y = BackFinLength + cTHREE
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then SheathBackWaistDarts()
        ' The princess back skirt is drawn for every garment type, unlike the front routines,
        ' which skip it for type 5.
        DrawSheathPrincessBackSkirt(BLDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        ' Put the style name on the pattern
        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = Int1.y - cTHREE
        gsPieceName = "Lower Center Back"
        DrawText(dpP0, 104)
        dpP0.x = -(gdBodyWidth - 1)
        dpP0.y = Int1.y + cTHREE
        gsPieceName = "Upper Center Back"
        DrawText(dpP0, 106)

        dpP0.x = BUDartPoint.x + 2
        dpP0.y = BUDartPoint.y  + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        ' Add seamall allowance
        If udtSetting.SeamAll > cZERO Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > cZERO Then AddSeams(105, colUSBack, True)
        If udtSetting.SeamAll > cZERO Then AddSeams(106, colUSSBack, True)
        ' Separate out the pieces
        Select Case udtStyle.HemlineSweep
            Case 1, 3
                dpP0.x= -(cFOUR * 2)
                dpP0.y= cZERO

            Case 2
                dpP0.x= (0 - udtSetting.HemFlare) * cTWO_POINT_FIVE
                dpP0.y= cZERO

        End Select

        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.x
        dpP0.x = dpP0.x - 5
        SeparatePieces(104, dpP0)

        dpP0.y = cTHREE
        SeparatePieces(106, dpP0)
        gdBackXOffset = dpP0.x
	End Sub
	'********************************************************************************************************
	'   BackVentOverlay
	'
	' Description: This function will draw the back vent overlay pattern for the Basic Sheath/Fitted Prepared Vent/Action Pleat Vent
	'							 or Vent Curve Style (1).
	' CrossReferences:
	'       DrawFront
	'********************************************************************************************************
	Friend Sub BackVentOverlay()
		Dim BackNeckPt As Point2d
		' Locate global back side body part variable
		giBBodySide = 0
		GetChest(FChest, BChest)
		GetWaist(FWaist, BWaist)
		GetHip(FHip, BHip)
		' The armhole depth is worked out as in the other back routines and fitted to the front
		' side seam.
		Depth = (udtMeas.Cf / 3) * 2
		BArmDepth.x = -(gdBodyWidth - BChest)
		BArmDepth.y = Depth
		BSideWaist.x = -(gdBodyWidth - (BHip - cTHREE_QUARTERS))
		BSideWaist.y = cZERO
		CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
		' Locate the bottom of the vent
		BSideWaist.x = BArmDepth.x + cHALF
		BSideWaist.y = BArmDepth.y - udtSetting.KickPleatHeight
		' Draw the neckline
		DrawNecklineBack(BSideWaist.y, 107, colUCBack)

		GetLayer(iLayerNum, colLayerColor, 4)
		BackNeckPt.x = gdpBNeckPt.x
		BackNeckPt.y = gdpBNeckPt.y
		ShoulderPt.x = gdpBShldPt.x
		ShoulderPt.y = gdpBShldPt.y

		DrawBackShoulderLine(BackNeckPt, ShoulderPt)

		UarmMid.x = ShoulderPt.x - cEIGHTH_INCH
		UarmMid.y = ShoulderPt.y - cTHREE_QUARTERS
		ArmscyeTop.x = (UarmMid.x - cQUARTER_INCH) + udtSetting.BChestWidth
		ArmscyeTop.y = ShoulderPt.y - ((ShoulderPt.y - BArmDepth.y) / 2) + udtSetting.BChestLevel
		DrawBackArmhole(BackNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
		' The back shoulder global is updated after DrawBackArmhole, which receives ShoulderPt.
		gdpBShldPt.x = ShoulderPt.x
		gdpBShldPt.y = ShoulderPt.y
		' Draw the sideseam
		AddLineBP(BArmDepth, BSideWaist)
		' Draw hem of vent, extending to centerline to sideseam
		dpP0.x = -gdBodyWidth 
		dpP0.y = BSideWaist.y
		AddLineBP(dpP0, BSideWaist)
		' Add the seam allowance
		If udtSetting.SeamAll > cZERO Then AddSeams(107, colUCBack, True)
		' Add the piece name
		dpP0.x = -(gdBodyWidth - cTHREE)
		dpP0.y = (BArmDepth.y) + 2
		gsPieceName = "Vent Back Overlay"
		DrawText(dpP0, 107)
		' Lengths 0 and 4 move the overlay 3 chest widths left and other lengths 2.5; with FChest
		' 10, that is -30 or -25.
		Select Case udtStyle.ULength
			Case 0, 4
				dpP0.x= -(FChest * cTHREE)
				dpP0.y = cZERO
				SeparatePieces(107, dpP0)
			Case Else
				dpP0.x= -(FChest * 2.5)
				dpP0.y = cZERO
				SeparatePieces(107, dpP0)
		End Select
	End Sub
End Module
