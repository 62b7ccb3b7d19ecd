' modPeplumStyles routines of modPeplumStyles.vb that 004, 006, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Back counterpart of EmpireFront, with the centre back at X = -gdBodyWidth. It draws on layer
	''' 112, or on 132 when the style is "Yoked", "Tiered" or "Chevron" and the garment type is not
	''' 5.
	''' </summary>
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
        ' BHip is the distance from the centre back to the side hip. For example, gdBodyWidth 10
        ' and BSideHip.X -3 give 7.
        BHip = gdBodyWidth - Math.Abs(BSideHip.X)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
		Dim dWaistRaised, rLast, rLastFull As Double

        dWaistRaised = udtSetting.RaiseWaist
        rLast = gdpBSideWaist.X
        rLastFull = BSideWaist.X

        ' Closure 1 and garment type 5 both draw the centre back only from Y = 0 to waist height.
        ' Only the DrawCB path extends it by SeamAll at both ends and tags it as the mirror line.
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


        ' The top edge runs along waist height to rLast. The side then slants down to rLastFull at
        ' Y = 0.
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

        ' The layer test is repeated so that SeparatePieces moves the layer the lines were drawn
        ' on.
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

End Module
