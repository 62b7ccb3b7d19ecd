' modPeplumStyles routines of modPeplumStyles.vb that 004, 006 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Draws an empire-waist front piece. It uses the module-level points dpP0 and dpP1 as scratch
	''' and picks the layer from the garment type and style text. Only MovePt.Y is used, as the
	''' offset passed to SeparatePieces at the end.
	''' </summary>
	Friend Sub EmpireFront(ByVal MovePt As modStructures.Point2d)

        ' Garment type 5 always draws on layer 108. Other types switch to layer 131 when the style
        ' text is "Yoked", "Tiered" or "Chevron". The same test is repeated at the end so that
        ' SeparatePieces acts on the layer the lines were drawn on.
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
        ' Taking the magnitude makes FHip independent of the sign of the side hip X.
        FHip = Math.Abs(FSideHip.X)

        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
		' rLast comes from the global gdpFSideWaist, while rLastFull comes from the local
		' FSideWaist. The side edge drawn later runs from the first at waist height down to the
		' second at Y = 0.
		Dim dWaistRaised, rLast, rLastFull As Double
		dWaistRaised = udtSetting.RaiseWaist
		rLast = gdpFSideWaist.X
        rLastFull = FSideWaist.X

        dpP0.X = 0
        dpP0.Y = 0
		' This overwrites the point returned by GetSkirtDimensions. The centre front waist sits at
		' X = 0, and the piece spans Y = 0 up to the RaiseWaist setting.
		CfWaistPt.X = 0
		CfWaistPt.Y = dWaistRaised
        Select Case udtStyle.UClosure
            ' These closures add an extension beside the centre front: a vertical edge at X =
            ' FExtension plus top and bottom edges joining it to the centre line. For example,
            ' FExtension 2 and RaiseWaist 5 give a closed 2 by 5 box.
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

            ' Closure 3 gets a plain line with no mirror-line data.
            Case 3
                AddLineBP(dpP0, CfWaistPt)

            Case Else

                ' For other closures, type 5 gets a plain line. Otherwise DrawCF is drawn, and the
                ' entity that Last returns is tagged as the mirror line; this relies on DrawCF
                ' having created the most recent entity.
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

		' When rLast and rLastFull differ, the side edge slants between waist height and Y = 0.
		dpP0.X = rLast
		dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)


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

	''' <summary>
	''' Same outline as EmpireFront, but split into two panels at the empire dart X positions. The
	''' centre panel goes on layer 108 and the side panel on layer 109. Unlike EmpireFront, the
	''' layer does not depend on the style text.
	''' </summary>
	Friend Sub EmpirePrincessFront(ByVal MovePt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

		GetExtensions(FExtension, BExtension)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The hip here comes from GetHip, not from the side hip point as in EmpireFront.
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

		' The centre panel's top edge stops at the right dart X, and a vertical seam from Y = 0 to
		' waist height closes that panel.
		dpP1.X = gdpEmpireFRDart.X
		dpP1.Y = dWaistRaised
		AddLineBP(CfWaistPt, dpP1)

		dpP0.X = gdpEmpireFRDart.X
		dpP0.Y = 0
		dpP1.X = gdpEmpireFRDart.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' The layer is switched before the side panel is drawn, so each panel can be separated by
        ' its own layer number.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)


        ' The side panel starts at the left dart X, which need not equal the right dart X. Each
        ' panel therefore gets its own vertical seam line.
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

		dpP0.X = 0
		dpP0.Y = MovePt.Y

		' Both panels are separated using the same MovePt.Y offset.
		SeparatePieces(108, dpP0)

		dpP0.X = 0
		dpP0.Y = MovePt.Y
		SeparatePieces(109, dpP0)

	End Sub

	''' <summary>
	''' Back counterpart of EmpirePrincessFront, with the centre back at X = -gdBodyWidth. Panel 112
	''' runs to the left dart X, and panel 113 runs from the right dart X to the side waist.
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

		' This centre back line extends SeamAll beyond both ends. It is used for closure 1 and for
		' DrawCB. Garment type 5 instead redraws it from Y = 0 to waist height with no extension.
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
        ' The centre panel top ends at the left back dart X.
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

        ' After the layer switch, the side panel runs from the right back dart X to rLast.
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

End Module
