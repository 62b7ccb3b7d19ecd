' Draws flat pattern pieces for hem finishes and inserts: ribbing strips, a pant hem band, a
' center back gusset, a folded hem band and a godet or gore. Each routine follows the same order:
' pick a layer and colour, build outlines from lines and arcs, place a label, add seam allowance
' when udtSetting.SeamAll is positive, and finally call SeparatePieces to move the piece away from
' the rest. Each routine leaves its outline on layer 142, apart from the gusset, which uses layer
' 118. The module-level points dpP0 to dpP2 are shared scratch values that each routine
' overwrites.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.Utils
Imports DevExpress.Office.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Text
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.PivotGrid.OLAP.Mdx
Imports FocusedTextBox
Imports FocusedTextBox.FocusedTextBox
Imports System.Reflection
Module modHemlineTreatments
    ''' <summary>
    ''' Filled by GetExtensions in HemBand, where FExtension lengthens both ends of the band.
    ''' </summary>
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Scratch points reused by several routines, so a value left by one call must not be relied on
    ''' in the next.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim bReturnVal As Boolean
    Friend Sub RibbingHem()
        Dim dShift As Double
        'TESTING ROUTINE
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        ' This writes the default back into the shared settings, so any code that later reads
        ' RuffleWidth also sees 2.
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        ' Ribbing length is 90% of the front plus back hemline; for example, 10 + 12 = 22 gives
        ' 19.8.
        gdRuffleLength = (gdFHemline + gdBHemline) * 1 * 0.9 'Added 06/13/25 Distributed Edits
        Dim dRuffle As Double = gdRuffleLength
        Dim dW As Double = udtSetting.RuffleWidth
        dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
        ' The center back line runs past both long edges by the seam allowance, so it reaches
        ' across the seam strip that AddSeams adds. It also serves as the left edge, which is why
        ' only three AddLineBP calls follow.
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth + udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRuffle : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = dRuffle : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRuffle : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dRuffle : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Front and Back Ribbing"
        DrawText(dpP0, 142)
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
        ' Garment types 5 and 6 get a small fixed offset. Any other type is moved left of the body
        ' width and below the finished length plus three ribbing widths.
        Select Case giGarmentType
            Case 5, 6
                dpP0.X = 6 : dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                dpP0.X = -(gdBodyWidth + 4)
                dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 3)
                SeparatePieces(142, dpP0)
        End Select

    End Sub
    Friend Sub PantRibbingHem()
        Dim dShift As Double
        'TESTING ROUTINE
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 2
        ' Pant ribbing uses 80% of the hemline; for example, 22 gives 17.6. Unlike RibbingHem, it
        ' has no center back line, so all four edges are drawn as ordinary lines.
        gdRuffleLength = (gdFHemline + gdBHemline) * 0.8 'Added 06/13/25 Distributed Edits
        Dim dRuffle As Double = gdRuffleLength
        Dim dW As Double = udtSetting.RuffleWidth
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRuffle : dpP1.Y = udtSetting.RuffleWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = dRuffle : dpP0.Y = udtSetting.RuffleWidth
        dpP1.X = dRuffle : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dRuffle : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 1 : dpP0.Y = 1
        gsPieceName = "Ribbing"
        DrawText(dpP0, 142)
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
        Select Case giGarmentType
            Case 5, 6
                dpP0.X = 6 : dpP0.Y = -5
                SeparatePieces(142, dpP0)
            Case Else
                dpP0.X = -(gdBodyWidth + 4)
                dpP0.Y = -(udtSetting.FinLength + udtSetting.RuffleWidth * 3)
                SeparatePieces(142, dpP0)
        End Select

    End Sub

    Friend Sub DrawPantHemBand()
        Dim dHalf, dHemCir, dBandWidth, dBand As Double
        Dim PT1, PT2 As Point2d
        If udtSetting.ButtonWidth < 3 / 4 Then dHalf = 1 / 4
        If udtSetting.ButtonWidth >= 3 / 4 Then dHalf = 1 / 2
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        ' The band is cut at twice the ruffle width and folded, so the fold marking sits at half
        ' this height.
        dBandWidth = udtSetting.RuffleWidth * 2  'Added 06/13/25 Distributed Edits
        Select Case udtStyleText.LStyle
            Case "Sweat Pants"
                ' Sweat pants take their hem from the eased hip; for example, (40 + 2) / 3 = 14.
                ' Every other style uses the stored pant hem circumference.
                dHemCir = (udtMeas.HipCir + udtSetting.HipEase) / 3
            Case Else
                dHemCir = udtSetting.PantHemCir
        End Select
        dBand = udtSetting.ButtonWidth / 2 + dHalf
        PT1.X = 0 : PT1.Y = dBandWidth / 2
        PT2.X = dHemCir : PT2.Y = dBandWidth / 2
        DrawMarkings(PT1, PT2)
        PT1.X = dHemCir : PT1.Y = 0
        PT2.X = dHemCir : PT2.Y = dBandWidth
        AddLineBP(PT1, PT2)
        PT1.X = 0 : PT1.Y = 0
        PT2.X = dHemCir : PT2.Y = 0
        AddLineBP(PT1, PT2)
        PT1.X = dHemCir : PT1.Y = dBandWidth
        PT2.X = 0 : PT2.Y = dBandWidth
        AddLineBP(PT1, PT2)
        PT1.X = 0 : PT1.Y = dBandWidth
        PT2.X = 0 : PT2.Y = 0
        AddLineBP(PT1, PT2)
        PT1.X = 2 : PT1.Y = dBandWidth - 1
        gsPieceName = "Band"
        DrawText(PT1, 142)
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
        PT1.X = 6 : PT1.Y = 0
        SeparatePieces(142, PT1)

    End Sub
    Friend Sub CenterBackGusset()
        Dim dCir, dWidth As Double
        dWidth = 6
        ' The gusset is a triangle with its apex at the origin and a 6-unit-wide top edge placed
        ' at half the Cb measurement.
        dCir = udtMeas.Cb / 2
        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -(dWidth / 2) : dpP1.Y = dCir
        dpP2.X = dWidth / 2 : dpP2.Y = dCir
        ' Locate is given the apex, each top corner and dCir, and writes its result back into that
        ' corner before the edges are drawn.
        Locate(dpP0, dpP1, dCir, dpP1)
        Locate(dpP0, dpP2, dCir, dpP2)
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)
        CircleMarking(dpP0)
        dpP0.X = -1 : dpP0.Y = dCir - 2
        gsPieceName = "Center Back Gusset"
        DrawText(dpP0, 118)
        If udtSetting.SeamAll > 0 Then
            ' The gusset passes True to AddSeams, whereas the ribbing and band pieces pass False.
            AddSeams(118, colCollarPlacket, True)
        End If
        dpP0.X = 10 : dpP0.Y = 0
        SeparatePieces(118, dpP0)
    End Sub
    Friend Sub HemBand()
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)
        GetExtensions(FExtension, BExtension)
        ' Closure types 1 and 2 get center front lines at both ends of the band, with text placed
        ' just inside each end.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            dpP0.X = 0 : dpP0.Y = udtSetting.RuffleWidth * 2
            dpP1.X = 0 : dpP1.Y = 0
            DrawCF(dpP0, dpP1)
            dpP0.X = -0.125 : dpP0.Y = 0.125
            DrawCFText(dpP0)
            ' The band length is twice the front plus back hemline; for example, front 10 and back
            ' 12 give 44, spanning x = 0 to x = -44.
            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = 0
            dpP1.X = -((gdFHemline + gdBHemline) * 2) : dpP1.Y = udtSetting.RuffleWidth * 2
            DrawCF(dpP0, dpP1)
            dpP0.X = -((gdFHemline + gdBHemline) * 2) : dpP0.Y = 0.125
            DrawCFText(dpP0)
        End If


        ' The outline runs from +FExtension to -(length + FExtension), so the extension is added
        ' at both ends beyond the center front lines.
        dpP0.X = FExtension : dpP0.Y = 0
        dpP1.X = -((gdFHemline + gdBHemline) * 2 + FExtension) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -((gdFHemline + gdBHemline) * 2 + FExtension) : dpP0.Y = 0
        dpP1.X = -((gdFHemline + gdBHemline) * 2 + FExtension) : dpP1.Y = udtSetting.RuffleWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -((gdFHemline + gdBHemline) * 2 + FExtension) : dpP0.Y = udtSetting.RuffleWidth * 2
        dpP1.X = 0 + FExtension : dpP1.Y = udtSetting.RuffleWidth * 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension : dpP0.Y = udtSetting.RuffleWidth * 2
        dpP1.X = FExtension : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Short notches sit one front hemline in from each end (-10 and -34 in the 44 example). A
        ' full-height notch marks the midpoint at -22.
        dpP0.X = -gdFHemline : dpP0.Y = 0
        dpP1.X = -gdFHemline : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -((gdFHemline + gdBHemline) * 2 - gdFHemline) : dpP0.Y = 0
        dpP1.X = -((gdFHemline + gdBHemline) * 2 - gdFHemline) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(gdFHemline + gdBHemline) : dpP0.Y = 0
        dpP1.X = -(gdFHemline + gdBHemline) : dpP1.Y = udtSetting.RuffleWidth * 2
        DrawNotch(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, False)
        End If
        dpP0.X = -4 : dpP0.Y = udtSetting.RuffleWidth
        gsPieceName = "Band"
        DrawText(dpP0, 142)
        dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength * 3)
        SeparatePieces(142, dpP0)
    End Sub
    Friend Sub TriangleGodet()
        Dim ang1 As Double
        Dim PT, P1, P2 As Point2d
        gActiveCAD.SetLayer(-1, 142)
        gActiveCAD.SetColor(-1, colRuffle)

        dpP0.X = 0 : dpP0.Y = udtSetting.GodetHeight
        dpP1.X = 0 : dpP1.Y = 0

        ' The angle comes from INCHtoRAD for half the godet width. LinePt then uses it with
        ' opposite signs to mirror the two sides about the vertical center line.
        ang1 = INCHtoRAD(dpP0, dpP1, udtSetting.GodetWidth / 2)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, ang1, P1)
        LinePt(dpP0, dpP1, udtSetting.GodetHeight, -ang1, P2)

        AddLineBP(dpP0, P1)
        ' Last fetches the handle of the line just drawn, so only this first side is flagged with
        ' SetDoNotCopyXData, and only when the fetch succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then Call SetDoNotCopyXData(glEHandle0)

        AddLineBP(dpP0, P2)
        ' The hem is an arc from one side end through the origin to the other, which gives the
        ' godet a curved bottom rather than a straight one.
        AddArcBP(P1, dpP1, P2)
        If udtSetting.SeamAll > 0 Then
            AddSeams(142, colRuffle, True)
        End If
        Select Case giGarmentType
            Case 15
                gsPieceName = "Gore"
            Case Else
                gsPieceName = "Godet"
        End Select

        dpP0.X = 0 : dpP0.Y = 2 'Added 06/13/25 Distributed Edits
        DrawText(dpP0, 142)
        ' Garment type 15 drops the gore below by the finished length. Asymmetrical styles shift
        ' it further right (18 instead of 10).
        Select Case giGarmentType
            Case 15
                dpP0.X = 10 : dpP0.Y = -udtSetting.FinLength
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Asymmetrical"
                        dpP0.X = 18 : dpP0.Y = 0
                    Case Else
                        dpP0.X = 10 : dpP0.Y = 0
                End Select
        End Select
        SeparatePieces(142, dpP0)
    End Sub
End Module
