''' <summary>
''' Draws the front neckline of the bodice pattern in the active CAD drawing. DrawFrontNeckline
''' picks a layer and colour, then dispatches on udtStyle.FNeckline (and on collar or shawl codes)
''' to one shape routine; the raglan, yoke and shirt-yoke entry points call the same shape routines
''' with a different neck point. Most shape routines first fetch the centre-front neck point with
''' GetCfNeckPoint, draw arcs and lines through AddArcBP, AddLineBP or the marking helpers, and
''' leave the drawn length in gdFNeckLength. The module-level points are shared scratch space that
''' each routine overwrites, so nothing in them should be relied on between calls. DrawJewelNeckline
''' also writes gdpFNeckPt, which changes what later routines read as the neck point.
''' </summary>
Module modNecklineShapesFront
    ''' <summary>
    ''' Scratch points reused by every shape routine; a call into another routine of this module can
    ''' overwrite them mid-sequence.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private Int1 As Point2d
    ''' <summary>
    ''' Set only by DrawShirtYokeFrontNeckline, just before it is passed to
    ''' DrawAlternateCenterFront.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' Passed to GetExtensions before use; FExtension is then the x position of the vertical line
    ''' that the seam-allowance and closure steps draw against.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Holds the length of the upper jewel arc in the FDarts = 3 case, so it can be added to the
    ''' lower arc's length.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Filled by GetCfNeckPoint at the start of most shape routines; DrawBoatNeckline uses its own
    ''' parameter instead.
    ''' </summary>
    Private CfNeckPt As Point2d

    ''' <summary>
    ''' The layer is set here before dispatch, so any shape routine that sets no layer of its own
    ''' draws on the one chosen below.
    ''' </summary>
    Friend Sub DrawFrontNeckline(ByVal FinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        ' These locals shadow the module fields of the same names; only the local CfNeckPt reaches
        ' a shape routine, and only DrawBoatNeckline receives it.
        Dim CfNeckPt As Point2d
        Dim EndPoint As Point2d
        Dim dpP0 As Point2d

        GetCfNeckPoint(CfNeckPt)

        ' A copy of the global shoulder neck point, passed by value, so shape routines cannot
        ' alter the global through this parameter.
        EndPoint.X = gdpFNeckPt.X
        EndPoint.Y = gdpFNeckPt.Y

        dpP0.X = gdpFShldPt.X
        dpP0.Y = gdpFShldPt.Y

        ' FDarts = 4 overrides the caller's layer with layer 102 and colUSFront.
        Select Case udtStyle.FDarts
            Case 4
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
            Case Else
                gActiveCAD.SetLayer(-1, iLayerNum)
                gActiveCAD.SetColor(-1, LayerColor)
        End Select

        ' Codes 12 and any code not listed draw nothing and leave gdFNeckLength unchanged.
        Select Case udtStyle.FNeckline
            Case 1, 3, 14, 16
                Call DrawJewelNeckline(EndPoint)
            Case 4
                Call DrawScoopNeckline(EndPoint)
            Case 2
                Call DrawJeweledVeeNeckline(EndPoint)
            Case 8
                DrawVeeBoatNeckline()
            Case 5
                Call DrawVeeNeckline(EndPoint)
            Case 6
                Call DrawCurvedVeeNeckline(EndPoint)
            Case 9
                Call DrawSquareNeckline(EndPoint)
            Case 7
                Call DrawBoatNeckline(CfNeckPt)
            Case 13
                ' Forcing UClosure to 16 changes the shared style record, so later code that reads
                ' udtStyle.UClosure sees 16.
                udtStyle.UClosure = 16
                Call BandNeckline(FinLength)
            Case 15
                Call ShelleyNeckline(iLayerNum, LayerColor)
            Case 100
                Call DrawFrontTunicNeckline(EndPoint, iLayerNum, LayerColor)
            Case 10
                ' CollarStyle 19 selects the revere shape and any other value the lapel; the
                ' "Formal Vest" style name picks a vest variant that takes no layer arguments.
                Select Case udtStyle.CollarStyle
                    Case 19
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                Call RevereVestNeckline()
                            Case Else
                                Call RevereNeckline(iLayerNum, LayerColor)
                        End Select
                    Case Else
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                Call LapelVestNeckline()
                            Case Else
                                Call LapelNeckline(iLayerNum, LayerColor)
                        End Select
                End Select
            Case 11
                ' Only shawl types 1 to 3 draw; any other value leaves the neckline undrawn.
                Select Case udtStyle.ShawlType
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Formal Vest"
                                Call ShawlVestCollar()
                            Case Else
                                Call ShawlCollar(iLayerNum, LayerColor)
                        End Select
                    Case 2
                        Call WingShawlCollar(iLayerNum, LayerColor)
                    Case 3
                        Call NotchedShawlCollar(iLayerNum, LayerColor)
                End Select
            Case 12
        End Select
    End Sub

    ''' <summary>
    ''' With FDarts = 3 the curve is split at gdpMidFNeckPt into two arcs on different layers and
    ''' their lengths are summed; otherwise a single arc runs from FNeckPt to centre front.
    ''' </summary>
    Friend Sub DrawJewelNeckline(ByVal FNeckPt As Point2d)

        Call GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.FDarts
            Case 3
                ' Component flag 2 puts both arcs on the facing layer 129; otherwise the upper arc
                ' goes on 102 and the lower on 100.
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, 129)
                        gActiveCAD.SetColor(-1, colFacingFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select

                ' Example: FNeckPt.X = 3 and both settings 0 give a split point at X 3.6875, Y
                ' CfNeckPt.Y + 0.8125.
                gdpMidFNeckPt.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
                gdpMidFNeckPt.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight

                dpP1.X = FNeckPt.X + 1 / 4
                dpP1.Y = CfNeckPt.Y + 7 / 4

                Call AddArcBP(gdpMidFNeckPt, dpP1, FNeckPt)
                ' Measured with the same three points just drawn, so LegLength matches the upper
                ' arc.
                LegLength = LENGTHOFARC(gdpMidFNeckPt, dpP1, FNeckPt)

                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, 129)
                        gActiveCAD.SetColor(-1, colFacingFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                ' The middle point sits a quarter unit on the negative side of x = 0 at
                ' centre-front neck height; the single-arc branch below uses the same point.
                dpP1.X = -1 / 4
                dpP1.Y = CfNeckPt.Y

                Call AddArcBP(CfNeckPt, dpP1, gdpMidFNeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpMidFNeckPt) + LegLength
            Case Else
                dpP1.X = -1 / 4
                dpP1.Y = CfNeckPt.Y

                ' Garment type 1 draws the arc with markings instead of as a plain arc; the length
                ' is measured the same way either way.
                If giGarmentType = 1 Then
                    Call DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
                Else
                    Call AddArcBP(FNeckPt, dpP1, CfNeckPt)
                End If
                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
        End Select

        ' Writes the neck point back to the global, so when a raglan midpoint is passed in,
        ' gdpFNeckPt becomes that midpoint.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    Friend Sub DrawJeweledVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)

        Call GetCfNeckPoint(CfNeckPt)

        ' add the neckline
        dpP0.X = -1 + udtSetting.FNeckWidth
        ' Example: Cf = 15 with both settings 0 puts the arc start at (-1, 14.5), half a unit
        ' above the measurement, in contrast to the +0.5 used by the vee-boat shape.
        dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
        dpP1.X = FNeckPt.X
        dpP1.Y = FNeckPt.Y - 0.25

        Call AddArcBP(dpP0, dpP1, FNeckPt)
        ' Only the arc is counted; the line to centre front drawn below is not added.
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        ' Closures 0 and 7 get a centre-front line whose style depends on garment type and flare;
        ' every other closure gets a plain line.
        Select Case udtStyle.UClosure
            Case 0, 7
                If giGarmentType = 5 Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    Call AddLineBP(dpP0, CfNeckPt)
                Else
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    If gbFlareCf = True Then
                        Call AddLineBP(dpP0, CfNeckPt)
                    Else
                        Call DrawCF(dpP0, CfNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            ' Each end is stepped SeamAll along the line and offset by SeamAll;
                            ' the reversed direction and opposite angle sign are paired so P0 and
                            ' P1 land on the same side, giving a parallel line.
                            Call Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            Call LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)

                            Call Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y

                            dpP1.X = FExtension
                            dpP1.Y = 0

                            ' Int1 is where the offset line crosses the vertical line at x =
                            ' FExtension running from neck height to y = 0.
                            Call FindInt(P0, P1, dpP0, dpP1, Int1)

                            Call DrawHemlineSeam(P0, Int1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y

                            Call DrawCF(dpP0, Int1)

                            ' A negative distance moves P1 to the opposite side of P0 before the
                            ' two short seam closing strokes are drawn.
                            Call Locate(P0, P1, -udtSetting.SeamAll, P1)
                            Call DrawHemlineSeam(P1, P0)

                            Call LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Call DrawHemlineSeam(P0, P1)
                        End If
                    End If
                End If
            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, CfNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a quarter-unit-biased arc from centre front to a low point, then a straight line up to
    ''' FNeckPt, summing both lengths.
    ''' </summary>
    Friend Sub DrawScoopNeckline(ByVal FNeckPt As Point2d)
        ' Local shadow of the module field.
        Dim dpP2 As Point2d

        Call GetCfNeckPoint(CfNeckPt)

        dpP1.X = -1 / 4
        dpP1.Y = CfNeckPt.Y

        dpP2.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        ' Example: FNeckPt.X = 3 and CfNeckPt.Y = 10 with settings 0 give (3.6875, 11.8125), a
        ' full unit deeper than the jewel split point.
        dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight

        Call AddArcBP(CfNeckPt, dpP1, dpP2)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)
        Call AddLineBP(FNeckPt, dpP2)
        gdFNeckLength += LINELENGTH(FNeckPt, dpP2)
    End Sub

    ''' <summary>
    ''' A single straight line from centre front to FNeckPt; closures 0 and 7 start it at x =
    ''' FExtension instead of at CfNeckPt.
    ''' </summary>
    Friend Sub DrawVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)

        Call GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure
            Case 0, 7
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y

                If giGarmentType = 5 Then
                    Call AddLineBP(dpP0, FNeckPt)
                Else
                    Call DrawMarkings(dpP0, FNeckPt)
                End If

                gdFNeckLength = LINELENGTH(dpP0, FNeckPt)

                ' Garment type 5 already got a plain line above and gets no seam-allowance lines.
                If udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
                    Call Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                    ' The angle signs are the reverse of the jeweled vee's, so the offset falls on
                    ' the other side of the line.
                    Call LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

                    Call Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                    Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y

                    dpP1.X = FExtension
                    dpP1.Y = 0

                    Call FindInt(P0, P1, dpP0, dpP1, Int1)
                    Call DrawHemlineSeam(P1, Int1)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y

                    Call DrawCF(dpP0, Int1)

                    Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                    Call DrawHemlineSeam(P1, P0)

                    Call LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    Call DrawHemlineSeam(P0, P1)
                End If
            Case Else
                Call AddLineBP(CfNeckPt, FNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Like the vee but curved, with the arc's middle point a quarter unit back from the start and
    ''' a quarter unit lower, shifted by the width and height settings.
    ''' </summary>
    Friend Sub DrawCurvedVeeNeckline(ByVal FNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)

        Call GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.UClosure
            Case 0, 7
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                ' Example: FExtension = 1 and CfNeckPt.Y = 10 with settings 0 give a middle point
                ' of (0.75, 10.25).
                dpP1.X = dpP0.X - 1 / 4 + udtSetting.FNeckWidth
                dpP1.Y = dpP0.Y + 1 / 4 + udtSetting.FNeckHeight
                ' Measured before drawing, so the length is the same whichever branch draws the
                ' arc.
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

                ' This branch draws a plain arc without markings.
                If udtStyle.FDarts = 4 Or giGarmentType = 5 Then
                    Call AddArcBP(dpP0, dpP1, FNeckPt)
                Else
                    Call DrawArcMarkings(dpP0, dpP1, FNeckPt)

                    If udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
                        dpP1.X = dpP0.X - 1 / 4 + udtSetting.FNeckWidth
                        dpP1.Y = dpP0.Y + 1 / 4 + udtSetting.FNeckHeight

                        ' Two points on the arc, at 3 and at 3 minus SeamAll, define a short
                        ' chord; P2 is then offset from it by SeamAll to guide the curved seam
                        ' line.
                        Call LocatePtArc(dpP0, dpP1, FNeckPt, 3, P2)
                        Call LocatePtArc(dpP0, dpP1, FNeckPt, 3 - udtSetting.SeamAll, P3)
                        Call LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)

                        Call Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                        Call LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)

                        Call Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                        Call LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                        ' Int1 is placed directly rather than by intersection, SeamAll from the
                        ' neck height on the x = FExtension line.
                        Int1.X = FExtension
                        Int1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawHemlineSeamCurve(P1, P2, Int1)

                        dpP0.X = FExtension
                        dpP0.Y = CfNeckPt.Y

                        Call DrawCF(dpP0, Int1)

                        Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                        Call DrawHemlineSeam(P1, P0)

                        Call LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        Call DrawHemlineSeam(P0, P1)
                    End If
                End If
            Case Else
                ' Here the arc starts at CfNeckPt itself; closures 1 and 2 then add a straight
                ' line across to x = FExtension.
                dpP1.X = CfNeckPt.X - 1 / 4 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 1 / 4 + udtSetting.FNeckHeight
                Call AddArcBP(CfNeckPt, dpP1, FNeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y
                        Call AddLineBP(CfNeckPt, dpP1)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The corner's X comes from gdpFNeckPt, not from the FNeckPt parameter, so a raglan midpoint
    ''' changes only the first line's start.
    ''' </summary>
    Friend Sub DrawSquareNeckline(ByVal FNeckPt As Point2d)

        Call GetCfNeckPoint(CfNeckPt)

        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Call AddLineBP(FNeckPt, dpP1)
        ' The recorded length covers the neck point to the corner, plus the
        ' corner-to-centre-front line drawn below.
        gdFNeckLength = LINELENGTH(FNeckPt, dpP1)

        ' Example: gdpFNeckPt.X = 3, CfNeckPt.Y = 12 and settings 0 put the corner at (4, 12),
        ' making this second line horizontal and 4 long.
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Call AddLineBP(dpP0, dpP1)
        gdFNeckLength += LINELENGTH(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Arcs from a point half a unit below the Cf measurement to the global neck point; unlike the
    ''' other vee shapes it does not set gdFNeckLength.
    ''' </summary>
    Friend Sub DrawVeeBoatNeckline()

        GetExtensions(FExtension, BExtension)

        Call GetCfNeckPoint(CfNeckPt)

        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
        dpP1.X = -1 - 1 / 4 + udtSetting.FNeckWidth
        dpP1.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight

        Call AddArcBP(dpP0, dpP1, gdpFNeckPt)

        Select Case udtStyle.UClosure
            Case 0, 7
                ' A "Bodysuit" style or FDarts = 4 gets a plain centre-front line, with no
                ' seam-allowance construction.
                If udtStyleText.UStyle = "Bodysuit" Or udtStyle.FDarts = 4 Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                    Call AddLineBP(dpP0, CfNeckPt)
                Else
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                    If gbFlareCf = True Then
                        Call AddLineBP(dpP0, CfNeckPt)
                    Else
                        Call DrawCF(dpP0, CfNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            Call Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            Call LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)

                            Call Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            Call LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y

                            dpP1.X = FExtension
                            dpP1.Y = 0

                            Call FindInt(P0, P1, dpP0, dpP1, Int1)
                            Call DrawHemlineSeam(P0, Int1)

                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y

                            Call DrawCF(dpP0, Int1)

                            Call Locate(P0, P1, -udtSetting.SeamAll, P1)
                            Call DrawHemlineSeam(P1, P0)

                            Call LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Call DrawHemlineSeam(P0, P1)
                        End If
                    End If
                End If
            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                Call AddLineBP(dpP0, CfNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Uses the CfNeckPt it is given rather than the module field, and does not record
    ''' gdFNeckLength.
    ''' </summary>
    Friend Sub DrawBoatNeckline(ByVal CfNeckPt As Point2d)

        dpP1.X = -1 / 4 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Call AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
    End Sub

    ''' <summary>
    ''' Moves the neck end of the neckline to gdpRaglanFMidNeck, a point 5/4 along the jewel arc
    ''' from the shoulder neck point, and draws the chosen shape to it.
    ''' </summary>
    Friend Sub DrawRaglanFrontNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim FNeckPt As Point2d
        Dim CfNeckPt As Point2d

        Call GetCfNeckPoint(CfNeckPt)

        ' Local FNeckPt and CfNeckPt shadow the module fields; the shape routines refetch their
        ' own centre-front point.
        FNeckPt.X = gdpFNeckPt.X   ' just a temporary hold as the work point may change
        FNeckPt.Y = gdpFNeckPt.Y

        dpP1.X = -1 / 4
        dpP1.Y = CfNeckPt.Y
        Call LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 5 / 4, gdpRaglanFMidNeck)

        Select Case udtStyle.FNeckline
            Case 1, 3, 14
                dpP1.X = -1 / 4
                dpP1.Y = CfNeckPt.Y
                Call LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 5 / 4, gdpRaglanFMidNeck)
                Call DrawJewelNeckline(gdpRaglanFMidNeck)
                ' DrawJewelNeckline has just set gdpFNeckPt to gdpRaglanFMidNeck, so this length
                ' runs from centre front to the raglan midpoint.
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

            Case 4
                Call DrawScoopNeckline(gdpRaglanFMidNeck)

            Case 9
                Call DrawSquareNeckline(gdpRaglanFMidNeck)

            Case 6
                Call DrawCurvedVeeNeckline(gdpRaglanFMidNeck)

            Case 5
                Call DrawVeeNeckline(gdpRaglanFMidNeck)

            Case 10
                ' The lapel shape is drawn without the raglan midpoint.
                Call LapelNeckline(iLayerNum, LayerColor)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the neckline on the yoke layer 131, then the closure between the neck point and the
    ''' yoke seam.
    ''' </summary>
    Friend Sub DrawYokeFrontNeckline(ByVal YokeDepth As Double)
        Dim FNeckPt As Point2d
        Dim CfNeckPt As Point2d

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        Call GetCfNeckPoint(CfNeckPt)
        Call GetExtensions(FExtension, BExtension)

        ' Example: CfNeckPt.Y = 10 and YokeDepth = 11 move the neck point to 11.5, half a unit
        ' past the yoke line.
        If YokeDepth > CfNeckPt.Y Then
            CfNeckPt.Y = YokeDepth + 1 / 2
        End If

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        Dim YokeCfPoint As Point2d
        YokeCfPoint.X = 0
        YokeCfPoint.Y = YokeDepth
        ' With a centre-front X of 0, the example above gives gdFinCFLength = 0.5.
        gdFinCFLength = LINELENGTH(CfNeckPt, YokeCfPoint)

        ' Only boat necklines and the closure calls use this adjusted point; the other shapes
        ' refetch their own.
        Select Case udtStyle.FNeckline
            Case 1, 3
                Call DrawJewelNeckline(FNeckPt)
            Case 2
                Call DrawJeweledVeeNeckline(FNeckPt)
            Case 6
                Call DrawCurvedVeeNeckline(FNeckPt)
            Case 5
                Call DrawVeeNeckline(FNeckPt)
            Case 8
                DrawVeeBoatNeckline()
            Case 4
                Call DrawScoopNeckline(FNeckPt)
            Case 7
                Call DrawBoatNeckline(CfNeckPt)
            Case 9
                Call DrawSquareNeckline(FNeckPt)
        End Select

        ' YokeSeam 4 skips the closure; closure codes not listed also draw none.
        If udtStyle.YokeSeam <> 4 Then
            Select Case udtStyle.UClosure
                Case 1, 2, 5, 12
                    Call DrawSingleBreastedClosure(FExtension, CfNeckPt, YokeCfPoint, udtSetting.SeamAll, 131, colYFront)
                Case 4
                    Call DrawButtonPlacketClosure(FExtension, CfNeckPt, YokeCfPoint, udtSetting.SeamAll, 131, colYFront)
                Case 3, 14
                    Call DrawFrontZipperClosure(FExtension, CfNeckPt, YokeCfPoint, udtSetting.SeamAll, 131, colYFront)
                Case 0, 7
                    Call DrawFrontNoClosure(CfNeckPt, YokeCfPoint, udtSetting.SeamAll, 131, colYFront)
            End Select
        End If
    End Sub

    Friend Sub DrawShirtYokeFrontNeckline(ByVal FNeckPt As Point2d, ByVal FinLength As Double)
        Dim TmpCfNeckPt As Point2d

        TmpCfNeckPt.X = 0
        TmpCfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' A shaped hem (HemShape above 1) or any hemline treatment uses the seam allowance instead
        ' of the hem width.
        If udtStyle.HemShape > 1 Or udtStyle.HemlineTreatment <> 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        Call GetCfNeckPoint(TmpCfNeckPt)
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterFront(TmpCfNeckPt, FinLength, FExtension, HemAllowance, 100, colUFront)

        ' Only jewel, jeweled vee and scoop codes are drawn here; other codes draw the centre
        ' front alone.
        Select Case udtStyle.FNeckline
            Case 1, 3
                Call DrawJewelNeckline(FNeckPt)
            Case 2
                Call DrawJeweledVeeNeckline(FNeckPt)
            Case 4
                Call DrawScoopNeckline(FNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a tunic neckline whose centre-front end is moved from CfNeckPt by FConstant and the
    ''' width and height settings, with marking lines tying it back to the true neck point.
    ''' </summary>
    Friend Sub DrawFrontTunicNeckline(ByVal FNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim FConstant As Double = 1 / 2
        Dim CfPoint1 As Point2d
        Dim CfPoint2 As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call GetCfNeckPoint(CfNeckPt)

        ' Example: CfNeckPt.X = 0, Cf = 15 and settings 0 give CfPoint1 = (-0.5, 14.5).
        CfPoint1.X = CfNeckPt.X - FConstant + udtSetting.FNeckWidth
        CfPoint1.Y = udtMeas.Cf - 1 / 2 + udtSetting.FNeckHeight

        CfPoint2.X = CfPoint1.X
        CfPoint2.Y = CfNeckPt.Y + FConstant

        ' Raglan puts the arc's middle point a quarter unit back from CfPoint1 at its height;
        ' other styles put it a quarter unit above FNeckPt.
        Select Case udtStyleText.UStyle
            Case "Raglan"
                dpP1.X = CfPoint1.X - 0.25
                dpP1.Y = CfPoint1.Y
            Case Else
                dpP1.X = FNeckPt.X
                dpP1.Y = FNeckPt.Y - 1 / 4
        End Select

        Call AddArcBP(CfPoint1, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(CfPoint1, dpP1, FNeckPt)

        Call DrawMarkings(CfPoint1, CfPoint2)  ' neckline-cf
        Call DrawMarkings(CfPoint2, CfNeckPt)  ' from true neckpt to new n/p

        dpP0.X = CfNeckPt.X
        dpP0.Y = CfPoint1.Y

        ' A horizontal line from CfPoint1 back to the true centre-front X at the neckline's
        ' height.
        Call AddLineBP(CfPoint1, dpP0)
        Call DrawMarkings(CfNeckPt, dpP0)

        ' With a seam allowance, the centre-front marking is extended past that height by SeamAll.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfPoint1.Y + udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)
        End If
    End Sub
End Module
