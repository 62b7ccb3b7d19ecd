' modHemlineTreatments routines of modHemlineTreatments.vb that 010 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modHemlineTreatments

    Friend Sub CircularGodet()

		' Everything in CircularGodet is drawn on layer 142. SeparatePieces at the end is passed
		' the same number, so the two must change together.
		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)

		dpP0.X = 0.0#
		dpP0.Y = udtSetting.GodetHeight
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
        AddCircleBP(dpP0, dpP1)
        ' bReturnVal from Last gates the tag, so SetDoNotCopyXData runs on glEHandle0 only when
        ' Last reports True.
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

		DrawMarkings(dpP0, dpP1)
		FilledCircleMarking(dpP0)

		dpP0.X = 0.5
		dpP0.Y = 2.0#
		gsPieceName = "Godet"
        DrawText(dpP0, 142)

        ' The seam circle keeps (0, GodetHeight) as its first point and moves the second point
        ' from the origin down to (0, -SeamAll). With SeamAll 0.5 that is (0, -0.5). When SeamAll
        ' is zero or negative, no seam outline is drawn.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0.0#
            dpP0.Y = udtSetting.GodetHeight
            dpP1.X = 0.0#
            dpP1.Y = (-udtSetting.SeamAll)
            AddCircleBP(dpP0, dpP1)
        End If


        dpP0.X = 15.0#
        dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub

    Friend Sub SemiCircleGodet()

		gActiveCAD.SetLayer((- 1), 142)
		gActiveCAD.SetColor((- 1), colRuffle)

		' The straight edge runs from (2 × GodetHeight, 0) to the origin. GodetHeight 6 gives (12,
		' 0) to (0, 0).
		dpP0.X = udtSetting.GodetHeight * 2
		dpP0.Y = 0.0#
		dpP1.X = 0.0#
		dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

		' The arc's points (2H, 0), (H, H) and (0, 0) all lie on the circle of centre (H, 0) and
		' radius H, so the arc closes a half circle over the straight edge. H = 6 gives (12, 0),
		' (6, 6) and (0, 0).
		dpP0.X = udtSetting.GodetHeight * 2
		dpP0.Y = 0.0#
		dpP1.X = udtSetting.GodetHeight
		dpP1.Y = udtSetting.GodetHeight
		dpP2.X = 0.0#
		dpP2.Y = 0.0#
        AddArcBP(dpP0, dpP1, dpP2)

		' (H, 0) is both the midpoint of the straight edge and the centre of the half circle.
		dpP0.X = udtSetting.GodetHeight
		dpP0.Y = 0.0#

		FilledCircleMarking(dpP0)

		dpP0.X = udtSetting.GodetHeight
		dpP0.Y = udtSetting.GodetHeight / 2
		gsPieceName = "Godet"
        DrawText(dpP0, 142)

        If udtSetting.SeamAll > 0 Then
            ' The seam outline pushes both base ends out and down by SeamAll and lifts the arc top
            ' by SeamAll. H 6 with SeamAll 0.5 gives (12.5, -0.5), (6, 6.5) and (-0.5, -0.5).
            dpP0.X = udtSetting.GodetHeight * 2 + udtSetting.SeamAll
            dpP0.Y = -udtSetting.SeamAll
            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.SeamAll
            AddLineBP(dpP0, dpP1)

            dpP0.X = udtSetting.GodetHeight * 2 + udtSetting.SeamAll
            dpP0.Y = -udtSetting.SeamAll
            dpP1.X = udtSetting.GodetHeight
            dpP1.Y = udtSetting.GodetHeight + udtSetting.SeamAll
            dpP2.X = -udtSetting.SeamAll
            dpP2.Y = -udtSetting.SeamAll
            AddArcBP(dpP0, dpP1, dpP2)
        End If

		dpP0.X = 15.0#
		dpP0.Y = 0.0#
        SeparatePieces(142, dpP0)
    End Sub

End Module
