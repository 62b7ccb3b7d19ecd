' Drafts the front leg of a pant pattern below the hip: the side line down to Ss, the crotch curve
' and the line down to Inseam, then the hem and its allowances. The shape depends on
' udtStyle.PantLegStyle, and on whether the finished length reaches below the knee. Ss and Inseam
' are ByRef, so changes the flare steps make to them reach the caller and the hem section below.
' The points dpP0, dpP1, dpP2 and P0, dAngle, LegLength, HemAllowance, MidFlarePt and gdFHemline
' are not local; they are overwritten here, so each point is set again before every use.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraBars
Imports System.Math
Partial Module modPantLengths
    Friend Sub DrawPrincessPantsFrontSSInseam(ByVal DartPt1 As Point2d, ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d, ByVal dKneeLine As Double)

        ' Seam is the side offset for the style 4 hem allowance box. A side placket adds two
        ' button widths plus 0.375, so ButtonWidth 0.5 and SeamAll 0.5 give 1.875.
        Dim Seam As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                Seam = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Seam = udtSetting.SeamAll
        End Select

        ' A positive PantsHemline style uses the general seam allowance as the hem depth; zero or
        ' less uses the separate HemWidth setting.
        If udtStyle.PantsHemline > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' MidFlarePt keeps Ss as it was passed in, before the style 3 and 5 flare steps can move
        ' Ss, so the style 3 hem arcs below meet at the unflared hem height.
        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y
        ' The shaped legs are drawn only when the finished length is more than KneeDepth minus
        ' gdCrotchDepth. For example, with KneeDepth 22 and crotch depth 10 the limit is 12, so a
        ' length of 8 takes the plain straight lines in the Else branch.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' Styles not listed here draw nothing in this branch, and nothing in the hemline
            ' Select below.
            Select Case udtStyle.PantLegStyle
                Case 2
                    ' Layer 109 in colLSFront takes the lines down to Ss; layer 108 in colLFront
                    ' takes the crotch curve and the lines down to Inseam.
                    gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                    dpP0.X = FSideHip.X
                    ' The side line starts 1 + HipShape below the side hip point, in every style.
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                    ' FCrotchExt is used both as an X coordinate and as a depth. For example,
                    ' FCrotchExt 2 and FCrotchPt.Y 10 give arc points (1.5, 9) and (1.25, 8), and
                    ' the inseam line then starts at the arc's end point.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                Case 1
                    gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                    dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    ' The knee points sit on either side of the grain line, at FHem/2 + KneeCir
                    ' from it. For example, FSideHip.X 0, FGrain 5, FHem 8 and KneeCir 0.5 give X
                    ' 0.5 on this side and 9.5 on the inseam side, both at the knee depth raised
                    ' by SsDrop.
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                    dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
                    ' The crotch arc runs through a point 0.25 above the inseam knee point and
                    ' ends on it, so the curve ends nearly vertical into the straight inseam line.
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(dpP0, dpP1, dpP2)

                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, Inseam)
                Case 3
                    gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                    dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' Ss is rotated about the side knee point by the angle from INCHtoRAD for half
                    ' the flare, keeping its distance from the knee. The negative sign turns it
                    ' the opposite way from the inseam end, which uses +dAngle, so the hem opens
                    ' on both sides.
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                    dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(dpP0, dpP1, dpP2)

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    AddLineBP(Inseam, dpP1)    'inseam
                Case 4
                    gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                    dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    ' With a side placket the side edge is drawn by DrawMarkings instead of a
                    ' plain line.
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(dpP0, Ss)
                    Else
                        AddLineBP(dpP0, Ss)

                    End If

                    gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                    dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    AddArcBP(dpP0, dpP1, dpP2)

                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    AddLineBP(dpP0, Inseam)
                Case 5
                    gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                    dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddLineBP(dpP0, dpP1)
                    'Arc at Knee ********
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Ss, dpP0)
                    LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X : dpP1.Y = Ss.Y + 0.25
                    ' When the knee point and the flared Ss round to the same X at one decimal
                    ' place, the three arc points are almost in a vertical line, so a straight
                    ' line is drawn instead.
                    If Round(dpP0.X, 1) = Round(Ss.X, 1) Then
                        AddLineBP(dpP0, Ss)
                    Else
                        AddArcBP(dpP0, dpP1, Ss)
                    End If

                    gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    AddArcBP(FCrotchPt, dpP1, dpP2)

                    'Gusset Marking
                    If udtStyle.PantGusset = True Then
                        ' dpP1 and dpP2 still hold the crotch arc points here. The filled circle
                        ' goes half the gusset length along that arc, and an open circle marks the
                        ' crotch point itself.
                        LocatePtArc(FCrotchPt, dpP1, dpP2, gdGussetLength / 2, P0)
                        FilledCircleMarking(P0)
                        CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP1.Y = dKneeLine
                    dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
                    LegLength = LINELENGTH(Inseam, dpP1)
                    LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X : dpP1.Y = Inseam.Y + 0.25
                    ' The same one-decimal test as on the side edge picks a line or an arc for the
                    ' lower inseam.
                    If Round(dpP0.X, 1) = Round(Inseam.X, 1) Then
                        AddLineBP(dpP0, Inseam)
                    Else
                        AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            ' A short leg gets straight lines only: from the dropped hip point to Ss, and from the
            ' crotch extension to Inseam.
            gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
            dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
            dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
            AddLineBP(dpP0, Inseam)
        End If

        'Hemline ***************************
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                'Harem  '*************
                gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                ' Both hemlines run level from each leg end to DartPt1.X, so the two halves meet
                ' at the dart X.
                dpP0.X = DartPt1.X : dpP0.Y = Ss.Y
                DrawHemline(Ss, dpP0)   'hemlines

                gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                dpP0.X = DartPt1.X : dpP0.Y = Inseam.Y
                DrawHemline(Inseam, dpP0)    'hemlines
            Case 4
                gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)
                dpP0.X = DartPt1.X : dpP0.Y = Ss.Y
                ' Hemline style 2 draws a plain hem edge with no allowance.
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(Ss, dpP0)
                Else
                    DrawHemline(Ss, dpP0)    'hemlines
                    If (udtSetting.SeamAll > 0) Then
                        ' When SeamAll is positive, the side half gets an allowance box
                        ' HemAllowance deep. Its inner edge is SeamAll past DartPt1.X, and its
                        ' outer edge is Seam in from Ss, drawn only without a side placket.
                        dpP0.X = DartPt1.X + udtSetting.SeamAll : dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X + udtSetting.SeamAll : dpP1.Y = Ss.Y - HemAllowance
                        DrawHemline(dpP0, dpP1)  'seam allowance

                        If udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X - Seam : dpP0.Y = Ss.Y
                            dpP1.X = Ss.X - Seam : dpP1.Y = Ss.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)  'seam allowance
                        End If

                        dpP0.X = DartPt1.X + udtSetting.SeamAll : dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Ss.X - Seam : dpP1.Y = Ss.Y - HemAllowance
                        DrawHemline(dpP0, dpP1)  'seam allowance

                    End If
                End If

                gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                dpP0.X = DartPt1.X : dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = 2 Then
                    AddLineBP(dpP0, Inseam)
                Else
                    DrawHemline(dpP0, Inseam)    'hemlines

                    If (udtSetting.SeamAll > 0) Then
                        ' The inseam half mirrors this: SeamAll past Inseam.X on one end and
                        ' SeamAll before DartPt1.X on the other, drawn with DrawHemlineSeam.
                        dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X + udtSetting.SeamAll : dpP1.Y = Inseam.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)  'seam allowance

                        dpP0.X = DartPt1.X - udtSetting.SeamAll : dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X - udtSetting.SeamAll : dpP1.Y = Ss.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)  'seam allowance

                        dpP0.X = Inseam.X + udtSetting.SeamAll : dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = DartPt1.X - udtSetting.SeamAll : dpP1.Y = Inseam.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)  'seam allowance
                    End If
                End If
                ' gdFHemline is set only for style 4, as the straight distance from Ss to Inseam.
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3
                'Hem  '*************
                gActiveCAD.SetLayer(ACTIVE, 109) : gActiveCAD.SetColor(ACTIVE, colLSFront)

                ' The style 3 hem is two arcs that meet at DartPt1.X at the unflared hem height.
                ' Their middle points lie 1 unit to each side of that meeting point.
                dpP0.X = DartPt1.X : dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X - 1 : dpP1.Y = MidFlarePt.Y
                AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(ACTIVE, 108) : gActiveCAD.SetColor(ACTIVE, colLFront)
                dpP0.X = DartPt1.X : dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X + 1 : dpP1.Y = MidFlarePt.Y
                AddArcBP(dpP0, dpP1, Inseam)
        End Select
    End Sub

End Module
