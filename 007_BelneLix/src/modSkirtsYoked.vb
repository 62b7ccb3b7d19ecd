' Drafts the front and back yoke pieces of a skirt into the CAD drawing: front on layer 131, back
' on layer 132, with center front at X = 0 and center back at X = -gdBodyWidth. Y falls downward
' from the waist. Each front routine draws its piece, labels it, calls SeparatePieces and then
' calls the matching back routine, so one call yields both pieces. The module-level points are
' shared scratch state: every piece routine refills them through GetKnitSkirtDimensions before the
' hemline, seam and side-curve steps read them. The hemline helpers read FSideHip and BSideHip, so
' that refill must come first.
Option Strict Off
Option Explicit On

Module modSkirtsYoked
	''' <summary>
	''' Holds the result of gActiveCAD.Last; the mirror-line data is attached only when it is True.
	''' </summary>
	Dim bReturnVal As Boolean
	
	''' <summary>
	''' Scratch points reused for label positions, separation offsets and the arc control point of
	''' the side curve.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	
	Dim FMidHip As Point2d
	Dim BMidHip As Point2d
	
	Dim CfHem As Point2d
	Dim CbHem As Point2d
	Dim CfWaistPt As Point2d
	Dim CbWaistPt As Point2d
	Dim FSideWaist As Point2d
	Dim BSideWaist As Point2d
	Dim FSideHip As Point2d
	Dim BSideHip As Point2d
	Dim FSideHem As Point2d
	Dim BSideHem As Point2d
	
	Dim FWaist As Double
	Dim BWaist As Double
	
	''' <summary>
	''' Builds the front yoke. Its Try block also covers SkirtYokeBack, so an exception in either
	''' piece is reported through GeneralError under this routine's name.
	''' </summary>
	Friend Sub SkirtYokeFront()

        Try


            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            ' Section 1 - Get Hemline Coordinates

            GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)

            ' LWaist values 1, 3, 5 and 7 get a casing at the waist. Values 2, 4 and 6 get a plain
            ' waist line whose length is stored in gdFWaistLength. Any other value draws no waist
            ' edge here.
            Select Case udtStyle.LWaist

                Case 1, 3, 5, 7
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 2, 4, 6
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            End Select

            SkirtYokeFrontSeams(CfWaistPt, CfHem)
            ' The hemline helper does not apply its above-waist clamp to FSideHem. Copying CfHem.Y
            ' here keeps the hem line level and both hem ends at the clamped depth.
            FSideHem.Y = CfHem.Y

            FMidHip.X = FSideHip.X
            ' The curve's middle point sits 0.25 above the side hip, so the side seam bows through
            ' that level rather than passing exactly through the hip point.
            FMidHip.Y = FSideHip.Y + 0.25

            ' The hem is at or above the hip line, so the yoke ends before the hip and the side
            ' runs from waist to hem. Example: waist Y 0, hem Y -5, HipDepth 8 gives -5 >= -8, so
            ' this branch is taken.
            If FSideHem.Y >= CfWaistPt.Y - udtSetting.HipDepth Then

                FMidHip.X = FSideHem.X
                FMidHip.Y = FSideHem.Y + 0.25

                ' WaistFit 3 gives a straight side seam. Every other value curves the side through
                ' the middle point.
                Select Case udtStyle.WaistFit

                    Case 3
                        AddLineBP(FSideWaist, FSideHem)

                    Case Else
                        AddArcBP(FSideWaist, FMidHip, FSideHem)

                End Select

                FilledRectangleMarking(FSideHem)

            Else

                ' The hem is below the hip, so the side is drawn in two parts: waist to hip (line
                ' or curve), then straight from hip to hem.
                Select Case udtStyle.WaistFit

                    Case 3
                        AddLineBP(FSideWaist, FSideHip)

                    Case Else
                        AddArcBP(FSideWaist, FMidHip, FSideHip)

                End Select

                AddLineBP(FSideHip, FSideHem)
                FilledRectangleMarking(FSideHip)

            End If

            ' draw the straight seams

            AddLineBP(CfHem, FSideHem)

            ' Seam allowances are added only for a positive SeamAll. With zero or a negative value
            ' the piece keeps its bare outline.
            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If

            ' Places the "Yoke Front" label 4 units left of center front and 2 below the waist.
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            dpP0.X = 0.0#
            dpP0.Y = 4.0#
            SeparatePieces(131, dpP0)

            SkirtYokeBack()

        Catch ex As Exception

            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub
	
	''' <summary>
	''' Mirrors SkirtYokeFront for layer 132. The back's middle point for the above-hip case goes in
	''' dpP1, so BMidHip keeps its hip-based value.
	''' </summary>
	Friend Sub SkirtYokeBack()

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        ' Section 1 - Get Hemline Coordinates

        GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)

        Select Case udtStyle.LWaist

            Case 1, 3, 5, 7
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 2, 4, 6

                AddLineBP(CbWaistPt, BSideWaist)

                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        End Select

        SkirtYokeBackSeams(CbWaistPt, CbHem)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        ' Levels the side hem with the possibly clamped center-back hem, as in the front routine.
        BSideHem.Y = CbHem.Y

        If BSideHem.Y >= CbWaistPt.Y - udtSetting.HipDepth Then

            Select Case udtStyle.WaistFit

                Case 3
                    AddLineBP(BSideWaist, BSideHem)

                Case Else

                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)

            End Select

            FilledRectangleMarking(BSideHem)

        Else

            Select Case udtStyle.WaistFit

                Case 3
                    AddLineBP(BSideWaist, BSideHip)

                Case Else
                    AddArcBP(BSideWaist, BMidHip, BSideHip)

            End Select

            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If

        ' draw the straight seams

        AddLineBP(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        ' The back piece lies to the left of X = 0. The label sits 2 units inside the center-back
        ' line at -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 2.0#
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        dpP0.X = -4.0#
        dpP0.Y = 4.0#
        SeparatePieces(132, dpP0)

    End Sub

    ''' <summary>
    ''' Chevron version of the front yoke. The center-front hem is dropped 4 units below the side
    ''' hem, so the straight hem line slopes down toward center front.
    ''' </summary>
    Friend Sub ChevronSkirtYokeFront()

        Try

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

            ' Section 1 - Get Hemline Coordinates

            GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            CfHem.Y = CfHem.Y - 4

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25

            Select Case udtStyle.LWaist

                Case 1, 3, 5, 7
                    ' For garment type 3, a ULength of 3 takes the empire waist edge. Other
                    ' ULength values take a plain line, with no waist length recorded.
                    If giGarmentType = 3 Then
                        Select Case udtStyle.ULength
                            Case 3
                                EmpireFront(CfWaistPt)
                            Case Else
                                AddLineBP(CfWaistPt, FSideWaist)
                        End Select
                    Else
                        DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    End If

                Case 2, 4, 6

                    AddLineBP(CfWaistPt, FSideWaist)

                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            End Select

            SkirtYokeFrontSeams(CfWaistPt, CfHem)

            ' FSideHem keeps the depth from the hemline helper, so this hip test ignores the
            ' 4-unit center drop.
            If FSideHem.Y >= CfWaistPt.Y - udtSetting.HipDepth Then

                Select Case udtStyle.WaistFit

                    Case 3
                        AddLineBP(FSideWaist, FSideHem)

                    Case Else

                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)

                End Select

                FilledRectangleMarking(FSideHem)

            Else

                Select Case udtStyle.WaistFit

                    Case 3
                        AddLineBP(FSideWaist, FSideHip)

                    Case Else
                        AddArcBP(FSideWaist, FMidHip, FSideHip)

                End Select

                AddLineBP(FSideHip, FSideHem)
                FilledRectangleMarking(FSideHip)

            End If

            ' Records the side length as an arc through the hip-based FMidHip, whichever side
            ' shape was actually drawn above.
            gdFYokeLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHem)

            ' draw the straight seams

            AddLineBP(CfHem, FSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If

            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            dpP0.X = 0.0#
            dpP0.Y = 4.0#
            SeparatePieces(131, dpP0)

            ChevronSkirtYokeBack()

        Catch ex As System.Exception

            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Chevron version of the back yoke. The center-back hem is dropped 4 units, and gdBYokeLength
    ''' is recorded the same way as the front.
    ''' </summary>
    Friend Sub ChevronSkirtYokeBack()

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FWaist, BWaist)

        ' Section 1 - Get Hemline Coordinates

        GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)

        CbHem.Y = CbHem.Y - 4

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        Select Case udtStyle.LWaist

            Case 1, 3, 5, 7
                If giGarmentType = 3 Then
                    Select Case udtStyle.ULength
                        Case 3
                            EmpireBack(CbWaistPt)
                        Case Else
                            AddLineBP(CbWaistPt, BSideWaist)
                    End Select
                Else
                    DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
                End If

            Case 2, 4, 6

                AddLineBP(CbWaistPt, BSideWaist)

                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        End Select

        SkirtYokeBackSeams(CbWaistPt, CbHem)

        If BSideHem.Y >= CbWaistPt.Y - udtSetting.HipDepth Then

            Select Case udtStyle.WaistFit

                Case 3
                    AddLineBP(BSideWaist, BSideHem)

                Case Else

                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)

            End Select

            FilledRectangleMarking(BSideHem)

        Else

            Select Case udtStyle.WaistFit

                Case 3
                    AddLineBP(BSideWaist, BSideHip)

                Case Else
                    AddArcBP(BSideWaist, BMidHip, BSideHip)

            End Select

            AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)

        End If

        gdBYokeLength = LENGTHOFARC(BSideWaist, BMidHip, BSideHem)

        ' draw the straight seams

        AddLineBP(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        dpP0.X = -4.0#
        dpP0.Y = 4.0#
        SeparatePieces(132, dpP0)

    End Sub
	
	''' <summary>
	''' Draws the center-front edge for the lower closure type. For a placket it also draws the
	''' extension rectangle that runs out to X = dXXHem.
	''' </summary>
	Friend Sub SkirtYokeFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
		
		Dim dXXHem As Double
		Dim dFYLength As Double
		Dim dLapl As Double
		
		Dim ptTCFH As Point2d
		Dim ptXXH As Point2d
		
		' The lap is 0.25 below a 0.75 button width and 0.5 from 0.75 up.
		If udtSetting.ButtonWidth < 0.75 Then dLapl = 0.25
		If udtSetting.ButtonWidth >= 0.75 Then dLapl = 0.5
		
		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)
		
		Select Case giGarmentType
			Case CHEMISE
				' A chemise copies its upper closure into the global LClosure, which changes
				' udtStyle for every later reader. Its extension width then comes from
				' GetExtensions.
				udtStyle.LClosure = udtStyle.UClosure
				GetExtensions(dXXHem, dFYLength)
				
			Case A_LINE
				Select Case udtStyle.LClosure
					Case BUTTONPLACKET
						' The placket spans the button width plus a lap on each side, plus 2.
						' Example: ButtonWidth 1 gives lap 0.5, so (0.5 + 0.5) * 2 + 2 = 4.
						' Garment types other than chemise and A-line leave dXXHem at 0.
						dXXHem = (udtSetting.ButtonWidth / 2.0# + dLapl) * 2.0# + 2.0#
						dFYLength = 0.0#
					Case ZIPPER
						dXXHem = udtSetting.FDartPosition * 2.0# + 2.0
						dFYLength = 0.0#
					Case FOLD_OVER
						dXXHem = 0.0#
						dFYLength = 0.0#
				End Select
		End Select
		
		Select Case udtStyle.LClosure
			Case FOLD_OVER ' fold-over
				AddLineBP(CfHem, CfWaistPt)
				
			Case BUTTONPLACKET, ZIPPER ' button/zipper placket
				
				DrawCF(CfWaistPt, CfHem)
				
				ptXXH.X = dXXHem
				ptXXH.Y = CfHem.Y
				AddLineBP(CfHem, ptXXH)
				
				ptTCFH.X = dXXHem
				ptTCFH.Y = CfHem.Y
				ptXXH.X = dXXHem
				ptXXH.Y = CfWaistPt.Y
				AddLineBP(ptTCFH, ptXXH)
				
				' The top edge of the placket is left open when the lower style is "Yoked".
				If udtStyleText.LStyle <> "Yoked" Then
						ptTCFH.X = dXXHem
						ptTCFH.Y = CfWaistPt.Y
						AddLineBP(CfWaistPt, ptTCFH)
                    End If
				
			Case Else ' invisible zipper
				
				DrawCF(CfHem, CfWaistPt)
				' The center-front line is tagged as the mirror line, but only if the CAD reports
				' a last entity.
				bReturnVal = gActiveCAD.Last(glEHandle0)
				If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
				
				If udtSetting.SeamAll > 0 Then
					
					' With seam allowance on, the center line is extended SeamAll above the waist,
					' and a hemline is drawn SeamAll below the hem.
					ptTCFH.X = 0.0#
					ptTCFH.Y = CfWaistPt.Y + udtSetting.SeamAll
					DrawCF(ptTCFH, CfWaistPt)
					
					ptXXH.X = 0.0#
					ptXXH.Y = CfHem.Y - udtSetting.SeamAll
					DrawHemline(CfHem, ptXXH)
					
				End If
				
		End Select
		
		' Re-selects the front layer and color so that later lines drawn by the caller land on the
		' front piece.
		gActiveCAD.SetLayer(-1, 131)
		gActiveCAD.SetColor(-1, colYFront)
		
	End Sub
	
	''' <summary>
	''' Draws the center-back edge at X = -gdBodyWidth according to garment type and closure.
	''' Garment types other than A-line and chemise draw nothing here.
	''' </summary>
	Friend Sub SkirtYokeBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
		
		Dim dZipperLength As Double
		Dim dLengthOfFlap As Double
		
		Dim ptTCBH As Point2d
		Dim ptZZH As Point2d
		
		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)
		
		' For the back, the first value from GetExtensions is the flap width used by the button
		' placket.
		GetExtensions(dLengthOfFlap, dZipperLength)
		
		Select Case giGarmentType
			
			Case A_LINE
				
				Select Case udtStyle.BClosure
						
					Case OPENEDGE ' Open edge
						
						ptTCBH.X = -gdBodyWidth
						ptTCBH.Y = CbHem.Y
						
						ptZZH.X = -gdBodyWidth
						ptZZH.Y = CbWaistPt.Y
						
						AddLineBP(ptTCBH, ptZZH)
						
					Case BUTTONPLACKET ' Button/zipper placket
						
						ptTCBH.X = -gdBodyWidth
						ptTCBH.Y = CbHem.Y
						
						ptZZH.X = -gdBodyWidth
						ptZZH.Y = CbWaistPt.Y
						
						DrawCF(CbWaistPt, CbHem)
						
						' The flap rectangle extends dLengthOfFlap further left than the
						' center-back line, with top and bottom edges closing it to the waist and
						' hem points.
						ptTCBH.X = -(gdBodyWidth + dLengthOfFlap)
						ptTCBH.Y = CbHem.Y
						
						ptZZH.X = -(gdBodyWidth + dLengthOfFlap)
						ptZZH.Y = CbWaistPt.Y
						AddLineBP(ptTCBH, ptZZH)
						
						ptZZH.X = -(gdBodyWidth + dLengthOfFlap)
						ptZZH.Y = CbWaistPt.Y
						AddLineBP(CbWaistPt, ptZZH)
						
						ptZZH.X = -(gdBodyWidth + dLengthOfFlap)
						ptZZH.Y = CbHem.Y
						AddLineBP(CbHem, ptZZH)
						
					Case Else ' Zipper
						
						' A zipper back is drawn SeamAll beyond the hem and the waist, then tagged
						' as the mirror line.
						ptTCBH.X = -gdBodyWidth
						ptTCBH.Y = CbHem.Y - udtSetting.SeamAll
						
						ptZZH.X = -gdBodyWidth
						ptZZH.Y = CbWaistPt.Y + udtSetting.SeamAll
						
						DrawCB(ptTCBH, ptZZH)
						
						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
						
				End Select
				
			Case CHEMISE
				
				Select Case udtStyle.LClosure
						
					' A chemise with adjustable darts gets no center-back line from this routine.
					Case ADJUSTABLEDART ' adjustable with darts
												
					Case Else
						
						ptTCBH.X = -gdBodyWidth
						ptTCBH.Y = CbHem.Y - udtSetting.SeamAll
						
						ptZZH.X = -gdBodyWidth
						ptZZH.Y = CbWaistPt.Y + udtSetting.SeamAll
						
						DrawCB(ptTCBH, ptZZH)
						bReturnVal = gActiveCAD.Last(glEHandle0)
						If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                End Select
				
		End Select
		
		gActiveCAD.SetLayer(-1, 132)
		gActiveCAD.SetColor(-1, colYBack)
		
	End Sub
	
	Friend Sub GetSkirtYokeFrontHemline(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
		
		CfHem.X = 0.0#
		' The hem lies LYokeDepth below the waist, less the center-front drop. If the drop exceeds
		' the depth, the hem would land above the waist, so it is clamped to 0.5 below it.
		' Example: depth 2 and drop 3 give +1, which is clamped to -0.5.
		CfHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
		If CfHem.Y > CfWaistPt.Y Then CfHem.Y = CfWaistPt.Y - 0.5
		
		' The side hem takes its X from FSideHip, which must already be filled by
		' GetKnitSkirtDimensions.
		FSideHem.X = FSideHip.X
		FSideHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CfDrop)
		
	End Sub
	
	Friend Sub GetSkirtYokeBackHemline(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, ByRef BSideHem As Point2d)
		
		' The center-back hem sits on the back's center line at -gdBodyWidth. It is clamped to 0.5
		' below the waist in the same way as the front.
		CbHem.X = -gdBodyWidth
		CbHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)
		If CbHem.Y > CbWaistPt.Y Then CbHem.Y = CbWaistPt.Y - 0.5
		
		BSideHem.X = BSideHip.X
		BSideHem.Y = CbWaistPt.Y - (udtSetting.LYokeDepth - udtSetting.CbDrop)
		
	End Sub
End Module
