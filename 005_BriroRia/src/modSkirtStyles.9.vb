' Draws three skirt pattern variants onto the active CAD drawing, using module-level points,
' dimensions and settings that the routines share and overwrite. InsetPleatsElasticSkirtBack loads
' waist and hip dimensions for the garment type and derives a dart point from them. It draws the
' back piece on layer 112 and the side back piece on layer 113, then calls BackInsetPanel.
' BackInsetPanel reuses and changes the shared DartPt1, BCwd and BDart to lay out a five-pleat
' panel on layer 132. HandkerchiefSkirt works out a radius and a length from measurements and
' garment type and draws a quarter-arc piece on layer 108. Every step reuses the scratch points
' dpP0, dpP1 and dpP2, so each point must be set right before the call that reads it.
Option Strict Off
Option Explicit On

Imports CADEngine.CADFactory
Imports CADEngine.CADEntities
Imports CADEngine.CADEnums

Partial Module modSkirtStyles
	
	'*******************************************************************


    '***************************************************************************
    'Pleats
    '***************************************************************************
    Friend Sub InsetPleatsElasticSkirtBack()
        ' Selects layer 112 and its colour before any back piece lines are added; the 113 section
        ' switches layer and colour again before its own lines.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Only garment types 3 and 8 reload the dimensions, and the two routines take their
        ' arguments in different orders. Any other type leaves the shared dimension variables as
        ' an earlier call left them.
        Select Case giGarmentType
            Case 3 'DressMan
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case 8 'Skirt
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select


        ' Fills LDart1, RDart1 and DartPt1 from the dimensions just loaded; everything below is
        ' placed relative to these points.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        ' Setting LDart1.X to DartPt1.X puts the waist end straight above the dart point, so the
        ' edge from the kick pleat height up to LDart1 is vertical.
        LDart1.X = DartPt1.X

        'Draw Kick Pleats

        dpP1.X = CbWaistPt.X
        ' Centre back runs from the waist point down to KickPleatHeight only, so the back piece
        ' stops at that height and does not reach the hem at Y = 0.
        dpP1.Y = udtSetting.KickPleatHeight
        DrawCB(CbWaistPt, dpP1)
        AddLineBP(CbWaistPt, LDart1)

        ' Inner edge of the back piece, drawn at the dart X from the kick pleat height up to the
        ' waist.
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, LDart1)

        FilledRectangleMarking(DartPt1)

        ''Draw Kick Pleats
        dpP0.X = DartPt1.X
        ' Closes the bottom of the back piece with a horizontal line at KickPleatHeight, from the
        ' dart X to the centre back X.
        dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight

        AddLineBP(dpP0, dpP1)

        ' With a seam allowance, the centre back is extended by SeamAll above the waist and by
        ' SeamAll below the kick pleat height. These extensions use -gdBodyWidth as the X rather
        ' than CbWaistPt.X.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth
            dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll

            DrawCB(dpP0, dpP1)

        End If
        '********************************************************************************
        '*******Draw 113 Piece
        '********************************************************************************

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Puts the side waist point directly above the side hip point, so the side edge from waist
        ' to hip is vertical.
        BSideWaist.X = BSideHip.X

        dpP1.X = DartPt1.X
        dpP1.Y = 0
        ' The inner edge of the 113 piece runs from the waist down to the hem at Y = 0, unlike the
        ' 112 piece, which stops at KickPleatHeight.
        AddLineBP(LDart1, dpP1)

        FilledRectangleMarking(DartPt1)

        AddLineBP(LDart1, BSideWaist)

        ' Back waist length is the horizontal run of the 112 waist plus the 113 waist line.
        ' Example: gdBodyWidth 10 and LDart1.X -7 give 3, and a 4-unit side waist line makes 7.
        ' HandkerchiefSkirt reads this global for its Point C case.
        gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(LDart1, BSideWaist)

        ' Closure 15 draws DrawMarkings along the side from waist to hip instead of a plain line.
        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select


        ' Sweep option 3 sets the hem side point 1 unit lower in X than the hip. Any other option
        ' keeps the side seam vertical from hip to hem.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0

        AddLineBP(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)

        dpP1.X = DartPt1.X
        dpP1.Y = 0
        DrawHemline(BSideHem, dpP1)

        ' Seams are added to layer 112 first, then the side back hemline is drawn, then seams are
        ' added to layer 113; both use the layer colours set above.
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)
        End If


        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112) '112 Piece

        ' The side back label X steps in from the body width by BCwd + BDart/2 + 1. Example:
        ' gdBodyWidth 10, BCwd 3 and BDart 1 put it at X = -6.5.
        dpP0.X = -(gdBodyWidth - (BCwd + BDart / 2 + 1))
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ' Layers 113 and 112 get different offsets (-6 and -10), so the two pieces are separated
        ' by different amounts.
        dpP0.X = -6
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = -10
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        ' Must run after the code above, because BackInsetPanel reads the BCwd, BDart and DartPt1
        ' values this routine leaves.
        Call BackInsetPanel()
    End Sub

    '***************************************************************************
    'Pleats
    '***************************************************************************
    Friend Sub BackInsetPanel()

        Dim BPleat As Double

        Dim Ystart As Double
        Dim PanelCenter As modStructures.Point2d

        Dim PanelWidth As Double
        Dim NoPleats As Integer

        ' The panel width counts five pleat widths, and five pleat centres are drawn below: the
        ' middle one plus two on each side.
        NoPleats = 5

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        BPleat = udtSetting.PleatWidth
        Ystart = udtSetting.KickPleatHeight

        ' Changes the shared BCwd in place, and the widened value stays after this routine
        ' returns.
        BCwd = BCwd + BDart / 2

        ' Example: BCwd 3.5 after the line above and PleatWidth 2 give 7 + 10 = 17.
        PanelWidth = (BCwd * 2) + (NoPleats * BPleat)

        ' DartPt1 is overwritten here and becomes the panel's right top corner at the kick pleat
        ' height. Example: gdBodyWidth 10 and BCwd 3.5 give X = -6.5.
        DartPt1.X = -(gdBodyWidth - BCwd)
        DartPt1.Y = Ystart

        ' With the example, PanelCenter.X = -6.5 - 8.5 = -15 and BDartPt1.X = -23.5, so the panel
        ' spans from the right corner toward smaller X.
        PanelCenter.X = DartPt1.X - (PanelWidth / 2)
        PanelCenter.Y = Ystart

        BDartPt1.X = DartPt1.X - PanelWidth
        BDartPt1.Y = Ystart

        dpP1.X = DartPt1.X
        dpP1.Y = 0

        ' The panel outline has two sides dropping to the hem at Y = 0 and a top at Ystart, then
        ' the hemline closes the bottom.
        AddLineBP(DartPt1, dpP1)
        AddLineBP(DartPt1, BDartPt1)

        dpP1.X = BDartPt1.X
        dpP1.Y = 0

        AddLineBP(BDartPt1, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = 0

        dpP1.X = BDartPt1.X
        dpP1.Y = 0

        DrawHemline(dpP0, dpP1)

        dpP1.X = PanelCenter.X
        dpP1.Y = 0

        ' Middle pleat: a centre line with a leg half a pleat width to each side.
        DrawPleatCenter(PanelCenter, dpP1)

        dpP0.X = PanelCenter.X + (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X
        dpP1.Y = DartPt1.Y

        ' LegLength is the distance from the right edge to the centre, which is half the panel
        ' width (8.5 in the example). Pleats sit at 1/3 and 2/3 of it: X ≈ -12.17 and -9.33.
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = PanelCenter.X + (LegLength / 3)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3)
        dpP1.Y = 0

        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = PanelCenter.X + (LegLength / 3) - (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3) - (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X + (LegLength / 3) + (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3) + (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        '********************************************************************

        dpP0.X = PanelCenter.X + (LegLength / 3 * 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3 * 2)
        dpP1.Y = 0

        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = PanelCenter.X + (LegLength / 3 * 2) - (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3 * 2) - (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X + (LegLength / 3 * 2) + (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X + (LegLength / 3 * 2) + (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        '**********************************************************************************************

        dpP0.X = BDartPt1.X
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X
        dpP1.Y = DartPt1.Y

        ' Recomputed from the left edge; it equals the right-side value, so the left pleats mirror
        ' the right ones about the centre.
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3)
        dpP1.Y = 0

        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3) - (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3) - (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3) + (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3) + (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3 * 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3 * 2)
        dpP1.Y = 0

        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3 * 2) - (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3 * 2) - (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = PanelCenter.X - (LegLength / 3 * 2) + (BPleat / 2)
        dpP0.Y = DartPt1.Y

        dpP1.X = PanelCenter.X - (LegLength / 3 * 2) + (BPleat / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        ' With a seam allowance, both side seams are pushed out by SeamAll and down to -HemWidth,
        ' and a line across the bottom joins them before seams are added to layer 132.
        If udtSetting.SeamAll > 0 Then


            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = 0

            dpP1.X = DartPt1.X + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)


            dpP0.X = BDartPt1.X - udtSetting.SeamAll
            dpP0.Y = 0

            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth

            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(132, colYBack, False)

        End If


        ' The label sits 2 units in from the left edge and 2 units below the panel top.
        dpP0.X = BDartPt1.X + 2
        dpP0.Y = BDartPt1.Y - 2
        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 132)

        dpP0.X = -15
        dpP0.Y = -2
        SeparatePieces(132, dpP0)

    End Sub
	
    '****************************************
    'Handkerchief Skirt
    '****************************************
    Friend Sub HandkerchiefSkirt()

        ' xLength is the radius of the waist arc around the origin; yLength is the distance from
        ' the arc out to the square's outer edges.
        Dim xLength As Double
        Dim yLength As Double
        Dim Circumference As Double

        ' Any exception is passed to GeneralError with this method's name, and whatever was drawn
        ' before the failure stays in the drawing.
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetExtensions(FExtension, BExtension)

            ' Garment types 5, 6 and 7, and any type not listed, leave xLength and yLength at
            ' their starting 0.
            Select Case giGarmentType
                Case 3 'Dress : Must use Dress Man Calcs

                    Select Case udtStyle.ULength
                        Case 1 'Point A
                            ' Doubles the stitched waist sum, divides by 2π and doubles again.
                            ' Example: 8 + 7 gives a circumference of 30, and 30 / 6.283 × 2 ≈
                            ' 9.55.
                            Circumference = ((gdFStWaistLen + gdBStWaistLen) * 2)
                            xLength = Circumference / 6.28318530717958 * 2

                            ' yLength is set only for the "Yoked" and "Handkerchief" styles; any
                            ' other style leaves it 0.
                            If udtStyleText.LStyle = "Yoked" Then
                                yLength = (udtSetting.SkirtFinLength) - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            End If

                            If udtStyleText.LStyle = "Handkerchief" Then
                                yLength = udtSetting.SkirtFinLength
                            End If

                        Case 2 'Point B
                            xLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2

                            If udtStyleText.LStyle = "Yoked" Then
                                yLength = (udtSetting.SkirtFinLength) - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            End If
                            If udtStyleText.LStyle = "Handkerchief" Then
                                yLength = udtSetting.SkirtFinLength
                            End If
                        Case 3 'Point C
                            ' Reads gdBWaistLength, which InsetPleatsElasticSkirtBack sets when it
                            ' has run earlier. The expression evaluates left to right: sum × 2 /
                            ' 2π × 2.
                            xLength = (gdFWaistLength + gdBWaistLength) * 2 / 6.28318530717958 * 2
                            yLength = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
                        Case 4 'Point D
                            ' Point D uses the radius without the final doubling; semi-fitted
                            ' takes stitched waist lengths, and other fits take hip circumference
                            ' plus ease.
                            Select Case udtStyle.WaistFit
                                Case 2 'Semi-Fitted
                                    xLength = (gdFStWaistLen + gdBStWaistLen) * 2 / 6.28318530717958
                                Case Else
                                    xLength = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                            End Select

                            yLength = udtSetting.SkirtFinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                    End Select
                Case 2, 4
                    xLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958 * 2
                    yLength = udtSetting.SkirtFinLength
                Case 8, 14
                    Select Case udtStyleText.LStyle
                        Case "Yoked"
                            xLength = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958 * 2
                            yLength = udtSetting.SkirtFinLength - udtSetting.LYokeDepth
                        Case "Handkerchief"
                            xLength = (udtSetting.LowWaist + udtSetting.WaistEase) / 6.28318530717958 * 2
                            yLength = udtSetting.SkirtFinLength
                    End Select
                Case 5

                Case 6

                Case 7

            End Select

            ' For dresses with closures 1, 2, 7 or 13, the edge along Y = 0 is drawn as centre
            ' front with a strip FExtension high boxed beside it. Other cases draw a plain line.
            If giGarmentType = 3 Then
                Select Case udtStyle.UClosure
                    Case 1, 2, 7, 13
                        dpP0.X = xLength
                        dpP0.Y = 0
                        dpP1.X = xLength + yLength
                        dpP1.Y = 0

                        DrawCF(dpP0, dpP1)

                        dpP0.X = xLength
                        dpP0.Y = FExtension
                        dpP1.X = xLength + yLength
                        dpP1.Y = FExtension

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = xLength
                        dpP0.Y = FExtension
                        dpP1.X = xLength
                        dpP1.Y = 0

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = xLength + yLength
                        dpP0.Y = FExtension
                        dpP1.X = xLength + yLength
                        dpP1.Y = 0

                        AddLineBP(dpP0, dpP1)

                    Case Else
                        dpP0.X = xLength
                        dpP0.Y = 0
                        dpP1.X = xLength + yLength
                        dpP1.Y = 0

                        AddLineBP(dpP0, dpP1)
                End Select
            Else
                dpP0.X = xLength
                dpP0.Y = 0
                dpP1.X = xLength + yLength
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)
            End If

            ' Arc end points lie at (0, -xLength) and (xLength, 0), both xLength from the origin.
            ' P0 is taken at that same distance along gd45Angle and is passed between them.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -xLength
            dpP2.X = xLength
            dpP2.Y = 0

            LinePt(dpP0, dpP1, xLength, gd45Angle, P0)

            AddArcBP(dpP1, P0, dpP2)

            ' Yoked styles get a marker at half the arc's length, found by walking along the arc.
            If udtStyleText.LStyle = "Yoked" Then
                LegLength = LENGTHOFARC(dpP1, P0, dpP2)
                LocatePtArc(dpP1, P0, dpP2, LegLength / 2, dpP0)
                FilledRectangleMarking(dpP0)
            End If

            dpP0.X = 0
            dpP0.Y = -xLength
            dpP1.X = 0
            dpP1.Y = -(xLength + yLength)

            AddLineBP(dpP0, dpP1)

            ' Last returns the handle of the entity just added. Only when it succeeds does the
            ' edge get copy-count data of 3; the right edge below is tagged the same way.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetNumCopiesXData(glEHandle0, 3)
            End If

            ' The bottom and right edges close a square of side xLength + yLength with one corner
            ' at the origin.
            dpP0.X = 0
            dpP0.Y = -(xLength + yLength)
            dpP1.X = xLength + yLength
            dpP1.Y = -(xLength + yLength)

            AddLineBP(dpP0, dpP1)

            dpP0.X = xLength + yLength
            dpP0.Y = -(xLength + yLength)
            dpP1.X = xLength + yLength
            dpP1.Y = 0

            AddLineBP(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetNumCopiesXData(glEHandle0, 3)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The label is placed at (xLength, -xLength), offset from the arc toward the inside of
            ' the square.
            dpP0.X = xLength
            dpP0.Y = -xLength

            gsPieceName = "Handkerchief Skirt"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
