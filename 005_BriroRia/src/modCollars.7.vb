' Drafts collar, binding and band pattern pieces in the active CAD drawing from neck, arm-top and
' setting values held in module-wide variables. Each routine first picks a layer and colour, then
' builds the outline with AddLineBP and AddArcBP by refilling the shared points dpP0, dpP1, dpP2,
' P0, P1 and P2, so a point only holds its meaning until the next assignment. Notches, grainlines
' and the label follow, and gsPieceName must be assigned before each DrawText or DrawTextToAngle
' call. AddSeams runs only when udtSetting.SeamAll is positive. The binding and band routines then
' pass their whole layer to RotatePieces or SeparatePieces.
Imports CADIO

Partial Module modCollars

    '********************************************************************************************************************************
    'Flat Ribbing Collar                                                                             *
    '********************************************************************************************************************************
    Friend Sub RibbingCollar()
        'INPUT: gdFNeckLength, gdBNeckLength, udtSetting.CollarWidth
        'OUTPUT: One piece outline
        Dim Length As Double

        ' Layer and colour are set before any entity is added, so every edge, marking and label
        ' below lands on layer 116. AddSeams and DrawText are later given that same layer number.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The strip spans both back and both front neck lengths less one unit. For example,
        ' gdBNeckLength 3 and gdFNeckLength 4 give 6 + 8 - 1 = 13.
        Length = gdBNeckLength * 2 + gdFNeckLength * 2 - 1

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)
        ' Only this left end edge is fetched through gActiveCAD.Last and handed to
        ' SetDoNotCopyXData. The call relies on that line being the most recent entity, so nothing
        ' may be drawn between AddLineBP and here.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' The strip is drafted at twice CollarWidth, so this marking runs along its middle at y =
        ' CollarWidth.
        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)

        ' The diamonds mark the centre of the strip on both long edges. With the 13-unit example
        ' they sit at x = 6.5.
        dpP0.X = Length / 2
        dpP0.Y = 0
        dpP1.X = Length / 2
        dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        ' These notches and the pair below lie exactly gdFNeckLength either side of the centre.
        ' With the example, 2.5 and 2.5 + 8 = 10.5 are each 4 from 6.5, leaving gdBNeckLength -
        ' 0.5 at each end.
        dpP0.X = gdBNeckLength - 0.5
        dpP0.Y = 0
        dpP1.X = gdBNeckLength - 0.5
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength - 0.5 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength - 0.5 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        ' The bias grainline is placed at the first back-neck length and inset 0.5 from both long
        ' edges.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Seam allowance is added only for a positive SeamAll, so a zero or negative setting
        ' leaves the bare outline.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, False)
        End If
    End Sub

    Friend Sub InsetCowlCollar()
        'INPUT: udtMeas.Cf, udtSetting.FNeckDepth
        'OUTPUT: One piece outline
        Dim Length As Double
        Dim Extension As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Length is the V tip below the fold, and Extension is twice the horizontal distance of
        ' the front neck point. For example, Cf 14, FNeckDepth 3 and gdpFNeckPt.X -3.5 give a tip
        ' at y = 11 and fold ends at x = ±7.
        Length = udtMeas.Cf - udtSetting.FNeckDepth
        Extension = Math.Abs(gdpFNeckPt.X * 2)

        ' The fold runs horizontally at y = Cf, and the piece is mirrored across it.
        dpP0.X = Extension
        dpP0.Y = udtMeas.Cf
        dpP1.X = -Extension
        dpP1.Y = udtMeas.Cf
        DrawCF(dpP0, dpP1)

        ' Here the fold line, just drawn by DrawCF, is the entity tagged through
        ' SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        ' These two edges form the lower V, from the fold ends down to (0, Cf - FNeckDepth).
        dpP0.X = Extension
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = Length
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = Length
        dpP1.X = -Extension
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)

        ' The upper V mirrors the lower one, rising FNeckDepth above the fold to (0, Cf +
        ' FNeckDepth). The result is a diamond 2·FNeckDepth tall.
        dpP0.X = Extension
        dpP0.Y = udtMeas.Cf
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + udtSetting.FNeckDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + udtSetting.FNeckDepth
        dpP1.X = -Extension
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1
        dpP0.Y = udtMeas.Cf - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' gsPieceName is overwritten after the collar label is drawn, so the shared variable is
        ' left holding "Foldline" when this routine returns.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 0.25
        gsPieceName = "Foldline"
        DrawTextToAngle(dpP0, 0)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, False)
        End If
    End Sub
    Friend Sub CrossOverCollar()
        'INPUT: gdBNeckLength, gdFNeckLength, udtSetting.CollarWidth
        'OUTPUT: One piece outline
        Dim Length As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' This collar covers one back plus one front neck length, drafted from the centre-back
        ' edge at x = 0.
        Length = gdBNeckLength + gdFNeckLength
        DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The front end slopes 0.5 inward from bottom to top, so the top edge is 0.5 shorter than
        ' the neck edge.
        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length - 0.5
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)

        dpP1.X = Length - 0.5
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        ' The notch sits 0.5 past the back-neck length on the neck edge.
        dpP0.X = gdBNeckLength + 0.5
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        dpP0.X = 2
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        ' giBodySideXData is set to 209 only when BClosure is 0, and only before DrawText. This
        ' routine never resets it for other closures.
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, True)
        End If
    End Sub

    '********************************************************************************************************************************
    'Scrunch Collar (Drawn 15" (35cm))  *
    '********************************************************************************************************************************
    Friend Sub ScrunchCollar()
        'INPUT: gdBNeckLength, gdFNeckLength, udtSetting.CollarWidth, udtSetting.CollarPoint, udtSetting.CollarSpread
        'OUTPUT: One piece outline
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The neck edge starts as a straight line, with the shoulder point at gdBNeckLength and
        ' the centre-front point one front-neck length further on.
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        DrawCollarCB(udtSetting.CollarWidth)
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        ' CfNeckPt is then replaced by a point gdFNeckLength - 0.125 from the shoulder point,
        ' turned by -dAngle. That point becomes the end of the curved front neck edge.
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt)
        ' The arc's middle point sits 0.25 right of the shoulder point at the same height.
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        ' The style point is located CollarPoint + 1.5 from the new CfNeckPt toward a target at
        ' CollarWidth height. That target is offset by half the CollarSpread beyond the
        ' centre-front neck point.
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2
        P1.Y = udtSetting.CollarWidth
        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)

        AddLineBP(CfNeckPt, CfStylePt)
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, CfStylePt)

        FilledCircleMarking(ShldNeckPt)

        ' Seams are added here before the label is drawn, the reverse of most routines in this
        ' module.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, True)
        End If

        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, 116)

    End Sub

    Friend Sub VeeRibbingCollar()
        Dim Length As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The length is 80% of the neck edge, and the strap style adds the arm tops. For example,
        ' B 3 and F 4 give 5.6; with arm tops of 2 each it becomes 8.8.
        Select Case udtStyleText.UStyle

            Case "Spaghetti Strap"
                Length = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop) * 0.8
            Case Else
                Length = (gdBNeckLength + gdFNeckLength) * 0.8
        End Select

        ' P0 and P1 are where the straight edges end at the back-neck length, on the bottom and
        ' top of a double-width strip. P2 is the vee point on the midline. It lies beyond them
        ' only while 0.8·(B + F) exceeds B.
        P0.X = gdBNeckLength
        P0.Y = 0

        P1.X = gdBNeckLength
        P1.Y = udtSetting.CollarWidth * 2

        P2.X = Length
        P2.Y = udtSetting.CollarWidth

        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
        DrawCollarCB(udtSetting.CollarWidth * 2)

        dpP0.X = 0
        dpP0.Y = 0
        ' The bottom straight edge is the entity tagged through SetDoNotCopyXData.
        AddLineBP(dpP0, P0)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        ' Each arc leaves its straight edge heading along x, through a point 0.25 further on, and
        ' meets the other arc at P2.
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, P2)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, P1)

        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y
        AddArcBP(P1, dpP1, P2)

        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 3
        dpP0.Y = udtSetting.CollarWidth + 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then
            giBodySideXData = 209
        End If
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, False)
        End If

    End Sub

    ''' <summary>
    ''' Symmetric strip that starts on the CF line, drafted whole and tagged do-not-copy (cut once).
    ''' </summary>
    Friend Sub OffShoulderCollar()
        'INPUT: gdBNeckLength, gdFNeckLength, gdBArmtop,gdFArmtop
        'OUTPUT: One piece outline

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim Length As Double
        Dim Width As Double

        ' The strip runs across both neck halves and both arm tops, doubled. For example, F 4, B 3
        ' and arm tops 2 and 2 give 22, and Width is twice CollarWidth.
        Length = (gdFNeckLength + gdBNeckLength + (gdFArmTop + gdBArmTop)) * 2
        Width = udtSetting.CollarWidth * 2

        ' The centre-front line is extended by SeamAll past both long edges so it reaches beyond
        ' the seam allowance, and it is the entity tagged below.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = Width + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = Width
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = Width / 2
        dpP1.X = Length
        dpP1.Y = Width / 2
        DrawMarkings(dpP0, dpP1)

        ' Notches mirror each other at gdBNeckLength from each end, and the diamond marks the
        ' centre. In the 22-unit example these fall at 3, 19 and 11.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.Y = Width
        FilledRectangleMarking(dpP0)

        dpP0.X = Length - gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.Y = Width
        FilledRectangleMarking(dpP0)

        dpP0.X = Length / 2
        dpP0.Y = 0
        DrawDiamondMarking(dpP0)
        dpP0.Y = Width
        DrawDiamondMarking(dpP0)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, True)
        End If

        ' The label sits 0.5 below the midline at Width/2, just past the first notch.
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub

    Friend Sub CowlCollar()
        'INPUT: gdBNeckLength, gdFNeckLength, udtSetting.CollarWidth
        'OUTPUT: One piece outline
        Dim Length As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)


        ' Unlike the ribbing collar, no unit is subtracted, so the strip is exactly 2B + 2F long.
        Length = gdBNeckLength * 2 + gdFNeckLength * 2

        ' The neck edge is a three-point arc sagging 1 below y = 0 at mid-length. It is the entity
        ' tagged through SetDoNotCopyXData.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length / 2
        dpP1.Y = -1
        dpP2.X = Length
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' The outer edge bows 1 above the double width, mirroring the neck arc.
        dpP2.X = Length
        dpP2.Y = udtSetting.CollarWidth * 2
        dpP1.X = Length / 2
        dpP1.Y = udtSetting.CollarWidth * 2 + 1
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = Length
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)

        ' The diamonds sit on the arc extremes, not on the straight chords.
        dpP0.X = Length / 2
        dpP0.Y = -1
        dpP1.X = Length / 2
        dpP1.Y = udtSetting.CollarWidth * 2 + 1
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth + 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(116, colUCollar, False)
        End If
    End Sub


    '********************************************************************************************************************************
    'Bias Bindings (Front & Back)(Drawn 15" (35cm))                                                *
    '********************************************************************************************************************************
    Friend Sub BindingFacing()
        'INPUT: gdBNeckLength, gdFNeckLength, udtSetting.CollarWidth
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        ' FExtension, as left by GetExtensions, is added to each neck half before the length is
        ' doubled.
        GetExtensions(FExtension, 0)
        Dim Length As Double
        Dim Width As Double

        ' For example, F 4, B 3 and FExtension 1 give a length of 16. Width is a single
        ' CollarWidth, not doubled as in the collars.
        Length = (gdFNeckLength + gdBNeckLength + FExtension) * 2
        Width = udtSetting.CollarWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = Width
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        ' The grainline crosses the strip at mid-length and overshoots each edge by 0.25.
        dpP0.X = Length / 2
        dpP0.Y = Width + 0.25
        dpP1.X = Length / 2
        dpP1.Y = -0.25
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(129, colFacingFront, True)
        End If

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

        ' For "Cloak", circles mark quarter and three-quarter lengths on both edges. With a length
        ' of 20 that is x = 5 and x = 15.
        Select Case udtStyleText.UStyle

            Case "Cloak"
                dpP0.X = (Length / 2) - (Length / 4)
                dpP0.Y = Width
                CircleMarking(dpP0)

                dpP1.X = (Length / 2) - (Length / 4)
                dpP1.Y = 0
                CircleMarking(dpP1)

                dpP0.X = (Length / 2) + (Length / 4)
                dpP0.Y = Width
                CircleMarking(dpP0)

                dpP1.X = (Length / 2) + (Length / 4)
                dpP1.Y = 0
                CircleMarking(dpP1)
        End Select

        ' Rotation comes after seams, label and markings, so everything already on layer 129 turns
        ' 90 degrees about the origin together.
        dpP0.X = 0
        dpP0.Y = 0
        RotatePieces(129, dpP0, 90)

        ' The offset handed to SeparatePieces is chosen first by whether any collar style is set,
        ' and only then by the garment style name.
        If udtStyle.CollarStyle > 0 Then
            dpP0.X = 10
            dpP0.Y = 0
        Else
            Select Case udtStyleText.UStyle

                Case "Mantle 1"
                    dpP0.X = -10
                    dpP0.Y = -(gdFNeckLength * 5)

                Case "Cloak"
                    dpP0.X = 8
                    dpP0.Y = -10
                Case Else
                    dpP0.X = 8
                    dpP0.Y = 0
            End Select
        End If

        SeparatePieces(129, dpP0)
    End Sub

    Friend Sub BindingFacingWithTies()
        'INPUT: gdFNeckLength, gdBNeckLength, udtSetting.CollarWidth
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, 0)
        Dim Length As Double
        Dim Width As Double

        ' The tie binding is twice the length of the plain binding built from the same values. It
        ' has no cloak markers.
        Length = (gdFNeckLength + gdBNeckLength + FExtension) * 2 * 2
        Width = udtSetting.CollarWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = Width
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = Length
        dpP0.Y = 0
        dpP1.X = Length
        dpP1.Y = Width
        AddLineBP(dpP0, dpP1)

        dpP0.X = Length / 2
        dpP0.Y = Width + 0.25
        dpP1.X = Length / 2
        dpP1.Y = -0.25
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(129, colFacingFront, True)
        End If

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

        dpP0.X = 0
        dpP0.Y = 0
        RotatePieces(129, dpP0, 90)

        ' Only "Mantle 2" separates the layer, and other styles leave the rotated binding where it
        ' is.
        Select Case udtStyleText.UStyle

            Case "Mantle 2"
                dpP0.X = 25
                dpP0.Y = -(gdFNeckLength * 5)
                SeparatePieces(129, dpP0)
            Case Else

        End Select

    End Sub
    '********************************************************************************************************************************
    'Flat Neckline Band                                                                       *
    '********************************************************************************************************************************
    Friend Sub NecklineGatherBand()
        'INPUT: ZERO
        'OUTPUT: One Pattern piece outline
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        Dim width As Double
        Dim length As Double

        ' The band is as tall as twice the front neck point's horizontal offset plus 3. For
        ' example, gdpFNeckPt.X -3.5 gives 10.
        width = Math.Abs(gdpFNeckPt.X * 2) + 3
        length = 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = width
        dpP1.X = length
        dpP1.Y = width
        ' LinePt places P1 2 units from the top corner, turned -45 degrees from the horizontal
        ' direction. The bottom corner uses +45 degrees, so the two ends slant in opposite
        ' directions.
        LinePt(dpP0, dpP1, length, DEG2RAD(-45), P1)
        AddLineBP(dpP0, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = length
        dpP1.Y = 0
        LinePt(dpP0, dpP1, length, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        AddLineBP(P0, P1)

        ' The label is drawn turned 90 degrees so it reads along the band's long side.
        dpP0.X = 0.5
        dpP0.Y = 2

        gsPieceName = "Pattern: Neckline Band"
        DrawTextToAngle(dpP0, DEG2RAD(90))

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(139, colFacingBack, False)
        End If

        ' Layer 139 is used only by this band in this module, so the offset moves just this piece.
        dpP0.X = 3
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

    End Sub
    '********************************************************************************************************************************
    'Flat Shoulder Band              
    '********************************************************************************************************************************
    Friend Sub ShoulderGatherBand()
        'INPUT: ZERO
        'OUTPUT: One Pattern piece outline
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Dim width As Double
        Dim length As Double

        ' The height is twice 2.75 plus FNeckDepth, plus 3. For example, FNeckDepth 3 gives 14.5,
        ' and the outline otherwise repeats the neckline band.
        width = (2.75 + udtSetting.FNeckDepth) * 2 + 3
        length = 2

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = width
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = width
        dpP1.X = length
        dpP1.Y = width
        LinePt(dpP0, dpP1, length, DEG2RAD(-45), P1)
        AddLineBP(dpP0, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = length
        dpP1.Y = 0
        LinePt(dpP0, dpP1, length, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        AddLineBP(P0, P1)

        dpP0.X = 0.5
        dpP0.Y = 2
        gsPieceName = "Pattern: Shoulder Band"

        DrawTextToAngle(dpP0, DEG2RAD(90))

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(129, colFacingFront, False)
        End If
        ' SeparatePieces acts on layer 129, which the neck bindings in this module also use.
        dpP0.X = 8
        dpP0.Y = 0
        SeparatePieces(129, dpP0)

    End Sub

End Module
