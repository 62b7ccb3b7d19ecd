' Draws flat collar pattern pieces into the active CAD drawing, one Sub per collar style. Each
' piece uses a local frame with center back neck at the origin, X running along the neckline
' toward center front and Y running up the collar width. Each routine picks a layer and color (116
' for the upper collar, 117 for stands and mandarin collars), builds the outline from straight
' lines and three-point arcs, then adds markings, optional seam allowance and a label. The
' routines share the module-level points and lengths as scratch state, and CollarStand leaves
' dStyleLineLength behind for the collar routines called after it.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraEditors
Imports CADEngineCameo.NET

Partial Module modCollars
    ''' <summary>
    ''' Scratch points and lengths shared by every routine; each routine overwrites what it uses,
    ''' and any value not reassigned keeps whatever the previous call left.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Set only on the closure 7 paths: 0.25 when ButtonWidth is under 0.75, otherwise 0.5.
    ''' </summary>
    Private dExtension As Double
    Private StandWidth As Double
    Private BackNeck As Double
    Private CbStylePt As Point2d
    Private CbNeckPt As Point2d
    Private CfNeckPt As Point2d
    Private CfStylePt As Point2d
    Private ShldNeckPt As Point2d
    Private ShldStylePt As Point2d
    Private Depth As Double
    Private Ff As Double
    Private Cb As Double
    Private Fb As Double
    ''' <summary>
    ''' Written only by CollarStand as the length of the stand's top edge; the collar routines use
    ''' it to cut their neck curve to the same length.
    ''' </summary>
    Private dStyleLineLength As Double
    Private LegLength As Double
    Private dAngle As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d
    Private FAngle As Double
    Private BAngle As Double
    Private OverlapAngle As Double
    Private YOffset As Double
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last, so the first drawn line is tagged only when its handle
    ''' was actually obtained.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Draws a plain rectangle binding strip whose length spans the neck edge, with a fold marking
    ''' along the middle and a bias grainline.
    ''' </summary>
    Friend Sub BindingCollar()
        Dim dWidth As Double
        Dim dHeight As Double
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        ' Fills FExtension and BExtension by reference so the strip length can include closure
        ' overlaps.
        GetExtensions(FExtension, BExtension)
        Select Case udtStyleText.UStyle
            ' These one-shoulder styles use a single front plus back neck length with no
            ' extensions.
            Case "Kaftan One Shoulder", "Sari Blouse One Shoulder"
                dWidth = gdFNeckLength + gdBNeckLength
            Case Else
                ' With closures at both front and back, one length covers the whole neck.
                ' Otherwise the combined length is doubled. Example: BNeck 3, FNeck 4, extensions
                ' 0.5 each gives 3+4+1-1 = 7, or (7+1)*2-1 = 15.
                If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
                    dWidth = gdFNeckLength + gdBNeckLength + FExtension + BExtension - 1
                Else
                    dWidth = (gdFNeckLength + gdBNeckLength + (FExtension + BExtension)) * 2 - 1
                End If
        End Select
        dHeight = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal Then SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = dHeight
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = dWidth
        dpP0.Y = 0
        dpP1.X = dWidth
        dpP1.Y = dHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHeight / 2
        dpP1.X = dWidth
        dpP1.Y = dHeight / 2
        ' Markings run along half the strip height, where the binding folds.
        DrawMarkings(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = dHeight
        ' The grainline crosses the strip at the shoulder neck position, drawn at -gd45Angle for
        ' bias cut.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        ' Set unconditionally here. The other routines set it only when BClosure is 0, so
        ' otherwise the earlier value stays in place.
        giBodySideXData = 209
        DrawText(dpP0, 116)
    End Sub
    ''' <summary>
    ''' Draws a convertible collar: the neck edge is an arc from the shoulder to center front, plus
    ''' an optional front extension, and the outer edge takes one of three style-line shapes.
    ''' </summary>
    Friend Sub ConvertibleCollar()
        Dim dTemp As Double
        Dim CfExtPt As Point2d
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        Select Case udtStyle.UClosure
            Case 8
                GetExtensions(FExtension, BExtension)
            Case 7
                ' Example: ButtonWidth 0.625 gives 0.3125 + 0.25 = 0.5625 extension past center
                ' front.
                If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
                If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select
        ' With a collar band the band carries the closure, so the collar itself gets no extension.
        If udtStyle.CollarBand Then FExtension = 0
        Select Case udtStyle.FNeckline
            ' For necklines 3, 16 and 29 only half the front neck length is used. Example: BNeck
            ' 3, FNeck 4 gives dTemp 5 instead of 7.
            Case 3, 16, 29
                dTemp = gdBNeckLength + gdFNeckLength / 2
            Case Else
                dTemp = gdBNeckLength + gdFNeckLength
        End Select

        DrawCollarCB(udtSetting.CollarWidth)

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)
        CfNeckPt.X = dTemp
        CfNeckPt.Y = 0.5
        CfExtPt.X = dTemp + FExtension
        CfExtPt.Y = 0.5
        ' This point, 0.25 past the shoulder on the baseline, is the middle point of the
        ' three-point neck arc.
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0


        ' With a band, the arc end is moved to dStyleLineLength along the curve so the collar neck
        ' edge matches the length of the band's top edge.
        If udtStyle.CollarBand And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, CfExtPt, dStyleLineLength, CfExtPt)
        End If
        AddArcBP(ShldNeckPt, dpP1, CfExtPt)

        If FExtension > 0 Then
            ' With an extension, center front is placed on the arc at the front neck length from
            ' the shoulder, so the extension runs beyond it to CfExtPt.
            LocatePtArc(ShldNeckPt, dpP1, CfExtPt, dTemp - gdBNeckLength, CfNeckPt)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P0)
        ' The collar point sits half the spread beyond the neck end and half of CollarPoint above
        ' the collar width.
        dpP1.X = dTemp + udtSetting.CollarSpread / 2
        dpP1.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
        AddLineBP(CfExtPt, dpP1)
        Select Case udtStyle.CollarStyleLine
            ' Style 1 uses straight edges from the point back to the shoulder. Style 2 uses an arc
            ' into the shoulder. Style 3 uses three scallops.
            Case 1
                dpP0.X = gdBNeckLength
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = dTemp + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
            Case 2
                dpP0.X = gdBNeckLength
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = dTemp + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength + 0.25
                dpP1.Y = udtSetting.CollarWidth
                dpP2.X = gdBNeckLength
                dpP2.Y = udtSetting.CollarWidth
                AddArcBP(dpP0, dpP1, dpP2)
            Case 3
                dpP0.X = dTemp + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = 0.25
                dpP1.Y = udtSetting.CollarWidth
                dpP2.X = 0
                dpP2.Y = udtSetting.CollarWidth
                ' The scallops split a reference arc from the point to center back into thirds.
                ' Each scallop dips 0.25 below the division points P0 and P1.
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P0)
                LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3 * 2, P1)
                dpP0.X = 0
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0.25
                dpP1.Y = udtSetting.CollarWidth + 0.25
                dpP2.X = P0.X
                dpP2.Y = P0.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = P0.X
                dpP0.Y = P0.Y - 0.25
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                dpP2.X = P1.X
                dpP2.Y = P1.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = P1.X
                dpP0.Y = P1.Y - 0.25
                dpP1.X = P1.X + 0.25
                dpP1.Y = P1.Y
                dpP2.X = dTemp + udtSetting.CollarSpread / 2
                dpP2.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                AddArcBP(dpP0, dpP1, dpP2)
        End Select
        ' The diamond notch marks center front only when no band is worn; with a band, center
        ' front is marked on the stand.
        If udtStyle.CollarBand = False Then DrawDiamondMarking(CfNeckPt)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
    End Sub
    ''' <summary>
    ''' Draws a one-piece shirt collar with its own built-in stand. The stand line sits at Y = 1 and
    ''' the collar is CollarWidth + 1 tall at center back.
    ''' </summary>
    Friend Sub ShirtCollar()
        Dim dTemp As Double
        Dim Cf3 As Point2d
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        Select Case udtStyle.UClosure
            Case 8 'Button & buttonholes
                GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
                If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select
        If udtStyle.CollarBand Then FExtension = 0
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dTemp = gdBNeckLength + gdFNeckLength / 2
            Case Else
                dTemp = gdBNeckLength + gdFNeckLength
        End Select
        CfNeckPt.X = dTemp
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        ' The piece is 1 taller than CollarWidth to include the built-in stand.
        DrawCollarCB(udtSetting.CollarWidth + 1)
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = ShldNeckPt.X
        dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)

        ' Cf3 is set dTemp out from the shoulder and turned by -dAngle off the baseline, so the
        ' neck edge rises toward the front. The arc-length step below then fixes where it ends.
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        LinePt(ShldNeckPt, CfNeckPt, dTemp, -dAngle, Cf3)

        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                LocatePtArc(ShldNeckPt, dpP1, Cf3, gdFNeckLength / 2, Cf3)
            Case Else
                LocatePtArc(ShldNeckPt, dpP1, Cf3, gdFNeckLength, Cf3)
        End Select
        ' CfNeckPt is recorded before any band trim, so the diamond marks the true front neck
        ' point rather than the trimmed end.
        CfNeckPt.X = Cf3.X
        CfNeckPt.Y = Cf3.Y
        If udtStyle.CollarBand Then
            If dStyleLineLength > 0 Then LocatePtArc(ShldNeckPt, dpP1, Cf3, dStyleLineLength, Cf3)
        End If
        AddArcBP(ShldNeckPt, dpP1, Cf3)
        If udtStyle.CollarBand = False Then DrawDiamondMarking(CfNeckPt)
        Select Case udtStyle.UClosure
            Case 7, 8 'Button & buttonholes
                ' The negative distance places P2 beyond Cf3 by FExtension, continuing past the
                ' arc's end.
                LocatePtArc(Cf3, dpP1, ShldNeckPt, -FExtension, P2)
                AddLineBP(Cf3, P2)
        End Select
        ' P0 is 0.375 back from the front along the neck arc, then offset 0.375 at a right angle.
        ' It becomes the front end of the stand-line marking arc.
        LocatePtArc(Cf3, dpP1, ShldNeckPt, 0.375, P0)
        LinePt(Cf3, P0, 0.375, -gdRAngle, P0)

        dpP0.X = ShldNeckPt.X
        dpP0.Y = 1
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = 1
        DrawArcMarkings(dpP0, dpP1, P0)
        ' The collar tip P1 lies CollarPoint along the marking arc from P0, offset the same
        ' distance at a right angle.
        LocatePtArc(P0, dpP1, dpP0, udtSetting.CollarPoint, P1)
        LinePt(P0, P1, udtSetting.CollarPoint, -gdRAngle, P1)
        ' With button closures the front edge runs straight from the extension end; otherwise it
        ' curves from Cf3 through P0.
        Select Case udtStyle.UClosure
            Case 7, 8 'Button & buttonholes
                AddLineBP(P2, P1)
            Case Else
                AddArcBP(Cf3, P0, P1)
        End Select
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth + 1
        dpP1.X = 0.25
        dpP1.Y = udtSetting.CollarWidth + 1
        AddArcBP(dpP0, dpP1, P1)

        FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
    End Sub
    ''' <summary>
    ''' Draws a dress shirt collar. It always uses the full front neck length and has no extension
    ''' or neckline special cases.
    ''' </summary>
    Friend Sub DressShirtCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        DrawCollarCB(udtSetting.CollarWidth)
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        ' The front end is set 0.125 short of the front neck length and rotated like the shirt
        ' collar's front point.
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt)
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y

        ' A nonzero length from a previous CollarStand call overrides that end so the collar
        ' matches the stand.
        If dStyleLineLength > 0 Then LocatePtArc(ShldNeckPt, dpP1, CfNeckPt, dStyleLineLength, CfNeckPt)
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2
        P1.Y = udtSetting.CollarWidth
        ' The point sits CollarPoint + 1.5 from the neck end toward a spot half the spread out at
        ' full collar width, which sets how far the tip flares.
        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)

        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = ShldNeckPt.X
        dpP1.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        AddArcBP(dpP1, dpP0, CfStylePt)

        AddLineBP(CfNeckPt, CfStylePt)

        FilledCircleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 116)
    End Sub
    ''' <summary>
    ''' Draws a collar stand or band, records the length of its top edge for the collar drawn after
    ''' it, and moves the piece aside at the end.
    ''' </summary>
    Friend Sub CollarStand()
        Dim dCFExt As Double
        If udtSetting.ButtonWidth < 0.75 Then dCFExt = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dCFExt = 0.5

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)
        Select Case udtStyle.UClosure
            Case 1, 8, 7 'Button & buttonholes
                FExtension = udtSetting.ButtonWidth / 2 + dCFExt
            Case 2 'Zipper front
                ' A zipper front adds BustPoint - 1 on top of the button extension.
                FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dCFExt)
            Case 3 'Lapped wrap
                FExtension = 0
            Case Else
                FExtension = 0
        End Select

        ' Any closure that left no extension gets a 0.5 default, so the front edge is always set
        ' off from center front.
        If FExtension = 0 Then FExtension = 0.5

        StandWidth = udtSetting.CollarBandWidth
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight
        CbNeckPt.X = 0
        CbNeckPt.Y = 0
        CbStylePt.X = 0
        CbStylePt.Y = StandWidth
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        ShldStylePt.X = gdBNeckLength
        ShldStylePt.Y = StandWidth
        ' The front edge is built perpendicular to the line from center front toward a point at
        ' 67% of the neck length on the baseline.
        P0.X = (gdBNeckLength + gdFNeckLength) * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, StandWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)

        DrawCollarCB(StandWidth)

        AddLineBP(CbNeckPt, ShldNeckPt)

        DrawCF(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)
        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        AddLineBP(CbStylePt, ShldStylePt)
        dpP1.X = ShldStylePt.X + 0.25
        dpP1.Y = ShldStylePt.Y
        ' A zero band height gives a straight top edge; otherwise an arc. Either length is saved
        ' in dStyleLineLength.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(ShldStylePt, CfStylePt)
            dStyleLineLength = LINELENGTH(ShldStylePt, CfStylePt)
        Else
            AddArcBP(ShldStylePt, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(ShldStylePt, dpP1, CfStylePt)
        End If
        If FExtension > 0 Then
            Locate(CfNeckPt, CfStylePt, FExtension, P0)
            LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        Else
            P0.X = CfNeckPt.X
            P0.Y = CfNeckPt.Y
        End If
        ' The front corner is rounded. For zipper and button closures the arc's middle point is
        ' offset from CfStylePt; for all others it sits 0.25 above P0.
        Select Case udtStyle.UClosure
            Case 2, 7, 8 'Zipper front & buttonholes
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = CfStylePt.X + 0.25
                P1.Y = CfStylePt.Y + 0.05
                AddArcBP(P0, P1, CfStylePt)
            Case Else
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = P0.X
                P1.Y = P0.Y + 0.25
                AddArcBP(P0, P1, CfStylePt)
        End Select
        ' The neck edge ends at the extension point P0 rather than at center front.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(ShldNeckPt, P0)
        Else
            AddArcBP(ShldNeckPt, CfNeckPt, P0)
        End If
        FilledRectangleMarking(ShldNeckPt)
        ' Style 5 uses the stand as the whole collar, so it skips the circle marking and takes the
        ' collar's own name.
        If udtStyle.CollarStyle <> 5 Then FilledCircleMarking(ShldStylePt)

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25
        If udtStyle.CollarStyle = 5 Then
            gsPieceName = udtStyleText.CollarStyle & " Collar"
        Else
            gsPieceName = "Collar Stand"
        End If
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 117)
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a mandarin collar as a single stand whose front edge rises from a neck point lifted
    ''' 0.5 at center front.
    ''' </summary>
    Friend Sub MandarinCollar()
        Dim dTemp As Double
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                dTemp = gdBNeckLength + gdFNeckLength / 2
            Case Else
                dTemp = gdBNeckLength + gdFNeckLength
        End Select
        StandWidth = udtSetting.CollarWidth
        CfNeckPt.X = dTemp
        CfNeckPt.Y = 0.5
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        ' The front edge is turned square to the line toward 67% of dTemp on the baseline, as in
        ' CollarStand.
        P0.X = dTemp * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)

        DrawCollarCB(StandWidth)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP0, CfNeckPt)

        DrawDiamondMarking(CfNeckPt)
        AddLineBP(CfNeckPt, CfStylePt)
        ' The center front label is added only for neckline 1.
        Select Case udtStyle.FNeckline
            Case 1
                dpP0.X = CfNeckPt.X - 0.25
                dpP0.Y = StandWidth / 2
                DrawCFText(dpP0)
        End Select
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        AddArcBP(dpP0, dpP1, CfStylePt)

        ' These steps build guide markings for the rounded front corner: one point a third of the
        ' stand width down the front edge, and two points 1.25 and 1.5 along the top edge from the
        ' front.
        Locate(CfStylePt, CfNeckPt, StandWidth / 3, P1)
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.25, P0)
        ' CfStylePt is overwritten here after the outline is drawn, so it no longer holds the
        ' corner point.
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.5, CfStylePt)
        DrawArcMarkings(P1, P0, CfStylePt)

        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        If udtStyle.BClosure = 0 Then giBodySideXData = 209
        DrawText(dpP0, 117)
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)
    End Sub
End Module
