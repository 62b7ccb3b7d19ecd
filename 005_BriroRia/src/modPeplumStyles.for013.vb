' modPeplumStyles routines of modPeplumStyles.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Drafts three empire front gores. The centre panel goes on layer 108, up to RDartPt.X. The
	''' middle gore runs to LDartPt.X and the side gore to the waist length, on layers 109 and 110,
	''' swapped for garment type 5. All three layers get the same offset.
	''' </summary>
	Friend Sub EmpireTenGoredFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

		GetExtensions(FExtension, BExtension)

        ' Only garment type 3 refreshes the skirt dimensions; type 5 and all other types use
        ' whatever FSideHip and the other values already hold.
        Select Case giGarmentType
            Case 5
            Case 3
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        ' FHip is the side hip distance from centre front. FSideWaist.X is read just after
        ' GetFrontSideWaist as the side gore's bottom corner.
        FHip = Math.Abs(FSideHip.X)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        Dim dWaistRaised, rLast, rLastFull As Double
        dWaistRaised = udtSetting.RaiseWaist
        ' rLast is the top corner of the side gore at the empire waist, and rLastFull is its
        ' bottom corner at Y = 0.
        rLast = -gdEmpireFWaistLength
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

        dpP1.X = RDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(CfWaistPt, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' Garment type 5 puts the middle gore on layer 110; other types put it on 109. The side
        ' gore below takes the other layer.
        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 110)
                gActiveCAD.SetColor(-1, colLSSFront)
            Case Else
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
        End Select

        dpP0.X = RDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' The RDartPt line is drawn again on the middle gore's layer, so each gore owns its shared
        ' edge when layers are separated one by one.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = LDartPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
            Case Else
                gActiveCAD.SetLayer(-1, 110)
                gActiveCAD.SetColor(-1, colLSSFront)

        End Select

        dpP0.X = LDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = rLast
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' The LDartPt edge is likewise repeated for the side gore's layer.
        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' The side edge slants from the empire waist length at the top to FSideWaist.X at Y = 0.
        dpP0.X = rLast
        dpP0.Y = dWaistRaised
        dpP1.X = rLastFull
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = MovePt.Y

        ' All three layers move by the same offset, so the gores keep their places relative to
        ' each other.
        SeparatePieces(108, dpP0)
        SeparatePieces(109, dpP0)
        SeparatePieces(110, dpP0)

        ' Layer 108 and colLFront are active again on return, as on entry.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

	''' <summary>
	''' Drafts the three empire back gores, mirroring EmpireTenGoredFront from the centre back. They
	''' go on layers 112, 113 and 114, with 113 and 114 swapped for garment type 5.
	''' </summary>
	Friend Sub EmpireTenGoredBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case giGarmentType
            Case 5
            Case 3
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        ' BHip is measured from the centre back: with gdBodyWidth 20 and BSideHip.X -11, BHip is
        ' 9.
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Dim dWaistRaised, rLast, rLastFull As Double
        dWaistRaised = udtSetting.RaiseWaist
        ' The side gore's top corner lies gdEmpireBWaistLength in from the centre back; its bottom
        ' corner is BSideWaist.X after GetBackSideWaist.
        rLast = -(gdBodyWidth - gdEmpireBWaistLength)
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
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 114)
                gActiveCAD.SetColor(-1, colLSSBack)

            Case Else
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        dpP0.X = LDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = RDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDartPt.X
        dpP0.Y = 0
        dpP1.X = LDartPt.X
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        dpP0.X = RDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = RDartPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        Select Case giGarmentType
            Case 5
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
            Case Else
                gActiveCAD.SetLayer(-1, 114)
                gActiveCAD.SetColor(-1, colLSSBack)
        End Select

        dpP0.X = RDartPt.X
        dpP0.Y = dWaistRaised
        dpP1.X = rLast
        dpP1.Y = dWaistRaised
        AddLineBP(dpP0, dpP1)

        ' The RDartPt edge is repeated on the side gore's layer so that each separated gore is
        ' closed.
        dpP0.X = RDartPt.X
        dpP0.Y = 0
        dpP1.X = RDartPt.X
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

        SeparatePieces(113, dpP0)
        SeparatePieces(114, dpP0)

    End Sub

	''' <summary>
	''' Draws only a middle back gore between LDartPt and RDartPt on layer 113, with its top at the
	''' raised waist and sides down to Y = 0; no closure edge is drawn.
	''' </summary>
	Friend Sub EmpireSidePanel(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

		gActiveCAD.SetLayer(-1, 113)
		gActiveCAD.SetColor(-1, colLSBack)

        Dim dWaistRaised As Double
        dWaistRaised = udtSetting.RaiseWaist

		dpP0.X = LDartPt.X
		dpP0.Y = dWaistRaised
		dpP1.X = RDartPt.X
		dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)

		dpP0.X = RDartPt.X
		dpP0.Y = 0
		dpP1.X = RDartPt.X
		dpP1.Y = dWaistRaised
		AddLineBP(dpP0, dpP1)

		dpP0.X = LDartPt.X
		dpP0.Y = dWaistRaised
		dpP1.X = LDartPt.X
		dpP1.Y = 0
		AddLineBP(dpP0, dpP1)

		dpP0.X = 0
		dpP0.Y = MovePt.Y
		SeparatePieces(113, dpP0)

	End Sub

End Module
