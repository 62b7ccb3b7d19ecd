' Draws collar and hood pattern pieces into the active CAD drawing, one routine per style. Each
' routine sets a layer and colour on gActiveCAD first, because every line, arc and circle drawn
' afterwards lands on that current layer. Points are built in shared variables declared outside
' these routines (dpP0, dpP1, dpP2, ShldNeckPt, CfStylePt, FExtension and others), and each reuse
' depends on the assignments just before it. The neck lengths gdBNeckLength and gdFNeckLength must
' already be set. Each piece is named by assigning gsPieceName before DrawText, and gets seam
' allowances through AddSeams when udtSetting.SeamAll > 0.
Partial Module modCollars

    ''' <summary>
    ''' Draws three pieces: the hood side on UUnder, a centre panel on UCenter whose height matches
    ''' the hood's seam length, and a visor brim on LightCollar. It then adds seams to each layer
    ''' and separates the pieces.
    ''' </summary>
    Friend Sub SportHood()

        Dim Ip0 As Point2d
        Dim Rp0, RpA, Wn, W, HoodLength As Double

        ' Rp0 is the Y level where the front edge and its extension end below the neck point. Wn
        ' is the X where the front and back curves meet, at half the style height.
        Rp0 = 2
        Wn = 1
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

        ' Set collar extensions (End of Front Neck Leg)
        modNecklineCalculations.GetExtensions(FExtension, BExtension)
        ' SportHood
        ShldNeckPt.X = modLIBGlobals.gdBNeckLength : ShldNeckPt.Y = 0
        dpP1.X = modLIBGlobals.gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = modLIBGlobals.gdFNeckLength + modLIBGlobals.gdBNeckLength : dpP2.Y = -1.25
        modFunctionCalls.LocatePtArc(ShldNeckPt, dpP1, dpP2, modLIBGlobals.gdFNeckLength, Ip0)
        ' The style point sits 1 right of the front neck point and CollarBandHeight above it.
        CfStylePt.X = Ip0.X + 1 : CfStylePt.Y = Ip0.Y + modStructures.udtSetting.CollarBandHeight
        CbNeckPt.X = ShldNeckPt.X - 1 : CbNeckPt.Y = 0
        ' RpA is the half-width of the centre panel's straight ends. With gdBNeckLength 3.5, RpA
        ' is 2.5 and the panel's ends run from -2.5 to 2.5.
        RpA = modLIBGlobals.gdBNeckLength - 1
        dpP0.X = Wn : dpP0.Y = CfStylePt.Y / 2
        dpP1.X = Ip0.X : dpP1.Y = CfStylePt.Y / 2
        LegLength = modCalculations.LINELENGTH(dpP0, dpP1)
        ' W sets how far the centre panel's sides bulge. With band width 12, Ip0.X 8 and RpA 2.5:
        ' LegLength is 7, so W = 12 - 7 - 1.25 = 3.75.
        W = modStructures.udtSetting.CollarBandWidth - LegLength - (RpA / 2)

        ' Back Lon Neckline
        ' Add Line (Ln1)
        modFunctionCalls.AddLineBP(CbNeckPt, ShldNeckPt)
        ' Fill rectangle
        modMarkings.FilledRectangleMarking(ShldNeckPt)

        'Back Lat Neckline
        ' Add Arc
        dpP1.X = modLIBGlobals.gdBNeckLength + 0.25
        dpP1.Y = CbNeckPt.Y
        modFunctionCalls.AddArcBP(ShldNeckPt, dpP1, Ip0)
        ' dpP0 must be ready before the Select, because both branches use it as the bottom end of
        ' the front edge.
        dpP0.X = Ip0.X : dpP0.Y = Rp0

        ' Front Above Margin
        ' Draw CF of pattern according to U-Closure
        Select Case modStructures.udtStyle.UClosure
            Case 1, 2, 7, 8
                modMarkings.DrawCF(dpP0, Ip0)
            Case Else
                ' Line (Ln8)
                modFunctionCalls.AddLineBP(dpP0, Ip0)
        End Select
        ' Draw Diamond 
        modMarkings.DrawDiamondMarking(Ip0)


        ' Front Style Line (Arc and leg)
        dpP1.X = CfStylePt.X - 1
        dpP1.Y = CfStylePt.Y / 2
        dpP2.X = Ip0.X : dpP2.Y = Rp0
        ' The front style curve runs from the style point, through a point 1 to its left at half
        ' height, down to the bottom of the front edge.
        modFunctionCalls.AddArcBP(CfStylePt, dpP1, dpP2)
        modMarkings.FilledCircleMarking(CfStylePt)

        ' Front Lon Neckline
        dpP1.X = CfStylePt.X - (1 / 4)
        dpP1.Y = CfStylePt.Y
        dpP2.X = Wn : dpP2.Y = CfStylePt.Y / 2
        modFunctionCalls.AddArcBP(CfStylePt, dpP1, dpP2)
        ' LegLength is reused here as the length of the curve from the style point to (Wn, half
        ' height), which is one half of the hood's long seam.
        LegLength = modCalculations.LENGTHOFARC(CfStylePt, dpP1, dpP2)

        ' Draw Back Bottom
        dpP1.X = CbNeckPt.X : dpP1.Y = 1 / 4
        dpP2.X = Wn : dpP2.Y = CfStylePt.Y / 2
        modFunctionCalls.AddArcBP(CbNeckPt, dpP1, dpP2)
        modMarkings.RectangleMarking(CbNeckPt)
        ' HoodLength adds the back curve from CbNeckPt to the same meeting point. It becomes the
        ' centre panel's height, so the two pieces' seams match in length.
        HoodLength = LegLength + modCalculations.LENGTHOFARC(CbNeckPt, dpP1, dpP2)

        ' Draw Bottom Band And Button Markings if bottom closure is button or Gap
        Select Case modStructures.udtStyle.UClosure
            ' The extension box spans Ip0.X to Ip0.X + FExtension, between Y = Rp0 and Ip0.Y. It
            ' uses the FExtension returned by GetExtensions.
            Case 1, 2, 7, 8
                dpP0.X = Ip0.X : dpP0.Y = Rp0
                dpP1.X = Ip0.X + FExtension : dpP1.Y = Rp0
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Ip0.X + FExtension : dpP0.Y = Rp0
                dpP1.X = Ip0.X + FExtension : dpP1.Y = Ip0.Y
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                dpP0.X = Ip0.X + FExtension : dpP0.Y = Ip0.Y
                modFunctionCalls.AddLineBP(dpP0, Ip0)
        End Select

        ' Create Button Circle at end of leg
        dpP1.X = Ip0.X - 0.5 : dpP1.Y = Rp0
        modMarkings.CircleMarking(dpP1)


        'LAYER: Under Collar Center
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UCenter)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLCollar)

        ' Back Arc Below Neckline...correct
        dpP0.X = -RpA : dpP0.Y = 0
        dpP1.X = -((1 / 2) * W + RpA) : dpP1.Y = HoodLength / 2
        dpP2.X = -RpA : dpP2.Y = HoodLength
        modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
        ' Last fetches the handle of the arc just drawn into glEHandle0, so only this entity gets
        ' SetDoNotCopyXData.
        bReturnVal = modLIBGlobals.gActiveCAD.Last(modLIBGlobals.glEHandle0)
        If bReturnVal Then
            modConvertXData.SetDoNotCopyXData(modLIBGlobals.glEHandle0)
        End If

        ' Front Line
        dpP0.X = -RpA : dpP0.Y = HoodLength
        dpP1.X = RpA : dpP1.Y = HoodLength
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        modMarkings.FilledCircleMarking(dpP0)
        modMarkings.FilledCircleMarking(dpP1)

        ' Front Arc Below Neckline...correct
        dpP0.X = RpA : dpP0.Y = HoodLength
        dpP1.X = (1 / 2) * W + RpA : dpP1.Y = HoodLength / 2
        dpP2.X = RpA : dpP2.Y = 0
        modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)

        ' Back Line
        dpP0.X = -RpA : dpP0.Y = 0
        dpP1.X = RpA : dpP1.Y = 0
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        modMarkings.RectangleMarking(dpP0)
        modMarkings.RectangleMarking(dpP1)

        ' The grainline runs along the panel's centre line, inset 1 from each end.
        dpP0.X = 0 : dpP0.Y = HoodLength - 1
        dpP1.X = 0 : dpP1.Y = 1
        modMarkings.DrawGrainline(dpP0, dpP1)

        ' Text
        dpP0.X = gdBNeckLength : dpP0.Y = 5
        gsPieceName = "Sport Hood"
        modText.DrawText(dpP0, Layers.UUnder)
        dpP0.X = -1 : dpP0.Y = 5
        gsPieceName = "Sport Hood Center"
        modText.DrawText(dpP0, Layers.UCenter)

        ' Draw Visor Brim
        Dim dHalfNeck, dPHBrim, Brim As Double
        ' Brim is the depth of the brim below the origin.
        Brim = 3

        'Layer: Light Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.LightCollar)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLtCollar)

        ' Draw Half Neck Circle
        dHalfNeck = udtMeas.NeckCir / 4
        dPHBrim = -(dHalfNeck + dHalfNeck / 2)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -0.25 : dpP1.Y = 0
        dpP2.X = dPHBrim : dpP2.Y = 2.5
        modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, dHalfNeck + dHalfNeck / 2, P0)
        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)
        modMarkings.FilledCircleMarking(P0)

        ' The outer brim edge starts Brim below the origin and ends at the same P0 as the inner
        ' arc, closing a half crescent.
        dpP0.X = 0 : dpP0.Y = -Brim
        dpP1.X = -0.25 : dpP1.Y = -Brim
        modFunctionCalls.AddArcBP(dpP0, dpP1, P0)

        ' Mirror to the other side
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = -Brim
        ' The half brim is mirrored about the vertical line X = 0, running from the origin down to
        ' -Brim, to make the full brim.
        modConvertPatterns.MirrorPiece(Layers.LightCollar, dpP0, dpP1)
        modMarkings.DrawMarkings(dpP0, dpP1)

        ' Text
        dpP0.X = 0 : dpP0.Y = -1
        gsPieceName = "Visor Brim"
        modText.DrawText(dpP0, Layers.LightCollar)

        ' Each layer gets its own AddSeams pass with that layer's colour.
        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, True)
        End If

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UCenter, modLayerConstants.colLCollar, True)
        End If

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.LightCollar, modLayerConstants.colLtCollar, True)
        End If

        ' The centre panel and the brim were both drawn around the origin, overlapping the hood.
        ' Each layer is passed to SeparatePieces with its own point.
        dpP0.X = 20 : dpP0.Y = 0
        modMarkings.SeparatePieces(Layers.UCenter, dpP0)
        dpP0.X = 35 : dpP0.Y = 10
        modMarkings.SeparatePieces(Layers.LightCollar, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a one-piece fitted hood on UUnder. The outline runs: back neck line, front neck arc to
    ''' pt1, CF up to pt2, style line and curve back to (-W, half height), a straight back edge to
    ''' the origin, and an extension box 1 wide.
    ''' </summary>
    Friend Sub FittedHood()

        'LAYER: Under Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

        Dim W As Double
        Dim pt0, pt1, pt2, dpTemp As Point2d

        dpP0.X = modLIBGlobals.gdBNeckLength
        dpP0.Y = pt0.Y
        dpP1.X = modLIBGlobals.gdBNeckLength + 0.25
        dpP1.Y = pt0.Y
        dpP2.X = modLIBGlobals.gdFNeckLength + modLIBGlobals.gdBNeckLength : dpP2.Y = -1.25
        modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, modLIBGlobals.gdFNeckLength, pt1)
        ' The hood's back edge reaches X = -W, so its span from -W to pt1.X equals
        ' CollarBandWidth. For example, band 12 and pt1.X 8 give W = 4.
        W = modStructures.udtSetting.CollarBandWidth - pt1.X
        pt0.X = 0 : pt0.Y = 0
        pt2.X = pt1.X : pt2.Y = pt1.Y + modStructures.udtSetting.CollarBandHeight
        dpTemp.X = modLIBGlobals.gdBNeckLength : dpTemp.Y = pt0.Y
        modFunctionCalls.AddLineBP(pt0, dpTemp)
        modMarkings.FilledRectangleMarking(dpTemp)

        dpP0.X = modLIBGlobals.gdBNeckLength
        dpP0.Y = dpTemp.Y
        dpP1.X = modLIBGlobals.gdBNeckLength + 1 / 4
        dpP1.Y = dpTemp.Y
        ' This arc starts with the same two points given to LocatePtArc, so it ends at pt1.
        modFunctionCalls.AddArcBP(dpP0, dpP1, pt1)
        modMarkings.DrawCF(pt1, pt2)
        modMarkings.DrawDiamondMarking(pt1)
        ' The button circle sits half an inch inside the CF and 2 above the neck point.
        dpP0.X = pt1.X - (1 / 2) : dpP0.Y = pt1.Y + 2
        modMarkings.CircleMarking(dpP0)
        dpP0.X = pt1.X : dpP0.Y = pt2.Y
        ' The top style line runs from the CF back to half of pt1.X. From there an arc drops to
        ' the back edge's midpoint.
        dpP1.X = pt1.X * 0.5 : dpP1.Y = pt2.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = pt1.X * 0.5 : dpP0.Y = pt2.Y
        dpP1.X = pt1.X * 0.5 - 1 / 4 : dpP1.Y = pt2.Y
        dpP2.X = -W : dpP2.Y = pt2.Y / 2
        modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -W : dpP1.Y = pt2.Y / 2
        modFunctionCalls.AddLineBP(pt0, dpP1)
        dpP0.X = pt1.X : dpP0.Y = pt2.Y
        ' The extension is a fixed 1 wide here, unlike the FExtension used in SportHood.
        dpP1.X = pt1.X + 1 : dpP1.Y = pt2.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = pt1.X + 1 : dpP0.Y = pt2.Y
        dpP1.X = pt1.X + 1 : dpP1.Y = pt1.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = pt1.X + 1 : dpP0.Y = pt1.Y
        modFunctionCalls.AddLineBP(dpP0, pt1)

        dpP0.X = 4 : dpP0.Y = pt2.Y / 2
        gsPieceName = "Fitted Hood"
        modText.DrawText(dpP0, Layers.UUnder)

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, True)
        End If

    End Sub
    ''' <summary>
    ''' Builds the same outline as FittedHood but with the neckline pushed 3 to the right, and
    ''' labels it "Loose Hood". The back is formed by two arcs meeting at (-1/2, half height).
    ''' </summary>
    Friend Sub DrapedHood()

        'LAYER: Under Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)


        Dim W As Double
        Dim pt0, pt1, pt2, dpTemp As Point2d

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = modLIBGlobals.gdBNeckLength + 1 / 4
        dpP1.Y = 0
        dpP2.X = modLIBGlobals.gdFNeckLength + modLIBGlobals.gdBNeckLength : dpP2.Y = -1.25
        modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, modLIBGlobals.gdFNeckLength, pt1)
        W = modStructures.udtSetting.CollarBandWidth - pt1.X
        pt0.X = 0 : pt0.Y = 0
        pt2.X = pt1.X + 3 : pt2.Y = pt1.Y + modStructures.udtSetting.CollarBandHeight
        dpTemp.X = modLIBGlobals.gdBNeckLength + 3 : dpTemp.Y = pt0.Y
        dpP0.X = 0 : dpP0.Y = 0
        modFunctionCalls.AddLineBP(pt0, dpTemp)
        modMarkings.FilledRectangleMarking(dpTemp)


        dpP0.X = modLIBGlobals.gdBNeckLength + 3
        dpP0.Y = 0
        dpP1.X = modLIBGlobals.gdBNeckLength + 3 + 1 / 4
        dpP1.Y = 0
        dpP2.X = modLIBGlobals.gdFNeckLength + modLIBGlobals.gdBNeckLength + 3 : dpP2.Y = -1.25
        pt1.X = pt1.X + 3
        modFunctionCalls.AddArcBP(dpTemp, dpP1, pt1)
        modMarkings.DrawCF(pt1, pt2)
        modMarkings.DrawDiamondMarking(pt1)
        dpP1.X = pt1.X / 2 : dpP1.Y = pt2.Y
        modFunctionCalls.AddLineBP(pt2, dpP1)
        dpP0.X = pt1.X / 2 : dpP0.Y = pt2.Y
        dpP1.X = pt1.X / 2 - 1 / 4 : dpP1.Y = pt2.Y
        ' Both back arcs end at the same point (-1/2, pt2.Y/2), which joins the top curve to the
        ' one rising from the origin.
        dpP2.X = -1 / 2 : dpP2.Y = pt2.Y / 2
        modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 1 / 4
        dpP2.X = -1 / 2 : dpP2.Y = pt2.Y / 2
        modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = pt1.X + 1 : dpP1.Y = pt2.Y
        modFunctionCalls.AddLineBP(pt2, dpP1)
        dpP0.X = pt1.X + 1 : dpP0.Y = pt2.Y
        dpP1.X = pt1.X + 1 : dpP1.Y = pt1.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = pt1.X + 1 : dpP0.Y = pt1.Y
        modFunctionCalls.AddLineBP(dpP0, pt1)
        dpP0.X = 4 : dpP0.Y = pt2.Y / 2
        gsPieceName = "Loose Hood"
        modText.DrawText(dpP0, Layers.UUnder)

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, True)
        End If

    End Sub

    ''' <summary>
    ''' Draws a tab placket on UCenter: a rectangle TabLength tall ending at udtMeas.Cf and 2 *
    ''' FExtension wide.
    ''' </summary>
    Friend Sub TabCollar()

        Const TabLength As Double = 6

        'Layer: Collar Center
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UCenter)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colLCollar)

        ' This overwrites the shared FExtension. For example, ButtonWidth 0.75 gives 1.25 and a
        ' tab 2.5 wide.
        FExtension = udtSetting.ButtonWidth + 1 / 2

        ' Tab Length line
        dpP0.X = 0 : dpP0.Y = udtMeas.Cf - TabLength
        dpP1.X = 0 : dpP1.Y = udtMeas.Cf
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        bReturnVal = modLIBGlobals.gActiveCAD.Last(modLIBGlobals.glEHandle0)
        If bReturnVal Then
            modConvertXData.SetDoNotCopyXData(modLIBGlobals.glEHandle0)
        End If

        ' Draws the tab and placket lines
        dpP0.X = 0 : dpP0.Y = udtMeas.Cf - TabLength
        dpP1.X = FExtension * 2 : dpP1.Y = udtMeas.Cf - TabLength
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtMeas.Cf
        dpP1.X = FExtension * 2 : dpP1.Y = udtMeas.Cf
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Draws the two buttonholes
        dpP0.X = FExtension : dpP0.Y = udtMeas.Cf - TabLength
        dpP1.X = FExtension : dpP1.Y = udtMeas.Cf
        modMarkings.DrawMarkings(dpP0, dpP1)

        'Tab extension
        dpP0.X = FExtension * 2 : dpP0.Y = udtMeas.Cf - TabLength
        dpP1.X = FExtension * 2 : dpP1.Y = udtMeas.Cf
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Text
        dpP0.X = 1 / 4 : dpP0.Y = udtMeas.Cf - 3
        gsPieceName = "Tab Placket"
        modText.DrawText(dpP0, Layers.UCenter)

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UCenter, modLayerConstants.colLCollar, False)
        End If

    End Sub
    ''' <summary>
    ''' Draws a rectangular tie collar on UUnder: the neckline length by CollarWidth, plus a tie of
    ''' 4 * 5 = 20 beyond CF. The tie's end slants because its bottom edge stops half an inch short.
    ''' </summary>
    Friend Sub TieCollar()

        ' Layer: Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

        DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0 : dpP0.Y = 0
        ' The CF is at X = gdBNeckLength + gdFNeckLength. For example, 3 + 4 puts it at 7, the
        ' tie's top end at 27 and its bottom end at 26.5.
        dpP1.X = gdBNeckLength + gdFNeckLength : dpP1.Y = 0
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength : dpP0.Y = 0
        modMarkings.DrawDiamondMarking(dpP0)

        dpP0.X = gdBNeckLength + gdFNeckLength : dpP0.Y = 1 / 4
        'This will be marked if text is not filled in the Titleblock
        modText.DrawCFText(dpP0)

        ' The circle marks a point 1 back from the CF on the neck edge.
        dpP0.X = gdBNeckLength + gdFNeckLength - 1 : dpP0.Y = 0
        modMarkings.CircleMarking(dpP0)

        ' End of collar markings
        ' End of Collar Band
        dpP0.X = gdBNeckLength + gdFNeckLength + 4 * 5 : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength + gdFNeckLength : dpP1.Y = udtSetting.CollarWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Bottom of Collar Band
        dpP0.X = gdBNeckLength + gdFNeckLength + 4 * 5 - 1 / 2 : dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength : dpP1.Y = 0
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Draw connecting line
        dpP0.X = gdBNeckLength + gdFNeckLength + 4 * 5 - 1 / 2 : dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength + 4 * 5 : dpP1.Y = udtSetting.CollarWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Grainline
        dpP0.X = 2 : dpP0.Y = 0
        dpP1.X = 2 : dpP1.Y = udtSetting.CollarWidth
        ' The bias grainline is drawn at X = 2 across the collar's width and angled by -gd45Angle.
        modMarkings.DrawBiasGrainline(dpP0, dpP1, -modLIBGlobals.gd45Angle)

        ' Marks the shoulder point of pattern
        dpP0.X = gdBNeckLength : dpP0.Y = 0
        modMarkings.FilledRectangleMarking(dpP0)

        ' Draw Seamline
        If udtSetting.SeamAll > 0 Then
            ' Seam allowances
            dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth : dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth + udtSetting.SeamAll
            ' When seams are on, markings run from each long edge outward by SeamAll at X = 0,
            ' then AddSeams runs.
            modMarkings.DrawMarkings(dpP0, dpP1)
            ' Seam allowances
            dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
            modMarkings.DrawMarkings(dpP0, dpP1)
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, False)
        End If

        ' Text
        dpP0.X = gdBNeckLength + 1 : dpP0.Y = udtSetting.CollarWidth - 1 / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        ' When BClosure is None, giBodySideXData is set to Notes.HAlign before DrawText.
        If udtStyle.BClosure = Closure.None Then
            'Will be marked if text not filled in
            giBodySideXData = Notes.HAlign
        End If

        modText.DrawText(dpP0, Layers.UUnder)


    End Sub
    ''' <summary>
    ''' Draws a circular flounce on UUnder. The inner circle's circumference equals the style's
    ''' neckline length. The outer circle lies CollarWidth beyond it, a radial line joins the two,
    ''' and an optional seam circle lies outside.
    ''' </summary>
    Friend Sub FlounceCollar()

        Dim CircleCircum, CRadius As Double

        ' Layer: Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

        Dim pt1, pt3, dpTemp As Point2d
        modNecklineCalculations.GetExtensions(FExtension, BExtension)
        pt1.X = 0
        pt1.Y = 0

        Dim CollarWidth As Double
        ' A quarter inch is added to the set collar width.
        CollarWidth = udtSetting.CollarWidth + 1 / 4

        Select Case udtStyleText.UStyle
            Case "Sari Blouse One Shoulder", "Kaftan One Shoulder"
                CircleCircum = (gdBNeckLength + gdFNeckLength + (udtSetting.SeamAll * 2))
            Case "Criss Cross"
                CircleCircum = (gdFNeckLength + (udtSetting.SeamAll * 2) + (FExtension + BExtension))
            Case "Off Shoulder"
                CircleCircum = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop + FExtension + BExtension) * 2 + (udtSetting.SeamAll * 2)
            Case Else
                ' In this default case, BNeck 3, FNeck 4, zero extensions and SeamAll 0.5 give (7)
                ' * 2 + 1 = 15.
                CircleCircum = (gdBNeckLength + gdFNeckLength + FExtension + BExtension) * 2 + (udtSetting.SeamAll * 2)
        End Select

        ' Dividing by 2π turns the circumference into a radius: 15 gives about 2.387.
        CRadius = CircleCircum / 6.28318530717958
        ' draw the flounce collar
        dpTemp.X = pt1.X : dpTemp.Y = pt1.Y
        ' The second point lies on the circle, CRadius + CollarWidth left of the centre, and so
        ' sets the outer radius.
        pt3.X = pt1.X - CRadius - CollarWidth : pt3.Y = pt1.Y
        modFunctionCalls.AddCircleBP(dpTemp, pt3)
        bReturnVal = modLIBGlobals.gActiveCAD.Last(modLIBGlobals.glEHandle0)
        If bReturnVal Then
            modConvertXData.SetDoNotCopyXData(modLIBGlobals.glEHandle0)
        End If

        ' Draw Neckline Circumference 
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSeams)
        dpTemp.X = pt1.X : dpTemp.Y = pt1.Y
        pt3.X = pt1.X - CRadius : pt3.Y = pt1.Y
        modFunctionCalls.AddCircleBP(dpTemp, pt3)
        dpTemp.X = pt1.X - CRadius : dpTemp.Y = pt1.Y
        pt3.X = pt1.X - CRadius - CollarWidth : pt3.Y = pt1.Y
        modFunctionCalls.AddLineBP(dpTemp, pt3)
        If udtSetting.SeamAll > 0 Then
            dpTemp.X = 0.0# : dpTemp.Y = 0.0#
            ' The seam circle sits a fixed quarter inch outside the outer edge, whatever SeamAll's
            ' value.
            pt3.X = -1.0# * CRadius - (CollarWidth + 0.25) : pt3.Y = 0.0#
            modFunctionCalls.AddCircleBP(dpTemp, pt3)
        End If

        ' Text
        dpTemp.X = pt1.X : dpTemp.Y = pt1.Y
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        modText.DrawText(dpTemp, Layers.UUnder)

    End Sub
    ''' <summary>
    ''' Draws a falling collar on UUnder. It runs a back neck line, then a neck arc to CfNeckPt,
    ''' then a front edge from CfNeckPt up to CfStylePt, then a top edge back to (0, CollarWidth).
    ''' </summary>
    Friend Sub ItalianCollar()

        ' Layer: Under Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)


        If udtStyleText.UStyle = "Wrap Dress" Then
            CfNeckPt.X = gdBNeckLength + 8 : CfNeckPt.Y = 0
        Else
            CfNeckPt.X = gdBNeckLength + gdFNeckLength * 0.67 : CfNeckPt.Y = 0
        End If

        ShldNeckPt.X = gdBNeckLength : ShldNeckPt.Y = 0
        DrawCollarCB(udtSetting.CollarWidth)
        dpP0.X = 0 : dpP0.Y = 0
        modFunctionCalls.AddLineBP(dpP0, ShldNeckPt)

        ' Calculate delta Angle
        dAngle = modCalculations.INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        modCalculations.LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 1 / 8, -dAngle, CfNeckPt)

        dpP1.X = ShldNeckPt.X + 1 / 4 : dpP1.Y = ShldNeckPt.Y
        modFunctionCalls.AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        ' Create a line from the neck path to collar, Draw line to point of collar
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2 : P1.Y = udtSetting.CollarWidth
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 1 / 4 : dpP1.Y = udtSetting.CollarWidth

        ' Line from the end of the neckline to the collarpier. Its length would be adjusted later to fit the neckline
        modCalculations.FindInt(dpP0, dpP1, CfNeckPt, P1, CfStylePt)
        ' Replacing X makes the front edge always lean 2 forward of CfNeckPt, so CollarSpread
        ' affects only the Y that FindInt returns.
        CfStylePt.X = CfNeckPt.X + 2 'This makes the falling collar post longer
        modFunctionCalls.AddLineBP(CfNeckPt, CfStylePt)
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        modFunctionCalls.AddLineBP(dpP0, CfStylePt)
        modMarkings.FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, True)
        End If

        ' Text
        dpP0.X = 1 : dpP0.Y = udtSetting.CollarWidth - 1 / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = Closure.None Then
            'This will be marked if not filled in
            giBodySideXData = Notes.HAlign
        End If

        modText.DrawText(dpP0, Layers.UUnder)

    End Sub
    ''' <summary>
    ''' Draws a rectangular ruffle strip RuffleLength by RuffleWidth, with a marked line at Y =
    ''' CollarWidth. The listed gown styles then rotate the strip.
    ''' </summary>
    Friend Sub RuffleCollar()

        ' Layer: Collar
        modLIBGlobals.gActiveCAD.SetLayer(-1, Layers.UUnder)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUCollar)

        Dim RuffleWidth, RuffleLength As Double
        Select Case udtStyleText.UStyle
            Case "Sari Blouse One Shoulder", "Kaftan One Shoulder"
                ' Most styles make the width double CollarWidth, so the marked line at CollarWidth
                ' halves the strip. "19th Mid Gown 1" uses a fixed width of 2 but keeps that same
                ' marked line.
                RuffleLength = (gdBNeckLength + gdFNeckLength) * 2
                RuffleWidth = udtSetting.CollarWidth * 2
            Case "19th Mid Gown 1"
                RuffleWidth = 2
                RuffleLength = (gdBNeckLength + gdFNeckLength) * 3 / 2
            Case "Criss Cross"
                RuffleLength = (gdFNeckLength) * 2
                RuffleWidth = udtSetting.CollarWidth * 2
            Case Else
                ' With BNeck 3 and FNeck 4, the length is 10.5 when both closures are set and 21
                ' otherwise.
                If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                    RuffleLength = (gdFNeckLength + gdBNeckLength) * 1.5
                Else
                    RuffleLength = (gdBNeckLength + gdFNeckLength) * 3
                End If
                RuffleWidth = udtSetting.CollarWidth * 2
        End Select

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = RuffleWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        ' Only the first edge, the left end, is marked with SetDoNotCopyXData.
        bReturnVal = modLIBGlobals.gActiveCAD.Last(modLIBGlobals.glEHandle0)
        If bReturnVal Then
            modConvertXData.SetDoNotCopyXData(modLIBGlobals.glEHandle0)
        End If

        ' Draw Top Line of Collar 
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = RuffleLength : dpP1.Y = 0
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = RuffleLength : dpP0.Y = 0
        dpP1.X = RuffleLength : dpP1.Y = RuffleWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP1.X = RuffleLength : dpP1.Y = RuffleWidth
        dpP0.X = 0 : dpP0.Y = RuffleWidth
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Draw Seamlines
        dpP1.X = RuffleLength : dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth
        modMarkings.DrawMarkings(dpP0, dpP1)

        ' Text
        'Prints U Collar text... correct
        dpP0.X = gdBNeckLength + 3 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Ruffle Collar"
        modText.DrawText(dpP0, Layers.UUnder)

        If udtSetting.SeamAll > 0 Then
            modMarkings.AddSeams(Layers.UUnder, modLayerConstants.colUCollar, False)
        End If

        ' The rotation comes after AddSeams, so the seams turn 90 degrees about the origin along
        ' with the strip.
        Select Case udtStyleText.UStyle
            Case "16th Late Gown", "19th Mid Gown 1", "19th Early Gown", "19th Mid Gown 2"
                dpP0.X = 0 : dpP0.Y = 0
                modMarkings.RotatePieces(Layers.UUnder, dpP0, 90)

        End Select


    End Sub
End Module
