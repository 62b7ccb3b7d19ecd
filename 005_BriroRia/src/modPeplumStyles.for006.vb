' modPeplumStyles routines of modPeplumStyles.vb that 006 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Drafts the empire front centre panel on layer 108, between centre front and RDartPt.X, from
	''' Y = 0 up to the raised waist. The closure type picks the centre-front edge, and then the
	''' piece is offset down by MovePt.Y.
	''' </summary>
	Friend Sub EmpireSidePanelFront(ByVal MovePt As modStructures.Point2d, ByVal RDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, BExtension)

        ' This call fills many module-level skirt values; CfWaistPt is then overwritten just
        ' below.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        Dim dWaistRaised As Double
        dWaistRaised = udtSetting.RaiseWaist
        dpP0.X = 0
        dpP0.Y = 0
        CfWaistPt.X = 0
        CfWaistPt.Y = dWaistRaised

        ' These closures draw the centre-front line plus a rectangle FExtension wide between Y = 0
        ' and the raised waist. dpP0 is still (0, 0) on entry to each case.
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

                ' Garment type 5 gets a plain line; other types get a centre-front line tagged as
                ' a mirror line when Last succeeds.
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

        ' Only MovePt.Y is used; the X offset is always 0.
        dpP0.X = 0
        dpP0.Y = MovePt.Y

		SeparatePieces(108, dpP0)

	End Sub

	''' <summary>
	''' Drafts the whole empire front symmetric about centre front: a waistline from
	''' +gdEmpireFWaistLength to its negative, and sides slanting down to plus and minus FWaist at Y
	''' = 0. With a waist length of 6 and FWaist 7, the top runs from (6, r) to (-6, r) and the
	''' sides end at (7, 0) and (-7, 0).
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
		' The centre-front line is drawn the same way for every closure type here.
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
