' Draws the lower-leg outlines of pants pattern pieces: the front side seam and inseam for a
' pleated front, stirrup extensions below the hem for front and back, and three variants of folded
' cuff layers below the hem. Each routine builds points in shared variables declared outside these
' routines (dpP0, dpP1, dpP2, P0, P1, P2, MidHem, MidKnee). It emits geometry through AddLineBP,
' AddArcBP and DrawHemline, so those variables are overwritten on every call. Y decreases downward
' (the knee sits at FSideWaist.Y minus KneeDepth), so subtracting from Y moves a point further
' below the hem.
Option Strict Off
Option Explicit On

Partial Module modPantLengths

    '**************************************************************************************
    'GARMENT: Pants
    'MODULE: pants design - Lengths
    'Updated: 26-June-2017
    '**************************************************************************************



    Friend Sub DrawPleatedPantsFrontSSInseam(ByRef FSideHip As Point2d, ByRef FSideHipNew As Point2d, ByRef FSideWaist As Point2d, ByRef FCrotchExt As Double, ByRef FCrotchPt As Point2d, ByRef FGrain As Double, ByRef FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        ' The leg-style branches run only when the finished length exceeds KneeDepth minus
        ' gdCrotchDepth; otherwise the Else branch draws one straight side seam and one curved
        ' inseam. A PantLegStyle outside 1 to 5 draws no seams here, but the godet block at the
        ' end still runs.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                ' Straight seams run directly from the hip point to the hem, and the inseam starts
                ' with a short arc off the crotch point; Case 4 repeats this construction exactly.
                Case 2
                    'center line
                    dpP0.X = FSideHipNew.X
                    ' The side seam starts 1 plus HipShape below FSideHipNew.
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    ' For hemline style 3, a filled circle marks the point Locate finds
                    ' GodetHeight from the hem along the seam, showing where the godet insert
                    ' ends.
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    'crotch point
                    dpP1.X = FCrotchExt - 0.5
                    ' The arc ends at dpP2, and dpP0 is then rebuilt with the same coordinates so
                    ' the straight inseam continues from exactly where the arc stops.
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                ' Both seams bend at knee points placed half the hem plus KneeCir either side of
                ' the grain line FSideHip.X + FGrain. For example, FSideHip.X 0, FGrain 5, FHem 8
                ' and KneeCir 0.5 give a side knee X of 0.5 and an inseam knee X of 9.5.
                ' FSideWaist.Y 0, KneeDepth 22 and SsDrop 0.5 give Y = -21.5.
                Case 1
                    'center line
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Ss)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    'crotch point
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    ' The crotch curve arcs through a point 0.25 above the inseam knee point and
                    ' ends on that knee point.
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Inseam)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If
                ' In the flared style both hem points are swung outward about the knee, and no
                ' godet circles are placed on the seams.
                Case 3
                    'center line
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' INCHtoRAD turns half of PantFlare into an angle over the knee-to-hem
                    ' segment. LinePt keeps the segment length but rotates it, writing the result
                    ' back into Ss. Because Ss is ByRef, the caller and the godet block below both
                    ' see the flared point.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    'crotch point
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' The inseam rotates by +dAngle while the side seam used -dAngle, so the two
                    ' hem points move in mirrored directions.
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)

                ' Identical to Case 2.
                Case 4
                    'center line
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Ss, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                    'crotch point
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                    If udtStyle.PantsHemline = 3 Then
                        Locate(Inseam, dpP0, udtSetting.GodetHeight, dpP1)
                        FilledCircleMarking(dpP1)
                    End If

                ' The lower leg is drawn as arcs from each knee point to the hem, each passing
                ' 0.25 above its hem point. This gives a curved rather than straight lower seam,
                ' with no godet circles.
                Case 5
                    'center line
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    AddArcBP(dpP0, dpP1, Ss)

                    'crotch point
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' For a hem at or above the knee, the side seam runs straight to the hem.
            dpP0.X = FSideHipNew.X
            dpP0.Y = FSideHipNew.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)
            ' The inseam arcs from FCrotchExt at crotch height down to Inseam, passing 0.25 above
            ' the hem point.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            AddArcBP(dpP0, dpP1, Inseam)

        End If

        ' Hemline style 3 adds a triangular godet centred on the hem. For example, a hem midpoint
        ' of (10, -40), a GodetHeight of 6 and a SeamAll of 0.5 give an apex at (10, -34) and base
        ' corners at X 9.5 and 10.5.
        If udtStyle.PantsHemline = 3 Then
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

            FilledCircleMarking(dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Points arrive ByVal, so the caller's hem and knee points stay unchanged.
    ''' </summary>
    Friend Sub StirrupsFront(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal FKneeInseam As Point2d, ByVal FKneeSs As Point2d)
        Dim Pnt1 As Point2d
        Dim Pnt2 As Point2d
        Dim Pnt3 As Point2d
        Dim Pnt4 As Point2d
        Dim Pnt5 As Point2d

        LocateMid(Inseam, Ss, MidHem)
        LocateMid(FKneeInseam, FKneeSs, MidKnee)
        ' Pnt5 sits 0.625 from the hem midpoint toward the knee midpoint, so the stirrup arc rises
        ' into the leg at its centre.
        Locate(MidHem, MidKnee, 0.625, Pnt5)
        ' A negative distance places Pnt1 on the far side of the inseam hem point from the knee,
        ' extending the seam 2 below the hem.
        Locate(Inseam, FKneeInseam, -2, Pnt1)
        Locate(Pnt1, Inseam, 1, Pnt2)
        ' Pnt2 is both input and output: it is first set 1 along the extension, then turned a
        ' right angle about Pnt1 to make a short tab square to the seam.
        LinePt(Pnt1, Pnt2, 1, gdRAngle, Pnt2)

        AddLineBP(Inseam, Pnt1)
        AddLineBP(Pnt1, Pnt2)

        Locate(Ss, FKneeSs, -2, Pnt3)
        Locate(Pnt3, Ss, 1, Pnt4)
        ' The side-seam tab turns the opposite way (-gdRAngle), so both tabs point toward the leg
        ' centre before the arc joins them.
        LinePt(Pnt3, Pnt4, 1, -gdRAngle, Pnt4)
        AddLineBP(Ss, Pnt3)
        AddLineBP(Pnt3, Pnt4)

        ' The arc joins the two tab ends through Pnt5, closing the stirrup loop.
        AddArcBP(Pnt2, Pnt5, Pnt4)

    End Sub
    ''' <summary>
    ''' Mirrors StirrupsFront with the right-angle signs swapped, because the back piece lies the
    ''' other way round.
    ''' </summary>
    Friend Sub StirrupsBack(ByVal Ss As Point2d, ByVal Inseam As Point2d, ByVal BKneeInseam As Point2d, ByVal BKneeSs As Point2d)
        Dim Pnt1 As Point2d
        Dim Pnt2 As Point2d
        Dim Pnt3 As Point2d
        Dim Pnt4 As Point2d
        Dim Pnt5 As Point2d

        LocateMid(Inseam, Ss, MidHem)
        LocateMid(BKneeInseam, BKneeSs, MidKnee)
        Locate(MidHem, MidKnee, 0.625, Pnt5)

        Locate(Inseam, BKneeInseam, -2, Pnt1)
        Locate(Pnt1, Inseam, 1, Pnt2)
        LinePt(Pnt1, Pnt2, 1, -gdRAngle, Pnt2)
        AddLineBP(Inseam, Pnt1)
        AddLineBP(Pnt1, Pnt2)

        Locate(Ss, BKneeSs, -2, Pnt3)
        Locate(Pnt3, Ss, 1, Pnt4)
        LinePt(Pnt3, Pnt4, 1, gdRAngle, Pnt4)
        AddLineBP(Ss, Pnt3)
        AddLineBP(Pnt3, Pnt4)

        AddArcBP(Pnt2, Pnt5, Pnt4)

    End Sub
    ''' <summary>
    ''' Draws three cuff layers below the hem in a zigzag. Each leg seam runs from the hem to a fold
    ''' line one CuffWidth down, steps back to the hem X at a second CuffWidth, then returns out to
    ''' the fold X at a third.
    ''' </summary>
    Friend Sub RolledCuff(ByRef LeftTop As Point2d, ByRef LeftBot As Point2d, ByRef RightTop As Point2d, ByRef RightBot As Point2d)
        Try
            Dim CuffWidth As Double
            ' Garment type 6 takes the pant cuff width; any other type takes the sleeve cuff
            ' width.
            If (giGarmentType = 6) Then ' pants
                CuffWidth = udtSetting.PantCuffWidth
            Else 'shirt cuff
                CuffWidth = udtSetting.SleeveCuffWidth
            End If

            'left cuff
            Locate(LeftBot, LeftTop, CuffWidth, P0)
            dpP1.X = dpP0.X - CuffWidth
            dpP1.Y = LeftBot.Y
            ' LinePt rotates by twice the angle measured at LeftBot, so the first cuff layer
            ' leaves the hem at a mirrored slant rather than continuing the seam's taper.
            DartAngle = CalcAngle(LeftBot, P0, dpP1)
            LinePt(LeftBot, P0, CuffWidth, DartAngle * 2, P1)

            AddLineBP(LeftBot, P1)

            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            AddLineBP(dpP0, P1)

            ' Convertible cuffs have only two layers, so the third layer on the left is skipped.
            If Not udtStyleText.LStyle = "Convertible" Then
                dpP0.X = LeftBot.X
                dpP0.Y = P1.Y - CuffWidth
                dpP1.X = P1.X
                dpP1.Y = P1.Y - (CuffWidth * 2)
                AddLineBP(dpP0, dpP1)
            End If

            'right cuff
            Locate(RightBot, RightTop, CuffWidth, P0)
            dpP1.X = dpP0.X - CuffWidth
            dpP1.Y = RightBot.Y
            DartAngle = CalcAngle(RightBot, P0, dpP1)
            LinePt(RightBot, P0, CuffWidth, DartAngle * 2, P2)
            ' P2.Y is forced to P1.Y so the two fold points are level and the fold hemline between
            ' them runs horizontal.
            P2.Y = P1.Y
            AddLineBP(RightBot, P2)
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            AddLineBP(dpP0, P2)

            DrawHemline(P1, P2)
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = RightBot.X
            dpP1.Y = P2.Y - CuffWidth
            ' For Convertible cuffs, the bottom of the second layer is the cut edge and is drawn
            ' solid; otherwise it is a fold and uses DrawHemline.
            If udtStyleText.LStyle = "Convertible" Then
                AddLineBP(dpP0, dpP1)
            Else
                DrawHemline(dpP0, dpP1)
            End If

            If Not udtStyleText.LStyle = "Convertible" Then
                dpP0.X = RightBot.X
                dpP0.Y = P2.Y - CuffWidth
                dpP1.X = P2.X
                dpP1.Y = P2.Y - (CuffWidth * 2)
                AddLineBP(dpP0, dpP1)

                ' The final solid line closes the bottom of the third layer at twice CuffWidth
                ' below the fold.
                dpP0.X = P1.X
                dpP0.Y = P1.Y - (CuffWidth * 2)
                dpP1.X = P2.X
                dpP1.Y = P2.Y - (CuffWidth * 2)
                AddLineBP(dpP0, dpP1)
            End If
        Catch ex As System.Exception
            ' Exceptions are reported without a dialog and not rethrown, so any lines already
            ' added stay in the drawing.
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same slanted left-side layers as RolledCuff, including the third layer. The right
    ''' side gets only two layers, no Y alignment between P1 and P2, and no cross lines or hemlines.
    ''' </summary>
    Friend Sub ZipperOverlap(ByRef LeftTop As Point2d, ByRef LeftBot As Point2d, ByRef RightTop As Point2d, ByRef RightBot As Point2d)
        Try
            Dim CuffWidth As Double
            If (giGarmentType = 6) Then ' pants
                CuffWidth = udtSetting.PantCuffWidth
            Else 'shirt cuff
                CuffWidth = udtSetting.SleeveCuffWidth
            End If

            'left cuff
            Locate(LeftBot, LeftTop, CuffWidth, P0)
            dpP1.X = dpP0.X - CuffWidth
            dpP1.Y = LeftBot.Y
            DartAngle = CalcAngle(LeftBot, P0, dpP1)
            LinePt(LeftBot, P0, CuffWidth, DartAngle * 2, P1)

            AddLineBP(LeftBot, P1)

            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            AddLineBP(dpP0, P1)

            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = P1.X
            dpP1.Y = P1.Y - (CuffWidth * 2)
            AddLineBP(dpP0, dpP1)

            'right cuff
            Locate(RightBot, RightTop, CuffWidth, P0)
            dpP1.X = dpP0.X - CuffWidth
            dpP1.Y = RightBot.Y
            DartAngle = CalcAngle(RightBot, P0, dpP1)
            LinePt(RightBot, P0, CuffWidth, DartAngle * 2, P2)

            AddLineBP(RightBot, P2)
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            AddLineBP(dpP0, P2)
        Catch ex As System.Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' A straight-leg version of the rolled cuff: a fixed 0.125 outward step replaces the mirrored
    ''' slant, so no angle is computed and RightTop is not needed.
    ''' </summary>
    Friend Sub StraightLegRolledCuff(ByRef LeftTop As Point2d, ByRef LeftBot As Point2d, ByRef RightBot As Point2d)
        Try
            Dim CuffWidth As Double
            If (giGarmentType = 6) Then ' pants
                CuffWidth = udtSetting.PantCuffWidth
            Else 'shirt cuff
                CuffWidth = udtSetting.SleeveCuffWidth
            End If

            'left cuff
            Locate(LeftBot, LeftTop, CuffWidth, P0)
            ' For example, CuffWidth 1.5 and LeftBot (2, -40) give a fold at (1.875, -41.5), the
            ' second layer back at (2, -43) and the third at (1.875, -44.5).
            P1.X = LeftBot.X - 0.125
            P1.Y = LeftBot.Y - CuffWidth
            AddLineBP(LeftBot, P1)
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            AddLineBP(dpP0, P1)
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = P1.X
            dpP1.Y = P1.Y - (CuffWidth * 2)
            AddLineBP(dpP0, dpP1)

            'right cuff
            P2.X = RightBot.X + 0.125
            P2.Y = RightBot.Y - CuffWidth
            AddLineBP(RightBot, P2)
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            AddLineBP(dpP0, P2)

            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            dpP1.X = P2.X
            dpP1.Y = P2.Y - (CuffWidth * 2)
            AddLineBP(dpP0, dpP1)

            ' Both inner boundaries are folds drawn as hemlines, and only the bottom edge at twice
            ' CuffWidth is drawn solid.
            DrawHemline(P1, P2)
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = RightBot.X
            dpP1.Y = P2.Y - CuffWidth
            DrawHemline(dpP0, dpP1)

            dpP0.X = P1.X
            dpP0.Y = P1.Y - (CuffWidth * 2)
            dpP1.X = P2.X
            dpP1.Y = P2.Y - (CuffWidth * 2)
            AddLineBP(dpP0, dpP1)

        Catch ex As System.Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


End Module
