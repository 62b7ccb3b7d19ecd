' Draws the princess-pant leg outlines and the hem finishing of pant pattern pieces through
' gActiveCAD. The back-leg routine first picks a side seam and inseam shape for the knee style,
' then draws the hem for that style. The other routines draw straight or princess hems for front
' and back, and the markings for a side button closure. All of them read udtStyle and udtSetting
' and share module-level working points (dpP0, dpP1, dpP2, P0, P1, P2) and HemAllowance. Each
' drawing call uses the layer and colour set just before it, so each SetLayer/SetColor pair must
' stay ahead of the drawing it belongs to.
Partial Module modPantLengths

    '======================================================================================
    Friend Sub DrawPrincessPantsBackSSInseam(ByVal DartPt1 As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BCrotchExt As Double, ByVal BCrotchPt As modStructures.Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d, ByVal dKneeLine As Double)
        '---------------------------------------------------------------------
        Dim FZInThkness As Double, Temp As String
        '---------------------------------------------------------------------
        Temp = udtStyleText.LStyle
        ' FZInThkness is how far in from the side seam the hem allowance box is drawn. For a side
        ' placket it also clears the button stand, e.g. ButtonWidth 0.75, SeamAll 0.5 gives 0.75 +
        ' 0.375 + 0.5 = 1.625. Otherwise it is only the seam allowance.
        If Temp = "Side Placket" Then
            ' SIDE PLACKET PANT
            FZInThkness = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Else
            ' SIDE ZIPPER PANT
            FZInThkness = udtSetting.SeamAll
        End If

        ' Any non-zero hemline style gets only a seam-allowance turn-up; style 0 uses the full hem
        ' width. For example, SeamAll 0.5 and HemWidth 1.5 give 0.5 or 1.5.
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' Keeps the hem point from before the Flare and Tulip branches rotate Ss, so the flare hem
        ' arc can later be drawn at the leg's original hem level.
        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y

        ' The pants count as long only when the finished length passes the crotch-to-knee span.
        ' For example, KneeDepth 22 and crotch depth 10 give 12, so a length of 40 is long.
        ' Shorter pants skip every knee shape.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then ' LONG PANTS
            Select Case udtStyle.PantLegStyle

                Case modEnumeratedTypes.KneeShapes.Slim 'PRINCESS PANT - SLIM KNEE
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                    ' The side seam starts 1 + HipShape below the side hip point and runs straight
                    ' to the hem.
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape) : AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                    AddLineBP(Inseam, BCrotchPt)
                Case modEnumeratedTypes.KneeShapes.ListonG, modEnumeratedTypes.KneeShapes.GoreCurved 'PRINCESS PANT - LISTON G or Gore Curve KNEE
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape)
                    ' Both knee points sit at BSideWaist.Y - KneeDepth + SsDrop, either side of
                    ' the grain line. For example, BSideHip.X -2, BGrain 6, BHem 8 and KneeCir 0.5
                    ' give a side knee X of -2 - 6 + 4 + 0.5 = -3.5. The side seam is drawn as two
                    ' segments, hip to knee and knee to hem.
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam) : gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                    ' The crotch curve is an arc from the inseam knee point (X -12.5 in the
                    ' earlier example), through a point 0.25 above it, to BCrotchPt. The knee
                    ' width is therefore BHem + 2 × KneeCir.
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25# : AddArcBP(dpP0, dpP1, BCrotchPt)
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddLineBP(Inseam, dpP1)
                Case modEnumeratedTypes.KneeShapes.Flare 'PRINCESS PANT - FLARE KNEE
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddLineBP(dpP0, dpP1)
                    ' Ss is turned about the side knee point by the angle that INCHtoRAD gives for
                    ' half of PantFlare, keeping its distance from the knee. Ss is ByRef, so the
                    ' caller gets the flared hem corner.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2.0#) : LegLength = LINELENGTH(dpP0, Ss) : LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam) : gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                    ' Same crotch arc as the ListonG case, with its end points given in reverse
                    ' order.
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25# : dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddArcBP(BCrotchPt, dpP1, dpP2)
                    ' INSEAM FOR FLARED LEG
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2.0#) : LegLength = LINELENGTH(dpP0, Inseam) : LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    ' The inseam hem point was turned by -dAngle, so it flares outward, away from
                    ' the side seam; both corners together add PantFlare to the hem.
                    AddLineBP(dpP0, Inseam)

                Case modEnumeratedTypes.KneeShapes.Narrow '-------------------------- NARROW_HEM
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape)
                    ' With a side placket the side seam goes through DrawMarkings instead of
                    ' AddLineBP.
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(dpP0, Ss)
                    Else
                        AddLineBP(dpP0, Ss)
                    End If

                    gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                    ' For a narrow hem the inseam knee X is fixed by body width and crotch
                    ' extension, not by the grain and hem width. For example, gdBodyWidth 9 and
                    ' BCrotchExt 2 give X = -10.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1.0#) : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25#
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1.0#) : dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(BCrotchPt, dpP1, dpP2)
                    AddLineBP(Inseam, dpP2)
                Case modEnumeratedTypes.KneeShapes.TULIP
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                    gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : AddLineBP(dpP0, dpP1)
                    ' For Tulip the knee points use the dKneeLine passed in rather than the
                    ' computed knee depth. Ss is flared about that point as in the Flare case.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = dKneeLine : dAngle = INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2.0#) : LegLength = LINELENGTH(dpP0, Ss) : LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = dKneeLine : dpP1.X = Ss.X : dpP1.Y = Ss.Y + 0.25
                    ' Values are compared after rounding to 0.1, so a near-vertical lower leg
                    ' (e.g. -3.54 against -3.46, both -3.5) is drawn as a line. Any larger offset
                    ' gets an arc through a point 0.25 above the hem corner.
                    If (Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1)) Then 'LINE
                        AddLineBP(dpP0, Ss)
                    Else 'ARC
                        AddArcBP(dpP0, dpP1, Ss)
                    End If
                    gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam) : gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop : dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25#
                    AddArcBP(dpP0, dpP1, BCrotchPt)
                    If (udtStyle.PantGusset = True) Then
                        ' With a gusset, a filled circle marks the point gdGussetLength / 2 along
                        ' the crotch arc, and an open circle marks the crotch point.
                        LocatePtArc(BCrotchPt, dpP1, dpP0, gdGussetLength / 2.0#, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(BCrotchPt)
                    End If
                    ' INSEAM FOR PRNicess PANTS
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = dKneeLine : dAngle = INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2.0#) : LegLength = LINELENGTH(dpP0, Inseam) : LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    ' The inseam side mirrors the side-seam logic: the inseam hem point is flared
                    ' the opposite way, then drawn as a line or an arc by the same 0.1 rounding
                    ' test.
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = dKneeLine : dpP1.X = Inseam.X : dpP1.Y = Inseam.Y + 0.25
                    If (Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1)) Then 'LINE
                        AddLineBP(dpP0, Inseam)
                    Else 'ARC
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else ' SHORT PANTS - SHORTS
            ' Shorts ignore PantLegStyle here and get straight side seam and inseam lines, but the
            ' hem Select below still runs for them.
            gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
            gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
            dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0# + udtSetting.HipShape) : AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
            gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
            AddLineBP(Inseam, BCrotchPt)
        End If
        ' DRAW HEMLINE FOR PRINCESS PANTS
        Select Case udtStyle.PantLegStyle
            ' These styles draw the hem in two pieces that meet at DartPt1.X: from Ss on the side
            ' layer, and to Inseam on the inseam layer.
            Case modEnumeratedTypes.KneeShapes.Slim, modEnumeratedTypes.KneeShapes.ListonG, modEnumeratedTypes.KneeShapes.GoreCurved, modEnumeratedTypes.KneeShapes.TULIP
                gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                dpP0.X = DartPt1.X : dpP0.Y = Ss.Y : DrawHemline(Ss, dpP0)
                ' DRAW HEMLINE FOR PRINCESS INSEAM
                gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                dpP0.X = DartPt1.X : dpP0.Y = Inseam.Y : DrawHemline(dpP0, Inseam)
            Case modEnumeratedTypes.KneeShapes.Narrow
                gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                dpP0.X = DartPt1.X : dpP0.Y = Ss.Y
                ' A straight hemline style uses a plain line. Any other style uses DrawHemline
                ' plus, when SeamAll > 0, an allowance outline HemAllowance deep.
                If udtStyle.PantsHemline = modEnumeratedTypes.HemLine.Straight Then
                    AddLineBP(Ss, dpP0)
                Else
                    DrawHemline(Ss, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        ' Draws the allowance box on the side piece: a vertical edge at DartPt1.X
                        ' - SeamAll, then, unless there is a side placket, a vertical edge
                        ' FZInThkness in from Ss.
                        dpP0.X = DartPt1.X - udtSetting.SeamAll : dpP0.Y = Ss.Y : dpP1.X = DartPt1.X - udtSetting.SeamAll : dpP1.Y = Ss.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                        If Not udtStyleText.LStyle = "Side Placket" Then
                            dpP0.X = Ss.X + FZInThkness : dpP0.Y = Ss.Y : dpP1.X = Ss.X + FZInThkness : dpP1.Y = Ss.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                        End If
                        ' The bottom edge of the box sits HemAllowance below Inseam.Y; this
                        ' assumes the side and inseam hem corners share the same Y.
                        dpP0.X = DartPt1.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y - HemAllowance : dpP1.X = Ss.X + FZInThkness : dpP1.Y = Inseam.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                dpP0.X = DartPt1.X : dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = modEnumeratedTypes.HemLine.Straight Then
                    AddLineBP(dpP0, Inseam)
                Else
                    DrawHemline(dpP0, Inseam)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y : dpP1.X = Inseam.X - udtSetting.SeamAll : dpP1.Y = Inseam.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                        ' SIDE SEAM
                        dpP0.X = DartPt1.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : dpP1.X = DartPt1.X + udtSetting.SeamAll : dpP1.Y = Ss.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Inseam.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y - HemAllowance : dpP1.X = DartPt1.X + udtSetting.SeamAll : dpP1.Y = Inseam.Y - HemAllowance : DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                ' Only the Narrow style records the back hem width, as the straight distance
                ' between the two hem corners.
                gdBHemline = LINELENGTH(Ss, Inseam)
            Case modEnumeratedTypes.KneeShapes.Flare
                gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
                ' Flare hems are two arcs meeting at DartPt1.X on the unrotated hem level, each
                ' bowing 1.0 to its side of that point.
                dpP0.X = DartPt1.X : dpP0.Y = MidFlarePt.Y : dpP1.X = DartPt1.X + 1.0# : dpP1.Y = MidFlarePt.Y : AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
                gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
                dpP0.X = DartPt1.X : dpP0.Y = MidFlarePt.Y : dpP1.X = DartPt1.X - 1.0# : dpP1.Y = MidFlarePt.Y : AddArcBP(dpP0, dpP1, Inseam)
        End Select

    End Sub
    '======================================================================================
    Friend Sub DrawPantStraightFrontHemline(ByRef FSideHip As modStructures.Point2d, ByRef FinLength As Double)

        gActiveCAD.SetLayer(-1&, modLayerConstants.FInseam)
        gActiveCAD.SetColor(-1&, modLayerConstants.colLFront)
        Dim dXExtra As Double
        ' Sweep style 3 moves the side hip out by 1.0 and the lower hem corner by only 0.85, which
        ' slants the hem edge inward. FSideHip is ByRef, so the caller sees the shift.
        If (udtStyle.HemlineSweep = 3) Then 'INCLINED IN CONSTANT
            dXExtra = FSideHip.X + 0.85
            FSideHip.X = FSideHip.X + 1.0#
        Else
            dXExtra = FSideHip.X
        End If

        ' Draws the hem from the seam-allowance corner at FinLength down HemWidth to dXExtra, then
        ' level across to X 0. For example, FSideHip.X 10, SeamAll 0.5 and sweep 3 give 10.5 at
        ' the top and 10.35 at the bottom.
        dpP0.X = FSideHip.X - udtSetting.SeamAll : dpP0.Y = FinLength
        dpP1.X = dXExtra - udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth : DrawHemline(dpP0, dpP1)
        dpP0.X = dXExtra - udtSetting.SeamAll : dpP0.Y = FinLength - udtSetting.HemWidth : dpP1.X = 0.0# : dpP1.Y = FinLength - udtSetting.HemWidth : DrawHemline(dpP0, dpP1)

    End Sub
    '======================================================================================
    Friend Sub DrawPantStraightBackHemline(ByRef BSideHip As modStructures.Point2d, ByRef FinLength As Double)
        Dim dXExtra As Double
        ' Mirror of the front routine: the back grows toward negative X, so the shifts are
        ' subtracted and the allowance is added.
        If (udtStyle.HemlineSweep = 3) Then 'INCLINED IN CONSTANT
            dXExtra = BSideHip.X - 0.85
            BSideHip.X = BSideHip.X - 1.0#
        Else
            dXExtra = BSideHip.X
        End If
        dpP0.X = BSideHip.X + udtSetting.SeamAll : dpP0.Y = FinLength
        dpP1.X = dXExtra + udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth : DrawHemline(dpP0, dpP1)
        ' The bottom hem edge runs across to -gdBodyWidth, the back edge of the piece.
        dpP0.X = dXExtra + udtSetting.SeamAll : dpP0.Y = FinLength - udtSetting.HemWidth : dpP1.X = -gdBodyWidth : dpP1.Y = FinLength - udtSetting.HemWidth : DrawHemline(dpP0, dpP1)
    End Sub

    '======================================================================================
    Friend Sub SideButtonClosure(ByRef FSideWaist As modStructures.Point2d, ByRef BHip As Double, ByRef Sideseam As Double, ByRef SkirtHipDepth As Double)
        Dim ZExtraW As Double, ButtonPosition As Double
        ' CALCULATE BUTTON POSITION
        If udtSetting.ButtonWidth < 0.75 Then
            ' Buttons under 0.75 wide get 0.25 of extra space; 0.75 or wider get 0.5.
            ZExtraW = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            ZExtraW = 0.50
        End If
        ' For example, ButtonWidth 1.0 gives 0.5 + 0.5 = 1.0.
        ButtonPosition = (udtSetting.ButtonWidth / 2.0#) + ZExtraW

        ' P0 is placed ButtonPosition along the side arc from FSideWaist, then moved
        ' ButtonPosition again at gdRAngle. The arc's points sit at X -(gdBodyWidth - BHip) around
        ' the side hip level, which is the module-level FSideHip, not a parameter.
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = FSideHip.Y + 0.25 : dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = FSideHip.Y
        LocatePtArc(FSideWaist, dpP1, dpP2, ButtonPosition, P0)
        LinePt(FSideWaist, P0, ButtonPosition, gdRAngle, P0)
        ' An arc marking runs from P0 down to the hip level, shifted in by ButtonPosition.
        dpP1.X = -(gdBodyWidth - BHip - ButtonPosition) : dpP1.Y = FSideHip.Y + 0.25 : dpP2.X = -(gdBodyWidth - BHip - ButtonPosition) : dpP2.Y = FSideHip.Y : DrawArcMarkings(P0, dpP1, dpP2)
        ' BUTTONS
        DrawMarkings(P0, FSideWaist)
        ' ZIPPER
        dpP0.X = -(gdBodyWidth - BHip - ButtonPosition) : dpP0.Y = FSideHip.Y : dpP1.X = -(gdBodyWidth - BHip - ButtonPosition) : dpP1.Y = Sideseam - SkirtHipDepth - 2.0# : DrawMarkings(dpP0, dpP1)

    End Sub
    '=========================================================================================
    Friend Sub DrawPrincessPantsFrontHemline(ByRef DartPt1 As modStructures.Point2d, ByRef Ss As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, ByRef Inseam As modStructures.Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As modStructures.Point2d)

        ' Same hem-allowance rule as the back inseam routine, kept in the module-level
        ' HemAllowance.
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' DRAW HEMLINE FOR PRINCESS PANTS
        ' CENTER FRONT 
        gActiveCAD.SetLayer(-1&, modLayerConstants.FInseam)
        gActiveCAD.SetColor(-1&, modLayerConstants.colLFront)

        If udtSetting.SeamAll > 0 Then
            ' P1 is the bottom of the vertical allowance edge at the centre-front dart side,
            ' HemAllowance below the hem.
            P1.X = DartPt1.X - udtSetting.SeamAll : P1.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X - udtSetting.SeamAll : dpP0.Y = Ss.Y
            DrawHemlineSeam(dpP0, P1)
            dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Ss.Y
            ' P0 is HemAllowance along the line from the inseam hem corner toward a point set by
            ' FCrotchExt, so it follows the inseam slope.
            dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll : dpP1.Y = FCrotchPt.Y - FCrotchExt
            Locate(dpP0, dpP1, HemAllowance, P0)
            ' P2 lies HemAllowance from the hem corner at twice the angle between the seam and the
            ' horizontal hem. The allowance edge therefore takes the reflected seam slope, and
            ' P1–P2 closes the box.
            dpP1.X = dpP0.X - HemAllowance : dpP1.Y = Ss.Y : DartAngle = CalcAngle(dpP0, P0, dpP1) : LinePt(dpP0, P0, HemAllowance, DartAngle * 2.0#, P2) : DrawHemlineSeam(P1, P2)
            dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : DrawHemlineSeam(dpP0, P2)
        End If

        ' SIDE FRONT
        gActiveCAD.SetLayer(-1&, modLayerConstants.FSSeamline)
        gActiveCAD.SetColor(-1&, modLayerConstants.colLSFront)
        If udtSetting.SeamAll > 0 Then
            ' The side seam runs from the hem up to the lowered hip point (1 + HipShape below
            ' FSideHip), offset by the seam allowance. The turned-back corner is built as on the
            ' centre front.
            dpP0.X = Ss.X - udtSetting.SeamAll : dpP0.Y = Ss.Y : dpP1.X = FSideHip.X - udtSetting.SeamAll : dpP1.Y = FSideHip.Y - (1.0# + udtSetting.HipShape) : Locate(dpP0, dpP1, HemAllowance, P0)
            dpP1.X = dpP0.X - HemAllowance : dpP1.Y = Ss.Y : DartAngle = CalcAngle(dpP0, P0, dpP1) : LinePt(dpP0, P0, HemAllowance, DartAngle * 2.0#, P1) : dpP0.X = Ss.X - udtSetting.SeamAll : dpP0.Y = Ss.Y : DrawHemlineSeam(dpP0, P1)
            ' Closes the side-front allowance with a bottom edge to DartPt1.X + SeamAll and a
            ' vertical edge up to the hem.
            P2.X = DartPt1.X + udtSetting.SeamAll : P2.Y = Ss.Y - HemAllowance : DrawHemlineSeam(P1, P2) : dpP0.X = DartPt1.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : DrawHemlineSeam(dpP0, P2)
        End If
    End Sub

    '=========================================================================================
    Friend Sub DrawPrincessPantsBackHemline(ByRef DartPt1 As modStructures.Point2d, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)

        ' Repeats the front rule, because HemAllowance is shared module state and may have been
        ' set by another routine.
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        gActiveCAD.SetLayer(-1&, modLayerConstants.BInseam)
        gActiveCAD.SetColor(-1&, modLayerConstants.colLBack)
        Dim P1 As modStructures.Point2d, P2 As modStructures.Point2d

        ' CENTER BACK
        If udtSetting.SeamAll > 0 Then
            ' Draws the centre-back vertical allowance edge on the dart side. P2 is set 1.0 inside
            ' the inseam corner, and the box is closed with edges to the inseam and along the
            ' bottom.
            P1.X = DartPt1.X + udtSetting.SeamAll : P1.Y = Ss.Y - HemAllowance : dpP0.X = DartPt1.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : DrawHemlineSeam(dpP0, P1)
            P2.X = Inseam.X - 1.0# : P2.Y = P1.Y : dpP0.X = Inseam.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y : DrawHemlineSeam(dpP0, P2) : DrawHemlineSeam(P1, P2)
        End If

        ' SIDE BACK
        gActiveCAD.SetLayer(-1&, modLayerConstants.BSSeamline)
        gActiveCAD.SetColor(-1&, modLayerConstants.colLSBack)
        If udtSetting.SeamAll > 0 Then
            ' Builds the side-back turned corner as on the front, with the seam allowance added
            ' because the back grows toward negative X.
            dpP0.X = Ss.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : dpP1.X = BSideHip.X + udtSetting.SeamAll : dpP1.Y = BSideHip.Y - (1.0# + udtSetting.HipShape) : Locate(dpP0, dpP1, HemAllowance, P0)
            dpP1.X = dpP0.X - HemAllowance : dpP1.Y = Ss.Y : DartAngle = CalcAngle(dpP0, P0, dpP1) : LinePt(dpP0, P0, HemAllowance, DartAngle * 2.0#, P1)

            dpP0.X = Ss.X + udtSetting.SeamAll : dpP0.Y = Ss.Y : DrawHemlineSeam(dpP0, P1)
            ' Finishes the side-back box: a vertical edge at DartPt1.X - SeamAll from the inseam
            ' hem level, and a bottom edge joining it to the turned corner.
            P2.X = DartPt1.X - udtSetting.SeamAll : P2.Y = P1.Y : dpP0.X = DartPt1.X - udtSetting.SeamAll : dpP0.Y = Inseam.Y : DrawHemlineSeam(dpP0, P2) : DrawHemlineSeam(P1, P2)
        End If

    End Sub

End Module
