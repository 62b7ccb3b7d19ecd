' Draws the hem end of the back pant leg, and the turned-up hem allowance boxes for the front and
' back legs, from the hem, hip and waist points passed in. It also uses shared settings and shared
' scratch points (dpP0, dpP1, P0 to P2, HemAllowance), which each call overwrites.
' DrawPantsBackHemline picks the hem by lower style text, then leg style, then hemline style; it
' may return early. It stores the back hem length in gdBHemline and the front-plus-back total in
' gdRuffleLength, and hands leg styles 1, 2 and 5 with a plain hemline to
' DrawPantBackHemAllowance. DrawPantFrontHemAllowance is the mirrored front version.
Partial Module modPantLengths
    ' The back hemline and the hem allowances of the pant legs, as 013's modPantLengths draws them
    ' (005's copy of the module holds the front hemline only).

    Friend Sub DrawPantsBackHemline(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BSideHip As Point2d, ByVal BSideWaist As Point2d)
        Dim SeamWidth As Double
        Dim Bot As Point2d
        ' A Side Placket side seam has to clear the placket, so its offset is ButtonWidth + 0.375
        ' + two seam allowances. With ButtonWidth 1 and SeamAll 0.5 that is 1 + 0.375 + 1 = 2.375;
        ' every other style uses SeamAll alone.
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                SeamWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
            Case Else
                SeamWidth = udtSetting.SeamAll
        End Select
        ' HemAllowance is shared, not local, and sets how far below the hem the allowance lines
        ' reach. Any hemline style above 0 turns only a seam allowance, while the plain hemline
        ' (0) turns the full HemWidth.
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        Select Case udtStyleText.LStyle
            Case Is = "Side Panel", "Panel", "Sailor"
                ' Seated figures in the panel and sailor styles, except garment type 5, get a
                ' curved hem. The arc from side seam to inseam passes through the hem midpoint
                ' raised by CbExtension, and the method returns without setting gdBHemline or
                ' gdRuffleLength.
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then 'Not a dress.
                    ' A zero CbExtension is replaced by 1 and written back into udtSetting, so the
                    ' curve does not collapse into a straight line. Later readers of the setting
                    ' also see 1.
                    If udtSetting.CbExtension = 0 Then
                        udtSetting.CbExtension = 1
                    End If
                    LocateMid(Ss, Inseam, P0)
                    P0.Y = P0.Y + udtSetting.CbExtension
                    AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If
            Case Else
        End Select
        'KneeLine Back Leg
        Bot.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
        ' Bot is the back knee-line end at BSideHip.X - BGrain + BHem / 2 + KneeCir, at the waist
        ' height less KneeDepth plus SsDrop. Only the Circular Cut hem with leg style 1 reads it.
        Bot.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' Boyfriend legs with a seam allowance are finished entirely in this block, which records
        ' the hem lengths and returns. With SeamAll 0 they fall through to the leg-style handling
        ' below.
        If udtStyleText.LStyle = "Boyfriend" Then
            'Dresses don't have a hem Allowance
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.PantsHemline
                    ' Hemline styles 2 to 4 and 6 to 11 need only the straight hem line; the
                    ' others get the three allowance edges drawn below the hem.
                    Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                        AddLineBP(Ss, Inseam)
                    Case Else
                        'Left Leg
                        If udtStyleText.LStyle <> "Side Placket" Then
                            ' The side edge is a vertical shifted by +SeamWidth in X, from the hem
                            ' down by HemAllowance. For example, Ss at (0, 0) with SeamWidth 0.5
                            ' and HemAllowance 2 runs from (0.5, -2) to (0.5, 0).
                            dpP0.X = Ss.X + SeamWidth
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X + SeamWidth
                            dpP1.Y = Ss.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                        'Right Leg
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, dpP1)
                        'From Left Sideseam to Right Inseam
                        dpP0.X = Ss.X + SeamWidth
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                End Select
                ' gdBHemline is the straight Ss to Inseam distance, even where a curve was drawn.
                ' gdRuffleLength reads gdFHemline as last stored, so the front hemline must be
                ' measured before this runs for the total to include it.
                gdBHemline = LINELENGTH(Ss, Inseam)
                gdRuffleLength = gdFHemline + gdBHemline
                Exit Sub
            End If
        End If
        ' Leg styles 1, 2 and 5 draw the plain hem here only when PantsHemline is 0. Their other
        ' hemline shapes come from the second Select on PantsHemline further down.
        Select Case udtStyle.PantLegStyle
            Case Is = 1, 2, 5
                'Gathered 1, Tapered 2, Kick Flare 5
                Select Case udtStyle.PantsHemline
                    Case Is = 0
                        DrawHemline(Ss, Inseam)
                    Case Else
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
            ' Godets curve the hem through a point 1 past the inseam and 0.25 below it. gdBHemline
            ' is not set in this case, so gdRuffleLength below uses whatever value it already
            ' held.
            Case Is = 3
                'Godets
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                AddArcBP(Ss, dpP1, Inseam)
            Case Is = 4
                'Wrap Pants
                Select Case udtStyle.PantsHemline
                    ' Cuffs drop both seams by twice PantCuffWidth, close the bottom, and draw the
                    ' fold as a hem seam at one cuff width. PantCuffWidth 1.5 puts the bottom 3
                    ' below the hem and the fold 1.5 below it.
                    Case Is = 14
                        'Cuffs
                        Call DrawMarkings(Ss, Inseam)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth * 2
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth * 2
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        DrawHemlineSeam(dpP0, dpP1)
                    ' The circular hem starts FrontHemDepth along the side seam from Ss toward the
                    ' point 1 + HipShape below the side hip. It then arcs through a point 0.25
                    ' past the inseam to the inseam hem point.
                    Case Is = 13
                        'Circular Cut
                        'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                        'measurement is still 9 1/8
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                        P2.X = Inseam.X + 0.25
                        P2.Y = Inseam.Y
                        AddArcBP(P1, P2, Inseam)
                    Case 2, 3, 4, 10, 6, 7, 8, 9, 11
                        'Tapered 2, Kick Flare
                        'Godets and flare(6), Princess Seamed 7
                        AddLineBP(Ss, Inseam)
                    ' Any other wrap-pant hemline is straight. When there is a seam allowance, it
                    ' gets bottom, side and inseam allowance edges HemAllowance deep; the side
                    ' edge is skipped for Side Placket.
                    Case Else
                        'Straight
                        DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            'Dresses don't have a hem allowance.
                            'Left Leg
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X + SeamWidth
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            'From Right Sideseam to Left Sideseam
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                            'Right Leg
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y
                            dpP1.X = Inseam.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
                gdBHemline = LINELENGTH(Ss, Inseam)
        End Select
        gdRuffleLength = gdFHemline + gdBHemline
        ' This second pass shapes the hem by hemline style alone, after the leg-style pass above
        ' has drawn or skipped the plain hem.
        Select Case udtStyle.PantsHemline
            Case Is = 13
                'Circular Cut
                'If it's Circular Cut, the arc is longer.  If it's petal arc, the 
                'measurement is still 9 1/8
                Select Case udtStyle.PantLegStyle
                    ' Leg style 1 aims the circular hem at the knee point Bot; every other leg
                    ' style aims at the point 1 + HipShape below the side hip.
                    Case Is = 1
                        Call Locate(Ss, Bot, udtSetting.FrontHemDepth, P1)
                    Case Else
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Call Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                End Select
                P2.X = Inseam.X + 0.25
                P2.Y = Inseam.Y
                AddArcBP(P1, P2, Inseam)
            ' Stirrups get the two ends of the back knee line, each BHem / 2 + KneeCir either side
            ' of BSideHip.X - BGrain. For example, BHem 8 and KneeCir 0.5 place them 4.5 either
            ' side.
            Case Is = 1
                'KneeLine Back Leg
                dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StirrupsBack(Ss, Inseam, dpP0, dpP1)
            Case Is = 2, 3, 4, 6, 7, 8, 9, 10, 11
                AddLineBP(Ss, Inseam)
            Case Else
                Select Case udtStyle.PantLegStyle
                    Case Is = 1, 2, 5
                        ' The separate allowance is drawn only for leg styles 1, 2 and 5 with a
                        ' seam allowance, and not for garment type 1.
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            Call DrawPantBackHemAllowance(Ss, Inseam, BSideHip)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Front counterpart of DrawPantBackHemAllowance. Side-seam offsets go to lower X, inseam
    ''' offsets go to higher X, and the Side Placket offset counts ButtonWidth twice.
    ''' </summary>
    Friend Sub DrawPantFrontHemAllowance(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal FSideHip As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        Dim dAngle As Double
        Dim dSeamWidth As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                dSeamWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll * 2
            Case Else
                dSeamWidth = udtSetting.SeamAll
        End Select
        ' Seated Side Placket fronts get a plain rectangle HemWidth deep. The hemline is also
        ' extended across the placket, from Ss - dSeamWidth to Ss.
        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            'Seated
            ExSsIntA.X = Ss.X - dSeamWidth
            ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            ExInsteamIntA.X = Inseam.X + udtSetting.SeamAll
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = ExSsIntA.X
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            dpP0.X = Ss.X - dSeamWidth
            dpP0.Y = Ss.Y
            DrawHemline(dpP0, Ss)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        Else
            'Not Seated
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' P0 is found HemWidth along the side-seam allowance line, from the hem toward the
            ' point 1 + HipShape below the side hip; dpP1 lies HemWidth along the hem. The angle
            ' between them at the hem is doubled for LinePt, so the allowance edge follows the
            ' slant of the side seam on the other side of the hemline.
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            ' An exact X match means a vertical side seam. The angle step is skipped and the
            ' corner sits straight below the hem point.
            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExSsIntA.X = dpP0.X
                ExSsIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExSsIntA)
                ' Only the X of the LinePt result is kept; the corner's height is reset to exactly
                ' HemWidth below the hem.
                ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            End If
            ' Styles without a side seam get no side allowance edge.
            If udtStyleText.LStyle <> "No Sideseam" And udtStyleText.LStyle <> "No Ss Boyfriend" Then
                dpP0.X = Ss.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y
                DrawHemlineSeam(dpP0, ExSsIntA)
            End If
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            'there is the same problem with the hem allowance as there is on the sleeve pattern, 
            'when things overlap
            dpP1.X = FCrotchExt + 3 / 4 - udtSetting.SeamAll
            dpP1.Y = FCrotchPt.Y - FCrotchExt
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y

            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExInsteamIntA.X = dpP0.X
                ExInsteamIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExInsteamIntA)
            End If
            ' The inseam corner is set 1 past the inseam and level with the side corner, so the
            ' bottom allowance edge stays horizontal.
            ExInsteamIntA.X = Inseam.X + 1
            ExInsteamIntA.Y = ExSsIntA.Y
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        End If
    End Sub


    ''' <summary>
    ''' Draws the Pant Hem Allowance on the Intersection of the Inseam and the Hemline
    ''' </summary>
    ''' <param name="Ss">Sdeseam Hem Point</param>
    ''' <param name="Inseam">Inseam Hem Point</param>
    ''' <param name="BSideHip">Point on the Hipline on the BSideseam</param>
    ''' <remarks></remarks>

    Friend Sub DrawPantBackHemAllowance(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BSideHip As Point2d)
        Dim ExSsIntA As Point2d
        Dim ExInsteamIntA As Point2d
        Dim dAllowance As Double
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                dAllowance = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll * 2
            Case Else
                dAllowance = udtSetting.SeamAll
        End Select

        ' Seated Side Placket backs use a rectangle HemWidth deep, and the hemline is lengthened
        ' across the placket by dAllowance - SeamAll. For example, ButtonWidth 1 and SeamAll 0.5
        ' give 2.375 - 0.5 = 1.875.
        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            'Seated
            ExSsIntA.X = Ss.X + dAllowance
            ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            ExInsteamIntA.X = Inseam.X - udtSetting.SeamAll
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = ExSsIntA.X
            dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, ExSsIntA)
            dpP0.X = Ss.X + (dAllowance - udtSetting.SeamAll)
            dpP0.Y = Ss.Y
            DrawHemline(dpP0, Ss)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
        Else
            'Not Seated
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            ' This is the same slant construction as the front, with the side-seam allowance line
            ' moved to higher X.
            Call Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            If P0.X - dpP0.X = 0 Then
                'Can't use the formula so do it manually.
                ExSsIntA.X = dpP0.X
                ExSsIntA.Y = dpP0.Y - udtSetting.HemWidth
            Else
                dAngle = CalcAngle(dpP0, P0, dpP1)
                Call LinePt(dpP0, P0, udtSetting.HemWidth, dAngle * 2, ExSsIntA)
                ExSsIntA.Y = Ss.Y - udtSetting.HemWidth
            End If
            If udtStyleText.LStyle <> "No Sideseam" And udtStyleText.LStyle <> "No Ss Boyfriend" Then
                dpP0.X = Ss.X + udtSetting.SeamAll
                dpP0.Y = Ss.Y
                DrawHemlineSeam(dpP0, ExSsIntA)
            End If
            ' The back inseam corner lies 1 beyond the inseam toward lower X, at the side corner's
            ' depth, and the bottom edge is drawn last.
            ExInsteamIntA.X = Inseam.X - 1
            ExInsteamIntA.Y = ExSsIntA.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            DrawHemlineSeam(dpP0, ExInsteamIntA)
            DrawHemlineSeam(ExSsIntA, ExInsteamIntA)
        End If
    End Sub
End Module
