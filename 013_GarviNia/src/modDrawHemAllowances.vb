''' <summary>
''' All routines share the module-level scratch points below. Each routine sets the ones it reads
''' before drawing, so their values carry no meaning from one call to the next.
''' </summary>
Module modDrawHemAllowances

    ''' <summary>
    ''' Every routine that reads this value first calls GetHemAllowance, so it always reflects the
    ''' current settings.
    ''' </summary>
    Private HemAllowance As Double

    ''' <summary>
    ''' Across the module the hem allowance is subtracted from Y. Example: a hem at Y 30 with an
    ''' allowance of 2 puts the allowance line at Y 28.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private Int1 As Point2d
    Private Int2 As Point2d
    Private colLayerColor As Drawing.Color
    Private iLayerNum As Integer = -1

    ''' <summary>
    ''' With bAddSeam, the CF edge sits SeamAll to the right of gdpCfHem and the allowance line runs
    ''' from that edge back to the CF X. Example: gdpCfHem (0, 30), SeamAll 0.5 and HemAllowance 2
    ''' give an edge from (0.5, 30) to (0.5, 28) and a line from (0.5, 28) to (0, 28).
    ''' </summary>
    Friend Sub FinishCfHemAllowance(ByVal bAddSeam As Boolean)

        GetHemAllowance(HemAllowance)

        If bAddSeam Then
            dpP0.X = gdpCfHem.X + udtSetting.SeamAll
            dpP0.Y = gdpCfHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = gdpCfHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        Else
            dpP1.X = gdpCfHem.X
            dpP1.Y = gdpCfHem.Y - HemAllowance
            DrawHemlineSeam(gdpCfHem, dpP1)
        End If

        If bAddSeam Then
            dpP0.X = gdpCfHem.X + udtSetting.SeamAll
            dpP0.Y = gdpCfHem.Y - HemAllowance
            dpP1.X = gdpCfHem.X
            dpP1.Y = gdpCfHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        Else
            dpP0.X = gdpCfHem.X
            dpP0.Y = gdpCfHem.Y - HemAllowance
            dpP1.X = gdpCfHem.X
            dpP1.Y = gdpCfHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Draws the side seam-allowance edge and the allowance line from it to the CF hem X. The body
    ''' side sets the sign of the offset, and values other than 0 and 1 draw nothing.
    ''' </summary>
    Friend Sub DrawStraightFrontHemline(ByVal FSideHem As Point2d)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the CF seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)

        Select Case giFBodySide
            Case 0
                ' The vertical side edge is left out for a box pleat or a side placket. The
                ' allowance line is always drawn.
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' Example: FSideHem (12, 30), SeamAll 0.625 and HemAllowance 2 give a line at Y 28
                ' from X 11.375 to the CF hem X.
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = gdpCfHem.X
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

            Case 1
                Select Case udtStyleText.UStyle
                    ' This style puts the side offset on the negative side even on body side 1,
                    ' and it draws the side edge without the box pleat test.
                    Case "Stepped Inset Panel"
                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y
                        dpP1.X = FSideHem.X - udtSetting.SeamAll
                        dpP1.Y = FSideHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FSideHem.X - udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y - HemAllowance
                        dpP1.X = gdpCfHem.X
                        dpP1.Y = FSideHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Else
                        If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                            dpP0.X = FSideHem.X + udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                        dpP0.X = FSideHem.X + udtSetting.SeamAll
                        dpP0.Y = FSideHem.Y - HemAllowance
                        dpP1.X = gdpCfHem.X
                        dpP1.Y = FSideHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the front routine for the back, ending the allowance line at gdpCbHem.X. Body sides
    ''' other than 0 and 1 draw nothing.
    ''' </summary>
    Friend Sub DrawStraightBackHemline(ByVal BSideHem As Point2d)

        GetHemAllowance(HemAllowance)
        ' A CB hem X of 0 is replaced by -gdBodyWidth, where the back centre lies in this layout.
        ' This writes the shared gdpCbHem, so later callers also see the new value.
        If gdpCbHem.X = 0 Then gdpCbHem.X = -gdBodyWidth
        Select Case giBBodySide
            Case 0
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = gdpCbHem.X
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

            Case 1
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BSideHem.X - udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X - udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BSideHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = gdpCbHem.X
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' The side edges lean out by a further SeamAll between the hem and the allowance line. The
    ''' allowance is then drawn as a curve through the centre hem point.
    ''' </summary>
    Friend Sub DrawFlaredFrontHemAllowance(ByVal bBothSides As Boolean, ByVal CfHem As Point2d, ByVal RightHem As Point2d, ByVal LeftHem As Point2d)

        ' bDartsExist is always True, so every test against it below is true exactly when
        ' bBothSides is True.
        Dim bDartsExist As Boolean = True
        GetHemAllowance(HemAllowance)

        dpP0.X = LeftHem.X - udtSetting.SeamAll
        dpP0.Y = LeftHem.Y
        ' Example: LeftHem.X 10, SeamAll 0.5 and HemAllowance 2 give an edge from X 9.5 at the hem
        ' to X 9 at the allowance line.
        dpP1.X = LeftHem.X - udtSetting.SeamAll * 2
        dpP1.Y = LeftHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        Select Case udtStyle.UClosure
            Case 0, 5
                If bBothSides = bDartsExist Then
                    dpP0.X = RightHem.X + udtSetting.SeamAll
                    dpP0.Y = RightHem.Y
                    dpP1.X = RightHem.X + udtSetting.SeamAll * 2
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    ' The curve starts and ends at the outer ends of the slanted edges and passes
                    ' through the centre point at the same allowance depth.
                    dpP0.X = LeftHem.X - udtSetting.SeamAll * 2
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    dpP2.X = RightHem.X + udtSetting.SeamAll * 2
                    dpP2.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                Else
                    dpP1.X = RightHem.X
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(RightHem, dpP1)
                    dpP0.X = LeftHem.X - udtSetting.SeamAll
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    dpP2.X = RightHem.X + udtSetting.SeamAll
                    dpP2.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                End If

            Case Else
                Select Case udtStyleText.LStyle
                    ' A front inset panel has no seam allowance at the right hem, so the right
                    ' edge is drawn at RightHem.X itself.
                    Case "Front Inset Panel"
                        dpP0.X = RightHem.X
                        dpP0.Y = RightHem.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = LeftHem.X - udtSetting.SeamAll
                        dpP0.Y = LeftHem.Y - HemAllowance
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y - HemAllowance
                        dpP2.X = RightHem.X + udtSetting.SeamAll
                        dpP2.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                    Case Else
                        dpP0.X = RightHem.X + udtSetting.SeamAll
                        dpP0.Y = RightHem.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = LeftHem.X - udtSetting.SeamAll
                        dpP0.Y = LeftHem.Y - HemAllowance
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y - HemAllowance
                        dpP2.X = RightHem.X + udtSetting.SeamAll
                        dpP2.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' The side edge is drawn on the left for body side 1 and on the right for any other value,
    ''' before the closure cases add the centre edges and the curve.
    ''' </summary>
    Friend Sub DrawFlaredBackHemAllowance(ByVal bBothSides As Boolean, ByVal CbHem As Point2d, ByVal RightHem As Point2d, ByVal LeftHem As Point2d)

        ' bDartsExist is always True, so the tests below come down to bBothSides alone.
        Dim bDartsExist As Boolean = True

        GetHemAllowance(HemAllowance)

        Select Case giBBodySide
            Case 1
                dpP0.X = LeftHem.X - udtSetting.SeamAll
                dpP0.Y = LeftHem.Y
                dpP1.X = LeftHem.X - udtSetting.SeamAll * 2
                dpP1.Y = LeftHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case Else
                dpP0.X = RightHem.X + udtSetting.SeamAll
                dpP0.Y = RightHem.Y
                dpP1.X = RightHem.X + udtSetting.SeamAll * 2
                dpP1.Y = RightHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

        Select Case udtStyle.BClosure
            Case 0
                If bBothSides = bDartsExist Then
                    dpP0.X = RightHem.X - udtSetting.SeamAll
                    dpP0.Y = RightHem.Y
                    dpP1.X = RightHem.X - udtSetting.SeamAll * 2
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = LeftHem.X + udtSetting.SeamAll * 2
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    dpP2.X = RightHem.X - udtSetting.SeamAll * 2
                    dpP2.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                Else
                    dpP0.X = LeftHem.X + udtSetting.SeamAll * 2
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    dpP2.X = RightHem.X - udtSetting.SeamAll * 2
                    dpP2.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                End If
            Case Else
                If bBothSides = bDartsExist Then
                    dpP0.X = LeftHem.X - udtSetting.SeamAll * 2
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    dpP2.X = RightHem.X + udtSetting.SeamAll * 2
                    dpP2.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, dpP2)

                    dpP0.X = LeftHem.X - udtSetting.SeamAll
                    dpP0.Y = LeftHem.Y
                    dpP1.X = LeftHem.X - udtSetting.SeamAll * 2
                    dpP1.Y = LeftHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Else
                    ' On one side only, the curve starts at the bare CB allowance point. Its
                    ' middle point sits SeamAll out from CB on the same side as the body side's
                    ' hem.
                    Select Case giBBodySide
                        Case 1
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            dpP2.X = LeftHem.X - udtSetting.SeamAll * 2
                            dpP2.Y = LeftHem.Y - HemAllowance
                            DrawHemlineSeamCurve(dpP0, dpP1, dpP2)


                        Case Else
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X + udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            dpP2.X = RightHem.X + udtSetting.SeamAll * 2
                            dpP2.Y = RightHem.Y - HemAllowance
                            DrawHemlineSeamCurve(dpP0, dpP1, dpP2)
                    End Select

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Straight-sided version of the flared front. The edges are vertical, and a single straight
    ''' line replaces the curve.
    ''' </summary>
    Friend Sub DrawStraightFrontHemAllowance(ByVal bBothSides As Boolean, ByVal RightHem As Point2d, ByVal LeftHem As Point2d)

        ' bDartsExist is always True, so the branch below runs exactly when bBothSides is True.
        Dim bDartsExist As Boolean = True

        GetHemAllowance(HemAllowance)

        dpP0.X = LeftHem.X - udtSetting.SeamAll
        dpP0.Y = LeftHem.Y
        dpP1.X = dpP0.X
        dpP1.Y = LeftHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        Select Case udtStyle.UClosure
            Case 0, 5
                If bBothSides = bDartsExist Then
                    dpP0.X = RightHem.X + udtSetting.SeamAll
                    dpP0.Y = RightHem.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    ' This line spans both seam-allowance edges. Example: LeftHem.X 10, RightHem.X
                    ' 20, SeamAll 0.5 and HemAllowance 2 give Y = hem - 2 from X 9.5 to X 20.5.
                    dpP0.X = LeftHem.X - udtSetting.SeamAll
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = RightHem.X + udtSetting.SeamAll
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Else
                    dpP1.X = RightHem.X
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(RightHem, dpP1)
                    dpP0.X = LeftHem.X - udtSetting.SeamAll
                    dpP0.Y = LeftHem.Y - HemAllowance
                    dpP1.X = RightHem.X
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                Select Case udtStyleText.LStyle
                    ' A front inset panel has no allowance past RightHem, so both the edge and the
                    ' line stop at RightHem.X.
                    Case "Front Inset Panel"
                        dpP0.X = RightHem.X
                        dpP0.Y = RightHem.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = LeftHem.X - udtSetting.SeamAll
                        dpP0.Y = LeftHem.Y - HemAllowance
                        dpP1.X = RightHem.X
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Case Else
                        dpP0.X = RightHem.X + udtSetting.SeamAll
                        dpP0.Y = RightHem.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = LeftHem.X - udtSetting.SeamAll
                        dpP0.Y = LeftHem.Y - HemAllowance
                        dpP1.X = RightHem.X + udtSetting.SeamAll
                        dpP1.Y = RightHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' With both sides, edges are drawn on both sides along with a full-width line. With one side,
    ''' the body side chooses which end gets the seam-allowance edge, and the other end stops at the
    ''' bare hem X.
    ''' </summary>
    Friend Sub DrawStraightBackHemAllowance(ByVal bBothSides As Boolean, ByVal RightHem As Point2d, ByVal LeftHem As Point2d)

        ' bDartsExist is always True, so the first branch runs exactly when bBothSides is True.
        Dim bDartsExist As Boolean = True

        GetHemAllowance(HemAllowance)

        If bBothSides = bDartsExist Then
            dpP0.X = RightHem.X + udtSetting.SeamAll
            dpP0.Y = RightHem.Y
            dpP1.X = RightHem.X + udtSetting.SeamAll
            dpP1.Y = RightHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = LeftHem.X - udtSetting.SeamAll
            dpP0.Y = LeftHem.Y
            dpP1.X = LeftHem.X - udtSetting.SeamAll
            dpP1.Y = LeftHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = RightHem.X + udtSetting.SeamAll
            dpP0.Y = RightHem.Y - HemAllowance
            dpP1.X = LeftHem.X - udtSetting.SeamAll
            dpP1.Y = LeftHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        Else
            ' Body side values other than 0 and 1 draw nothing in the one-side case.
            Select Case giBBodySide
                Case 0
                    dpP0.X = RightHem.X + udtSetting.SeamAll
                    dpP0.Y = RightHem.Y
                    dpP1.X = RightHem.X + udtSetting.SeamAll
                    dpP1.Y = RightHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = RightHem.X + udtSetting.SeamAll
                    dpP0.Y = RightHem.Y - HemAllowance
                    dpP1.X = LeftHem.X
                    dpP1.Y = LeftHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                Case 1
                    dpP0.X = LeftHem.X - udtSetting.SeamAll
                    dpP0.Y = LeftHem.Y
                    dpP1.X = LeftHem.X - udtSetting.SeamAll
                    dpP1.Y = LeftHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = RightHem.X
                    dpP0.Y = RightHem.Y - HemAllowance
                    dpP1.X = LeftHem.X - udtSetting.SeamAll
                    dpP1.Y = LeftHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' HemShape 6 skips the CF part, and only a "Straight" wrap shape draws it. The side part
    ''' depends only on the extension settings.
    ''' </summary>
    Friend Sub DrawStraightPrincessFrontHemline(ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal FCenterHem As Point2d)
        GetHemAllowance(HemAllowance)
        ' GetLayer is called before each group of lines, and the lines that follow belong to that
        ' layer. Routines without a GetLayer call draw on whatever layer the caller selected.
        GetLayer(iLayerNum, colLayerColor, stylLayer.CF)

        If udtStyle.HemShape <> 6 Then
            'Straight skirt:  draw CF seam allowance. 
            If udtStyleText.SkirtWrapShape = "Straight" Then
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = FCenterHem.X - udtSetting.SeamAll
                    dpP0.Y = FCenterHem.Y
                    dpP1.X = FCenterHem.X - udtSetting.SeamAll
                    dpP1.Y = FCenterHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FCenterHem.X - udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance

                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

        'Straight hemline, no extension at side seam
        GetLayer(iLayerNum, colLayerColor, stylLayer.FSideSeam)
        ' The side layer lines are drawn only when both CfExtension and TummyAdj are 0.
        If udtSetting.CfExtension = 0 And udtSetting.TummyAdj = 0 Then
            If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = FCenterHem.X + udtSetting.SeamAll
                dpP0.Y = FCenterHem.Y
                dpP1.X = FCenterHem.X + udtSetting.SeamAll
                dpP1.Y = FCenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
            ' Both ends take their Y from FSideHem, so the line is level even if FCenterHem lies
            ' at another Y.
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FSideHem.Y - HemAllowance
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the CB allowance on the CB layer, then the panel seam edges and allowance line on the
    ''' side seam layer.
    ''' </summary>
    Friend Sub DrawStraightPrincessBackHemline(ByVal CbHem As Point2d, ByVal BSideHem As Point2d, ByVal BCenterHem As Point2d)
        GetHemAllowance(HemAllowance)

        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)
        ' Types 8 and 18 take the CB line's Y from BSideHem. The other types take it from CbHem.
        Select Case giGarmentType
            Case 8, 18
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BCenterHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = CbHem.X
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

            Case 3, 16
                Select Case udtStyle.ULength
                    Case 1, 2
                        If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                            dpP0.X = BCenterHem.X + udtSetting.SeamAll
                            dpP0.Y = BCenterHem.Y
                            dpP1.X = BCenterHem.X + udtSetting.SeamAll
                            dpP1.Y = BCenterHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    ' Lengths other than 1 and 2 draw the panel edge even for a box pleat or a
                    ' side placket.
                    Case Else
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = BCenterHem.Y
                        dpP1.X = BCenterHem.X + udtSetting.SeamAll
                        dpP1.Y = BCenterHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = BCenterHem.X + udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                End Select

            Case Else
                dpP0.X = CbHem.X
                dpP0.Y = CbHem.Y - HemAllowance
                dpP1.X = BCenterHem.X + udtSetting.SeamAll
                dpP1.Y = CbHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                    dpP0.X = BCenterHem.X + udtSetting.SeamAll
                    dpP0.Y = BCenterHem.Y
                    dpP1.X = BCenterHem.X + udtSetting.SeamAll
                    dpP1.Y = BCenterHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        'Straight hemline, no extension at side seam
        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        ' Only CbExtension is tested here. TummyAdj plays no part on the back.
        If udtSetting.CbExtension = 0 Then
            If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = BCenterHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BCenterHem.X - udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y - HemAllowance
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            If udtStyle.SsBoxPleat = False And udtStyleText.UStyle <> "Side Placket" Then
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws three front pieces, each on its own layer: CF, side seam and panel side. Every panel
    ''' seam gets a seam-allowance edge on both sides.
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelFrontHemline(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FPanelHem As Point2d, ByVal FSideHem As Point2d)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the CF seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, stylLayer.CF)

        ' In this routine only a box pleat suppresses the vertical edges. A side placket does not.
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = FCenterHem.X - udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X - udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If
        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y - HemAllowance
        dpP1.X = FCenterHem.X - udtSetting.SeamAll
        dpP1.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.FSideSeam)
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = FCenterHem.X + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = FCenterHem.X + udtSetting.SeamAll
        dpP0.Y = FPanelHem.Y - HemAllowance
        dpP1.X = FPanelHem.X - udtSetting.SeamAll
        dpP1.Y = FPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat = False Then
            dpP0.X = FPanelHem.X - udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X - udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' This stub runs from the panel seam-allowance edge back to FPanelHem.X, a length of
        ' SeamAll.
        dpP0.X = FPanelHem.X - udtSetting.SeamAll
        dpP0.Y = FPanelHem.Y - HemAllowance
        dpP1.X = FPanelHem.X
        dpP1.Y = FPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.FPanelSide)
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = FPanelHem.X + udtSetting.SeamAll
            dpP0.Y = FPanelHem.Y
            dpP1.X = FPanelHem.X + udtSetting.SeamAll
            dpP1.Y = FPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = FPanelHem.X + udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FSideHem.X - udtSetting.SeamAll
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat = False Then
            dpP0.X = FSideHem.X - udtSetting.SeamAll
            dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' This stub carries the allowance from the side seam-allowance edge to FSideHem.X.
        dpP0.X = FSideHem.X - udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FSideHem.X
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' The back counterpart of the panelled front, on the CB, side seam and back panel layers.
    ''' </summary>
    Friend Sub DrawStraightPrincessPanelBackHemline(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BPanelHem As Point2d, ByVal BSideHem As Point2d)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight back pane skirt for the CB seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)

        dpP0.X = CbHem.X
        dpP0.Y = CbHem.Y - HemAllowance
        dpP1.X = BCenterHem.X + udtSetting.SeamAll
        dpP1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = BCenterHem.X + udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y
            dpP1.X = BCenterHem.X + udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        ' One box pleat test covers both edges of this panel seam.
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = BCenterHem.X - udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BCenterHem.X - udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BPanelHem.X + udtSetting.SeamAll
            dpP0.Y = BPanelHem.Y
            dpP1.X = BPanelHem.X + udtSetting.SeamAll
            dpP1.Y = BPanelHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = BCenterHem.X - udtSetting.SeamAll
        dpP0.Y = BPanelHem.Y - HemAllowance
        dpP1.X = BPanelHem.X + udtSetting.SeamAll
        dpP1.Y = BPanelHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.BPanel)
        If udtStyle.SsBoxPleat = False Then
            dpP0.X = BPanelHem.X - udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BPanelHem.X - udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = BPanelHem.X - udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - HemAllowance
        dpP1.X = BSideHem.X + udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        If udtStyle.SsBoxPleat = False Then
            dpP0.X = BSideHem.X + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = BSideHem.X + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' P0 and P1 are the hem and hip ends of the seam-allowance line beside the side seam. The sign
    ''' of gdRAngle here is opposite to the back version, so the offset falls on the mirrored side.
    ''' </summary>
    Friend Sub DrawFlaredFrontHemline(ByVal SideHip As Point2d, ByVal SideHem As Point2d, ByVal CenterHem As Point2d)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the Side seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)

        'Sst:  LCB
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)

        'Sst:  LCB
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        ' Int1 lies on the line through P0 and P1, at HemAllowance from P0, so the side edge keeps
        ' the slope of the side seam.
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)

        'Draw hem allowance from hipline to side
        DrawHemlineSeam(P0, Int1)

        ' The first two curve points share the allowance Y, so the curve runs level from the
        ' centre before bending to Int1.
        dpP0.X = CenterHem.X + udtSetting.SeamAll
        dpP0.Y = CenterHem.Y - HemAllowance
        dpP1.X = CenterHem.X - 0.25
        dpP1.Y = CenterHem.Y - HemAllowance
        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

        Select Case (udtStyleText.LStyle)
            ' Only culottes get a seam-allowance edge at the centre hem.
            Case "Culottes"
                dpP0.X = CenterHem.X + udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X + udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the flared front. The gdRAngle signs flip, and the centre offsets are SeamAll to the
    ''' left.
    ''' </summary>
    Friend Sub DrawFlaredBackHemline(ByVal SideHip As Point2d, ByVal SideHem As Point2d, ByVal CenterHem As Point2d)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the Side seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)

        'Sst:  LCB
        Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

        'Sst:  LCB
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)

        'Draw hem allowance from hipline to side
        DrawHemlineSeam(P0, Int1)

        ' UClosure 4 and culottes add the centre seam-allowance edge and start the curve SeamAll
        ' out from CenterHem. Other styles start it at CenterHem.X.
        Select Case udtStyle.UClosure
            Case 4
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X - udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y - HemAllowance
                dpP1.X = CenterHem.X + 0.25
                dpP1.Y = CenterHem.Y - HemAllowance
                DrawHemlineSeamCurve(dpP0, dpP1, Int1)

            Case Else
                Select Case (udtStyleText.LStyle)

                    Case "Culottes"
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y
                        dpP1.X = CenterHem.X - udtSetting.SeamAll
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y - HemAllowance
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)

                    Case Else
                        dpP0.X = CenterHem.X
                        dpP0.Y = CenterHem.Y - HemAllowance
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                End Select
        End Select

    End Sub

    Friend Sub DrawSheathFlaredFrontHemline(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d, ByVal FinLength As Double)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the Side seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)

        ' These locals hide the module's P0 to P2, so this routine leaves the module points
        ' untouched.
        Dim P0 As Point2d
        Dim P1 As Point2d
        Dim P2 As Point2d

        Select Case udtStyleText.UStyle
            Case "Stepped Inset Panel"

                ' This case takes the centre X from gdpCfHem. The other cases use X 0.
                dpP0.X = gdpCfHem.X
                ' dpP0 and dpP1 share one Y, so they only fix the level hem line that LocatePtArc
                ' works along. Example: FinLength 24 and CfExtension 1 put it at Y 23.
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - udtSetting.CfExtension
                'Calculate a point along the tape line on the centerfront
                'that is the length of the hem allowance away from the 
                'side hem.
                LocatePtArc(FSideHem, dpP1, dpP0, HemAllowance, P0)
                LinePt(FSideHem, P0, HemAllowance, -gdRAngle, P0)

                'IBC:  FRONT SIDE
                'SSt:  LB
                Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P1)
                Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P2)
                ' After these two calls FArmDepth and FSideHem hold the offset seam-allowance
                ' points, not the pattern points passed in. The rest of this case works from the
                ' offset points.
                LinePt(FArmDepth, P1, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                LinePt(FSideHem, P2, udtSetting.SeamAll, gdRAngle, FSideHem)
                ' P1 is taken on the offset side seam line, at HemAllowance from the offset side
                ' hem.
                Locate(FSideHem, FArmDepth, -CDbl(HemAllowance), P1)
                'Draw hem allowance from hipline to side
                DrawHemlineSeam(FSideHem, P1)
                dpP0.X = gdpCfHem.X
                ' The allowance line sits HemAllowance further in Y than the hem line above.
                ' Example: FinLength 24, CfExtension 1 and HemAllowance 2 put it at Y 21.
                dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = -3
                dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                'dpP1 is  a decreasing radius from dpP0 to P1
                DrawHemlineSeamCurve(dpP0, dpP1, P0)
                '   Draw a hemline from the hem allowance on side skirt to point along the seam ac. on side skirt.
                '   This hemline must be parallel to the actual hemline.
                '   Draw true up to actual hemline.
                DrawHemline(P0, P1)

            Case Else
                Select Case giFBodySide
                    ' Sides 0 and 1 mirror each other: the direction point's X and every gdRAngle
                    ' sign flip.
                    Case 0
                        ' In this case the curve ends at P0, and a hemline then joins P0 to the
                        ' side seam corner P1.
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        'Calculate a point along the tape line on the centerfront
                        'that is the length of the hem allowance away from the 
                        'side hem.
                        LocatePtArc(FSideHem, dpP1, dpP0, HemAllowance, P0)
                        LinePt(FSideHem, P0, HemAllowance, -gdRAngle, P0)

                        'IBC:  FRONT SIDE
                        'SSt:  LB
                        Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P1)
                        Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P2)
                        LinePt(FArmDepth, P1, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                        LinePt(FSideHem, P2, udtSetting.SeamAll, gdRAngle, FSideHem)
                        Locate(FSideHem, FArmDepth, -CDbl(HemAllowance), P1)
                        'Draw hem allowance from hipline to side
                        DrawHemlineSeam(FSideHem, P1)
                        dpP0.X = 0
                        dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                        dpP1.X = -3
                        dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                        'dpP1 is  a decreasing radius from dpP0 to P1
                        DrawHemlineSeamCurve(dpP0, dpP1, P0)
                        '   Draw a hemline from the hem allowance on side skirt to point along the seam ac. on side skirt.
                        '   This hemline must be parallel to the actual hemline.
                        '   Draw true up to actual hemline.
                        DrawHemline(P0, P1)

                    Case 1
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        ' The direction point lies on the positive side of CF, and the gdRAngle
                        ' signs flip to match.
                        dpP1.X = 3
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        'Calculate a point along the tape line on the centerfront
                        'that is the length of the hem allowance away from the 
                        'side hem.
                        LocatePtArc(FSideHem, dpP1, dpP0, HemAllowance, P0)
                        LinePt(FSideHem, P0, HemAllowance, gdRAngle, P0)

                        'IBC:  FRONT SIDE
                        'SSt:  LB
                        Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P1)
                        Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P2)
                        LinePt(FArmDepth, P1, udtSetting.SeamAll, gdRAngle, FArmDepth)
                        LinePt(FSideHem, P2, udtSetting.SeamAll, -gdRAngle, FSideHem)
                        Locate(FSideHem, FArmDepth, -CDbl(HemAllowance), P1)
                        'Draw hem allowance from hipline to side
                        DrawHemlineSeam(FSideHem, P1)
                        dpP0.X = 0
                        dpP0.Y = FinLength - HemAllowance - udtSetting.CfExtension
                        dpP1.X = 3
                        dpP1.Y = FinLength - HemAllowance - udtSetting.CfExtension
                        'dpP1 is  a decreasing radius from dpP0 to P1
                        DrawHemlineSeamCurve(dpP0, dpP1, P0)
                        '   Draw a hemline from the hem allowance on side skirt to point along the seam ac. on side skirt.
                        '   This hemline must be parallel to the actual hemline.
                        '   Draw true up to actual hemline.
                        DrawHemline(P0, P1)
                End Select
        End Select


    End Sub

    ''' <summary>
    ''' The back is laid out with CB at -gdBodyWidth. Example: gdBodyWidth 20 puts CB at X -20, with
    ''' the direction point at -17 for side 0 and -23 for side 1.
    ''' </summary>
    Friend Sub DrawSheathFlaredBackHemline(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d, ByVal FinLength As Double)
        '********************************************************************************************************
        'This sub draws the seamallowance on a straight skirt for the Side seamline.
        '*********************************************************************************************************
        GetHemAllowance(HemAllowance)

        ' These locals hide the module's P0 to P2, so this routine leaves the module points
        ' untouched.
        Dim P0 As Point2d
        Dim P1 As Point2d
        Dim P2 As Point2d

        Select Case giBBodySide
            Case 0
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                ' Both points share one Y, so they only set the level hem line at FinLength -
                ' CbExtension for LocatePtArc.
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength - udtSetting.CbExtension
                'Calculate a point along the tape line on the centerfront
                'that is the length of the hem allowance away from the 
                'side hem.
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, P0)
                LinePt(BSideHem, P0, HemAllowance, gdRAngle, P0)

                'IBC:  FRONT SIDE
                'SSt:  LB
                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P1)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P2)
                LinePt(BArmDepth, P1, udtSetting.SeamAll, gdRAngle, BArmDepth)
                LinePt(BSideHem, P2, udtSetting.SeamAll, -gdRAngle, BSideHem)
                Locate(BSideHem, BArmDepth, -CDbl(HemAllowance), P1)
                'Draw hem allowance from hipline to side
                DrawHemlineSeam(BSideHem, P1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                'dpP1 is  a decreasing radius from dpP0 to P1
                DrawHemlineSeamCurve(dpP0, dpP1, P0)
                '   Draw a hemline from the hem allowance on side skirt to point along the seam ac. on side skirt.
                '   This hemline must be parallel to the actual hemline.
                '   Draw true up to actual hemline.
                DrawHemline(P0, P1)


            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - udtSetting.CbExtension
                ' Side 1 puts the direction point on the other side of CB, and the gdRAngle signs
                ' flip to match.
                dpP1.X = -(gdBodyWidth + 3)
                dpP1.Y = FinLength - udtSetting.CbExtension
                'Calculate a point along the tape line on the centerfront
                'that is the length of the hem allowance away from the 
                'side hem.
                LocatePtArc(BSideHem, dpP1, dpP0, HemAllowance, P0)
                LinePt(BSideHem, P0, HemAllowance, -gdRAngle, P0)

                'IBC:  FRONT SIDE
                'SSt:  LB
                Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P1)
                Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P2)
                LinePt(BArmDepth, P1, udtSetting.SeamAll, -gdRAngle, BArmDepth)
                LinePt(BSideHem, P2, udtSetting.SeamAll, gdRAngle, BSideHem)
                Locate(BSideHem, BArmDepth, -CDbl(HemAllowance), P1)
                'Draw hem allowance from hipline to side
                DrawHemlineSeam(BSideHem, P1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = FinLength - HemAllowance - udtSetting.CbExtension
                dpP1.X = -(gdBodyWidth + 3)
                dpP1.Y = FinLength - HemAllowance - udtSetting.CbExtension
                'dpP1 is  a decreasing radius from dpP0 to P1
                DrawHemlineSeamCurve(dpP0, dpP1, P0)
                '   Draw a hemline from the hem allowance on side skirt to point along the seam ac. on side skirt.
                '   This hemline must be parallel to the actual hemline.
                '   Draw true up to actual hemline.
                DrawHemline(P0, P1)


        End Select


    End Sub

    '******************************************************************************************************
    '  GORED BASIC SKIRTS
    '******************************************************************************************************
    Friend Sub DrawFlaredGoredFrontHemline(ByRef CfHem As Point2d, ByRef CenterHip As Point2d,
                                           ByRef SideFrontHip As Point2d, ByRef SideHip As Point2d,
                                           ByRef CenterHem As Point2d, ByRef SideFrontHem As Point2d, ByRef SideHem As Point2d)
        '***********************************************************************************************************
        'This routine draws the sa on a Straight basic skirt and for each
        'of the gored basic skirts.
        '***********************************************************************************************************
        GetHemAllowance(HemAllowance)
        'Calculate the hem allowance from each gore
        GetLayer(iLayerNum, colLayerColor, stylLayer.CF)

        ' Draws the CF and side allowances of a gored front. Every allowance corner is forced to
        ' P0.Y, so the allowance forms one level line.
        Dim HemCorner As Point2d
        Dim HipSeamPt As Point2d
        Dim HemSeamPt As Point2d
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, HemSeamPt)
        LinePt(CenterHem, HemSeamPt, udtSetting.SeamAll, gdRAngle, HemSeamPt)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, HipSeamPt)
        LinePt(CenterHip, HipSeamPt, udtSetting.SeamAll, -gdRAngle, HipSeamPt)
        ' HemCorner lies on the line parallel to the centre seam, at HemAllowance from the hem
        ' end. Its X is kept, but its Y is replaced by P0.Y below so the corner is level with the
        ' CF allowance point.
        Locate(HemSeamPt, HipSeamPt, -CDbl(HemAllowance), HemCorner)
        ' P0 is the CF end of the allowance line, and its Y sets the level of every corner below.
        ' So it is set in every branch, even when nothing is drawn here.
        Select Case giGarmentType
            Case 8, 18
                ' With two gores on garment types 8 and 18, P0 is not taken straight above CfHem.
                ' It is found on the line through dpP1 (the CF seam-allowance point at the hem)
                ' and dpP0, at HemAllowance from dpP1.
                If udtStyle.NumGores = 2 Then
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y + 10
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y
                    Locate(dpP1, dpP0, -CDbl(HemAllowance), P0)
                    ' Every CF line in this routine is gated by SkirtWrapShape 1. P0 and HemCorner
                    ' are still computed for other shapes because the side corners take their Y
                    ' from HemCorner.
                    If udtStyle.SkirtWrapShape = 1 Then DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CfHem.X
                    P0.Y = CfHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CfHem.X
                P0.Y = CfHem.Y - HemAllowance
        End Select

        'Force this hemallowance point to be in line with the CF hem allowance
        HemCorner.Y = P0.Y
        'Draw the CF seamline from hem to seam all basicPt
        If udtStyle.SkirtWrapShape = 1 Then DrawHemlineSeam(HemSeamPt, HemCorner)
        'Draw the hem allowance on the CF
        If udtStyle.SkirtWrapShape = 1 Then DrawHemlineSeam(P0, HemCorner)

        '   Draw FSS seamline from hemline on CF to hem with hemallowance. and the seam allowance to the hemline with hem all.
        GetLayer(iLayerNum, colLayerColor, stylLayer.FSideSeam)
        ' The side layer is drawn only when CfExtension is 0. With an extension, this routine
        ' draws nothing on that layer.
        If udtSetting.CfExtension = 0 Then
            Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, HemSeamPt)
            LinePt(SideFrontHem, HemSeamPt, udtSetting.SeamAll, -gdRAngle, HemSeamPt)
            Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, HipSeamPt)
            LinePt(SideFrontHip, HipSeamPt, udtSetting.SeamAll, gdRAngle, HipSeamPt)
            ' Int1 gets its X from the slanted seam-allowance line and its Y from HemCorner, so
            ' all corners of the allowance share one level.
            Locate(HemSeamPt, HipSeamPt, (-CDbl(HemAllowance)), Int1)
            'Force this hemallowance point to be in line with the CFh H.
            Int1.Y = HemCorner.Y
            'Draw hem allowance from hipline to side
            DrawHemlineSeam(HemSeamPt, Int1)

            '   Draw side seamline from hem to hip.
            Locate(SideHem, SideHip, udtSetting.SeamAll, HemSeamPt)
            LinePt(SideHem, HemSeamPt, udtSetting.SeamAll, gdRAngle, HemSeamPt)
            Locate(SideHip, SideHem, udtSetting.SeamAll, HipSeamPt)
            LinePt(SideHip, HipSeamPt, udtSetting.SeamAll, -gdRAngle, HipSeamPt)
            ' Int2 is levelled the same way as Int1. The line from Int1 to Int2 is therefore
            ' horizontal.
            Locate(HemSeamPt, HipSeamPt, (-CDbl(HemAllowance)), Int2)
            'Force this hemallowance point to be in line with the CFh H.
            Int2.Y = HemCorner.Y
            'Draw hem allowance from hipline to side
            DrawHemlineSeam(HemSeamPt, Int2)
            '   Now draw the hemline from Int1 on Int2 forming the side seamline
            'hemline.
            DrawHemlineSeam(Int1, Int2)

        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the gored front. The CB lines are always drawn here, with no wrap shape
    ''' test.
    ''' </summary>
    Friend Sub DrawFlaredGoredBackHemline(ByRef CbHem As Point2d, ByRef CenterHip As Point2d,
                                          ByRef SideBackHip As Point2d, ByRef SideHip As Point2d,
                                          ByRef CenterHem As Point2d, ByRef SideBackHem As Point2d, ByRef SideHem As Point2d)
        '******************************************************************************************************************        
        'This routine draws the sa on a Tapered basic skirt and for each
        'of the gored basic skirts.
        '******************************************************************************************************************
        Dim HemCorner As Point2d
        Dim HipSeamPt As Point2d
        Dim HemSeamPt As Point2d
        'Calculate the hem allowance from each gore
        GetHemAllowance(HemAllowance)
        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)

        'Pts defined:    CB H, CBh H, CBs H.
        '   Draw the hemline and the CB hem allowance.  The hemline must be straight.
        'The hemallowance is as the CF:  Locate a temp point between the Cb waist and hip
        'that is the length of the hem allowance below the hem.  Parallel to
        'the ia, draw a line through this temp point and parallel to the ia.
        'Next, locate the intersection of the hip sa and hem sa lines.
        'Draw the seamallowance at the hem.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, HemSeamPt)
        LinePt(CenterHem, HemSeamPt, udtSetting.SeamAll, -gdRAngle, HemSeamPt)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, HipSeamPt)
        LinePt(CenterHip, HipSeamPt, udtSetting.SeamAll, gdRAngle, HipSeamPt)
        ' HemCorner keeps its X from the seam-allowance line. Its Y is replaced by P0.Y after the
        ' Select, so it sits level with the CB allowance point.
        Locate(HemSeamPt, HipSeamPt, -CDbl(HemAllowance), HemCorner)

        Select Case giGarmentType
            Case 8
                ' Only garment type 8 with 2 or 4 gores uses the slanted CB point. That diagonal
                ' is drawn here without any wrap shape test, and the CB lines after the Select are
                ' always drawn.
                If (udtStyle.NumGores = 2 Or udtStyle.NumGores = 4) Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbHem.Y + 10
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y
                    Locate(dpP1, dpP0, -CDbl(HemAllowance), P0)
                    'Draw diagonal lowerhip to lowerside of CB hem allowance
                    DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CbHem.X
                    P0.Y = CbHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CbHem.X
                P0.Y = CbHem.Y - HemAllowance
                'Do not sa the Cbh.  This allows for the insertion of bks between the 2 CB BS basic sks.
        End Select

        'Force this hemallowance point to be in line with the CBh H.
        HemCorner.Y = P0.Y
        'Draw the CB seamline
        DrawHemlineSeam(HemSeamPt, HemCorner)
        'Draw the hem allowance on the CB
        DrawHemlineSeam(P0, HemCorner)

        'Draw seamline and hemallowance for Side
        '   Seamline:  SCS H, LCS H, SCB H.  LCB H.
        '              SS H, LS H.

        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)

        ' The side allowances are drawn only when CbExtension is 0. Int1 and Int2 are both
        ' levelled to HemCorner.Y.
        If udtSetting.CbExtension = 0 Then
            'Draw side seam
            Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, HemSeamPt)
            LinePt(SideBackHem, HemSeamPt, udtSetting.SeamAll, gdRAngle, HemSeamPt)
            Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, HipSeamPt)
            LinePt(SideBackHip, HipSeamPt, udtSetting.SeamAll, -gdRAngle, HipSeamPt)
            Locate(HemSeamPt, HipSeamPt, -CDbl(HemAllowance), Int1)
            'Force this hemallowance point to be in line with the CBh H.
            Int1.Y = HemCorner.Y
            'Draw hem allowance from hipline to side
            DrawHemlineSeam(HemSeamPt, Int1)

            '   Draw side seamline from hem to hip.
            Locate(SideHem, SideHip, udtSetting.SeamAll, HemSeamPt)
            LinePt(SideHem, HemSeamPt, udtSetting.SeamAll, -gdRAngle, HemSeamPt)
            Locate(SideHip, SideHem, udtSetting.SeamAll, HipSeamPt)
            LinePt(SideHip, HipSeamPt, udtSetting.SeamAll, gdRAngle, HipSeamPt)
            Locate(HemSeamPt, HipSeamPt, -CDbl(HemAllowance), Int2)
            'Force this hemallowance point to be in line with the CBh H.
            Int2.Y = HemCorner.Y
            'Draw hem allowance from hipline to side
            DrawHemlineSeam(HemSeamPt, Int2)
            '   Now draw the hemline from Int1 on Int2 forming the side seamline
            'hemline.
            DrawHemlineSeam(Int1, Int2)
        End If

    End Sub
    '******************************************************************************************************
    '  PRINCESS GORED PANELLED BASIC SKIRTS
    '******************************************************************************************************
    Friend Sub DrawFlaredPrincessPanelFrontHemline(ByVal CfHem As Point2d, ByVal CenterHip As Point2d,
                                       ByVal SideFrontHip As Point2d, ByVal SideHip As Point2d,
                                       ByVal PanelHip As Point2d, ByVal CenterHem As Point2d,
                                       ByVal SideFrontHem As Point2d, ByVal SideHem As Point2d,
                                       ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)
        '***********************************************************************************************************
        'This routine draws the sa on a Straight basic skirt and for each
        'of the gored basic skirts.
        '***********************************************************************************************************
        GetHemAllowance(HemAllowance)
        '   Draw CF seamline from hemline on CF to hem with hemallowance. and the seam allowance to the hemline with hem all.

        GetLayer(iLayerNum, colLayerColor, stylLayer.CF)
        ' P0 and P1 are the hem and hip ends of the centre seam-allowance line. The edge from P0
        ' to Int1 follows the slope of the seam.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        ' Only the X of Int1 comes from the seam-allowance line. Its Y is set to CfHem.Y -
        ' HemAllowance so the CF corner lies on the CF allowance level.
        Int1.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)
        ' P0 is reused as the CF allowance point once the slanted edge from the old P0 has been
        ' drawn.
        P0.X = CfHem.X
        P0.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.FSideSeam)
        Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, P0)
        LinePt(SideFrontHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, P1)
        LinePt(SideFrontHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        ' Int1 here keeps the Y it gets from the seam line. It is the corner on the side-front
        ' seam that the gore's allowance line starts from.
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int2)
        'Int1 and Int2 must be in line at hems
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)
        ' This allowance line crosses the gore between the two slanted seam-allowance edges.
        DrawHemlineSeam(Int1, Int2)

        GetLayer(iLayerNum, colLayerColor, stylLayer.FPanelSide)
        'IBC: side waist
        'SSt: lcb
        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        'Intersection of panel seam and side hem allowance lines
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        ' The panel edge from P0 to Int1 follows the slope of the panel seam. Int1 keeps its own Y
        ' and becomes the level for the side corner.
        DrawHemlineSeam(P0, Int1)

        'IBC:  sidehem:  sst: lcs
        P0.X = SideHem.X - udtSetting.SeamAll
        ' The side point is offset straight along X by SeamAll. The other corners are offset
        ' square to their seam.
        P0.Y = SideHem.Y
        'IBC:  sidehip:  sst: scs
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        ' The X of Int2 is overwritten next. Only its Y feeds the following Locate as part of a
        ' direction point.
        Locate(P0, P1, (-CDbl(HemAllowance)), Int2)

        'Temp variable:  Int2
        'SidePanelhem hem allowance intersection with hem all from side hem and hips
        'draw hemline with hem and seam allowances.
        'SidePanelhem with hem allowance intersects with side intersect
        Int2.X = P0.X - 0.25
        ' Only the X of this result is kept. Its Y is then replaced by Int1.Y so the side corner
        ' sits level with the panel corner, and the line from Int1 to Int2 is horizontal.
        Locate(P0, Int2, HemAllowance, Int2)
        'SidePanel hem allowance intersects with side hem allowance
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    Friend Sub DrawFlaredPrincessPanelBackHemline(ByVal CbHem As Point2d, ByVal CenterHip As Point2d,
                                      ByVal SideBackHip As Point2d, ByVal SideHip As Point2d,
                                      ByVal PanelHip As Point2d, ByVal CenterHem As Point2d,
                                      ByVal SideBackHem As Point2d, ByVal SideHem As Point2d,
                                      ByVal PanelHem As Point2d, ByVal SidePanelHem As Point2d)
        '******************************************************************************************************************        
        'This routine draws the sa on a Tapered basic skirt and for each
        'of the gored basic skirts.
        '******************************************************************************************************************
        'Calculate the hem allowance from each gore
        GetHemAllowance(HemAllowance)

        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, P0)
        LinePt(CenterHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(CenterHip, CenterHem, udtSetting.SeamAll, P1)
        LinePt(CenterHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        ' Only the X of Int1 comes from the seam-allowance line. Its Y is set to CbHem.Y -
        ' HemAllowance, level with the CB allowance point.
        Int1.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)
        P0.X = CbHem.X
        P0.Y = CbHem.Y - HemAllowance
        DrawHemlineSeam(P0, Int1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, P0)
        LinePt(SideBackHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, P1)
        LinePt(SideBackHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        DrawHemlineSeam(P0, Int1)

        Locate(PanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(PanelHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(PanelHip, PanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(P0, P1, (-CDbl(HemAllowance)), Int2)
        'Int1 and Int2 must be in line at hems
        Int2.Y = Int1.Y
        ' Int2 has just been set level with Int1, so the allowance line across the gore is
        ' horizontal.
        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

        GetLayer(iLayerNum, colLayerColor, stylLayer.BPanel)
        Locate(SidePanelHem, PanelHip, udtSetting.SeamAll, P0)
        LinePt(SidePanelHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Locate(PanelHip, SidePanelHem, udtSetting.SeamAll, P1)
        LinePt(PanelHip, P1, udtSetting.SeamAll, -gdRAngle, P1)

        Locate(P0, P1, (-CDbl(HemAllowance)), Int1)
        DrawHemlineSeam(P0, Int1)

        'SideHem
        P0.X = SideHem.X + udtSetting.SeamAll
        P0.Y = SideHem.Y
        'SideHip
        Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(P0, P1, (-CDbl(HemAllowance)), Int2)

        'Temp variable:  Int2
        'SidePanelhem hem allowance intersection with hem all from side hem and hips
        'draw hemline with hem and seam allowances.
        'SidePanelhem with hem allowance intersects with side intersect
        Int2.X = P0.X + 0.25
        ' Only the X of this result is kept. Its Y is replaced by Int1.Y so the side corner is
        ' level with the panel corner.
        Locate(P0, Int2, HemAllowance, Int2)
        'SidePanel hem allowance intersects with side hem allowance
        Int2.Y = Int1.Y
        DrawHemlineSeam(P0, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ''' <summary>
    ''' CF lies at X 0. On the CF layer the allowance line runs from the side centre edge at SidePt
    ''' - SeamAll to CF. On the side seam layer it runs from SidePt + SeamAll out to the sweep
    ''' point.
    ''' </summary>
    Friend Sub DrawStraightSideFrontHemline(ByRef SidePt As Double, ByRef FSideHip As Point2d, ByRef FinLength As Double)
        '***********************************************************************************************************
        'This routine draws the sa looking at the side of pattern on the Straight gored front skirt.
        'This sub does not set up to draw a hemline.  The hemline will be drawn from this sa to the
        'points on the hemline.
        '   Hem seamline with hemallowance dropped off for represents the hem actual size of the Straight side center sks.
        '   Defined pts: SF H, SCF H.  (Side Front Hem, side center front hem).  SFH is SIP which will appear on the centerfront F
        '   Draw seamline from SCFH up the projection of SFH.  Draw hemallowance and seamallowance from side sks. at the hem
        '   to the upper seamline.
        '***********************************************************************************************************

        'Draw hem allowance from side to CF
        GetLayer(iLayerNum, colLayerColor, stylLayer.CF)
        GetHemAllowance(HemAllowance)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength - HemAllowance
        ' CF lies at X 0 in the front layout.
        dpP1.X = 0
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        GetLayer(iLayerNum, colLayerColor, stylLayer.FSideSeam)
        Dim HSweeppt As Double
        ' FSideHip is ByRef, so with HemlineSweep 3 the caller's point moves out by 1 and stays
        ' moved, and a second call moves it again. Example: FSideHip.X 10 and SeamAll 0.5 give
        ' HSweeppt 10.85. The slanted edge drawn below then runs from X 10.5 at the hem to X 10.35
        ' at the allowance line.
        If udtStyle.HemlineSweep = 3 Then
            HSweeppt = FSideHip.X + 0.85
            FSideHip.X = FSideHip.X + 1
        Else
            HSweeppt = FSideHip.X
        End If
        'draw seam allowance from hemline to hip along side
        'Draw the front side center seam
        dpP0.X = SidePt + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = HSweeppt - udtSetting.SeamAll
        dpP0.Y = FinLength - HemAllowance
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        ' Without sweep 3 both ends share one X and this edge is vertical. With sweep 3 it leans
        ' 0.15 over the height of the hem allowance, because the hip point moved by 1 and HSweeppt
        ' by only 0.85.
        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = HSweeppt - udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Back counterpart with CB at -gdBodyWidth. The "Inset Hem" style skips the CB layer lines.
    ''' </summary>
    Friend Sub DrawStraightSideBackHemline(ByRef SidePt As Double, ByRef BSideHip As Point2d, ByRef FinLength As Double)
        '***********************************************************************************************************
        'This routine draws the sa looking at the side of pattern on the Straight gored front skirt.
        'This sub does not set up to draw a hemline.  The hemline will be drawn from this sa to the
        'points on the hemline.
        '   Hem seamline with hemallowance dropped off for represents the hem actual size of the Straight side center sks.
        '   Defined pts: SF H, SCF H.  (Side Front Hem, side center front hem).  SFH is SIP which will appear on the centerfront F
        '   Draw seamline from SCFH up the projection of SFH.  Draw hemallowance and seamallowance from side sks. at the hem
        '   to the upper seamline.
        '***********************************************************************************************************
        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)
        GetHemAllowance(HemAllowance)
        If udtStyleText.LStyle <> "Inset Hem" Then
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = SidePt + udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            ' CB lies at -gdBodyWidth in the back layout.
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        Dim HSweeppt As Double
        ' BSideHip is ByRef, so with HemlineSweep 3 the caller's point moves by -1 and stays
        ' moved, and each further call moves it again. Example: BSideHip.X -10 and SeamAll 0.5
        ' give HSweeppt -10.85. The edge drawn below then runs from X -10.5 at the hem to X -10.35
        ' at the allowance line.
        If udtStyle.HemlineSweep = 3 Then
            HSweeppt = BSideHip.X - 0.85
            BSideHip.X = BSideHip.X - 1
        Else
            HSweeppt = BSideHip.X
        End If
        'draw seam allowance from hemline to hip along side
        'Draw the back side center seam
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = HSweeppt + udtSetting.SeamAll
        dpP0.Y = FinLength - HemAllowance
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        ' This edge mirrors the front one. It is vertical unless HemlineSweep is 3, and then it
        ' leans 0.15 toward the side seam over the hem allowance height.
        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = HSweeppt + udtSetting.SeamAll
        dpP1.Y = FinLength - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

    End Sub

    '***********************************************************************************************************
    'Set up length of hemline and gore lengths
    Friend Sub SkirtBackActionPleatHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal MidBSideWaist As Point2d, ByVal BSideHem As Point2d)

        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        ' The pleat line from BCenterHem to MidBSideWaist is added once on the side seam layer and
        ' again on the CB layer below, so each piece carries it.
        AddLineBP(BCenterHem, MidBSideWaist)

        'The left facing arc can only shape one of the Right facing directions
        If udtSetting.CbExtension <> 0 Then
            ' The middle point shares BCenterHem's Y, so the arc leaves the pleat level before
            ' turning toward BSideHem.
            dpP1.X = BCenterHem.X + 0.25
            dpP1.Y = BCenterHem.Y
            AddArcBP(BCenterHem, dpP1, BSideHem)
            gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
        Else
            'Shape anglar sides
            If udtStyle.HemlineTreatment > 0 Then
                ' With any hemline treatment the hem is added with AddLineBP. Without one, it is
                ' drawn with DrawHemlineSeam, except as below.
                AddLineBP(BSideHem, BCenterHem)
            Else
                ' ULength 4 adds a line only when giComponentFlag is not 5. Every other length
                ' draws the hem with DrawHemlineSeam.
                Select Case udtStyle.ULength
                    Case 4
                        If giComponentFlag <> 5 Then
                            AddLineBP(BSideHem, BCenterHem)
                        End If
                    Case Else
                        DrawHemlineSeam(BSideHem, BCenterHem)
                End Select
            End If

        End If

        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)
        AddLineBP(BCenterHem, MidBSideWaist)

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            Select Case udtStyle.ULength
                Case 4
                    If giComponentFlag <> 5 Then
                        AddLineBP(CbHem, BCenterHem)
                    End If
                Case Else
                    DrawHemlineSeam(CbHem, BCenterHem)
            End Select
        End If

        ' Hem seam allowances are added only when SeamAll is positive, the treatment text is
        ' "None" and the garment type is not 1. For type 2 outside component flag 5, only ULength
        ' 0 gets them.
        If udtSetting.SeamAll > 0 Then
            If udtStyleText.HemlineTreatment = "None" Then
                If giGarmentType <> 1 Then
                    Select Case giGarmentType
                        Case 2
                            If giComponentFlag = 5 Then
                                DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                            Else
                                Select Case udtStyle.ULength
                                    Case 0
                                        DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                                End Select
                            End If
                        Case Else
                            DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                    End Select
                End If
            End If
        End If

        ' Without a centre back extension, the back hemline length is the distance from BSideHem
        ' to CbHem plus gdBHemlineExt.
        If udtSetting.CbExtension = 0 Then gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

    End Sub

    ''' <summary>
    ''' Draws the CB allowance and both edges of the pleat at CenterHem. On the CB layer the edge
    ''' sits SeamAll to the right of CenterHem. On the side seam layer it sits SeamAll to the left,
    ''' and the allowance curve runs from there to the side corner.
    ''' </summary>
    Friend Sub DrawFlaredActionPleatBackHemline(ByVal CbHem As Point2d, ByVal CenterHem As Point2d, ByVal SideWaist As Point2d, ByVal SideHem As Point2d)
        '******************************************************************************************************************        
        'This routine draws the sa on a Tapered basic skirt and for each
        'of the gored basic skirts.
        '******************************************************************************************************************
        'IBC:  BCeBSideRight
        'SSt:  LB
        GetLayer(iLayerNum, colLayerColor, stylLayer.CB)
        GetHemAllowance(HemAllowance)
        'Pts defined:    CB H, CBh H, CBs H.
        '   Draw the hemline and the CB hem allowance.  The hemline must be straight.
        'The hemallowance is as the CBF:  Locate a temp point between the Cb waist and hip
        'that is the length of the hem allowance below the hem.  Parallel to
        'the ia, draw a line through this temp point and parallel to the ia.
        'Next, locate the intersection of the hip sa and hem sa lines.
        'Draw the seamallowance at the hem.
        P0.X = CbHem.X
        P0.Y = CbHem.Y - HemAllowance
        P1.X = CenterHem.X + udtSetting.SeamAll
        P1.Y = CenterHem.Y - HemAllowance
        P2.X = CenterHem.X + udtSetting.SeamAll
        P2.Y = CenterHem.Y
        ' The CB allowance line runs at CenterHem's allowance Y only if CbHem and CenterHem share
        ' a hem level, because each end takes its own Y.
        DrawHemlineSeam(P0, P1)
        DrawHemlineSeam(P2, P1)

        'Draw hem allowance on right side from hem to seam all.
        GetLayer(iLayerNum, colLayerColor, stylLayer.BSideSeam)
        ' P2 is rewritten here, so the CB-layer edge that used the old P2 must be drawn before
        ' this step.
        P3.X = CenterHem.X - udtSetting.SeamAll
        P3.Y = CenterHem.Y - HemAllowance
        P2.X = CenterHem.X - udtSetting.SeamAll
        P2.Y = CenterHem.Y
        'For kerfing purposes
        AddLineBP(P3, P2)

        Locate(SideHem, SideWaist, udtSetting.SeamAll, P0)
        LinePt(SideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(SideWaist, SideHem, udtSetting.SeamAll, P1)
        LinePt(SideWaist, P1, udtSetting.SeamAll, gdRAngle, P1)
        ' Int2 lies on the side seam-allowance line, at HemAllowance from the hem end P0. It
        ' closes both the slanted edge and the curve.
        Locate(P0, P1, (-CDbl(HemAllowance)), Int2)
        DrawHemlineSeam(P0, Int2)
        ' The curve's middle point shares the allowance Y with P3. The curve runs from the pleat
        ' edge across CenterHem to the side corner Int2.
        dpP1.X = CenterHem.X
        dpP1.Y = CenterHem.Y - HemAllowance
        DrawHemlineSeamCurve(P3, dpP1, Int2)

    End Sub

End Module
