' modSkirtHemlineShapes routines of modSkirtHemlineShapes.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtHemlineShapes

    ''' <summary>
    ''' Sets CfHem and FSideHem, the front hem points at center front and side seam, from the
    ''' garment type, style text, length and component flag; FSideHip is only read, for its X. Every
    ''' branch that runs puts CfHem.X at 0, and FSideHem.X copies FSideHip.X unless HemlineSweep is
    ''' 3. Any garment type, style text, length or component flag not matched below writes nothing,
    ''' so the caller's points come back as they went in.
    ''' </summary>
    Friend Sub CalcFrontSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        ' The branches below read FrontFinLength and SideFrontFinLength, which are handed to
        ' GetSkirtFinLength here, so this call has to stay ahead of the Select.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        Select Case giGarmentType
            Case 1 'Jacket
                Select Case udtStyleText.UStyle
                    ' Fitting Skirt puts both hem points level on Y = 0. A UStyle other than the
                    ' two listed leaves both points unchanged.
                    Case "Fitting Skirt"
                        CfHem.X = 0
                        CfHem.Y = 0

                        FSideHem.X = FSideHip.X
                        FSideHem.Y = 0
                    Case "Fitting Top"
                        CfHem.X = 0

                        ' Only the center front subtracts CfExtension, and the side keeps the full
                        ' side length. With FrontFinLength 24, CfExtension 1 and
                        ' SideFrontFinLength 23.5, the points are (0, 23) and (FSideHip.X, 23.5).
                        CfHem.Y = FrontFinLength - udtSetting.CfExtension

                        FSideHem.X = FSideHip.X
                        FSideHem.Y = SideFrontFinLength
                End Select
            Case 12 'Reversible Vest / Jacket
                Select Case udtStyleText.UStyle
                    Case "Skirt"
                        CfHem.X = 0
                        CfHem.Y = 0

                        FSideHem.X = FSideHip.X
                        FSideHem.Y = 0
                    Case "Top"
                        CfHem.X = 0

                        CfHem.Y = FrontFinLength - udtSetting.CfExtension

                        FSideHem.X = FSideHip.X
                        FSideHem.Y = SideFrontFinLength
                    Case "Tankini" ' 004's swimwear: its skirt (component 5) hems as the "Skirt", its top as the "Top"
                        CfHem.X = 0
                        ' The center and side tests read the same giComponentFlag, so the two
                        ' points always take the same branch: flag 5 gives Y 0 at both, and any
                        ' other flag gives the top lengths.
                        CfHem.Y = If(giComponentFlag = 5, 0, FrontFinLength - udtSetting.CfExtension)

                        FSideHem.X = FSideHip.X
                        FSideHem.Y = If(giComponentFlag = 5, 0, SideFrontFinLength)
                End Select
            Case 11 ' 004's Activewear: its tops hem as the "Top"
                ' Activewear does not look at UStyle, so every style of this garment type gets the
                ' top hem with no sweep offset.
                CfHem.X = 0
                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                FSideHem.X = FSideHip.X
                FSideHem.Y = SideFrontFinLength
            Case 20 ' 013's Ethnic skirts (Lehenga Skirt) hem as the "Skirt": 013 puts their waist at the finished length, the hem on Y = 0
                CfHem.X = 0
                CfHem.Y = 0

                FSideHem.X = FSideHip.X
                FSideHem.Y = 0
            Case 3, 16, 19 'Skirt
                'If garment length set to yoked then set hemline to start at hipline
                Select Case udtStyle.ULength
                    ' ULength 3 splits on LStyle. Yoked moves both points to -LYokeDepth, so with
                    ' a yoke depth of 4 the center and side hems sit level at Y = -4; any other
                    ' LStyle gets the finished lengths.
                    Case 3
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                CfHem.X = 0
                                CfHem.Y = -udtSetting.LYokeDepth

                                FSideHem.X = FSideHip.X
                                FSideHem.Y = -udtSetting.LYokeDepth
                            Case Else
                                CfHem.X = 0
                                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                                ' HemlineSweep 3 moves the side hem one unit off the hip X: with
                                ' FSideHip.X 10 it becomes 11 when giFBodySide is 0 and 9 when it
                                ' is 1. A giFBodySide other than 0 or 1 sets neither FSideHem
                                ' coordinate, though CfHem has already been set.
                                If udtStyle.HemlineSweep = 3 Then
                                    Select Case giFBodySide
                                        Case Is = 0 'Front Body is Left / Sideseam is Right
                                            FSideHem.X = FSideHip.X + 1
                                            FSideHem.Y = SideFrontFinLength
                                        Case Is = 1 'Front Body is Right / Sideseam is Left
                                            FSideHem.X = FSideHip.X - 1
                                            FSideHem.Y = SideFrontFinLength
                                    End Select
                                Else
                                    FSideHem.X = FSideHip.X
                                    FSideHem.Y = SideFrontFinLength
                                End If
                        End Select
                    ' For ULength 4, components 1 to 3 take FrontFinLength without the CfExtension
                    ' deduction and ignore the sweep. Component 5 follows the ULength 3 non-yoked
                    ' rule, and other component flags leave both points as they were.
                    Case 4
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                CfHem.X = 0
                                CfHem.Y = FrontFinLength

                                FSideHem.X = FSideHip.X
                                FSideHem.Y = SideFrontFinLength
                            Case 5
                                CfHem.X = 0
                                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                                If udtStyle.HemlineSweep = 3 Then
                                    Select Case giFBodySide
                                        Case Is = 0 'Front Body is Left / Sideseam is Right
                                            FSideHem.X = FSideHip.X + 1
                                            FSideHem.Y = SideFrontFinLength
                                        Case Is = 1 'Front Body is Right / Sideseam is Left
                                            FSideHem.X = FSideHip.X - 1
                                            FSideHem.Y = SideFrontFinLength
                                    End Select
                                Else
                                    FSideHem.X = FSideHip.X
                                    FSideHem.Y = SideFrontFinLength
                                End If
                        End Select
                    Case 0 'Micro
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength - udtSetting.CfExtension

                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giFBodySide
                                Case Is = 0 'Front Body is Left / Sideseam is Right
                                    FSideHem.X = FSideHip.X + 1
                                    FSideHem.Y = SideFrontFinLength
                                Case Is = 1 'Front Body is Right / Sideseam is Left
                                    FSideHem.X = FSideHip.X - 1
                                    FSideHem.Y = SideFrontFinLength
                            End Select
                        Else
                            FSideHem.X = FSideHip.X
                            FSideHem.Y = SideFrontFinLength
                        End If
                    ' Short and knee lengths keep the center front at the finished length but pin
                    ' the side hem to Y = 0 whatever SideFrontFinLength is. With FrontFinLength
                    ' 20, no extension and no sweep, the hem runs from (0, 20) to (FSideHip.X, 0).
                    Case 1, 2 'Short / Knee
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength - udtSetting.CfExtension

                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giFBodySide
                                Case Is = 0 'Front Body is Left / Sideseam is Right
                                    FSideHem.X = FSideHip.X + 1
                                    FSideHem.Y = 0
                                Case Is = 1 'Front Body is Right / Sideseam is Left
                                    FSideHem.X = FSideHip.X - 1
                                    FSideHem.Y = 0
                            End Select
                        Else
                            FSideHem.X = FSideHip.X
                            FSideHem.Y = 0
                        End If
                End Select
            ' Pants, overalls and culottes use the same rule as the micro length: the full side
            ' length, with the sweep offset when HemlineSweep is 3.
            Case 2, 4, 7, 14 'Pants/Overalls/Culottes/
                CfHem.X = 0
                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                If udtStyle.HemlineSweep = 3 Then
                    Select Case giFBodySide
                        Case Is = 0 'Front Body is Left / Sideseam is Right
                            FSideHem.X = FSideHip.X + 1
                            FSideHem.Y = SideFrontFinLength
                        Case Is = 1 'Front Body is Right / Sideseam is Left
                            FSideHem.X = FSideHip.X - 1
                            FSideHem.Y = SideFrontFinLength
                    End Select
                Else
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = SideFrontFinLength
                End If
            ' Shorts match the short/knee skirt rule: the side hem on Y = 0 and the center at the
            ' finished length less CfExtension.
            Case 8, 18 'Shorts
                CfHem.X = 0
                CfHem.Y = FrontFinLength - udtSetting.CfExtension

                If udtStyle.HemlineSweep = 3 Then
                    Select Case giFBodySide
                        Case Is = 0 'Front Body is Left / Sideseam is Right
                            FSideHem.X = FSideHip.X + 1
                            FSideHem.Y = 0
                        Case Is = 1 'Front Body is Right / Sideseam is Left
                            FSideHem.X = FSideHip.X - 1
                            FSideHem.Y = 0
                    End Select
                Else
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = 0
                End If
            ' Petticoat and shirt pass through with both points unchanged.
            Case 5 'Petticoat
            Case 6 'Shirt
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of CalcFrontSkirtHemline with the same branch structure, reading
    ''' BackFinLength, SideBackFinLength, CbExtension and giBBodySide. The center back X is
    ''' -gdBodyWidth rather than 0, so with gdBodyWidth 20 the back center hem sits at X = -20. The
    ''' sweep offset signs are reversed from the front for the same body-side value.
    ''' </summary>
    Friend Sub CalcBackSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        Select Case giGarmentType
            Case 1 'Jacket
                Select Case udtStyleText.UStyle
                    Case "Fitting Skirt"
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = 0

                        BSideHem.X = BSideHip.X
                        BSideHem.Y = 0
                    Case "Fitting Top"
                        CbHem.X = -gdBodyWidth

                        CbHem.Y = BackFinLength - udtSetting.CbExtension

                        BSideHem.X = BSideHip.X
                        BSideHem.Y = SideBackFinLength
                End Select
            Case 12 'Reversible Vest / Jacket
                Select Case udtStyleText.UStyle
                    Case "Skirt"
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = 0

                        BSideHem.X = BSideHip.X
                        BSideHem.Y = 0
                    Case "Top"
                        CbHem.X = -gdBodyWidth

                        CbHem.Y = BackFinLength - udtSetting.CbExtension

                        BSideHem.X = BSideHip.X
                        BSideHem.Y = SideBackFinLength
                    Case "Tankini" ' 004's swimwear: its skirt (component 5) hems as the "Skirt", its top as the "Top"
                        CbHem.X = -gdBodyWidth
                        ' As on the front, component 5 puts both back points on Y = 0 and every
                        ' other component gets the back top lengths.
                        CbHem.Y = If(giComponentFlag = 5, 0, BackFinLength - udtSetting.CbExtension)

                        BSideHem.X = BSideHip.X
                        BSideHem.Y = If(giComponentFlag = 5, 0, SideBackFinLength)
                End Select
            Case 11 ' 004's Activewear: its tops hem as the "Top"
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength - udtSetting.CbExtension

                BSideHem.X = BSideHip.X
                BSideHem.Y = SideBackFinLength
            Case 20 ' 013's Ethnic skirts (Lehenga Skirt) hem as the "Skirt"
                CbHem.X = -gdBodyWidth
                CbHem.Y = 0

                BSideHem.X = BSideHip.X
                BSideHem.Y = 0
            Case 3, 16, 19 'Skirt
                'If garment length set to yoked then set hemline to start at hipline
                Select Case udtStyle.ULength
                    Case 3
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                CbHem.X = -gdBodyWidth
                                ' Yoked backs use the same -LYokeDepth as the front, so the front
                                ' and back yoke hems stay level with each other.
                                CbHem.Y = -udtSetting.LYokeDepth

                                BSideHem.X = BSideHip.X
                                BSideHem.Y = -udtSetting.LYokeDepth
                            Case Else
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BackFinLength - udtSetting.CbExtension

                                ' With sweep 3 on the back, giBBodySide 0 takes one unit off
                                ' BSideHip.X and 1 adds one, the reverse of the front. With
                                ' BSideHip.X -12 that gives -13 or -11.
                                If udtStyle.HemlineSweep = 3 Then
                                    Select Case giBBodySide
                                        Case Is = 0 'Back Body is Left / Sideseam is Right
                                            BSideHem.X = BSideHip.X - 1
                                            BSideHem.Y = SideBackFinLength
                                        Case Is = 1 'Back Body is Right / Sideseam is Left
                                            BSideHem.X = BSideHip.X + 1
                                            BSideHem.Y = SideBackFinLength
                                    End Select
                                Else
                                    BSideHem.X = BSideHip.X
                                    BSideHem.Y = SideBackFinLength
                                End If
                        End Select
                    Case 4
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                CbHem.X = -gdBodyWidth
                                ' Components 1 to 3 again drop the CbExtension deduction and the
                                ' sweep offset.
                                CbHem.Y = BackFinLength

                                BSideHem.X = BSideHip.X
                                BSideHem.Y = SideBackFinLength
                            Case 5
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BackFinLength - udtSetting.CbExtension

                                If udtStyle.HemlineSweep = 3 Then
                                    Select Case giBBodySide
                                        Case Is = 0 'Back Body is Left / Sideseam is Right
                                            BSideHem.X = BSideHip.X - 1
                                            BSideHem.Y = SideBackFinLength
                                        Case Is = 1 'Back Body is Right / Sideseam is Left
                                            BSideHem.X = BSideHip.X + 1
                                            BSideHem.Y = SideBackFinLength
                                    End Select
                                Else
                                    BSideHem.X = BSideHip.X
                                    BSideHem.Y = SideBackFinLength
                                End If
                        End Select
                    Case 0 'Micro
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength - udtSetting.CbExtension

                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giBBodySide
                                Case Is = 0 'Front Body is Left / Sideseam is Right
                                    BSideHem.X = BSideHip.X - 1
                                    BSideHem.Y = SideBackFinLength
                                Case Is = 1 'Front Body is Right / Sideseam is Left
                                    BSideHem.X = BSideHip.X + 1
                                    BSideHem.Y = SideBackFinLength
                            End Select
                        Else
                            BSideHem.X = BSideHip.X
                            BSideHem.Y = SideBackFinLength
                        End If
                    ' The side back hem is pinned at Y = 0, matching the front short/knee branch.
                    Case 1, 2 'Short / Knee
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength - udtSetting.CbExtension

                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giBBodySide
                                Case Is = 0 'Back Body is Left / Sideseam is Right
                                    BSideHem.X = BSideHip.X - 1
                                    BSideHem.Y = 0
                                Case Is = 1 'Back Body is Right / Sideseam is Left
                                    BSideHem.X = BSideHip.X + 1
                                    BSideHem.Y = 0
                            End Select
                        Else
                            BSideHem.X = BSideHip.X
                            BSideHem.Y = 0
                        End If
                End Select
            Case 2, 4, 7, 14 'Pants/Overalls/Culottes
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength - udtSetting.CbExtension

                If udtStyle.HemlineSweep = 3 Then
                    Select Case giBBodySide
                        Case Is = 0 'Front Body is Left / Sideseam is Right
                            BSideHem.X = BSideHip.X - 1
                            BSideHem.Y = SideBackFinLength
                        Case Is = 1 'Front Body is Right / Sideseam is Left
                            BSideHem.X = BSideHip.X + 1
                            BSideHem.Y = SideBackFinLength
                    End Select
                Else
                    BSideHem.X = BSideHip.X
                    BSideHem.Y = SideBackFinLength
                End If
            Case 8, 18 'Shorts
                CbHem.X = -gdBodyWidth
                CbHem.Y = BackFinLength - udtSetting.CbExtension

                If udtStyle.HemlineSweep = 3 Then
                    Select Case giBBodySide
                        Case Is = 0 'Front Body is Left / Sideseam is Right
                            BSideHem.X = BSideHip.X - 1
                            BSideHem.Y = 0
                        Case Is = 1 'Front Body is Right / Sideseam is Left
                            BSideHem.X = BSideHip.X + 1
                            BSideHem.Y = 0
                    End Select
                Else
                    BSideHem.X = BSideHip.X
                    BSideHem.Y = 0
                End If
            ' Petticoat and shirt leave CbHem and BSideHem untouched.
            Case 5 'Petticoat
            Case 6 'Shirt
        End Select
    End Sub

    'CHAIN Line
    'SKIRT BACK SS BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawSkirtBackSsBoxPleat(ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
        'LOCAL VARIABLES***

        DrawMarkings(BSideHip, BSideHem)

        ' The box pleat extends PleatWidth toward +X from the back side seam, the opposite
        ' direction to the front pleat. dpP0 and dpP1 are reused scratch points, so each step sets
        ' both coordinates again before drawing.
        dpP0.X = BSideHip.X + udtSetting.PleatWidth
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHem.X + udtSetting.PleatWidth
        dpP1.Y = BSideHem.Y
        ' Draws the outer pleat edge parallel to the side seam. With BSideHip (-12, 0), BSideHem
        ' (-12, 30) and PleatWidth 2, it runs from (-10, 0) to (-10, 30).
        AddLineBP(dpP0, dpP1)

        dpP0.X = BSideHip.X + udtSetting.PleatWidth
        dpP0.Y = BSideHip.Y
        ' Draws the top edge, closing the pleat from its outer corner back to the hip point.
        AddLineBP(dpP0, BSideHip)

        dpP0.X = BSideHem.X + udtSetting.PleatWidth
        dpP0.Y = BSideHem.Y

        ' Draws the hem across the bottom of the pleat, from the outer edge back to the side hem.
        DrawHemline(dpP0, BSideHem)

        'Seam allowance
        '3 PieceS / LapPedSide_S / No
        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y

            ' Draws a vertical seam line at the outer pleat edge plus SeamAll, rising from the hem
            ' by HemWidth. With SeamAll 0.5 and HemWidth 1.5 in the example, it runs from (-9.5,
            ' 30) to (-9.5, 28.5). The whole block is skipped when SeamAll is 0 or less.
            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            'Cut Lines Only
            'dpP0/draw K line
            dpP0.X = BSideHem.X
            ' Draws a horizontal line at HemWidth above the hem, from the side hem X out to the
            ' same seam edge: (-12, 28.5) to (-9.5, 28.5) in the example.
            dpP0.Y = BSideHem.Y - udtSetting.HemWidth

            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub

End Module
