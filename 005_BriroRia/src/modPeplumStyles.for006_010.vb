' modPeplumStyles routines of modPeplumStyles.vb that 006, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modPeplumStyles

	''' <summary>
	''' Drafts the empire back centre panel on layer 112, between the centre back at -gdBodyWidth
	''' and LDartPt.X. The centre-back edge depends on the closure and garment type.
	''' </summary>
	Friend Sub EmpireSidePanelBack(ByVal MovePt As modStructures.Point2d, ByVal LDartPt As modStructures.Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Dim dWaistRaised As Double
        dWaistRaised = udtSetting.RaiseWaist
        ' The default centre-back line runs SeamAll past Y = 0 and past the raised waist.
        dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = dWaistRaised + udtSetting.SeamAll
        Select Case udtStyle.BClosure
            Case 1
                AddLineBP(dpP0, dpP1)
            Case Else

                ' Garment type 5 redraws the centre back without the seam extension; other types
                ' tag the line as a mirror line when Last succeeds.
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

        ' Only MovePt.Y moves the piece; X stays 0.
        dpP0.X = 0
        dpP0.Y = MovePt.Y

        SeparatePieces(112, dpP0)

	End Sub

End Module
