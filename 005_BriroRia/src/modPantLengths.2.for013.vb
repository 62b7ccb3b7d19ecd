' modPantLengths routines of modPantLengths.2.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modPantLengths

    ''' <summary>
    ''' Draws the front leg's side seam, crotch curve and inseam with AddLineBP and AddArcBP, and
    ''' adds gusset and godet markings. The style settings choose which shapes are drawn. The
    ''' module-level points dpP0, dpP1, dpP2 and P0, and dAngle and LegLength, are scratch values
    ''' that are overwritten at every step, so each step must set them before use. Ss and Inseam are
    ''' ByRef, and leg styles 3 and 5 move them, so the caller sees the flared hem corners
    ''' afterwards.
    ''' </summary>
    Friend Sub DrawPantsFrontSSInseam(ByRef FSideHip As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As modStructures.Point2d, ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
        Dim dButtonWidth As Double, dKneeDepth_Renamed As Double

        Select Case udtStyleText.LStyle
            Case "Side Placket" : dButtonWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll * 2
            Case Else : dButtonWidth = udtSetting.SeamAll
        End Select

        ' The knee line's Y is the side waist Y minus KneeDepth plus SsDrop, and FYokeDepth is
        ' added only when LWaist is 9. For example, waist Y 0, KneeDepth 24 and SsDrop 0.5 give
        ' -23.5.
        If udtStyle.LWaist = 9 Then
            dKneeDepth_Renamed = (FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + udtSetting.FYokeDepth)
        Else
            dKneeDepth_Renamed = (FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop)
        End If

        ' The per-leg-style shapes are drawn only when the finished length is longer than
        ' KneeDepth minus gdCrotchDepth. For example, KneeDepth 24 and crotch depth 10 give 14, so
        ' a finished length of 12 takes the short Else branch.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Select Case udtStyle.PantLegStyle
                Case Is = 2
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam" 'no sideseams
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    ' The side seam starts at the hip X, with Y reduced by 1 plus
                                    ' HipShape. For example, hip Y -8 and HipShape 0.5 give a
                                    ' start Y of -9.5.
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    AddLineBP(dpP0, Ss)
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select

                    If udtStyle.PantsHemline = 3 Then
                        ' Locate is given the hem corner Ss, the seam start dpP0 and GodetHeight,
                        ' and writes dpP1, where the godet's filled marking is placed.
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    ' The crotch arc's middle and end X are offsets from FCrotchExt itself, not
                    ' from FCrotchPt.X, and their Y values drop by half and by all of FCrotchExt.
                    ' For example, FCrotchExt 2 and crotch Y -10 give (1.5, -11) and (1.25, -12).
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        ' LocatePtArc finds P0 from the same three arc points and half the gusset
                        ' length, so the gusset notch sits on the curve just drawn. The crotch
                        ' point itself gets an open circle.
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    ' This rebuilds the arc's end point, so the inseam line continues exactly
                    ' where the crotch arc stops.
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 1

                    If udtStyleText.LStyle = "No Sideseam" Then 'No sideseams
                    Else
                        ' The side seam is drawn in two straight pieces through an outer knee
                        ' point. Its X is hip X plus FGrain minus half of FHem minus KneeCir. For
                        ' example, hip X 0, FGrain 5, FHem 8 and KneeCir 0.5 give 0.5.
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP1.Y = dKneeDepth_Renamed
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        dpP0.Y = dKneeDepth_Renamed
                        AddLineBP(dpP0, Ss)
                    End If

                    ' The Locate call here uses whatever dpP0 holds; when the side seam was drawn,
                    ' that is the knee point just set.
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    ' The inner knee point mirrors the outer one across the grain: 0 + 5 + 4 + 0.5
                    ' = 9.5 with the numbers above. The arc's middle point sits 0.25 higher in Y
                    ' than its end.
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 3

                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    ' For flare, INCHtoRAD turns half of PantFlare into an angle at the knee.
                    ' LinePt then swings Ss about the knee by that angle, keeping the knee-to-hem
                    ' length, and writes the result back into Ss.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    ' The inseam hem is swung by +dAngle, while the side seam used -dAngle, so the
                    ' two hem corners turn in opposite directions.
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)

                Case Is = 4
                    Select Case giGarmentType
                        Case 6
                            Select Case udtStyleText.LStyle
                                Case Is = "No Sideseam" 'no sideseams
                                Case Is = "Wrap Pants"
                                    AddLineBP(FSideHip, Ss)
                                Case Else
                                    dpP0.X = FSideHip.X
                                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                    ' With a Side Placket, DrawMarkings is called instead of a
                                    ' plain seam line. Otherwise this case matches leg style 2.
                                    If udtStyleText.LStyle = "Side Placket" Then
                                        DrawMarkings(dpP0, Ss) 'drawing markings
                                    Else
                                        AddLineBP(dpP0, Ss)
                                    End If
                            End Select
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                DrawMarkings(dpP0, Ss) 'drawing markings
                            Else
                                AddLineBP(dpP0, Ss)
                            End If
                    End Select

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0) 'drawing markings
                        CircleMarking(FCrotchPt) 'drawing markings
                    End If

                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)

                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1) 'drawing markings
                    End If

                Case Is = 5
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    ' This is the same flare rotation as leg style 3, but the line is not drawn
                    ' yet, because the knee-to-hem segment may become a curve below.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    Call LinePt(dpP0, Ss, LegLength, -dAngle, Ss)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    ' The arc runs from the knee through a point 0.25 above the hem corner. If
                    ' knee X and hem X round to the same tenth, for example 0.52 and 0.48 both
                    ' giving 0.5, the three points are nearly in one vertical line, so a straight
                    ' line is drawn instead.
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        AddLineBP(dpP0, Ss)
                    Else
                        AddArcBP(dpP0, dpP1, Ss)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = dKneeDepth_Renamed
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset Then
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeDepth_Renamed
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    Call LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeDepth_Renamed
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    ' The inseam side uses the same rule as the side seam: a straight line when
                    ' the rounded X values match, otherwise an arc through a point 0.25 above the
                    ' inseam hem corner.
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        AddLineBP(dpP0, Inseam)
                    Else
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If

            End Select
        Else
            Select Case giGarmentType
                Case 6
                    Select Case udtStyleText.LStyle
                        Case Is = "No Sideseam" 'no sideseams
                        Case Is = "Wrap Pants"
                            AddLineBP(FSideHip, Ss)
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            AddLineBP(dpP0, Ss)
                    End Select
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
            End Select
            ' For short legs, one arc goes directly from (FCrotchExt, crotch Y) through a point
            ' 0.25 above the inseam hem to Inseam, and no knee points are used.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

            If udtStyle.PantGusset Then
                ' The gusset point is measured along this shorter arc, while the open circle still
                ' marks FCrotchPt.
                LocatePtArc(dpP0, dpP1, Inseam, gdGussetLength / 2, P0)
                FilledCircleMarking(P0) 'drawing markings
                CircleMarking(FCrotchPt) 'drawing markings
            End If
        End If
        ' This runs after both branches, so it uses Ss and Inseam as they stand, including any
        ' flare rotation from leg styles 3 and 5.
        Select Case udtStyle.PantsHemline
            Case 3
                ' The godet is a fan of three center lines. One runs from an apex GodetHeight
                ' above the hem midpoint down to the midpoint. Two more run to the apex from
                ' points SeamAll either side of the midpoint. For example, midpoint (4, -30),
                ' GodetHeight 6 and SeamAll 0.5 give apex (4, -24) and base points (4.5, -30) and
                ' (3.5, -30).
                LocateMid(Ss, Inseam, P0)
                dpP1.X = P0.X
                dpP1.Y = P0.Y + udtSetting.GodetHeight
                DrawPleatCenter(dpP1, P0)
                dpP0.X = P0.X + udtSetting.SeamAll
                dpP0.Y = P0.Y
                DrawPleatCenter(dpP0, dpP1)
                dpP0.X = P0.X - udtSetting.SeamAll
                dpP0.Y = P0.Y
                DrawPleatCenter(dpP0, dpP1)
                ' The filled circle marks the godet apex.
                FilledCircleMarking(dpP1)
        End Select
    End Sub

End Module
