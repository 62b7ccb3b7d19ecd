' modSkirtLengths routines of modSkirtLengths.vb that 010 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtLengths

    ''' <summary>
    ''' Draws the hem seam lines of a straight princess front in two passes, each on its own layer
    ''' and colour. The first pass covers the center front panel between CfHem and FCenterHem, and
    ''' the second the side front panel between FCenterHem and FSideHem. Hem is the depth of these
    ''' lines below the hem points, and both passes use the depth chosen by the first Select.
    ''' </summary>
    Friend Sub DrawStraightPrincessFrontHemline(ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal FCenterHem As Point2d)

        ' Hem is given no value for garment types 5, 6 and 7, for types not listed, or for
        ' component flags not matched. In those cases it keeps 0, and the horizontal lines are
        ' drawn at the hem points' own Y.
        Dim Hem As Double

        Select Case giGarmentType
            Case 2, 4
                Select Case giComponentFlag
                    Case 2
                        ' Component 2 of types 2 and 4 draws on layer 129 in the front facing
                        ' colour and uses the seam allowance as its depth. Other components use
                        ' the front layer with the full hem width.
                        gActiveCAD.SetLayer(-1, 129)
                        gActiveCAD.SetColor(-1, colFacingFront)
                        Hem = udtSetting.SeamAll
                    Case Else
                        gActiveCAD.SetLayer(-1, UFRONT)
                        gActiveCAD.SetColor(-1, colUFront)
                        Hem = udtSetting.HemWidth
                End Select
            Case 14
                ' For type 14 the depth depends only on HemlineTreatment, and the layer only on
                ' the component flag. Flags other than 1, 2, 3 and 5 keep whatever layer was set
                ' before.
                If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                    Hem = udtSetting.SeamAll
                Else
                    Hem = udtSetting.HemWidth
                End If
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, UFRONT)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, LFRONT)
                        gActiveCAD.SetColor(-1, colLFront)
                End Select
            ' For types 3 and 8, components 1 to 3 always use SeamAll, and component 5 uses
            ' HemWidth unless HemShape is 6.
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, UFRONT)
                        gActiveCAD.SetColor(-1, colUFront)
                        Hem = udtSetting.SeamAll
                    Case 5
                        gActiveCAD.SetLayer(-1, LFRONT)
                        gActiveCAD.SetColor(-1, colLFront)
                        If udtStyle.HemShape = 6 Then
                            Hem = udtSetting.SeamAll
                        Else
                            Hem = udtSetting.HemWidth
                        End If
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' HemShape 6 skips the center front panel lines altogether. Of the wrap shapes, only
        ' Straight draws them.
        If Not udtStyle.HemShape = 6 Then
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    ' The vertical line at the princess seam allowance is left out for side seam
                    ' box pleats and side placket uppers. The horizontal line below is still
                    ' drawn.
                    If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                        'No need to draw seam yet
                    Else
                        dpP0.X = FCenterHem.X - udtSetting.SeamAll
                        dpP0.Y = FCenterHem.Y
                        dpP1.X = FCenterHem.X - udtSetting.SeamAll
                        dpP1.Y = FCenterHem.Y - Hem
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                    ' Draws a horizontal line at Hem below the center front hem, from center front
                    ' to SeamAll short of FCenterHem. With CfHem (0, 24), FCenterHem.X 8, SeamAll
                    ' 0.5 and Hem 1.5, it runs from (0, 22.5) to (7.5, 22.5).
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - Hem
                    dpP1.X = FCenterHem.X - udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - Hem
                    DrawHemlineSeam(dpP0, dpP1)

            End Select
        End If

        '*************************************************************************************************

        Select Case giGarmentType
            ' The second pass switches to the side front layer. Component 2 of types 2 and 4 uses
            ' layer 177 with the side front facing colour.
            Case 2, 4
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, 177)
                        gActiveCAD.SetColor(-1, colFacingSideFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, USFRONT)
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select
            Case 3, 8, 14
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, USFRONT)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5
                        gActiveCAD.SetLayer(-1, LSFRONT)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' The side front lines are drawn only when CfExtension and TummyAdj are both 0; otherwise
        ' this routine draws nothing for that panel.
        If udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0 Then
            ' Unlike the center front test, LStyle as well as UStyle can suppress the vertical
            ' lines here.
            If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                'No need to draw seam yet
            Else
                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y
                dpP1.X = FCenterHem.X + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)
            End If

            ' The horizontal line takes its height from FSideHem.Y and is inset by SeamAll at both
            ' ends. With FCenterHem.X 8, FSideHem (18, 24), SeamAll 0.5 and Hem 1.5, it runs from
            ' (8.5, 22.5) to (17.5, 22.5).
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - Hem
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)

            If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                'No need to draw seam yet
            Else
                ' Draws a vertical line at the side seam allowance, from FSideHem.Y down to
                ' FSideHem.Y less Hem, matching the horizontal line's end.
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Back counterpart, drawn in the same two passes: first the center back panel between CbHem
    ''' and BCenterHem, then the side back panel between BCenterHem and BSideHem. Center back panel
    ''' lines sit at BCenterHem.X + SeamAll and side back lines at BCenterHem.X - SeamAll, the
    ''' reverse of the front offsets.
    ''' </summary>
    Friend Sub DrawStraightPrincessBackHemline(ByVal CbHem As Point2d, ByVal BSideHem As Point2d, ByVal BCenterHem As Point2d)

        Dim Hem As Double

        ' Types 2 and 4 always draw on the back layer with the full hem width and have no facing
        ' case. Type 14 sets only Hem, so the layer and colour in force before the call remain.
        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, UBACK)
                gActiveCAD.SetColor(-1, colUBack)
                Hem = udtSetting.HemWidth
            Case 14
                If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                    Hem = udtSetting.SeamAll
                Else
                    Hem = udtSetting.HemWidth
                End If
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, UBACK)
                        gActiveCAD.SetColor(-1, colUBack)
                        Hem = udtSetting.SeamAll
                    Case 5
                        gActiveCAD.SetLayer(-1, LBACK)
                        gActiveCAD.SetColor(-1, colLBack)
                        If udtStyle.HemShape = 6 Then
                            Hem = udtSetting.SeamAll
                        Else
                            Hem = udtSetting.HemWidth
                        End If
                End Select
            Case 5

            Case 6

            Case 7

        End Select
        '*************************************************************************************************

        Select Case giGarmentType
            ' Type 8 draws the center back horizontal line at BSideHem.Y - Hem rather than CbHem.Y
            ' - Hem. It runs from the princess seam allowance to center back.
            Case 8
                If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - Hem
                    DrawHemlineSeam(dpP0, dpP1)

                End If

                dpP0.X = BCenterHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - Hem
                dpP1.X = CbHem.X
                dpP1.Y = BSideHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)
            ' For type 3, only ULength 1 and 2 honour the box pleat and placket skip. Every other
            ' length always draws the vertical line.
            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2
                        If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                            'No need to draw seam yet
                        Else
                            dpP0.X = BCenterHem.X + udtSetting.SeamAll
                            dpP0.Y = BCenterHem.Y
                            dpP1.X = BCenterHem.X + udtSetting.SeamAll
                            dpP1.Y = BCenterHem.Y - Hem
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - Hem
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - Hem
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Else
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = BCenterHem.Y
                        dpP1.X = BCenterHem.X + udtSetting.SeamAll
                        dpP1.Y = BCenterHem.Y - Hem
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - Hem
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - Hem
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
            ' Remaining types draw the horizontal line first, then the vertical one under the same
            ' skip test as the other branches.
            Case Else
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - Hem
                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                dpP1.Y = CbHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)

                If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - Hem
                    DrawHemlineSeam(dpP0, dpP1)
                End If

        End Select

        ' The second pass switches to the side back layer. Types 2 and 4 have no facing layer
        ' here.
        Select Case giGarmentType
            Case 2, 4
                gActiveCAD.SetLayer(-1, USIDEBACK)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 3, 8, 14
                Select Case giComponentFlag
                    Case 1, 2, 3
                        gActiveCAD.SetLayer(-1, USIDEBACK)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        gActiveCAD.SetLayer(-1, LSIDEBACK)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
            Case 5

            Case 6

            Case 7

        End Select

        ' The side back lines depend only on CbExtension being 0; TummyAdj is not tested on the
        ' back.
        If udtSetting.CbExtension = 0 Then

            If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                'No need to draw seam yet
            Else
                ' Both side back vertical lines start from BSideHem.Y, so the line at the princess
                ' seam uses the side hem height rather than BCenterHem.Y.
                dpP0.X = BCenterHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BCenterHem.X - udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)
            End If

            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y - Hem
            ' The horizontal line is inset by SeamAll from both seams. With BCenterHem.X -8,
            ' BSideHem (-18, 24), SeamAll 0.5 and Hem 1.5, it runs from (-8.5, 22.5) to (-17.5,
            ' 22.5).
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - Hem
            DrawHemlineSeam(dpP0, dpP1)

            If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                'No need to draw seam yet
            Else
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - Hem
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the hem of a flared sheath front: a curved hem seam line from center front, a seam
    ''' line at the side hem, and the hemline joining them. It writes HemAllowance, the same
    ''' variable CalcFrontSkirtHemline and CalcBackSkirtHemline pass to GetSkirtFinLength. It also
    ''' moves FArmDepth and SideHem out by the seam allowance so the later steps start from the seam
    ''' edge.
    ''' </summary>
    Friend Sub DrawSheathFlaredFrontHemline(ByVal FArmDepth As Point2d, ByVal SideHem As Point2d, ByVal FinLength As Double)

        ' A narrow hem treatment or component 2 gives a hem as deep as the seam allowance;
        ' everything else uses HemWidth.
        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            If giComponentFlag = 2 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If
        End If

        Dim Int1 As Point2d, Int2 As Point2d, SHem As Point2d
        ' giFBodySide picks which way the reference segment and the right-angle turns go. A value
        ' other than 0 or 1 draws nothing, though HemAllowance has already been set.
        Select Case giFBodySide
            Case 0
                ' Builds a 3-unit horizontal segment at the finished center front hem height,
                ' FinLength less CfExtension, reaching toward -X for body side 0. LocatePtArc
                ' takes it with SideHem and HemAllowance to give Int1, which LinePt then places
                ' again from SideHem at -gdRAngle.
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - udtSetting.CfExtension
                LocatePtArc(SideHem, dpP1, dpP0, HemAllowance, Int1)

                LinePt(SideHem, Int1, HemAllowance, -gdRAngle, Int1)

                ' Int2 and SHem are located from the original FArmDepth and SideHem before the two
                ' LinePt calls overwrite those points with their seam allowance offsets. Swapping
                ' the order would measure from points that have already moved.
                Locate(FArmDepth, SideHem, udtSetting.SeamAll, Int2)
                Locate(SideHem, FArmDepth, udtSetting.SeamAll, SHem)

                LinePt(FArmDepth, Int2, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                LinePt(SideHem, SHem, udtSetting.SeamAll, gdRAngle, SideHem)

                ' Int2 is reused here: it is located again from the moved SideHem with the
                ' negative distance -HemAllowance, and the seam line from SideHem to it is drawn.
                Locate(SideHem, FArmDepth, -HemAllowance, Int2)
                DrawHemlineSeam(SideHem, Int2)

                ' The same segment is lowered by HemAllowance for the curved hem seam through
                ' Int1. With FinLength 30, HemAllowance 1.5 and no CfExtension, both ends sit at Y
                ' = 28.5. The hemline then runs from Int1 to Int2.
                dpP0.X = 0
                dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                DrawHemline(Int1, Int2)
            ' Body side 1 mirrors case 0: the segment reaches to +3 and every gdRAngle sign is
            ' flipped.
            Case 1
                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = 3
                dpP1.Y = FinLength - udtSetting.CfExtension
                LocatePtArc(SideHem, dpP1, dpP0, HemAllowance, Int1)
                LinePt(SideHem, Int1, HemAllowance, gdRAngle, Int1)

                Locate(FArmDepth, SideHem, udtSetting.SeamAll, Int2)
                Locate(SideHem, FArmDepth, udtSetting.SeamAll, SHem)
                LinePt(FArmDepth, Int2, udtSetting.SeamAll, gdRAngle, FArmDepth)
                LinePt(SideHem, SHem, udtSetting.SeamAll, -gdRAngle, SideHem)

                Locate(SideHem, FArmDepth, -HemAllowance, Int2)
                DrawHemlineSeam(SideHem, Int2)

                dpP0.X = 0
                dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = 3
                dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                DrawHemline(Int1, Int2)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawSheathFlaredFrontHemline. It places the center back at -gdBodyWidth,
    ''' uses CbExtension for the extension and giBBodySide for the direction, and sets HemAllowance
    ''' by the same rule.
    ''' </summary>
    Friend Sub DrawSheathFlaredBackHemline(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d, ByVal FinLength As Double)
        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            If giComponentFlag = 2 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If
        End If

        Dim Int1 As Point2d, Int2 As Point2d, SHem As Point2d
        Select Case giBBodySide
            Case 0
                ' For body side 0, the segment reaches 3 units toward +X from center back; with
                ' gdBodyWidth 20 it runs from -20 to -17. This is the opposite direction to the
                ' front's side 0, and the gdRAngle signs are flipped to match.
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength - udtSetting.CbExtension
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, Int1)
                LinePt(BSideHem, Int1, HemAllowance, gdRAngle, Int1)

                ' As on the front, both points are located before LinePt moves BArmDepth and
                ' BSideHem out by SeamAll.
                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, Int2)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, SHem)

                LinePt(BArmDepth, Int2, udtSetting.SeamAll, gdRAngle, BArmDepth)
                LinePt(BSideHem, SHem, udtSetting.SeamAll, -gdRAngle, BSideHem)

                Locate(BSideHem, BArmDepth, -HemAllowance, Int2)
                DrawHemlineSeam(BSideHem, Int2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                DrawHemline(Int1, Int2)
            ' For body side 1, the segment reaches to -(gdBodyWidth + 3), which is -23 in the
            ' example, with the right-angle signs reversed from case 0.
            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth + 3)
                dpP1.Y = FinLength - udtSetting.CbExtension
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, Int1)
                LinePt(BSideHem, Int1, HemAllowance, -gdRAngle, Int1)

                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, Int2)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, SHem)

                LinePt(BArmDepth, Int2, udtSetting.SeamAll, -gdRAngle, BArmDepth)
                LinePt(BSideHem, SHem, udtSetting.SeamAll, gdRAngle, BSideHem)

                Locate(BSideHem, BArmDepth, -HemAllowance, Int2)
                DrawHemlineSeam(BSideHem, Int2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth + 3)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                DrawHemline(Int1, Int2)
        End Select

    End Sub

End Module
