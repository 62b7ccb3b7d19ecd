' Draws sheath waist shaping as CAD lines: back waist pleats, and front waist darts for dresses
' and for bodices. Each routine starts by filling shared values through the Get* helpers: finish
' lengths, dart points, waist and hip. It then derives a dart width, chooses a hem-crossing flag
' (gbBDartHemInt or gbFDartHemInt) that steers every later branch, and draws legs and centre
' lines. The routines read and overwrite module-level points such as WaistLeftDart,
' WaistRightDart, BUDartPoint, FUDartPoint and the gdp*DartInt* intersections. Extra darts are
' placed by stepping from the previous dart's values, so their positions depend on the order of
' the steps.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports DevExpress.XtraPrinting
Imports System.Runtime.InteropServices.ComTypes

Partial Module modSheathWaistDarts
	' Dart Vars
	
	
	Friend Sub SheathBackWaistPleats()
		' bWaistTest marks the garment and length combinations whose pleats continue below the
		' waist. It stays False for any combination not listed below, and then only the upper part
		' of each pleat is drawn.
		Dim bWaistTest As Boolean
		
		' Reset here so a value left from an earlier call cannot steer the lower-leg branches;
		' only the hem tests further down may set it True.
		gbBDartHemInt = False
		
		' Y given to both waist ends of every pleat: 0, or minus Blousing or RaiseWaist (Blousing
		' 0.5 gives -0.5). A ULength with no matching case leaves it 0.
		Dim dWaistDrop As Double
		Select Case giGarmentType
            Case 2, 4, 7
                bWaistTest = True
                dWaistDrop = 0

            ' For these skirt types only ULength 0 or 4 draws lower legs; ULength 1 and 2 still
            ' move the waist ends but leave bWaistTest False.
            Case giBASICSKIRT, 16, 19, 20
                If udtStyle.ULength = 0 Or udtStyle.ULength = 4 Then bWaistTest = True

                Select Case udtStyle.ULength

                    Case 1
                        dWaistDrop = -udtSetting.Blousing

                    Case 2
                        dWaistDrop = -udtSetting.RaiseWaist

                    Case 4
                        dWaistDrop = 0

                End Select

            ' Garment type 5 draws lower legs only for ULength 0, and the hem test further down
            ' forces gbBDartHemInt False for it.
            Case 5
                If udtStyle.ULength = 0 Then bWaistTest = True

                Select Case udtStyle.ULength
                    Case 1
                        dWaistDrop = -udtSetting.Blousing
                    Case 2
                        dWaistDrop = -udtSetting.RaiseWaist
                    Case Else
                        dWaistDrop = 0

                End Select

        End Select

        ' Of the finish lengths filled here, only BackFinLength and SideBackFinLength are read
        ' afterwards, for the two hem points.
        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		Call GetBackDartPoint(BUDartPoint, BLDartPoint)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		' A Shaped centre back adds 1 to BWaist before the dart width is derived from it.
		If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1
        BWDart = GetBackDartWidth(BWaist, BHip)
		' Pleats narrower than 0.125 are not drawn: the routine returns before any geometry or
		' layer change, with gbBDartHemInt still False.
		If BWDart < 0.125 Then Exit Sub
		' The side hem sits at -(gdBodyWidth - BHip) and the centre-back hem at -gdBodyWidth, so
		' the hem line spans BHip in X; width 20 and hip 9 give -11 and -20.
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = SideBackFinLength

		CbHem.X = -gdBodyWidth
		CbHem.Y = BackFinLength
		WaistLeftDart.Y = dWaistDrop
		WaistRightDart.Y = dWaistDrop
		' Side 0 puts the left leg at the smaller X; side 1 swaps the legs. With BUDartPoint.X 3
		' and BWDart 1, side 0 gives left 2.5 and right 3.5, and side 1 gives left 3.5 and right
		' 2.5. Any other side value leaves both X untouched.
		Select Case giBBodySide
			Case 0
				WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
				WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
			Case 1
				WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
				WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
		End Select
		'**************************************************************
		
		If giGarmentType = giBASICSKIRT And udtStyle.ULength = 4 Then
			' For the basic skirt at ULength 4 the waist style decides the hem crossing; a style
			' outside 1 to 3 leaves the flag False.
			Select Case udtStyle.BWaistStyle
				Case 1 'Straight between the side dart legs
					' When the hem Y is greater than -LBDartLength, the lower dart end is set to
					' hem Y + 0.5 and the flag makes the lower legs stop at that level.
					If CbHem.Y > -udtSetting.LBDartLength Then
						BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True
                    End If
				Case 2, 3 'Hip Hugger, hip hugger sloped off at side
					' Styles 2 and 3 let GetBackDartPointHemInt judge the crossing from the left
					' leg, the lower point and the hem line; BDartPt is read only when a crossing
					' is reported.
					Call GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)
                    If gbBDartHemInt Then BLDartPoint.Y = BDartPt.Y + 0.5
			End Select
		Else
            ' All other cases are tested only when lower legs are drawn. They use the same
            ' LBDartLength comparison as style 1 but keep BLDartPoint unchanged.
            If bWaistTest Then
                If giGarmentType = 5 Then
                    gbBDartHemInt = False
                Else
                    If CbHem.Y > -udtSetting.LBDartLength Then
                        gbBDartHemInt = True
                    Else
                        gbBDartHemInt = False
                    End If
                End If
            End If
        End If

        '' Draw Dart Lines
        Dim tdist As Double
		
		' tdist is taken from the first pleat's legs before the waist points are moved, so every
		' later pleat reuses this spacing.
		tdist = Math.Abs(WaistRightDart.X - WaistLeftDart.X)
		
		' BDarts 5 to 8 skip the first pleat entirely; the extra pleats below are still drawn for
		' them.
		Select Case udtStyle.BDarts
            Case 5, 6, 7, 8
            Case Else
                Dim CadPoint1 As Point2d
                ' The upper part is two parallel legs, each running straight from BUDartPoint's Y
                ' at that leg's X to the waist end, plus a centre line, instead of meeting at a
                ' tip.
                CadPoint1.X = BUDartPoint.X + (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistRightDart)
                CadPoint1.X = BUDartPoint.X - (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistLeftDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)
                If bWaistTest Then
                    If gbBDartHemInt Then
                        ' At ULength 4 on the basic skirt the lower legs drop straight from each
                        ' waist end to BLDartPoint.Y, and the centre is drawn as a leg from the
                        ' waist level to that Y.
                        If giGarmentType = giBASICSKIRT And udtStyle.ULength = 4 Then
                            CadPoint1.X = WaistRightDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistRightDart, CadPoint1)
                            CadPoint1.X = WaistLeftDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistLeftDart, CadPoint1)
                            WaistDartCenter = LocateMid1(gdpRightDartInt1, gdpLeftDartInt1)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = CadPoint1.Y
                            Call DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Otherwise each leg is extended toward BLDartPoint until it meets the
                            ' hem line from CbHem to BSideHem. The left Y is copied from the right
                            ' so both ends are level, and the centre runs to their midpoint.
                            Call FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                            Call FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            Call DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)
                            WaistDartCenter = LocateMid1(gdpRightDartInt1, gdpLeftDartInt1)
                            Call DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        ' With no hem crossing, the lower legs are parallel verticals from
                        ' BLDartPoint's Y to each waist end, with a centre line from the waist
                        ' down to BLDartPoint.
                        CadPoint1.X = BLDartPoint.X + (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistRightDart)
                        CadPoint1.X = BLDartPoint.X - (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistLeftDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        Call DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
        End Select

        '*******************************************

        ' SET COLOR AND LAYER
        Select Case giGarmentType
            ' For the basic skirt and type 5 at lengths other than 4, BDarts 5 to 7 switch to
            ' layer 105 and colour colUSBack; this call sits after the first pleat and before the
            ' extra pleats.
            Case giBASICSKIRT, 5
                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.BDarts
                        Case 5, 6, 7
                            gActiveCAD.SetLayer(-1, 105)
                            gActiveCAD.SetColor(-1, colUSBack)
                    End Select
                End If

        End Select

        '*********************************************


        ' Draw Dart Lines
        Dim dBDartIncr As Double
		Dim dBDartAdj As Double
		' dBDartIncr is the gap between neighbouring pleats, and dBDartAdj is how much each extra
		' pleat is shortened at each end. A count outside 2 to 4 leaves both 0 and draws no extra
		' pleats.
		Select Case udtStyle.NumBTorsoDarts
			Case 2
				dBDartIncr = 2
				dBDartAdj = 1
			Case 3
				dBDartIncr = 1.5
				dBDartAdj = 0.75
            Case 4
                dBDartIncr = 1
                dBDartAdj = 0.5
        End Select
        ' The shortening is cumulative because each block subtracts dBDartAdj again. With 3 pleats
        ' (adj 0.75) the second top point is 0.75 lower in Y than the first and the third is 1.5
        ' lower. The lower point moves by the same amount unless a hem crossing fixed it.
        BUDartPoint.Y = BUDartPoint.Y - dBDartAdj


        If Not gbBDartHemInt Then BLDartPoint.Y = BLDartPoint.Y + dBDartAdj
		'Right side 1st piece
		Select Case udtStyle.NumBTorsoDarts
			Case 2, 3, 4
				Select Case giBBodySide
					Case 0
						' Side 0 steps toward larger X: the new left leg starts dBDartIncr past
						' the previous right leg. A right leg at 3.5, incr 2 and BWDart 1 give
						' legs at 5.5 and 6.5 with the centre at 6.
						WaistLeftDart.X = WaistRightDart.X + dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = WaistLeftDart.X + BWDart / 2
					Case 1
						' Side 1 steps toward smaller X: the new right leg ends dBDartIncr short
						' of the previous right leg (prior right 2.5, BWDart 1, incr 2 give -0.5
						' and 0.5). The hem-intersection X values are shifted by the same incr
						' plus width.
						WaistLeftDart.X = WaistRightDart.X - BWDart - dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = BUDartPoint.X
						gdpLeftDartInt2.X = gdpRightDartInt1.X - dBDartIncr - BWDart
						gdpRightDartInt2.X = gdpLeftDartInt1.X - dBDartIncr - BWDart
				End Select
                ' Each extra pleat repeats the first pleat's drawing with the moved points, and is
                ' drawn whatever BDarts holds.
                Dim CadPoint1 As Point2d
                CadPoint1.X = BUDartPoint.X - (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistLeftDart)
                CadPoint1.X = BUDartPoint.X + (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistRightDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

                If bWaistTest Then
                    If gbBDartHemInt Then
                        If giGarmentType = giBASICSKIRT And udtStyle.ULength = 4 Then
                            CadPoint1.X = WaistRightDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistRightDart, CadPoint1)
                            CadPoint1.X = WaistLeftDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistLeftDart, CadPoint1)
                            WaistDartCenter = LocateMid1(gdpRightDartInt1, gdpLeftDartInt1)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = CadPoint1.Y
                            Call DrawDartLeg(dpP0, dpP1)
                        Else
                            ' This crossing branch uses gdpLeftDartInt2 and gdpRightDartInt2,
                            ' whose X is assigned only in the side 1 branch above.
                            Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                            Call DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        CadPoint1.X = BLDartPoint.X - (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistLeftDart)
                        CadPoint1.X = BLDartPoint.X + (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        Call DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
        End Select

        '*********************
        BUDartPoint.Y = BUDartPoint.Y - dBDartAdj

		' Second shortening step; for a count of 2 it still runs, but nothing below is drawn.
		If Not gbBDartHemInt Then BLDartPoint.Y = BLDartPoint.Y + dBDartAdj
		'Right side 2nd piece
		Select Case udtStyle.NumBTorsoDarts
			' The third pleat, only for counts 3 and 4, steps from the second pleat's legs in the
			' same way.
			Case 3, 4
				Select Case giBBodySide
					Case 0
						WaistLeftDart.X = WaistRightDart.X + dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = WaistLeftDart.X + BWDart / 2
					Case 1
						WaistLeftDart.X = WaistRightDart.X - BWDart - dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = BUDartPoint.X
                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dBDartIncr - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dBDartIncr - BWDart
				End Select
                Dim CadPoint1 As Point2d
                CadPoint1.X = BUDartPoint.X - (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistLeftDart)
                CadPoint1.X = BUDartPoint.X + (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistRightDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

                If bWaistTest Then
                    If gbBDartHemInt Then
                        If giGarmentType = giBASICSKIRT And udtStyle.ULength = 4 Then
                            CadPoint1.X = WaistRightDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistRightDart, CadPoint1)
                            CadPoint1.X = WaistLeftDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistLeftDart, CadPoint1)
                            WaistDartCenter = LocateMid1(gdpRightDartInt1, gdpLeftDartInt1)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = CadPoint1.Y
                            Call DrawDartLeg(dpP0, dpP1)
                        Else
                            Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                            Call DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        CadPoint1.X = BLDartPoint.X - (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistLeftDart)
                        CadPoint1.X = BLDartPoint.X + (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        Call DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
        End Select

        '*********************
        BUDartPoint.Y = BUDartPoint.Y - dBDartAdj

		If Not gbBDartHemInt Then BLDartPoint.Y = BLDartPoint.Y + dBDartAdj
		'Right side 3rd piece
		Select Case udtStyle.NumBTorsoDarts
			' The fourth pleat, only for a count of 4.
			Case 4
				Select Case giBBodySide
					Case 0
						WaistLeftDart.X = WaistRightDart.X + dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = WaistLeftDart.X + BWDart / 2
					Case 1
						WaistLeftDart.X = WaistRightDart.X - BWDart - dBDartIncr
						WaistRightDart.X = WaistLeftDart.X + BWDart
						BUDartPoint.X = WaistLeftDart.X + BWDart / 2
						BLDartPoint.X = BUDartPoint.X
                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dBDartIncr - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dBDartIncr - BWDart
				End Select
                Dim CadPoint1 As Point2d
                CadPoint1.X = BUDartPoint.X - (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistLeftDart)
                CadPoint1.X = BUDartPoint.X + (tdist / 2)
                CadPoint1.Y = BUDartPoint.Y
                Call DrawDartLeg(CadPoint1, WaistRightDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

                If bWaistTest Then
                    If gbBDartHemInt Then
                        If giGarmentType = giBASICSKIRT And udtStyle.ULength = 4 Then
                            CadPoint1.X = WaistRightDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistRightDart, CadPoint1)
                            CadPoint1.X = WaistLeftDart.X
                            CadPoint1.Y = BLDartPoint.Y
                            Call DrawDartLeg(WaistLeftDart, CadPoint1)
                            WaistDartCenter = LocateMid1(gdpRightDartInt1, gdpLeftDartInt1)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = CadPoint1.Y
                            Call DrawDartLeg(dpP0, dpP1)
                        Else
                            Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                            Call DrawDartCenter(BUDartPoint, WaistDartCenter)
                        End If
                    Else
                        CadPoint1.X = BLDartPoint.X - (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistLeftDart)
                        CadPoint1.X = BLDartPoint.X + (tdist / 2)
                        CadPoint1.Y = BLDartPoint.Y
                        Call DrawDartLeg(CadPoint1, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        Call DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
		End Select
		'*************************************************************
		
	End Sub
	
	''' <summary>
	''' The dart intake is the whole FHip - 0.75 - FWaist, with no division by dart count; FHip 10
	''' and FWaist 7.5 give 1.75. A result under 0.125 is widened to 0.125 instead of being skipped.
	''' </summary>
	Friend Sub SheathFrontDartsForWaistDresses(ByVal dAngle As Double, ByVal FSideWaist As Point2d)
		gbFDartHemInt = False
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call BustCupAdjustment(BustAdj)
		FWDart = FHip - 0.75 - FWaist
		' End Legs********************
		If FWDart < 0.125 Then FWDart = 0.125
		' Both waist ends are placed at Y = FrontFinLength, the same Y as the centre-front hem
		' point set below.
		WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
		WaistLeftDart.Y = FrontFinLength
		WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
		WaistRightDart.Y = FrontFinLength
		FSideHem.X = -FHip
		FSideHem.Y = SideFrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		' GetFrontDartPointHemInt judges whether the right leg toward FLDartPoint meets the hem;
		' when it does, FLDartPoint.Y becomes the crossing Y + 0.5.
		Call GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
        If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5

        ' With a crossing, the left waist end and the left hem intersection are each relocated at
        ' their same distance from FUDartPoint using -dAngle, while the right side stays put.
        If gbFDartHemInt Then
            Call CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            'left side
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            Call LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
        Else
            ' Without a crossing, a hem point is made below FLDartPoint. FLDartPoint and the left
            ' waist end are relocated with -dAngle, and the relocated hem point goes into
            ' gdpLeftDartInt1 while gdpRightDartInt1 keeps its place.
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength

            'right side
            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            Call LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            Call LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
        End If

        Dim P1 As Point2d
        ' P1, the midpoint between the two waist ends after relocation, is the reference for
        ' shaping the dart end.
        P1 = LocateMid1(WaistRightDart, WaistLeftDart) 'Midpoint of waist dart legs

        '''''''' TRUE WAIST DART ENDS '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Select Case udtStyle.FDartShape
            ' Pointed: Locate is given a distance of -0.25 along the line from P1 toward
            ' FUDartPoint to move P1, and an arc through both waist ends and P1 closes the dart.
            Case 2 'pointed darts
                Call Locate(P1, FUDartPoint, -0.25, P1)
                Call AddArcBP(WaistLeftDart, P1, WaistRightDart)
            ' Curved: each leg's midpoint is nudged 0.25 in X (+ on the right, - on the left) and
            ' used as the bend point of that upper leg.
            Case 1 'Curved Darts
                Call LocateMid(WaistRightDart, FUDartPoint, dpP2)
                dpP2.X = dpP2.X + 0.25
                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                Call LocateMid(WaistLeftDart, FUDartPoint, dpP2)
                dpP2.X = dpP2.X - 0.25
                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                Call TrueWaistDartEnd(FUDartPoint, P1, WaistRightDart, WaistLeftDart)
            Case Else
                Call DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                Call DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                Call TrueWaistDartEnd(FUDartPoint, P1, WaistRightDart, WaistLeftDart)
        End Select
        '''''''' END TRUE WAIST DART ENDS ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        dpP0.X = 0
        ' The waist seam runs from X 0 at the right leg's Y to the right leg, then from the left
        ' leg to FSideWaist, leaving out the gap between the legs.
        dpP0.Y = WaistRightDart.Y

		Call AddLineBP(dpP0, WaistRightDart)
        LegLength = LINELENGTH(dpP0, WaistRightDart)

		Call AddLineBP(WaistLeftDart, FSideWaist)

        ' The length sums the two seam pieces so the dart intake is excluded; 3.2 to the right leg
        ' plus 5.1 from the left leg to the side gives 8.3. The empire globals copy it and the
        ' right leg's X.
        gdFStWaistLen = LINELENGTH(WaistLeftDart, FSideWaist) + LegLength
		gdEmpireFWaistLength = gdFStWaistLen

        gdpEmpireFRDart.X = WaistRightDart.X

	End Sub
	
	''' <summary>
	''' Unlike the dress version, the side points come from the body side, the waist ends sit at Y 0
	''' and the intake is split over NumFTorsoDarts.
	''' </summary>
	Friend Sub SheathFrontDartsForWaist(ByVal dAngle As Double)
		gbFDartHemInt = False
		Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
		Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
		Call GetWaist(FWaist, BWaist)
		Call GetHip(FHip, BHip)
		Call BustCupAdjustment(BustAdj)
		' Side 0 puts the side at negative X and side 1 mirrors it to positive, with the side
		' waist 0.75 inside the hip. Any other value leaves FSideWaist and FSideHip as they were.
		Select Case giFBodySide
			Case 0
				FSideWaist.X = -(FHip - 0.75)
				FSideWaist.Y = 0
				FSideHip.X = -FHip
				FSideHip.Y = -udtSetting.HipDepth
			Case 1
				FSideWaist.X = FHip - 0.75
				FSideWaist.Y = 0
				FSideHip.X = FHip
				FSideHip.Y = -udtSetting.HipDepth
		End Select
		' With FHip 10, FWaist 7 and two darts, (10 - 0.75 - 7) / 2 gives 1.125 per dart.
		FWDart = (FHip - 0.75 - FWaist) / udtStyle.NumFTorsoDarts
		' End Legs********************
		If FWDart < 0.125 Then FWDart = 0.125
		WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
		WaistLeftDart.Y = 0
		WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
		WaistRightDart.Y = 0
		' FSideHem stays at -FHip whatever the body side, unlike FSideWaist and FSideHip.
		FSideHem.X = -FHip
		FSideHem.Y = SideFrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		Call GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
		If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5

        ' With a crossing, CalcFrontDartHemInt fills the intersections, the left waist end and
        ' left hem point are relocated about FUDartPoint with -dAngle, and each lower leg runs
        ' from its waist end to its hem point.
        If gbFDartHemInt Then
            Call CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            'left side
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            Call LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
            Call AddLineBP(WaistRightDart, gdpRightDartInt1)
            Call AddLineBP(WaistLeftDart, gdpLeftDartInt1)
        Else
            ' Without a crossing, the right lower leg and a line straight down to the hem are
            ' drawn from FLDartPoint before anything moves. FLDartPoint is then overwritten by its
            ' relocated position, which the left leg and left hem line use, so this order matters.
            Call AddLineBP(FLDartPoint, WaistRightDart)
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength
            Call AddLineBP(FLDartPoint, gdpRightDartInt1)

            'right side
            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            Call LinePt(FUDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
            Call AddLineBP(FLDartPoint, WaistLeftDart)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            Call LinePt(FUDartPoint, gdpRightDartInt1, LegLength, -dAngle, gdpLeftDartInt1)
            Call AddLineBP(gdpLeftDartInt1, FLDartPoint)
        End If
        ' Locate is given FUDartPoint, the waist midpoint and UFDartLength and writes the new
        ' upper point back into FUDartPoint; both upper legs are then drawn to it.
        Call LocateMid(WaistRightDart, WaistLeftDart, P0)
        Call Locate(FUDartPoint, P0, udtSetting.UFDartLength, FUDartPoint)
        Call AddLineBP(FUDartPoint, WaistRightDart)
        Call AddLineBP(FUDartPoint, WaistLeftDart)
        '*********************************************************************
        Select Case udtStyle.NumFTorsoDarts
            ' Counts 2, 3 and 4 all add exactly one more dart, with waist ends 2.25 less in X than
            ' a dart centred on FUDartPoint. FBDartPoint is built from the dart point settings,
            ' Cf, BustAdj and UFDartLength, and the new upper point is placed 2.25 less in X and 1
            ' less in Y.
            Case 2, 3, 4
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) - 2.25
                WaistLeftDart.Y = 0
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2) - 2.25
                WaistRightDart.Y = 0
                Dim FBDartPoint As Point2d
                FBDartPoint.X = -udtSetting.DartPtHorz
                FBDartPoint.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FUDartPoint.X = FBDartPoint.X - 2.25
                FUDartPoint.Y = FBDartPoint.Y - 1
                ' FLDartPoint takes the new upper point's X and keeps its current Y.
                FLDartPoint.X = FUDartPoint.X
                LegLength = LINELENGTH(FUDartPoint, FBDartPoint)
                ' The new upper point, and each waist end and lower point below, are relocated
                ' about FBDartPoint with -dAngle at their same distance from it.
                Call LinePt(FBDartPoint, FUDartPoint, LegLength, -dAngle, FUDartPoint)
                ' The crossing branch uses gdpRightDartInt2 and gdpLeftDartInt2 as they stand;
                ' this routine does not assign them.
                If gbFDartHemInt Then
                    LegLength = LINELENGTH(FBDartPoint, WaistRightDart)
                    Call LinePt(FBDartPoint, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(FBDartPoint, gdpRightDartInt2)
                    Call LinePt(FBDartPoint, gdpRightDartInt2, LegLength, -dAngle, gdpRightDartInt2)
                    Call AddLineBP(WaistRightDart, gdpRightDartInt2)

                    LegLength = LINELENGTH(FBDartPoint, WaistLeftDart)
                    Call LinePt(FBDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    LegLength = LINELENGTH(FBDartPoint, gdpLeftDartInt2)
                    Call LinePt(FBDartPoint, gdpLeftDartInt2, LegLength, -dAngle, gdpLeftDartInt2)
                    Call AddLineBP(WaistLeftDart, gdpLeftDartInt2)

                    ' The second dart's centre runs from its upper point to the midpoint of its
                    ' hem ends, or to FLDartPoint when there is no crossing.
                    WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                    Call DrawDartCenter(FUDartPoint, WaistDartCenter)
                Else
                    LegLength = LINELENGTH(FBDartPoint, WaistRightDart)
                    Call LinePt(FBDartPoint, WaistRightDart, LegLength, -dAngle, WaistRightDart)
                    LegLength = LINELENGTH(FBDartPoint, FLDartPoint)
                    Call LinePt(FBDartPoint, FLDartPoint, LegLength, -dAngle, FLDartPoint)
                    Call AddLineBP(FLDartPoint, WaistRightDart)

                    LegLength = LINELENGTH(FBDartPoint, WaistLeftDart)
                    Call LinePt(FBDartPoint, WaistLeftDart, LegLength, -dAngle, WaistLeftDart)
                    Call AddLineBP(FLDartPoint, WaistLeftDart)
                    Call DrawDartCenter(FUDartPoint, FLDartPoint)
                End If

                ' Upper legs of the second dart, drawn to both waist ends after their relocation.
                Call AddLineBP(FUDartPoint, WaistRightDart)
                Call AddLineBP(FUDartPoint, WaistLeftDart)
        End Select
        '*************************************************************************
    End Sub

End Module
