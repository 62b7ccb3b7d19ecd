' Members of 005's modSkirtStyles that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modSkirtStyles.10.vb as they stand.
Partial Module modSkirtStyles
    Dim FCwd As Double
    Dim BCwd As Double
    Dim dAngle As Double
    Dim BDart As Double
    Dim FDart As Double
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d


	Friend Sub FlouncedSkirtFront()
		Dim dFlounceHeight As Double
		
		Try
			gActiveCAD.SetLayer(-1, 108)
			
			gActiveCAD.SetColor(-1, colLFront)
			
			Select Case giGarmentType
				Case 3
					' The two dimension routines take the same outputs in different orders, so
					' each argument list must keep its own order.
					Call GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
				Case Else
					Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
			End Select
			
			Select Case udtStyle.LWaist
				Case 3
					Call DrawSkirtFrontCasing((CfWaistPt), (FSideWaist), (FSideHip))
				Case 8
					Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case Else
					If udtStyle.NumFWaistDarts = 1 Then
						Call DrawOneFrontSkirtDart()
					ElseIf udtStyle.NumFWaistDarts = 2 Then 
						Call DrawTwoFrontSkirtDarts()
					ElseIf udtStyle.NumFWaistDarts = 3 Then 
						Call DrawThreeFrontSkirtDarts()
					Else
						AddLineBP(CfWaistPt, FSideWaist)
						gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
					End If
			End Select
			
			' The layer and colour are set again because the waist routines above may have left a
			' different layer or colour active.
			gActiveCAD.SetLayer(-1, 108)
			
			gActiveCAD.SetColor(-1, colLFront)

			FSideHem.X = FSideHip.X
			FSideHem.Y = 0#
			
			dpP0.X = 0#
			dpP0.Y = CfWaistPt.Y
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			' The hem starts at Y = 0, so LegLength equals CfWaistPt.Y.
			LegLength = LINELENGTH(dpP0, dpP1)
			Select Case udtStyle.NumTiers
				
				Case 1
					
					' The length below the hip is split into tiers plus two equal bands. With
					' LegLength 30 and HipDepth 8 and one tier, each band is 7.33. Tier marks go
					' at 7.33 and the hem at 14.67 below the hip, and the last band becomes the
					' flounce.
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 3
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					' The extra parentheses pass copies, so Locate cannot change dpP0 or dpP1 even
					' through a ByRef parameter.
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P1.Y
					Call DrawCF((CfWaistPt), (P1))
					
					' The mirror tag must come right after the centre front line is drawn, before
					' the short seam allowance extensions are added.
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P1.Y - udtSetting.SeamAll
					DrawCF(P1, dpP0)
					
				Case 2
					
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 4
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P2.Y
					Call DrawCF((CfWaistPt), (P2))
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P2.Y - udtSetting.SeamAll
					DrawCF(P2, dpP0)
					
				Case 3
					
					dFlounceHeight = (LegLength - udtSetting.HipDepth) / 5
					
					dpP0.X = 0#
					dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
					dpP1.X = 0#
					dpP1.Y = FSideHem.Y
					Call Locate((dpP0), (dpP1), dFlounceHeight, P0)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 2, P1)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 3, P2)
					Call Locate((dpP0), (dpP1), dFlounceHeight * 4, P3)
					
					dpP0.X = 0#
					dpP0.Y = FSideHip.Y
					Call DrawMarkings((dpP0), (FSideHip))
					dpP0.X = FSideHip.X
					dpP0.Y = P0.Y
					Call DrawMarkings((P0), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P1.Y
					Call DrawMarkings((P1), (dpP0))
					dpP0.X = FSideHip.X
					dpP0.Y = P2.Y
					Call DrawMarkings((P2), (dpP0))
					
					FSideHem.X = FSideHip.X
					FSideHem.Y = P3.Y
					Call DrawCF((CfWaistPt), (P3))
					
					bReturnVal = gActiveCAD.Last(glEHandle0)
					If bReturnVal = True Then
						Call SetMirrorLineXData(glEHandle0)
					End If
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
					
					DrawCF(CfWaistPt, dpP0)
					
					dpP0.X = CfWaistPt.X
					dpP0.Y = P3.Y - udtSetting.SeamAll
					DrawCF(P3, dpP0)
					
			End Select
			
			' Waist fit 3 gives a straight side from waist to hem; every other fit curves through
			' a point 0.25 above the hip.
			Select Case udtStyle.WaistFit
				Case 3
					AddLineBP(FSideWaist, FSideHem)
				Case Else
					dpP1.X = FSideHip.X
					dpP1.Y = FSideHip.Y + 0.25
					Call AddArcBP((FSideWaist), (dpP1), (FSideHip))
					AddLineBP(FSideHip, FSideHem)
			End Select
			
			Call FilledRectangleMarking((FSideHip))
			
			dpP1.X = 0#
			dpP1.Y = FSideHem.Y
			AddLineBP(FSideHem, dpP1)
			gdFHemline = LINELENGTH(FSideHem, dpP1)
			
			If udtSetting.SeamAll > 0 Then
				dpP0.X = CfWaistPt.X
				dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
				
				Call DrawCF(CfWaistPt, dpP0)
				
				Call AddSeams(108, colLFront, True)
			End If
			
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - 4
			gsPieceName = "Skirt Front"
			
			Call DrawStyleText(dpP0, 108)
			
			' The back is drawn before the flounce, and the flounce routine uses dFlounceHeight.
			' If the tier count is outside one to three, that height is 0.
			FlouncedSkirtBack()
			
			Select Case udtStyleText.SkirtFlounce
				Case "Circular"
					CircularRuffles(dFlounceHeight)
				Case "Gathered"
					StraightRuffles(dFlounceHeight)
				Case "Pleated"
					KnifePleatedHem(dFlounceHeight)
				Case "Handkerchief"
					HandkerchiefFlounce(dFlounceHeight)
				Case "Petal"
					' The front width is the absolute hip X. The back width is taken from
					' gdBodyWidth, because back pieces are placed with centre back at X =
					' -gdBodyWidth.
					PetalHemline(dFlounceHeight, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
			End Select
			
		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub


    ''' <summary>
    ''' Draws an eight panel facing
    '''
    ''' <para>Called from PanelSkirtFront, PanelSkirtBack</para>
    ''' </summary>
    Friend Sub EightPanelFacing(FSideHip As Point2d, FSideHem As Point2d, RFSideHip As Point2d, RFSideHem As Point2d)
        Try
            gActiveCAD.SetLayer(-1, MyLayers.FacingFront)
            gActiveCAD.SetColor(-1, colFacingFront)
            'Draw Eight Panel Facing - Starting with center front panel
            'Right side point = FSideWaist, FSideHip, FSideHem
            'Left Side = RFSideWaist, RFSideHip, RFSideHem
            Locate(FSideHem, FSideHip, udtSetting.FacingWidth, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetNumCopiesXData(glEHandle0, 7)	  ' Side Seam = 7 Lines
            End If
            Locate(RFSideHem, RFSideHip, udtSetting.FacingWidth, RFSideHip)
            AddLineBP(RFSideHip, RFSideHem)	  'Draw Back side Line
            AddLineBP(FSideHip, RFSideHip)
            LocateMid(FSideHip, RFSideHip, dpP0)
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)
            AddLineBP(RFSideHem, dpP0)
            FilledCircleMarking(FSideHem)	 'Xmark the hemline
            FilledCircleMarking(RFSideHem)

            dpP0.X = FSideHip.X / 2 'Draw Grainline
            dpP0.Y = FSideHip.Y - 0.25
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHem.Y - 1
            DrawGrainline(dpP0, dpP1)
            If udtSetting.SeamAll > 0 Then
                AddSeams(MyLayers.FacingFront, colFacingFront, True)
            End If

            dpP0.X = FSideHip.X + 1@' Return point back To waistline
            dpP0.Y = FSideHip.Y - 1
            gsPieceName = "Eight Panel Facing"
            DrawText(dpP0, MyLayers.FacingFront)

            dpP0.X = FSideHip.X - 8	 'Separate pattern pieces on layouts
            dpP0.Y = 0.0
            SeparatePieces(MyLayers.FacingFront, dpP0)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub


    Friend Sub SkirtFrontFacing(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal FExtension As Double)
        Dim dLength As Double

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' FSideHip here is the module field. Outside the flared-hem case it is never refilled in
        ' this routine, so it holds whatever the previous drawing routine left there.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        Select Case udtStyle.HemlineSweep

            Case 2
                'Skirt With Flared Hem
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                                   FCwd, BCwd, FWaist, BWaist, FDart, BDart)
                CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

                dpP0.X = -udtMeas.BustPoint : dpP0.Y = CfWaistPt.Y
                dpP1.X = dpP0.X : dpP1.Y = FSideHem.Y

                ' The flare is given in inches and turned into an angle, and the hem point is then
                ' swung out from the hip by that angle.
                dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)
                LinePt(FSideHip, FSideHem, udtSetting.HipDepth, -dAngle, FSideHem)

            ' The vented hem moves the side 1 inward and drops it back to the hem baseline.
            Case 3
                'Back Skirt Vented
                FSideHem.X = FSideHem.X - 1
                FSideHem.Y = 0
        End Select

        Select Case udtStyle.SkirtWrapShape
            ' The facing's inner edge is drawn at X = -1, and the extension curves from the waist
            ' back to centre front at the hem.
            Case 4
                'Petal 1
                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = -1 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = -1 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -4 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select


                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0 : dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)

            Case 6
                '2 Petals
                GetHip(FHip, 0)
                ' The hem corner is placed at full hip width on the baseline.
                FSideHem.X = -FHip
                FSideHem.Y = 0
                ' The FExtension argument is replaced here by twice the dart position.
                FExtension = udtSetting.FDartPosition * 2

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y - 0.25
                AddArcBP(dpP0, dpP1, FSideHem)
                dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, FSideHem)
                dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
                dpP1.X = 0 : dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0 : dpP2.Y = CfWaistPt.Y
                AddArcBP(dpP0, dpP1, dpP2)
            Case 5
                'Panels IntoSkirt Back
                dpP1.X = 0 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(CfWaistPt, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = 0 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -3 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                ' LINELENGTH is the straight distance, so the scallops end exactly at CfHem.Y only
                ' when CfWaistPt and CfHem share an X.
                LegLength = LINELENGTH(CfWaistPt, CfHem)
                ' The edge is split into ten equal scallops. For example, a length of 25 gives 2.5
                ' per scallop.
                dLength = LegLength / 10
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                ' Each arc bulges 0.5 out from the extension line. dpP0 steps down after each arc
                ' so the arcs chain end to end.
                For i As Integer = 1 To 10
                    dpP1.X = FExtension + 0.5 : dpP1.Y = dpP0.Y - (dLength / 2)  '0.5 radius
                    dpP2.X = FExtension : dpP2.Y = dpP0.Y - dLength
                    AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.Y = dpP0.Y - dLength
                Next i
                dpP0.X = FExtension : dpP0.Y = CfHem.Y
                AddLineBP(CfHem, dpP0)
            Case 2
                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = -1 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = -1 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -4 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = -1 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = 0 : dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

            Case 3
                'Round Back
                dpP1.X = 0 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                AddLineBP(CfWaistPt, dpP1)
                Select Case udtStyle.HemlineSweep
                    Case 2
                        'Curve Hem
                        Locate(FSideHem, FSideHip, udtSetting.FacingWidth, P0)
                        AddLineBP(P0, FSideHem)
                        dpP0.X = 0 : dpP0.Y = CfHem.Y + udtSetting.FacingWidth
                        dpP1.X = -3 : dpP1.Y = CfHem.Y + udtSetting.FacingWidth
                        AddArcBP(dpP0, dpP1, P0)
                        dpP0.X = CfHem.X - 3 : dpP0.Y = CfHem.Y
                        AddArcBP(CfHem, dpP0, FSideHem)
                    Case 3
                        'Vented
                        dpP0.X = FSideHem.X - 0.5 : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                    Case Else
                        'Straight
                        dpP0.X = FSideHem.X : dpP0.Y = dpP1.Y
                        AddLineBP(dpP0, FSideHem)
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(CfHem, FSideHem)
                End Select

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfHem.Y + 3
                AddLineBP(dpP0, dpP1)

                ' The rounded corner runs from 3 above the hem down to half the extension width at
                ' the hem.
                dpP0.X = FExtension : dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension : dpP1.Y = CfHem.Y + 2.75
                dpP2.X = FExtension / 2 : dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)
                AddLineBP(CfHem, dpP2)

        End Select
        dpP0.X = 1 : dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = 1 : dpP1.Y = CfHem.Y + 10
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 1 : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Wrap Facing Front"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        ' Garment type 6 moves the facing 35 across. All other types move it 15.
        Select Case giGarmentType
            Case 6
                dpP0.X = 35 : dpP0.Y = 0
            Case Else
                dpP0.X = 15 : dpP0.Y = 0
        End Select
        SeparatePieces(129, dpP0)
    End Sub


    '--------------------------------------------------------------------------------------------------------
    Friend Sub DrawSkirtCrotchTuck(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        'The crotch length reference line
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y
        DrawDartCenter(dpP0, FSideHip)
        'Seated figure crotch tuck
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub


    ''' <summary>
    ''' Draws the CF on the given layer and colour. Both points are ByVal. The module's dpP0 and
    ''' dpP1 are overwritten as scratch points.
    ''' </summary>
    Friend Sub DrawAlternateSkirtCenterFront(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, ByVal LayerNum As Long, ByVal LayerColor As Drawing.Color)
        Dim dFExtension As Double
        Dim dBExtension As Double
        Dim ButtonLoc As Double

        ' A button width below 0.75 uses 0.25, otherwise 0.5. The button line sits at
        ' ButtonWidth/2 + ButtonLoc, so 0.5 gives 0.5 and 1.0 gives 1.0.
        If udtSetting.ButtonWidth < 0.75 Then
            ButtonLoc = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            ButtonLoc = 0.5
        End If

        Call GetExtensions(dFExtension, dBExtension)

        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.LClosure
            ' The CF is a fold here, and short CF marks run SeamAll past both the waist and the
            ' hem.
            Case 0, 4, 5
                DrawCF(CfWaistPt, CfHem)
                If udtSetting.SeamAll > 0.0# Then
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)

                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    DrawCF(CfHem, dpP1)
                End If
            Case 9
                ' Closure 9 ignores GetExtensions and always uses 1.5. The outer edge is at
                ' absolute X = dFExtension, so the extension equals that width only when the CF
                ' lies at X 0.
                dFExtension = 1.5
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)

                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
            Case 1
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

                ' The button placement line is drawn in CF style, parallel to the CF.
                dpP0.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP0.Y = CfHem.Y
                dpP1.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(CfWaistPt, CfHem)
        End Select

    End Sub


    ''' <summary>
    ''' The casing front has no waist darts. The casing is drawn from the waist and hip points
    ''' before the center seams.
    ''' </summary>
    Friend Sub StraightCasingSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Closure 15 is a side button opening, so the side above the hip becomes markings
            ' instead of a cut line.
            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                ' For a side placket, the side below the hip is drawn as markings.
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure Then
                LegLength = LINELENGTH(dpP0, FSideHip)
                ' A seated figure gets a dart center at hip level from the CF. Two arc markings
                ' are placed 0.5 above and below it, reaching 0.25 past the CF.
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y
                DrawDartCenter(dpP0, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y - 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)

                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X - 0.25
                dpP1.Y = FSideHip.Y + 0.5
                DrawArcMarkings(dpP0, dpP1, FSideHip)
            End If

            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtSetting.SeamAll > 0.0# Then AddSeams(108, colLFront, True)

            ' The label is centered at half the hip X.
            dpP0.X = FSideHip.X / 2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

        Catch ex As Exception
            Dim st As String
            st = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Like the darted back, this has no Try, so exceptions reach the caller.
    ''' </summary>
    Friend Sub StraightCasingSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)
        Else
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        FilledRectangleMarking(BSideHip)

        SkirtBackHemShapes(CbHem, BSideHem)

        If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0.0# Then AddSeams(112, colLBack, True)
        If udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 2.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0.0#

        SeparatePieces(112, dpP0)

    End Sub


    Friend Sub StraightGatheredSkirtFront()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtFront
        '
        ' Description:      Draws the front panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' This is the gathered quarter-panel width. For example, waist 28, ease 1 and gathers
            ' 1.5 give 29 / 4 × 1.5 = 10.875.
            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CfWaistPt.X = 0

            If udtStyle.ULength = 3 Then
                ' With ULength 3 the waist sits RaiseWaist above the finished length.
                CfWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CfWaistPt.Y = udtSetting.SkirtFinLength
            End If

            FSideWaist.X = -d
            FSideWaist.Y = CfWaistPt.Y

            FSideHip.X = FSideWaist.X
            ' Hip height is measured from the hem, not from a raised waist. For example, 24 − 8
            ' gives 16.
            FSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Select Case udtStyle.FWaistStyle

                Case 2
                    ' Only the CF point moves. FSideWaist has already copied the base height, so
                    ' the waistline slopes toward the side.
                    CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth

                Case 3
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth

            End Select

            'CfHem - center front hemline point
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' This records the ungathered quarter waist, without SkirtGathers. For example, 29 / 4
            ' gives 7.25.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            ' StraightGatheredSkirtBack does not assign gdBWaistLength, so the back keeps this
            ' value.
            gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

            'Update
            Select Case udtStyle.LWaist

                ' LWaist 2, 3, 5 and 10 get a casing on skirts only. A dress gets a plain waist
                ' line.
                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CfWaistPt, FSideWaist)
                    Else
                        DrawSkirtFrontCasing(CfWaistPt,
                                             FSideWaist,
                                             FSideHip)
                    End If

                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)

            End Select

            ' The side hem X is forced after CalcFrontSkirtHemline, so the side seam drops
            ' straight from the waist. Its Y is left as that call set it.
            FSideHem.X = -d

            'SideClosure
            If udtStyle.LClosure = 15 Then

                ' With LClosure 15 the side is drawn only from hip to hem. The waist-to-hip part
                ' is left to the button closure routine.
                DrawMarkings(FSideWaist, FSideHip)
                AddLineBP(FSideHip, FSideHem)
                FrontSideButtonClosure(CfWaistPt,
                                       FSideWaist,
                                       FSideHip)
            Else

                AddLineBP(FSideWaist, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0,
                               108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub


    Friend Sub StraightGatheredSkirtBack()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtBack
        '
        ' Description:      Draws the back panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            ' CB lies at −gdBodyWidth, and the side waist lies d to its right. For example, 30 and
            ' 10.875 put the side at −19.125.
            CbWaistPt.X = -gdBodyWidth

            If udtStyle.ULength = 3 Then
                CbWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CbWaistPt.Y = udtSetting.SkirtFinLength
            End If

            BSideWaist.X = -(gdBodyWidth - d)
            BSideWaist.Y = CbWaistPt.Y

            BSideHip.X = BSideWaist.X
            BSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Select Case udtStyle.BWaistStyle

                Case 2
                    CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth

                Case 3
                    CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth

            End Select
            ' HemShape 7 lowers the CB hem point FrontHemDepth below the hemline before
            ' CalcBackSkirtHemline reads it.
            CbHem.X = CbWaistPt.X
            CbHem.Y = 0

            Select Case udtStyle.HemShape

                Case 7
                    CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth

            End Select

            'CbHem - center back hemline point
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            'Stitching
            SkirtBackSeams(CbWaistPt, CbHem)

            ' The side hem X is forced after the hemline call, so the side seam stays vertical.
            BSideHem.X = BSideWaist.X

            'Update
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CbWaistPt, BSideWaist)
                    Else
                        DrawSkirtBackCasing(CbWaistPt,
                                            BSideWaist,
                                            BSideHip)
                    End If

                Case Else
                    AddLineBP(CbWaistPt, BSideWaist)

            End Select

            'SideClosure
            If udtStyle.LClosure = 15 Then

                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
                BackSideButtonClosure(CbWaistPt,
                                      BSideWaist,
                                      BSideHip)
            Else

                AddLineBP(BSideWaist, BSideHem)
            End If

            SkirtBackHemShapes(CbHem, BSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If

            dpP0.X = CbWaistPt.X + 4
            ' CfWaistPt is not assigned in this routine, so the label height comes from whatever
            ' value the last routine that set CfWaistPt left in this module-level point.
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Back"

            Call DrawText(dpP0,
                          112)

            ' The back is shifted by 1.5 × d. For example, d = 10.875 gives −16.3125.
            dpP0.X = -(d * 1.5)
            dpP0.Y = 0

            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub


    Friend Sub FlouncedSkirtBack()
        gActiveCAD.SetLayer(-1, LStyleBackMarkings) 'new layer
        gActiveCAD.SetColor(-1, colLBack)

        ' For any other giGarmentType, the points keep the values an earlier sub left in the
        ' module fields. The two calls take the same variables in a different order.
        Select Case giGarmentType
            Case mnuDress
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, BSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)

            Case mnuSkirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, BSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        End Select

        Select Case udtStyle.LWaist
            Case 3  'elastic casing
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 8  'two elastic darts at side
                DrawElasticBackSkirtDarts(BSideWaist)

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist) 'one seam line
                End Select
        End Select


        'side-bottom point
        BSideHem.X = BSideHip.X
        ' Y 0 is the hem level for every piece in this module, so LegLength is the center back
        ' drop from the waist to it.
        BSideHem.Y = 0.0#

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y

        LegLength = LINELENGTH(dpP0, dpP1)

        'center back closure
        Dim C As Double 'circumference increment
        ' For a NumTiers outside 1 to 3, no center back line is drawn and BSideHem stays at Y 0.
        Select Case udtStyle.NumTiers
            Case 1 '=== ONE TIER BELOW HIP ====
                ' The leg below the hip is cut into NumTiers + 2 equal steps of C. Tier marks sit
                ' at C and 2C, and the hem goes at the last step, so the hem stays one step above
                ' Y 0. With a leg of 24 and a hip depth of 8, C = 16 / 3 = 5.33, the mark is 5.33
                ' below the hip and the hem is 10.67 below it.
                C = (LegLength - udtSetting.HipDepth) / 3.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P1.Y
                AddLineBP(dpP0, P1)   'hemline 1

                ' The side seam and hem further down are drawn to BSideHem, so it has to move up
                ' to the tier hem before they run.
                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P1) 'zipper
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                ' The mirror tag goes on the entity that Last reports, and it is
                                ' skipped when Last returns False.
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P1) 'line
                            Case Else

                                DrawCB(CbWaistPt, P1)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            Case 2 '=== TWO TIERS BELOW HIP ====
                ' Four steps here. With a leg of 24 and a hip depth of 8, C = 4, the marks are at
                ' 4 and 8, and the hem is 12 below the hip.
                C = (LegLength - udtSetting.HipDepth) / 4.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Locate(dpP0, dpP1, C, P0)
                Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P2.Y
                AddLineBP(dpP0, P2)   'hemline 2

                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P2)
                            Case Else
                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P2)
                            Case Else

                                DrawCB(CbWaistPt, P2)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select

            Case 3 '=== THREE TIERS BELOW HIP ====
                ' Five steps here. With a leg of 24 and a hip depth of 8, C = 3.2, the marks are
                ' at 3.2, 6.4 and 9.6, and the hem is 12.8 below the hip.
                C = (LegLength - udtSetting.HipDepth) / 5.0#
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Call Locate(dpP0, dpP1, C, P0)
                Call Locate(dpP0, dpP1, C * 2.0#, P1)
                Call Locate(dpP0, dpP1, C * 3.0#, P2)
                Call Locate(dpP0, dpP1, C * 4.0#, P3)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                Call DrawMarkings(dpP0, BSideHip)
                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                Call DrawMarkings(P0, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                Call DrawMarkings(P1, dpP0)
                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                Call DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth : dpP0.Y = P3.Y
                AddLineBP(dpP0, P3)   'hemline 3

                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

                Select Case giGarmentType
                    Case mnuDress
                        Select Case udtStyle.BClosure
                            Case 1 'zipper

                                AddLineBP(CbWaistPt, P3)
                            Case Else
                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select

                    Case Else 'mnuSkirt
                        Select Case udtStyle.LClosure
                            Case 4 'tie or buttons

                                AddLineBP(CbWaistPt, P3)
                            Case Else

                                DrawCB(CbWaistPt, P3)
                                bReturnVal = gActiveCAD.Last(glEHandle0)
                                If bReturnVal Then SetMirrorLineXData(glEHandle0)

                        End Select
                End Select
        End Select

        Select Case udtStyle.WaistFit
            Case 3 'slim
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                'side seam
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                ' The arc bows 0.25 above the hip point to shape the hip curve. The slim fit uses
                ' one straight line instead.
                AddArcBP(BSideWaist, dpP1, BSideHip)
                AddLineBP(BSideHip, BSideHem)
        End Select
        FilledRectangleMarking(BSideHip)

        'mark center-back hemline
        dpP1.X = -gdBodyWidth : dpP1.Y = BSideHem.Y
        AddLineBP(BSideHem, dpP1)
        ' This is the back hem length from the side to center back, plus gdBHemlineExt. It is
        ' measured after BSideHem has moved to the tier hem.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        'add seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(LStyleBackMarkings, colLBack, bOpenPGons)

        'piece name
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, LStyleBackMarkings)

        'separate pieces
        If udtStyle.LStyle = 2 Then 'pencil skirt
            ' Pencil skirts shift by the pleat width on top of the base 6.
            dpP0.X = -(6.0# + udtSetting.PleatWidth) : dpP0.Y = 0.0#
        Else
            dpP0.X = BSideHip.X : dpP0.Y = 0.0#
        End If
        SeparatePieces(LStyleBackMarkings, dpP0)

    End Sub

End Module
