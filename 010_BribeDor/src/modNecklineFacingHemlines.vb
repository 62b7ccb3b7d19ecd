Option Strict Off
Option Explicit On
Module modNecklineFacingHemlines
	
	'Module that holds all the hemline facing information and any necklines that require hemline
	'information.
	
	Private CfNeckPt As Point2d
	Private CbNeckPt As Point2d
	Private FSideHem, CfHem, BSideHem, CbHem As Point2d
	Private FExtension, BExtension, FHip, BHip As Double
	''' <summary>
	''' These scratch points are shared by every procedure here, and the called draw routines
	''' overwrite them, so reload them before use after any call.
	''' </summary>
	Private dpP0, dpP1, dpP2 As Point2d
	
	Friend Sub DrawRoundFrontHemShape(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the round front hem shape.
		'Calls: GetCfNeckPoint, GetHip, AddLineBP
		
		Call GetCfNeckPoint(CfNeckPt)
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth
		'RoundHemFacing(1)
		dpP0.X = -3
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)
        Select Case udtStyle.FNeckline
            Case 10, 11, 15, 100
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y
            Case Else
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select
        dpP1.X = -udtSetting.FacingWidth
		dpP1.Y = FrontFinLength + 3
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = FrontFinLength + 3
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength + 3
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHem.X
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength + 3
		Call AddLineBP(dpP0, dpP1)
	End Sub

	Friend Sub DrawRoundFrontHemShapeForZipper(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the round front hem shape for a zipper.
		'Calls: GetHip, AddLineBP
		'       AddArcBP, CircleMarking
		'Notes: This procedure created to allow the marking of the zipper
		'       sewing spot.
		
		'Set Layer
		gActiveCAD.SetLayer(-1, 214)
		'Set color
		gActiveCAD.SetColor(-1, colFacingLowerFront)
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		'RoundHemZipperFacing(1)
		dpP0.X = CfHem.X
		dpP0.Y = CfHem.Y + 3
		dpP1.X = CfHem.X
		dpP1.Y = CfHem.Y + 4
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = CfHem.X - udtSetting.FacingWidth
		dpP0.Y = CfHem.Y + 4
		dpP1.X = CfHem.X
		dpP1.Y = CfHem.Y + 4
		Call AddLineBP(dpP0, dpP1)
		' Makes a 1-unit step at the centre front between hem + 3 and hem + 4, which is where the
		' zipper facing line drawn above begins.
		dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = FrontFinLength + 3
		dpP1.X = CfHem.X - udtSetting.FacingWidth
		dpP1.Y = CfHem.Y + 4
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = 0
		dpP0.Y = CfHem.Y + 3
		dpP1.X = -2.75
		dpP1.Y = CfHem.Y
		dpP2.X = -3
		dpP2.Y = CfHem.Y
		Call AddArcBP(dpP0, dpP1, dpP2)
		
		dpP0.X = 0
		dpP0.Y = CfHem.Y + 3
		' Marks the zipper sewing point at the top of the centre front arc.
		Call CircleMarking(dpP0)
		
		' This hem line starts at X = -3, the end point of the arc above. Both values must change
		' together or the outline will have a gap.
		dpP0.X = -3
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = FrontFinLength + 3
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength + 3
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHem.X
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X
		dpP1.Y = FrontFinLength + 3
		Call AddLineBP(dpP0, dpP1)

		'Mark the facing piece.
		dpP0.X = -3
		dpP0.Y = CfHem.Y + 2
		' Assigned just before DrawText. Keep the two together so the label drawn belongs to this
		' piece.
		gsPieceName = "Front Hemline Facing"
		Call DrawText(dpP0, 214)

		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(214, colFacingLowerFront, True)

        'Seperate facing piece from othe pieces by moving it up
        Select Case udtStyle.FNeckline
            Case 10, 11, 15, 100
                dpP0.X = -6
                dpP0.Y = -3
            Case Else
                dpP0.X = -6
                ' The piece is moved by the centre front measurement, so the shift grows with the
                ' garment size.
                dpP0.Y = udtMeas.Cf
        End Select
        ' Moves everything on layer 214 by this offset. The offset must differ by neckline or the
        ' facing may overlap the neck facing pieces.
        Call SeparatePieces(214, dpP0)

    End Sub

    Friend Sub DrawRoundSideHemShapeFront(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the round side front hem shape.
		'Calls: GetCfNeckPoint, GetHip, AddLineBP
		'       AddArcBP, RectangleMarking
		
		Dim RoundHemFacing As Point2d
		
		Call GetCfNeckPoint(CfNeckPt)
		Call GetHip(FHip, BHip)
		
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength + 3
		'RoundSideFacing(1)
		Call Locate(FSideHem, gdpFArmDepth, udtSetting.FacingWidth, RoundHemFacing)
        Call AddLineBP(RoundHemFacing, FSideHem)
        'RoundHemFacing(2)
        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = RoundHemFacing.Y
        Call AddLineBP(dpP0, RoundHemFacing)
		'RoundHemFacing(3)
		dpP1.X = CfNeckPt.X - udtSetting.FacingWidth
		dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
		Call AddLineBP(dpP0, dpP1)
		'Clean up the bottom of the facing.
		dpP0.X = FSideHem.X + 3
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X + 2.75
		dpP1.Y = FrontFinLength
		Call AddArcBP(dpP0, dpP1, FSideHem)
		dpP0.X = 0
		dpP0.Y = FrontFinLength
		dpP1.X = FSideHem.X + 3
		dpP1.Y = FrontFinLength
		Call AddLineBP(dpP0, dpP1)
		
		' Marks the side hem corner.
		Call RectangleMarking(FSideHem)
		
	End Sub
	
	Friend Sub DrawRoundSideHemShapeBack(ByVal BackFinLength As Double)
		
		'Purpose: Draws a facing for the round side back hem shape.
		'Calls: GetCbNeckPoint, GetHip, AddLineBP
		'       AddArcBP, RectangleMarking
		
        'Set Layer
        gActiveCAD.SetLayer(-1, 215)
        gActiveCAD.SetColor(-1, colFacingLowerBack)

        Call GetCbNeckPoint(CbNeckPt)
		Call GetHip(FHip, BHip)
		' The side is placed from gdBodyWidth here, whereas the other back procedures place it at
		' CbNeckPt.X + BHip.
		BSideHem.X = -(gdBodyWidth - BHip)
		BSideHem.Y = BackFinLength
		CbHem.X = CbNeckPt.X
		CbHem.Y = BackFinLength - 3
		'RoundBackFacing(1)
		dpP0.X = CbNeckPt.X
		' The marking is extended by SeamAll at both ends so it crosses the seam allowance. With
		' BackFinLength 20 and SeamAll 0.625 it runs from 23.625 down to 16.375.
		dpP0.Y = BSideHem.Y + 3 + udtSetting.SeamAll
		dpP1.X = CbHem.X
		dpP1.Y = CbHem.Y - udtSetting.SeamAll
		Call DrawMarkings(dpP0, dpP1)
		dpP0.X = BSideHem.X
		dpP0.Y = BSideHem.Y + 3
		Call AddLineBP(dpP0, BSideHem)
		' Marks the side edge at the facing depth, 3 units from the back hem.
		Call RectangleMarking(dpP0)
		dpP1.X = CbNeckPt.X
		dpP1.Y = dpP0.Y
		Call AddLineBP(dpP0, dpP1)
		'Clean-up piece's hem edge.
		dpP0.X = BSideHem.X - 3
		dpP0.Y = BackFinLength - 3
		dpP1.X = BSideHem.X - 2.75
		dpP1.Y = BackFinLength - 3
		Call AddArcBP(dpP0, dpP1, BSideHem)
		dpP1.X = BSideHem.X - 3
		dpP1.Y = BackFinLength - 3
		Call AddLineBP(CbHem, dpP1)

        'Add seamline and grainline to the pattern.
        If udtSetting.SeamAll > 0 Then Call AddSeams(215, colFacingLowerBack, True)

        dpP0.X = CbNeckPt.X + 2
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Round Side Back Facing"
        Call DrawText(dpP0, 215)

        'Seperate facing piece from othe pieces by moving it up
        dpP0.X = -5
        dpP0.Y = -5
        Call SeparatePieces(215, dpP0)

    End Sub

    Friend Sub DrawWeskitHemShape(ByVal FacingFinLength As Double)
		
		'Purpose: Draws a facing for the Waistcoat hem shape.
		'Calls: GetCfNeckPoint, GetHip, AddLineBP
		
		Call GetCfNeckPoint(CfNeckPt)
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FacingFinLength
		CfHem.X = 0
		CfHem.Y = FacingFinLength
		'WeskitHemFacing(1)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FacingFinLength - 1.5
		dpP1.X = 0
		dpP1.Y = FacingFinLength
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FacingFinLength - 1.5
		dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
		dpP1.Y = FacingFinLength - 1.375
		Call AddArcBP(dpP0, dpP1, FSideHem)
		dpP0.X = FSideHem.X
		dpP0.Y = FacingFinLength + udtSetting.FacingWidth
		Call AddLineBP(FSideHem, dpP0)
		dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        Select Case udtStyle.FNeckline
            Case 10, 11, 15
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y
            Case Else
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select
        Call AddLineBP(dpP0, dpP1)
		dpP0.X = FSideHem.X
		dpP0.Y = FacingFinLength + udtSetting.FacingWidth
		dpP1.X = -udtSetting.FacingWidth
		dpP1.Y = CfHem.Y + udtSetting.FacingWidth
		Call AddLineBP(dpP0, dpP1)
		
	End Sub

	Friend Sub DrawWeskitHemShapeForZipper(ByVal FacingFinLength As Double)
		
		'Purpose: Draws a facing for the Waistcoat hem shape.
		'Calls: AddLineBP
		
		'Set Layer
		gActiveCAD.SetLayer(-1, 214)
		'Set color
		gActiveCAD.SetColor(-1, colFacingLowerFront)
		
		' CfHem and FSideHem are not set in this procedure. It relies on the values the caller
		' left in the module fields; DrawFrontFacingHemline sets both before calling it.
		dpP0.X = 0
		dpP0.Y = CfHem.Y + udtSetting.FacingWidth
		Call AddLineBP(CfHem, dpP0)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FacingFinLength - 1.5
		dpP1.X = 0
		dpP1.Y = FacingFinLength
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FTorsoDartPosition
		dpP0.Y = FacingFinLength - 1.5
		dpP1.X = -(udtSetting.FTorsoDartPosition + 0.25)
		dpP1.Y = FacingFinLength - 1.375
		Call AddArcBP(dpP0, dpP1, FSideHem)
		dpP0.X = FSideHem.X
		dpP0.Y = CfHem.Y + udtSetting.FacingWidth
		Call AddLineBP(FSideHem, dpP0)
		dpP0.X = FSideHem.X
		dpP0.Y = CfHem.Y + udtSetting.FacingWidth
		dpP1.X = CfHem.X
		dpP1.Y = CfHem.Y + udtSetting.FacingWidth
		Call AddLineBP(dpP0, dpP1)
		'Mark the facing piece.
		dpP0.X = -3
		dpP0.Y = CfHem.Y
		gsPieceName = "Front Hemline Facing"
		Call DrawText(dpP0, 214)

		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(214, colFacingLowerFront, True)

        'Seperate facing piece from othe pieces by moving it up
        Select Case udtStyle.FNeckline
            Case 10, 11, 15, 100
                dpP0.X = -6
                dpP0.Y = -3
            Case Else
                dpP0.X = -6
                dpP0.Y = udtMeas.Cf
        End Select
        Call SeparatePieces(214, dpP0)

    End Sub
	
    Friend Sub DrawVFrontHemShape(ByVal FrontFinLength As Double)

        'Purpose: Draws a facing for the vertical front hem shape.
        'Calls: GetCfNeckPoint, GetHip, AddLineBP

        Call GetCfNeckPoint(CfNeckPt)
        Call GetHip(FHip, BHip)
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        'VHemFacing(1)
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y
        Call AddLineBP(FSideHem, dpP0)
        'VHemFacing(3)
        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + 3
        Call AddLineBP(FSideHem, dpP0)

        'VHemFacing(2)
        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + 4
        Select Case udtStyle.FNeckline
            Case 10, 11, 13, 15, 100
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y
            Case Else
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
        End Select
        Call AddLineBP(dpP0, dpP1)
		dpP0.X = -udtSetting.FacingWidth
		dpP0.Y = CfHem.Y + 4
		dpP1.X = FSideHem.X
		dpP1.Y = FSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)
		
	End Sub
	
	Friend Sub DrawVFrontHemShapeForZipper(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the vertical front hem shape.
		'Calls: GetHip, AddLineBP

        'Set Layer
        gActiveCAD.SetLayer(-1, 214)
        gActiveCAD.SetColor(-1, colFacingLowerFront)

        Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength + udtSetting.FrontHemDepth
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		'VHemFacing(1)
		dpP0.X = CfHem.X
		dpP0.Y = CfHem.Y + 3
		Call AddLineBP(CfHem, dpP0)
		Call AddLineBP(FSideHem, CfHem)
		'VHemFacing(3)
		dpP0.X = FSideHem.X
		dpP0.Y = FSideHem.Y + 3
		Call AddLineBP(FSideHem, dpP0)
		
		'VHemFacing(2)
		dpP0.X = CfHem.X
		dpP0.Y = CfHem.Y + 3
		dpP1.X = FSideHem.X
		dpP1.Y = FSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)

		'Mark the facing piece.
		dpP0.X = -3
		dpP0.Y = CfHem.Y + 2
		gsPieceName = "Front Hemline Facing"
		Call DrawText(dpP0, 214)

		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(214, colFacingLowerFront, True)

        'Seperate facing piece from othe pieces by moving it up
        Select Case udtStyle.FNeckline
            Case 10, 11, 15, 100
                dpP0.X = -6
                dpP0.Y = -3
            Case Else
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf
        End Select
        Call SeparatePieces(214, dpP0)

    End Sub
	
	Friend Sub DrawStraightFrontHemFacing(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the straight front hem shape.
		'Calls: GetHip, AddLineBP
		
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		'SHemFacing(1)
        Call AddLineBP(FSideHem, CfHem)
        'SHemFacing(3)
        dpP0.X = FSideHem.X
        dpP0.Y = FSideHem.Y + udtSetting.FacingWidth
        Call AddLineBP(FSideHem, dpP0)

        'SHemFacing(2)
        dpP0.X = CfHem.X - udtSetting.FacingWidth
        dpP0.Y = CfHem.Y + udtSetting.FacingWidth
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y + udtSetting.FacingWidth
        Call AddLineBP(dpP0, dpP1)
		
	End Sub
	
	Friend Sub DrawStraightFrontHemShapeForZipper(ByVal FrontFinLength As Double)
		
		'Purpose: Draws a facing for the straight front hem shape.
		'Calls: GetHip, AddLineBP

		'Set Layer
		gActiveCAD.SetLayer(-1, 214)
		'Set color
		gActiveCAD.SetColor(-1, colFacingLowerFront)
		
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FrontFinLength
		CfHem.X = 0
		CfHem.Y = FrontFinLength
		'SHemFacing(1)
		dpP0.X = CfHem.X
		' Extended by SeamAll past both the hem and the facing edge. With a hem at 20 and SeamAll
		' 0.5 it runs from 23.5 to 19.5.
		dpP0.Y = CfHem.Y + 3 + udtSetting.SeamAll
		dpP1.X = CfHem.X
		dpP1.Y = FrontFinLength - udtSetting.SeamAll
		Call DrawHemline(dpP0, dpP1)
		Call AddLineBP(FSideHem, CfHem)
		'SHemFacing(3)
		dpP0.X = FSideHem.X
		dpP0.Y = FSideHem.Y + 3
		Call AddLineBP(FSideHem, dpP0)
		
		'SHemFacing(2)
		dpP0.X = CfHem.X
		dpP0.Y = CfHem.Y + 3
		dpP1.X = FSideHem.X
		dpP1.Y = FSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)

		'Mark the facing piece.
		dpP0.X = -3
		dpP0.Y = CfHem.Y + 2
		gsPieceName = "Front Hemline Facing"
		Call DrawText(dpP0, 214)
		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(214, colFacingLowerFront, True)

		'Seperate facing piece from othe pieces by moving it up
        Select Case udtStyle.FNeckline
            Case 10, 11, 15, 100
                dpP0.X = -6
                dpP0.Y = -3
            Case Else
                ' This branch uses a fixed 3, 3 shift, unlike the udtMeas.Cf shift the other
                ' zipper front shapes use.
                dpP0.X = 3
                dpP0.Y = 3
        End Select
        Call SeparatePieces(214, dpP0)

    End Sub
	
	''' <summary>
	''' The CfNeckPt parameter hides the module field of the same name. The procedures called below
	''' fetch their own neck point into the module field and do not see this value.
	''' </summary>
	Friend Sub DrawFrontFacingHemline(ByVal CfNeckPt As Point2d, ByVal FacingFinLength As Double)
		
		'Purpose: Draws a facing for the single-breasted Frock
		
		Call GetHip(FHip, BHip)
		FSideHem.X = -FHip
		FSideHem.Y = FacingFinLength
		CfHem.X = 0
		CfHem.Y = FacingFinLength
		
		Select Case udtStyle.UClosure
			Case 1, 2, 14
				' FExtension is only filled in for closures 1, 2 and 14; the zipper branch never
				' reads it.
				Call GetExtensions(FExtension, BExtension)
				Select Case udtStyle.HemShape
					Case 100
						'VHemFacing(1)
						dpP0.X = 0
						dpP0.Y = CfNeckPt.Y
						dpP1.X = 0
						dpP1.Y = FacingFinLength
						Call DrawCF(dpP0, dpP1)
						
						dpP0.X = FExtension
						dpP0.Y = CfNeckPt.Y
						dpP1.X = FExtension
						dpP1.Y = FacingFinLength
						Call AddLineBP(dpP0, dpP1)
						
                        ' Closure 14 leaves the hem open between centre front and the extension.
                        ' The other closures close it with a hem line.
                        If udtStyle.UClosure <> 14 Then
                            'VHemFacing(2)
                            dpP0.X = 0
                            dpP0.Y = FacingFinLength
                            dpP1.X = FExtension
                            dpP1.Y = FacingFinLength
                            Call AddLineBP(dpP0, dpP1)
                        End If
						'VHemFacing(3)
						Call DrawVFrontHemShape(FacingFinLength)
					Case 3
						'SkHemFacing(1)
						dpP0.X = 0
						dpP0.Y = CfNeckPt.Y
						dpP1.X = 0
						dpP1.Y = FacingFinLength
						Call DrawCF(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = CfNeckPt.Y
						dpP1.X = FExtension
						dpP1.Y = FacingFinLength
						Call AddLineBP(dpP0, dpP1)
						
                        If udtStyle.UClosure <> 14 Then
                            'SkHemFacing(2)
                            dpP0.X = 0
                            dpP0.Y = FacingFinLength
                            dpP1.X = FExtension
                            dpP1.Y = FacingFinLength
                            Call AddLineBP(dpP0, dpP1)
                        End If
                        'SkHemFacing(3)
                        Call DrawWeskitHemShape(FacingFinLength)
					Case 4
						'SHemFacing(1)
						dpP0.X = FExtension
						dpP0.Y = CfHem.Y + 3
						dpP1.X = FExtension
						dpP1.Y = CfNeckPt.Y
						Call AddLineBP(dpP0, dpP1)
						'SHemFacing(2)
						dpP0.X = FExtension
						dpP0.Y = CfHem.Y + 3
						dpP1.X = -2.75
						dpP1.Y = CfHem.Y
						dpP2.X = -3
						dpP2.Y = CfHem.Y
						Call AddArcBP(dpP0, dpP1, dpP2)
						'SHemFacing(3)
						'SHemFacing(4)
						Call DrawRoundFrontHemShape(FacingFinLength)
					Case 5
						'RoundSideFacing
						Call DrawRoundSideHemShapeFront(FacingFinLength)
					Case Else
						'SHemFacing(1)
						dpP0.X = 0
						dpP0.Y = CfNeckPt.Y
						dpP1.X = 0
						dpP1.Y = FacingFinLength
						Call DrawCF(dpP0, dpP1)
						dpP0.X = FExtension
						dpP0.Y = CfNeckPt.Y
						dpP1.X = FExtension
						dpP1.Y = FacingFinLength
						Call AddLineBP(dpP0, dpP1)
						'SHemFacing(3)
						dpP0.X = FExtension
						dpP0.Y = FacingFinLength
						dpP1.X = -udtSetting.FacingWidth
						dpP1.Y = FacingFinLength
						Call AddLineBP(dpP0, dpP1)
                        'SHemFacing(4)
                        If udtStyle.FNeckline = 100 Then
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = FacingFinLength
                            Call AddLineBP(dpP0, dpP1)
                        Else
                            dpP0.X = -udtSetting.FacingWidth
                            dpP0.Y = FacingFinLength
                            dpP1.X = -udtSetting.FacingWidth
                            dpP1.Y = CfNeckPt.Y
                            Call AddLineBP(dpP0, dpP1)
                        End If
                End Select
				
			Case Else
				'SHemFacing(4) with a zipper
				dpP0.X = 0
				dpP0.Y = CfNeckPt.Y
				dpP1.X = 0
				dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
				Call AddLineBP(dpP0, dpP1)
				dpP0.X = 0
				dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
				dpP1.X = -udtSetting.FacingWidth
				dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
				Call AddLineBP(dpP0, dpP1)
				If udtStyle.FNeckline <> 100 Then
					dpP0.X = -udtSetting.FacingWidth
					dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
					dpP1.X = -udtSetting.FacingWidth
					dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
					' Not drawn for neckline 100; otherwise the edge runs down to the neck depth
					' measured from udtMeas.Cf.
					Call AddLineBP(dpP0, dpP1)
				End If
				' Hem shapes other than 3, 100 and 4 get the straight hem facing after the
				' neck-end lines above.
				Select Case udtStyle.HemShape
					Case 3
                        Call DrawWeskitHemShapeForZipper(FacingFinLength)
					Case 100
						Call DrawVFrontHemShapeForZipper(FacingFinLength)
					Case 4
						Call DrawRoundFrontHemShapeForZipper(FacingFinLength)
					Case Else
						Call DrawStraightFrontHemShapeForZipper(FacingFinLength)
				End Select
				
		End Select
		
	End Sub
	
	Friend Sub DrawVBackHemShape(ByVal CbHem As Point2d, ByVal BSideHem As Point2d)
		
		'Purpose: Draws a facing for the vertical back hem shape.
		'Calls: AddLineBP
		
		BSideHem.Y = BSideHem.Y + udtSetting.FrontHemDepth
		'VHemFacing(1)
		Call AddLineBP(BSideHem, CbHem)
		'VHemFacing(2)
		dpP0.X = BSideHem.X
		dpP0.Y = BSideHem.Y + 3
		Call AddLineBP(BSideHem, dpP0)
		'VHemFacing(3)
		dpP0.X = CbHem.X + udtSetting.FacingWidth
		dpP0.Y = CbHem.Y + 4
		dpP1.X = CbHem.X + udtSetting.FacingWidth
		dpP1.Y = CbNeckPt.Y - udtSetting.FacingWidth
		Call AddLineBP(dpP0, dpP1)
		dpP0.X = CbHem.X + udtSetting.FacingWidth
		dpP0.Y = CbHem.Y + 4
		dpP1.X = BSideHem.X
		dpP1.Y = BSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)
		
	End Sub
	
	Friend Sub DrawVBackHemShapeForZipper(ByVal FacingFinLength As Double)
		
		'Purpose: Draws a facing for the vertical back hem shape.
		'Calls: GetCbNeckPoint, GetHip, AddLineBP

		'Set Layer
		gActiveCAD.SetLayer(-1, 215)
		'Set color
		gActiveCAD.SetColor(-1, colFacingLowerBack)
		
		Call GetCbNeckPoint(CbNeckPt)
		Call GetHip(FHip, BHip)
		BSideHem.X = CbNeckPt.X + BHip
		BSideHem.Y = FacingFinLength
		CbHem.X = CbNeckPt.X
		CbHem.Y = FacingFinLength
		' The side hem drops by FrontHemDepth, the same setting the front uses, so the back
		' follows the front's slope. For example, 20 + 1.5 gives 21.5.
		BSideHem.Y = BSideHem.Y + udtSetting.FrontHemDepth
		'VHemFacing(1)
		dpP0.X = CbHem.X
		dpP0.Y = CbHem.Y + 3
		Call AddLineBP(CbHem, dpP0)
		Call AddLineBP(BSideHem, CbHem)
		'VHemFacing(3)
		dpP0.X = BSideHem.X
		dpP0.Y = BSideHem.Y + 3
		Call AddLineBP(BSideHem, dpP0)
		
		'VHemFacing(2)
		dpP0.X = CbHem.X
		dpP0.Y = CbHem.Y + 3
		dpP1.X = BSideHem.X
		dpP1.Y = BSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)
		
		'Mark the facing piece.
		dpP0.X = CbHem.X + 3
		dpP0.Y = CbHem.Y + 3
		gsPieceName = "Back Hemline Facing"
		Call DrawText(dpP0, 215)
		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(215, colFacingLowerBack, True)

		'Seperate facing piece from othe pieces by moving it up
		dpP0.X = 0
		' The piece is lifted by a third of the centre back measurement; for example, Cb 18 gives
		' a shift of 6.
		dpP0.Y = (udtMeas.Cb / 3)
		Call SeparatePieces(215, dpP0)
		
	End Sub

	Friend Sub DrawStraightBackHemShape(ByVal FacingFinLength As Double)

		'Purpose: Draws a facing for the straight back hem shape.
		'Calls: GetHip, AddLineBP

		'Set Layer
		gActiveCAD.SetLayer(-1, 215)
		'Set color
		gActiveCAD.SetColor(-1, colFacingLowerBack)
		
		Call GetHip(FHip, BHip)
		' CbNeckPt is not refreshed here, so it holds whatever the last GetCbNeckPoint call stored
		' in the module field.
		BSideHem.X = CbNeckPt.X + BHip
		BSideHem.Y = FacingFinLength
		CbHem.X = CbNeckPt.X
		CbHem.Y = FacingFinLength
		dpP0.X = CbHem.X
		dpP0.Y = CbHem.Y + 3 + udtSetting.SeamAll
		dpP1.X = CbNeckPt.X
		dpP1.Y = FacingFinLength - udtSetting.SeamAll
		Call DrawHemline(dpP0, dpP1)
		Call AddLineBP(BSideHem, CbHem)
		'VHemFacing(3)
		dpP0.X = BSideHem.X
		dpP0.Y = BSideHem.Y + 3
		Call AddLineBP(BSideHem, dpP0)
		
		'VHemFacing(2)
		dpP0.X = CbHem.X
		dpP0.Y = CbHem.Y + 3
		dpP1.X = BSideHem.X
		dpP1.Y = BSideHem.Y + 3
		Call AddLineBP(dpP0, dpP1)

		'Mark the facing piece.
		dpP0.X = CbHem.X + 3
		dpP0.Y = CbHem.Y + 2
		gsPieceName = "Back Hemline Facing"
		Call DrawText(dpP0, 215)
		'Add seamline and grainline to the pattern.
		If udtSetting.SeamAll > 0 Then Call AddSeams(215, colFacingLowerBack, True)

		'Seperate facing piece from othe pieces by moving it up
		dpP0.X = -gdBodyWidth
		dpP0.Y = (udtMeas.Cb / 3)
		Call SeparatePieces(215, dpP0)

	End Sub
	
End Module
