' Routines of 005's modPeplumStyles that the code compiled into 006 calls and no module compiled into 006
' holds: copied from 005_BriroRia/src/modPeplumStyles.vb as they stand.
Partial Module modPeplumStyles
    Dim bReturnVal As Boolean
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim CfWaistPt As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d
    Dim BChest As Double
    Dim BSideWaist As modStructures.Point2d
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim FChest As Double
    Dim FWaist As Double
    Dim FSideWaist As modStructures.Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim BWaist As Double
    Dim FExtension As Double
    Dim BExtension As Double

	''' <summary>
	''' Empire front bodice band from Y = 0 to the raised waist. The top side point comes from
	''' gdpFSideWaist and the bottom side point from GetFrontSideWaist.
	''' </summary>
	Friend Sub EmpireFront(ByVal MovePt As modStructures.Point2d)

        ' Yoked, tiered and chevron styles put this piece on the yoke layer 131. The same choice
        ' is repeated at the end so SeparatePieces moves the layer that was drawn on.
        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)

            Case Else

                Select Case udtStyleText.LStyle
                    Case "Yoked", "Tiered", "Chevron"
                        gActiveCAD.SetLayer(-1, 131)
                        gActiveCAD.SetColor(-1, colYFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 108)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
        End Select
		
		GetExtensions(FExtension, BExtension)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Front X values are negative, so the absolute value gives the hip width.
        FHip = Math.Abs(FSideHip.X)

        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
		Dim dWaistRaised, rLast, rLastFull As Double
		dWaistRaised = udtSetting.RaiseWaist
		rLast = gdpFSideWaist.X
        rLastFull = FSideWaist.X

        dpP0.X = 0
        dpP0.Y = 0
		CfWaistPt.X = 0
		CfWaistPt.Y = dWaistRaised
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13, 14
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                If giGarmentType = 5 Then
                    AddLineBP(dpP0, CfWaistPt)
                Else
                    DrawCF(dpP0, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
        End Select

        dpP1.X = rLast
        dpP1.Y = dWaistRaised
		AddLineBP(CfWaistPt, dpP1)
		
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		
		' Only the vertical offset from MovePt is used; the piece never moves sideways.
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		
		Select Case giGarmentType
			Case 5
				SeparatePieces(108, dpP0)
			Case Else
				Select Case udtStyleText.LStyle
					Case "Yoked", "Tiered", "Chevron"
						SeparatePieces(131, dpP0)
					Case Else
						SeparatePieces(108, dpP0)
				End Select
		End Select
		
	End Sub

	Friend Sub EmpireBack(ByVal MovePt As modStructures.Point2d)

        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
            Case Else

                Select Case udtStyleText.LStyle
                    Case "Yoked", "Tiered", "Chevron"
                        gActiveCAD.SetLayer(-1, 132)
                        gActiveCAD.SetColor(-1, colYBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 112)
                        gActiveCAD.SetColor(-1, colLBack)
                End Select
        End Select

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' Back hip measured from centre back. gdBodyWidth 20 and BSideHip.X -10.5 give 9.5.
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Dim dWaistRaised, rLast, rLastFull As Double

        dWaistRaised = udtSetting.RaiseWaist
        rLast = gdpBSideWaist.X
        rLastFull = BSideWaist.X

        Select Case udtStyle.BClosure
            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdBodyWidth
                dpP1.Y = dWaistRaised
                AddLineBP(dpP0, dpP1)
            Case Else

                If giGarmentType = 5 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dWaistRaised
                    AddLineBP(dpP0, dpP1)
                Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dWaistRaised + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If

        End Select


        dpP0.X = -gdBodyWidth
        dpP0.Y = dWaistRaised
        dpP1.X = rLast
        dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        Select Case giGarmentType
            Case 5
                SeparatePieces(112, dpP0)
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Yoked", "Tiered", "Chevron"
                        SeparatePieces(132, dpP0)
                    Case Else
                        SeparatePieces(112, dpP0)
                End Select

        End Select

	End Sub

	''' <summary>
	''' Princess empire front: the centre panel (layer 108) runs from CF to the right dart, and the
	''' side panel (layer 109) from the left dart to the side.
	''' </summary>
	Friend Sub EmpirePrincessFront(ByVal MovePt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

		GetExtensions(FExtension, BExtension)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        Dim dWaistRaised, rLast, rLastFull As Double
        dWaistRaised = udtSetting.RaiseWaist
        rLast = gdpFSideWaist.X
        rLastFull = FSideWaist.X

        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dWaistRaised
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13, 14
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                If giGarmentType = 5 Then
                    AddLineBP(dpP0, CfWaistPt)
                Else
                    DrawCF(dpP0, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
        End Select
		
		dpP1.X = gdpEmpireFRDart.X
		dpP1.Y = dWaistRaised
		AddLineBP(CfWaistPt, dpP1)
		
		dpP0.X = gdpEmpireFRDart.X
		dpP0.Y = 0
		dpP1.X = gdpEmpireFRDart.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)


        dpP0.X = gdpEmpireFLDart.X
        dpP0.Y = dWaistRaised
        dpP1.X = rLast
        dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = gdpEmpireFLDart.X
		dpP0.Y = 0
		dpP1.X = gdpEmpireFLDart.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)
		
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
        dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		' Both panels get the same offset so they stay lined up.
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		
		SeparatePieces(108, dpP0)
		
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		SeparatePieces(109, dpP0)
		
	End Sub

	''' <summary>
	''' Princess empire back: the centre panel (112) runs from centre back to the left dart, and the
	''' side panel (113) from the right dart to the side.
	''' </summary>
	Friend Sub EmpirePrincessBack(ByVal MovePt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Dim dWaistRaised, rLast, rLastFull As Double
        dWaistRaised = udtSetting.RaiseWaist
        rLast = gdpBSideWaist.X
        rLastFull = BSideWaist.X
		
		dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = dWaistRaised + udtSetting.SeamAll
        Select Case udtStyle.BClosure
            Case 1
                AddLineBP(dpP0, dpP1)
            Case Else
                If giGarmentType = 5 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dWaistRaised
                    AddLineBP(dpP0, dpP1)
                Else
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
        End Select

        dpP0.X = -gdBodyWidth
        dpP0.Y = dWaistRaised
        dpP1.X = gdpEmpireBLDart.X
        dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = gdpEmpireBLDart.X
		dpP0.Y = 0
		dpP1.X = gdpEmpireBLDart.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = gdpEmpireBRDart.X
        dpP0.Y = dWaistRaised
        dpP1.X = rLast
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdpEmpireBRDart.X
        dpP0.Y = 0
        dpP1.X = gdpEmpireBRDart.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = rLast
        dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
        dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		
		SeparatePieces(112, dpP0)
		
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		SeparatePieces(113, dpP0)
		
	End Sub

	''' <summary>
	''' Empire side-panel front: only the centre panel, from CF to RDartPt.
	''' </summary>
	Friend Sub EmpireSidePanelFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, BExtension)
		
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Dim dWaistRaised As Double
        dWaistRaised = udtSetting.RaiseWaist
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dWaistRaised

        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13, 14
                DrawCF(dpP0, CfWaistPt)

                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                If giGarmentType = 5 Then
                    AddLineBP(dpP0, CfWaistPt)
                Else
                    DrawCF(dpP0, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If

        End Select
		
		dpP1.X = RDartPt.X
		dpP1.Y = dWaistRaised
		AddLineBP(CfWaistPt, dpP1)
		
		dpP0.X = RDartPt.X
		dpP0.Y = 0
		dpP1.X = RDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)
		
        dpP0.X = 0
        dpP0.Y = MovePt.Y
		
		SeparatePieces(108, dpP0)
		
	End Sub

	Friend Sub EmpireSidePanelBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Dim dWaistRaised As Double
        dWaistRaised = udtSetting.RaiseWaist
        dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = dWaistRaised + udtSetting.SeamAll
        Select Case udtStyle.BClosure
            Case 1
                AddLineBP(dpP0, dpP1)
            Case Else

                If giGarmentType = 5 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dWaistRaised
                    AddLineBP(dpP0, dpP1)
                Else
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If

        End Select


        dpP0.X = -gdBodyWidth
        dpP0.Y = dWaistRaised
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(112, dpP0)
		
	End Sub

	''' <summary>
	''' Full front band drawn on both sides of CF, mirrored: the waist runs from +rLast to -rLast
	''' and the sides drop to ±FWaist.
	''' </summary>
	Friend Sub EmpireFrontBothSides(ByVal MovePt As modStructures.Point2d)
		
		gActiveCAD.SetLayer(-1, 108)
		gActiveCAD.SetColor(-1, colLFront)
		
		GetExtensions(FExtension, BExtension)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

		
		Dim dWaistRaised, rLast, rLastFull As Double
		dWaistRaised = udtSetting.RaiseWaist
		rLast = gdEmpireFWaistLength
		rLastFull = FWaist
        Dim Pt1 As modStructures.Point2d
		Pt1.X = -FSideWaist.X
		Pt1.Y = FSideWaist.Y
		dpP0.X = 0
		dpP0.Y = 0
		CfWaistPt.X = 0
		CfWaistPt.Y = dWaistRaised
		DrawCF(dpP0, CfWaistPt)
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
		dpP1.X = -rLast
		dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)
		dpP0.X = -rLast
		dpP0.Y = dWaistRaised
		dpP1.X = -rLastFull
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
		dpP1.X = rLastFull
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)
		
		dpP0.X = 0
		dpP0.Y = MovePt.Y
		SeparatePieces(108, dpP0)
		
	End Sub

End Module
