' modNotchedCollars routines of modNotchedCollars.vb that 013 also compile (linked).

Partial Module modNotchedCollars

    ''' <summary>
    ''' Draws the front lapel edge, roll line markings and notch marker on the given layer and
    ''' colour. It leaves its results in shared points (gdpRollLineTop, LapelPt, NotchPt, dpRollBot,
    ''' FNeckPt) rather than returning them. It reads gdpFNeckPt and gdpFShldPt, so those must hold
    ''' the current neck and shoulder points before it is called.
    ''' </summary>
    Friend Sub LapelNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim dpArcPt As modStructures.Point2d = Nothing
        Dim lNumPts As Long = Nothing
        Dim CollarWidth As Double
        Dim P3 As modStructures.Point2d
        ' dRadius is used only by the rounded-corner branch, which sets the arc ends 2.0 and 1.75
        ' from LapelPt.
        Dim dRadius As Double = 2.0#

        ' Only LapelStyle 3 is handed off, and it returns at once. The square routine sets its own
        ' layer and colour, so nothing below runs for that style.
        Select Case udtStyle.LapelStyle
            Case 3 ' SQUARED

                Call SquareLapelNeckline(iLayerNum, LayerColor)
                Exit Sub
        End Select

        gActiveCAD.SetLayer(-1, iLayerNum) 'Front Neckline
        gActiveCAD.SetColor(-1, LayerColor)

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        ' GetExtensions runs first so FExtension is current for the roll line bottom. For example,
        ' Cf = 16 and FNeckDepth = 4 put dpRollBot at (FExtension, 12).
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Generate the Convergence point arc at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' Half the collar width less 0.25. A CollarWidth setting of 3.0 gives 1.25, which extends
        ' the shoulder-to-neck line that far past FNeckPt to make P3.
        CollarWidth = udtSetting.CollarWidth / 2 - 0.25
        LOCATE(gdpFShldPt, FNeckPt, LegLength + CollarWidth, P3)
        LOCATE(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf
        ' The roll line from dpRollBot through P3 is intersected with the horizontal line at Y =
        ' Cf formed by dpP0 and dpP1. The result goes into gdpRollLineTop, which the notch-depth
        ' LOCATE on the next step then overwrites in place.
        FindArcInt(dpRollBot, P3, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lNumPts)

        'Locate the Notch Depth on the Roll Line Top
        LOCATE(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        'Caclulate the Notch and Lapel Pts
        dpP1.X = 0.0# : dpP1.Y = gdpRollLineTop.Y

        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        ' dpP1 sits at X = 0 at the roll line top's height, so LegLength is the horizontal
        ' distance to center. For example, a roll line top at X = 2.5 and LapelWidth = 3 place
        ' LapelPt 5.5 from gdpRollLineTop, carried past the center line.
        LOCATE(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)

        'convert the Lapel Angle to Radion
        dAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' P4 is FNeckPt turned through the negated right angle about the shoulder-to-neck
        ' direction. The FindInt below uses it as the neckline direction, giving NotchPt where the
        ' lapel line meets it.
        LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)

        LegLength = LINELENGTH(NotchPt, LapelPt)
        ' LapelPt is both input and output here. It is swung about NotchPt by the lapel angle
        ' while keeping its distance, so every later use sees the angled point.
        LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)

        DrawMarkings(gdpRollLineTop, dpRollBot)
        CircleMarking(gdpRollLineTop)

        'Plot the Notch
        'Pt 7 Determined Above
        LOCATE(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        DrawTriangleMarking(NotchPt)
        Select Case udtStyleText.UStyle
            ' For Raglan the arc starts at gdpRaglanFMidNeck instead. dpMidNeck is rebuilt from
            ' that start, then shifted in X by 0.2 - NotchDepth * 0.1. NotchDepth 1 gives +0.1, 2
            ' gives 0, and 3 gives -0.1.
            Case "Raglan" : FNeckPt.X = gdpRaglanFMidNeck.X : FNeckPt.Y = gdpRaglanFMidNeck.Y
                'Generate the Convergence point arc at the Front Shoulder
                'Foinf the INT of Both Points at the Too Notch
                LOCATE(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
                LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)
                dpMidNeck.X = dpMidNeck.X + 0.2 - (udtSetting.NotchDepth * 0.1)
        End Select
        ' The neckline arc is defined by FNeckPt, dpMidNeck and gdpRollLineTop. For non-Raglan
        ' styles dpMidNeck comes from the 0.25 offset computed before the roll line intersection.
        AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        ' LapelShape 2 rounds the lapel corner, and any other value keeps it pointed. Inside each,
        ' LapelStyle 2 raises LapelPt by PeakDepth above NotchPt to form a peak.
        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)
                        If udtStyle.UClosure = 2 Then
                            ' The guide point for the arc down to dpRollBot depends on the
                            ' closure. UClosure 2 puts it 0.5 above the roll line bottom.
                            ' Otherwise it sits 0.03 right of and 0.5 below the lapel point, e.g.
                            ' LapelPt (6, 13) gives (6.03, 12.5).
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                        End If

                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        LocateMid(NotchPt, LapelPt, dpArcPt)

                        ' P1 and P0 are taken on the arc from LapelPt to dpRollBot at half the
                        ' notch-to-peak length and 0.25 beyond it. The peak is then drawn as a
                        ' line to the midpoint plus an arc through P1 ending at P0.
                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2), P1)
                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, dpArcPt)
                        AddArcBP(dpArcPt, P1, P0)

                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            ' The guide point is recomputed from P0, because the lower arc now
                            ' starts at P0 rather than at LapelPt.
                            dpP1.X = P0.X + 0.03 : dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)

                    Case Else
                        ' The rounded corner is cut back 2.0 along both edges meeting at LapelPt.
                        ' An arc through P1 (1.75 along) replaces the corner, and straight lines
                        ' join it to the roll line top and the roll line bottom.
                        LOCATE(LapelPt, gdpRollLineTop, dRadius, P0)
                        LOCATE(LapelPt, gdpRollLineTop, dRadius - 0.25, P1)

                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                        End If

                        LOCATE(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)
                        AddLineBP(gdpRollLineTop, P0)
                        AddLineBP(P4, dpRollBot)
                End Select
            Case Else
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)
                        AddLineBP(LapelPt, NotchPt)
                    Case Else
                        ' A plain pointed lapel is one straight edge from LapelPt to the roll line
                        ' top.
                        AddLineBP(LapelPt, gdpRollLineTop)
                End Select

                ' Both closure cases draw the same arc call and differ only in the guide point
                ' dpP1.
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Builds the upper collar piece on layer 116: collar band, center back line by back closure
    ''' type, sewline, lapel reference and notch. It then adds seams, aligns, labels and separates
    ''' the piece. It redoes the lapel geometry of LapelNeckline, so it also rewrites
    ''' gdpRollLineTop, LapelPt, NotchPt and TopNotch.
    ''' </summary>
    Friend Sub NotchedUpperCollar()
        '--------------------------------------------------------------
        'Lapel with a Notch Collar
        '--------------------------------------------------------------
        Dim lNumPts As Long = Nothing
        Dim CollarWidth As Double
        Dim P3, P7, P8 As modStructures.Point2d

        ' Layer 116 must match the layer passed to AddSeams, AlignPieces, DrawText and
        ' SeparatePieces below, or those steps work on a different piece.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar) 'Upper Collar

        Call GetExtensions(FExtension, BExtension)

        ' Roll types 1 to 4 map to 0.5, 1.0, 1.5 and 2.0. Any other value leaves dRollAmount at
        ' whatever it held before, since it is not declared here.
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 0.5
            Case 2 : dRollAmount = 1.0#
            Case 3 : dRollAmount = 1.5
            Case 4 : dRollAmount = 2.0#
        End Select

        Dim dNotchAngle As Double = DEG2RAD(udtSetting.NotchAngle)
        Dim dLapelAngle As Double = DEG2RAD(udtSetting.LapelAngle)

        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Generate the Convergence point arc at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch

        Dim dpTemp As Double = LINELENGTH(FNeckPt, gdpFShldPt) : CollarWidth = udtSetting.CollarWidth / 2 - 0.25
        ' P3 is the roll line's far point, as in LapelNeckline. P8 then lies beyond P3 by the back
        ' neck length, measured from dpRollBot.
        LOCATE(gdpFShldPt, FNeckPt, dpTemp + CollarWidth, P3)

        'Generate the Convergence point arc at the Back Neck
        dpTemp = LINELENGTH(dpRollBot, P3) : LOCATE(dpRollBot, P3, dpTemp + gdBNeckLength, P8)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf
        FindArcInt(dpRollBot, P3, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lNumPts)

        'Locate the Notch Depth on the Roll Line Top
        LOCATE(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        'Plot the Collar Band
        LOCATE(P8, P3, CollarWidth + dRollAmount, P9)
        ' P9 is placed the band width plus roll amount from P8 toward P3, then turned a right
        ' angle about P8. For example, CollarWidth 3 and roll type 2 give 1.25 + 1.0 = 2.25.
        LinePt(P8, P9, CollarWidth + dRollAmount, -gdRAngle, P9)
        ' P10 is 0.5 from the front neck point toward the shoulder. The collar neck edge runs from
        ' there a back neck length toward P9 to give CbStylePt.
        LOCATE(FNeckPt, gdpFShldPt, 0.5, P10)
        LOCATE(P10, P9, gdBNeckLength, CbStylePt)
        AddLineBP(P10, CbStylePt)

        LOCATE(CbStylePt, P10, udtSetting.CollarWidth, CbNeckPt)
        ' CbNeckPt is the full CollarWidth setting from CbStylePt, turned a right angle, so the
        ' center back edge is square to the neck edge.
        LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)
        Select Case udtStyle.BClosure
            ' Closures 3 and 4 add a BExtension-wide tab beyond the center back. The tab's outer
            ' edge is marked for 3 copies through XData on the last entity drawn, and that tagging
            ' needs gActiveCAD.Last to succeed first.
            Case 4, 3
                DrawCB(CbStylePt, CbNeckPt)
                LOCATE(CbNeckPt, CbStylePt, BExtension, dpP0)
                LinePt(CbNeckPt, dpP0, BExtension, -gdRAngle, dpP0)
                LOCATE(CbStylePt, CbNeckPt, BExtension, dpP1)
                LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
                AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
                AddLineBP(CbStylePt, dpP1)
                AddLineBP(CbNeckPt, dpP0)
            Case 1, 2
                ' For closures 1 and 2 the center back is a plain seam line tagged for 3 copies.
                AddLineBP(CbStylePt, CbNeckPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
            Case Else
                ' Other closures treat the center back as a fold and mark it as a mirror line.
                DrawCB(CbStylePt, CbNeckPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                ' With a seam allowance, the negated SeamAll distance puts dpP0 and dpP1 on the
                ' far side of each end from the other end. This continues the center back line
                ' through the seam allowance at both ends.
                If udtSetting.SeamAll > 0.0# Then
                    LOCATE(CbNeckPt, CbStylePt, -udtSetting.SeamAll, dpP0)
                    LOCATE(CbStylePt, CbNeckPt, -udtSetting.SeamAll, dpP1)
                    DrawCB(CbNeckPt, dpP0)
                    DrawCB(CbStylePt, dpP1)
                End If
        End Select

        'Plot the Sewline
        LOCATE(CbStylePt, CbNeckPt, CollarWidth, P8)
        ' The sewline arc is defined by P10, a point 0.25 from P10 on the side away from
        ' CbStylePt, and the roll line top.
        LOCATE(P10, CbStylePt, -0.25, dpMidNeck)
        AddArcBP(P10, dpMidNeck, gdpRollLineTop)

        LOCATE(CbNeckPt, CbStylePt, gdBNeckLength, P7)
        ' P7 lies a back neck length from CbNeckPt, turned a right angle, on the collar's outer
        ' edge. The outer-edge points P0 and P1 are measured from it.
        LinePt(CbNeckPt, P7, gdBNeckLength, gdRAngle, P7)

        dpP1.X = 0.0# : dpP1.Y = gdpRollLineTop.Y

        ' Same lapel construction as LapelNeckline, except that the FindInt pivot is stored in P2,
        ' leaving NotchPt free for the marker point.
        Dim clpCollarWidth As Double = LINELENGTH(gdpRollLineTop, dpP1)
        LOCATE(gdpRollLineTop, dpP1, clpCollarWidth + udtSetting.LapelWidth, LapelPt)

        'convert the Lapel Angle to Radion
        dLapelAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        clpCollarWidth = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, (clpCollarWidth), -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, P2)

        clpCollarWidth = LINELENGTH(P2, LapelPt)
        LinePt(P2, LapelPt, clpCollarWidth, dLapelAngle, LapelPt)

        LOCATE(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)

        'Draw the Spine line
        AddLineBP(gdpRollLineTop, NotchPt)

        ' P10 is the point 0.5 from the front neck toward the shoulder, where the neck edge
        ' starts.
        FilledRectangleMarking(P10)

        ' P9 is the band point from above, so the markings run roll line top to band point and
        ' band point to lapel point.
        DrawMarkings(gdpRollLineTop, P9)
        DrawMarkings(P9, LapelPt)
        CircleMarking(gdpRollLineTop)

        'Draw the Rope Line
        If udtSetting.NotchPoint <> 0.0# Then
            ' A nonzero NotchPoint draws the collar's own notch tip. Zero hands the notch to
            ' NotchUserNotch instead.
            Select Case udtStyle.NotchShape
                Case 2
                    ' TopNotch starts NotchPoint to the right of NotchPt. It is swung by the notch
                    ' angle only when that angle is positive, so a zero or negative angle leaves
                    ' it level.
                    TopNotch.X = NotchPt.X + udtSetting.NotchPoint
                    TopNotch.Y = NotchPt.Y
                    If dNotchAngle > 0.0# Then LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dNotchAngle, TopNotch)

                    ' dpP2 is halfway from TopNotch back to NotchPt. This shape draws only NotchPt
                    ' to dpP2 straight and curves the rest.
                    LOCATE(TopNotch, NotchPt, udtSetting.NotchPoint / 2, dpP2)
                    AddLineBP(dpP2, NotchPt)
                    DrawTriangleMarking(NotchPt)
                    ' The outer edge starts a third of the back neck length from P7 toward
                    ' CbNeckPt, with P1 0.25 nearer P7. For example, gdBNeckLength 3.6 gives 1.2
                    ' and 0.95.
                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3, P0)
                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3 - 0.25, P1)
                    ' CollarWidth is reused to hold a third of the P7-to-TopNotch length, so its
                    ' earlier band-width value is gone from here on.
                    CollarWidth = LINELENGTH(P7, TopNotch) / 3
                    LOCATE(P7, TopNotch, CollarWidth, P2)
                    AddArcBP(P0, P1, P2)

                    AddLineBP(CbNeckPt, P0)

                    ' Back collar outlines
                    CollarWidth = LINELENGTH(TopNotch, P2)
                    ' The outer edge from P2 toward the notch is a straight half, then an arc
                    ' ending at dpP2. P9 (0.25 past the midpoint from P2's side) shapes the arc,
                    ' and the band point in P9 is lost.
                    LOCATE(TopNotch, P2, CollarWidth / 2, P4)
                    LOCATE(P2, TopNotch, CollarWidth / 2 + 0.25, P9)
                    AddLineBP(P2, P4)
                    AddArcBP(P4, P9, dpP2)
                Case Else
                    TopNotch.X = NotchPt.X + udtSetting.NotchPoint
                    TopNotch.Y = NotchPt.Y
                    If dNotchAngle > 0.0# Then LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dNotchAngle, TopNotch)

                    AddLineBP(TopNotch, NotchPt)
                    DrawTriangleMarking(NotchPt)

                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3, P0)
                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3 - 0.25, P1)
                    CollarWidth = LINELENGTH(P7, TopNotch) / 3
                    LOCATE(P7, TopNotch, CollarWidth, P2)
                    AddArcBP(P0, P1, P2)
                    AddLineBP(CbNeckPt, P0)
                    AddLineBP(P2, TopNotch)
            End Select
        Else
            ' The module swaps gActiveCAD to the view passed in and restores it afterwards.
            ' Passing gActiveCAD makes that swap a no-op. The notch runs 0.25 from NotchPt toward
            ' P9, and P7 and CbNeckPt are passed but not used by it.
            Notch.NotchUserNotch(NotchPt, P9, P7, CbNeckPt, gActiveCAD)
        End If

        'Plot the Seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(116, colUCollar, True)

        'Align the All Pieces
        dpP0.X = CbStylePt.X : dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
        ' The reference point lies CollarWidth straight above CbStylePt, so the piece is aligned
        ' from the center back edge to that vertical line.
        AlignPieces(116, CbStylePt, CbNeckPt, CbStylePt, dpP0)

        ' gsPieceName must be set before DrawText, which takes only a point and layer. The label
        ' goes 3.0 right of CbNeckPt, halfway up the collar width.
        dpP0.X = CbNeckPt.X + 3.0# : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2.0#)
        gsPieceName = "Notched Upper Collar"
        DrawText(dpP0, 116)
        dpP0.X = CbStylePt.X + 0.25 : dpP0.Y = CbStylePt.Y + (udtSetting.CollarWidth / 2.0#)
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Separate the pieces
        dpP0.X = (-udtSetting.CollarWidth * 3.0#) : dpP0.Y = 1.0#
        ' The upper collar moves left by three collar widths, e.g. CollarWidth 3 gives an offset
        ' of (-9, 1).
        SeparatePieces(116, dpP0)

        ' BClosure 4 yields no under collar, so when reached from here NotchedUnderCollar never
        ' sees closure 4.
        If udtStyle.BClosure <> 4 Then Call NotchedUnderCollar()
    End Sub

    ''' <summary>
    ''' Builds the under collar on layer 117 with the same construction as the upper collar, under
    ''' shifted names. P2 plays P3, P10 plays the upper P8, P7 the band point, and P8 the upper P10.
    ''' It differs in the closure handling, the bias grainline and the center back text.
    ''' </summary>
    Friend Sub NotchedUnderCollar()
        '--------------------------------------------------------------
        'Lapel with a Notch Collar
        '--------------------------------------------------------------
        Dim lNumPts As Long = Nothing
        Dim P2, P7, P8, P10 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colUCollar) 'Upper Collar

        Call GetExtensions(FExtension, BExtension)
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 0.5
            Case 2 : dRollAmount = 1.0#
            Case 3 : dRollAmount = 1.5
            Case 4 : dRollAmount = 2.0#
        End Select

        Dim dNotchAngle As Double = DEG2RAD(udtSetting.NotchAngle)
        Dim dLapelAngle As Double = DEG2RAD(udtSetting.LapelAngle)

        ' Like the upper collar, it recomputes dpRollBot and the roll line top itself instead of
        ' reusing the values the upper collar left in the shared points.
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Generate the Convergence point arc at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch

        Dim dpTemp As Double = LINELENGTH(FNeckPt, gdpFShldPt) : Dim dpTemp2 As Double = udtSetting.CollarWidth / 2 - 0.25
        LOCATE(gdpFShldPt, FNeckPt, dpTemp + dpTemp2, P2)

        'Generate the Convergence point arc at the Back Neck
        dpTemp = LINELENGTH(dpRollBot, P2) : LOCATE(dpRollBot, P2, dpTemp + gdBNeckLength, P10)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf
        FindArcInt(dpRollBot, P2, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lNumPts)

        'Locate the Notch Depth on the Roll Line Top
        LOCATE(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        'Plot the Collar Band
        LOCATE(P10, P2, dpTemp2 + dRollAmount, P7)
        LinePt(P10, P7, dpTemp2 + dRollAmount, -gdRAngle, P7)
        LOCATE(FNeckPt, gdpFShldPt, 0.5, P8)
        LOCATE(P8, P7, gdBNeckLength, CbStylePt)
        ' Here the neck edge line, not the center back line, is the one tagged for 3 copies.
        AddLineBP(P8, CbStylePt)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)

        LOCATE(CbStylePt, P8, udtSetting.CollarWidth, CbNeckPt)
        LinePt(CbStylePt, CbNeckPt, udtSetting.CollarWidth, gdRAngle, CbNeckPt)

        Select Case udtStyle.BClosure
            ' Closure 4 adds a BExtension tab with no copy tagging. Closures 1, 2 and any other
            ' value all draw the same single center back line.
            Case 4
                AddLineBP(CbStylePt, CbNeckPt)
                LOCATE(CbNeckPt, CbStylePt, BExtension, dpP0)
                LinePt(CbNeckPt, dpP0, BExtension, -gdRAngle, dpP0)
                LOCATE(CbStylePt, CbNeckPt, BExtension, dpP1)
                LinePt(CbStylePt, dpP1, BExtension, gdRAngle, dpP1)
                AddLineBP(dpP0, dpP1)
                AddLineBP(CbStylePt, dpP1)
                AddLineBP(CbNeckPt, dpP0)
            Case 1, 2 : AddLineBP(CbStylePt, CbNeckPt)
            Case Else : AddLineBP(CbStylePt, CbNeckPt)
        End Select

        'Plot the Sewline
        LOCATE(CbStylePt, CbNeckPt, dpTemp2, P9)
        LOCATE(P8, CbStylePt, -0.25, dpMidNeck)
        AddArcBP(P8, dpMidNeck, gdpRollLineTop)

        ' P7 is overwritten here. The band point from the start is not used after this, and the
        ' markings and grainline below use this outer-edge point.
        LOCATE(CbNeckPt, CbStylePt, gdBNeckLength, P7)
        LinePt(CbNeckPt, P7, gdBNeckLength, gdRAngle, P7)

        dpP1.X = 0.0# : dpP1.Y = gdpRollLineTop.Y

        Dim clpCollarWidth As Double = LINELENGTH(gdpRollLineTop, dpP1)
        LOCATE(gdpRollLineTop, dpP1, clpCollarWidth + udtSetting.LapelWidth, LapelPt)

        'convert the Lapel Angle to Radion
        dLapelAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        clpCollarWidth = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, (clpCollarWidth), -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, P2)

        clpCollarWidth = LINELENGTH(P2, LapelPt)
        LinePt(P2, LapelPt, clpCollarWidth, dLapelAngle, LapelPt)

        LOCATE(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)

        ' Draw the Rope Line
        AddLineBP(gdpRollLineTop, NotchPt)

        FilledRectangleMarking(P8)

        ' Unlike the upper collar, the markings run through P7 from the line above rather than
        ' through the band point.
        DrawMarkings(gdpRollLineTop, P7)
        DrawMarkings(P7, LapelPt)
        CircleMarking(gdpRollLineTop)

        'Draw the bias grainline
        LOCATE(P7, LapelPt, 0.25, P0)
        ' The grainline ends are each 0.25 in from P7 and LapelPt along their joining line, then
        ' turned a right angle in opposite directions. Each is then pulled 1.0 toward the other,
        ' so the line is 2.5 shorter than P7 to LapelPt before drawing at -45 degrees.
        LOCATE(LapelPt, P7, 0.25, P1)
        LinePt(P7, P0, 0.25, gdRAngle, P0)
        LinePt(LapelPt, P1, 0.25, -gdRAngle, P1)
        LOCATE(P0, P1, 1.0#, P0)
        LOCATE(P1, P0, 1.0#, P1)
        DrawBiasGrainline(P0, P1, -gd45Angle)

        If udtSetting.NotchPoint <> 0.0# Then
            Select Case udtStyle.NotchShape
                Case 2
                    TopNotch.X = NotchPt.X + udtSetting.NotchPoint
                    TopNotch.Y = NotchPt.Y
                    If dNotchAngle > 0.0# Then LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dNotchAngle, TopNotch)

                    LOCATE(TopNotch, NotchPt, udtSetting.NotchPoint / 2, P2)
                    AddLineBP(P2, NotchPt)
                    DrawTriangleMarking(NotchPt)

                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3, P0)
                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3 - 0.25, P1)
                    clpCollarWidth = LINELENGTH(P7, TopNotch) / 3
                    LOCATE(P7, TopNotch, clpCollarWidth, P10)
                    AddArcBP(P0, P1, P10)
                    AddLineBP(CbNeckPt, P0)

                    ' Back collar outlines
                    clpCollarWidth = LINELENGTH(TopNotch, P10)
                    LOCATE(TopNotch, P10, clpCollarWidth / 2, P4)
                    ' P7 is overwritten again, this time as the arc's middle point. The final arc
                    ' ends at P2, which at this point is the half-NotchPoint point found above.
                    LOCATE(P10, TopNotch, clpCollarWidth / 2 + 0.25, P7)
                    AddLineBP(P10, P4)
                    AddArcBP(P4, P7, P2)
                Case Else
                    TopNotch.X = NotchPt.X + udtSetting.NotchPoint
                    TopNotch.Y = NotchPt.Y
                    If dNotchAngle > 0.0# Then LinePt(NotchPt, TopNotch, udtSetting.NotchPoint, dNotchAngle, TopNotch)

                    AddLineBP(TopNotch, NotchPt)
                    DrawTriangleMarking(NotchPt)

                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3, P0)
                    LOCATE(P7, CbNeckPt, gdBNeckLength / 3 - 0.25, P1)
                    clpCollarWidth = LINELENGTH(P7, TopNotch) / 3
                    LOCATE(P7, TopNotch, clpCollarWidth, P10)
                    AddArcBP(P0, P1, P10)
                    AddLineBP(CbNeckPt, P0)
                    AddLineBP(P10, TopNotch)
            End Select
        Else
            ' The user notch is cut 0.25 from NotchPt toward P7, the outer-edge point.
            Notch.NotchUserNotch(NotchPt, P7, P8, CbNeckPt, gActiveCAD)
        End If

        'Plot the Seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(117, colUCollar, True)

        'Align the All Pieces
        dpP0.X = CbStylePt.X : dpP0.Y = CbStylePt.Y + udtSetting.CollarWidth
        ' Same alignment reference as the upper collar, but on layer 117.
        AlignPieces(117, CbStylePt, CbNeckPt, CbStylePt, dpP0)

        dpP0.X = CbNeckPt.X + 3.0# : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2.0#)
        gsPieceName = "Notched Under Collar"
        DrawText(dpP0, 117)

        dpP0.X = CbStylePt.X + 0.25 : dpP0.Y = CbStylePt.Y + (udtSetting.CollarWidth / 2.0#)
        DrawCBText(dpP0)

        'Separate the pieces
        dpP0.X = udtSetting.CollarWidth + 4.0# : dpP0.Y = 1.0#
        SeparatePieces(117, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the squared lapel on the given layer. It finds the notch from a fixed horizontal at Cf
    ''' - NotchDepth instead of the roll line arc, and it leaves gdpRollLineTop 1.0 along the
    ''' notch-to-lapel edge.
    ''' </summary>
    Friend Sub SquareLapelNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum) 'Front Neckline
        gActiveCAD.SetColor(-1, LayerColor)

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)

        ' As in LapelNeckline, GetExtensions must run before dpRollBot uses FExtension.
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        Select Case udtStyleText.UStyle
            ' Raglan is substituted before P1 is found, so the whole construction, not just the
            ' arc, starts at the raglan mid neck.
            Case "Raglan" : FNeckPt.X = gdpRaglanFMidNeck.X : FNeckPt.Y = gdpRaglanFMidNeck.Y
        End Select

        'Find the end of the Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        LOCATE(gdpFShldPt, FNeckPt, LegLength + 1.0#, P1)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = 0.0#
        ' dpP1 and dpP2 are 2.0 apart on the horizontal at Cf - NotchDepth, and their intersection
        ' with the line from P1 to the origin gives P2.
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2.0# : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
        FindInt(P1, dpP0, dpP1, dpP2, P2)

        'Determine the Lapel Pt
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        LegLength = LINELENGTH(P2, dpP1)
        ' LegLength is P2's horizontal distance to X = 0. For example, P2.X = 2.5 and LapelWidth 3
        ' place TopNotch 5.5 from P2, across the center line.
        LOCATE(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)

        dAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)

        ' The square lapel's neckline is a straight line from the neck point to the notch, not an
        ' arc.
        AddLineBP(FNeckPt, NotchPt)

        'Determine the NotchPt Angle
        LegLength = LINELENGTH(NotchPt, TopNotch)
        ' TopNotch is swung about NotchPt by the lapel angle, keeping its distance.
        LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)

        ' A LapelShape of 0 is written back as 1 in the shared udtStyle, so later readers also see
        ' 1.
        If udtStyle.LapelShape = 0 Then udtStyle.LapelShape = 1
        Select Case udtStyle.LapelShape
            Case 2

                ' Shape 2 rounds the tip with a 0.5 cut: P0 is 0.5 and P1 is 0.25 from TopNotch
                ' toward NotchPt, and P4 is 0.5 along the arc toward dpRollBot.
                LOCATE(TopNotch, NotchPt, 0.5, P0)
                LOCATE(TopNotch, NotchPt, 0.25, P1)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                Else
                    dpP1.X = TopNotch.X + 0.03 : dpP1.Y = TopNotch.Y - 0.5
                End If

                LocatePtArc(TopNotch, dpP1, dpRollBot, 0.5, P4)

                AddArcBP(P0, P1, P4)

                AddLineBP(NotchPt, P0)
                AddLineBP(P4, dpRollBot)

                LegLength = LINELENGTH(NotchPt, TopNotch)
                ' The notch marker sits NotchWidth from NotchPt toward TopNotch in both shapes.
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)

            Case Else ' 1
                AddLineBP(TopNotch, NotchPt)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(TopNotch, dpP1, dpRollBot)
                Else
                    dpP1.X = TopNotch.X + 0.03 : dpP1.Y = TopNotch.Y - 0.5
                    AddArcBP(TopNotch, dpP1, dpRollBot)
                End If

                LegLength = LINELENGTH(NotchPt, TopNotch)
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)

        End Select

        'Front roll line bottom
        LOCATE(NotchPt, TopNotch, 1.0#, gdpRollLineTop)
        ' gdpRollLineTop is rewritten to 1.0 from NotchPt toward TopNotch. The roll line marking
        ' therefore starts on the lapel edge, and the circle marks NotchPt instead.
        DrawMarkings(gdpRollLineTop, dpRollBot)

        CircleMarking(NotchPt)

    End Sub

    ''' <summary>
    ''' Draws a revere lapel directly from the front neck point, with no roll line intersection and
    ''' no notch marker. The branches follow LapelNeckline, with FNeckPt in place of gdpRollLineTop.
    ''' </summary>
    Friend Sub RevereNeckline(ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim P3 As modStructures.Point2d
        Dim dRadius As Double = 2.0

        gActiveCAD.SetLayer(-1, iLayerNum) 'Front Neckline
        gActiveCAD.SetColor(-1, LayerColor)

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline

        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y
        'Caclulate the Notch and Lapel Pts
        dAngle = DEG2RAD(udtSetting.LapelAngle)
        ' LapelPt starts level with the neck point at FExtension + LapelWidth. For example, 1 + 3
        ' puts it at X = 4 before the lapel angle swings it about FNeckPt.
        LapelPt.X = FExtension + udtSetting.LapelWidth : LapelPt.Y = FNeckPt.Y
        LegLength = LINELENGTH(FNeckPt, LapelPt)

        LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)

        ' The roll line marking here runs straight from the neck point to the roll line bottom.
        DrawMarkings(FNeckPt, dpRollBot)

        ' NotchPt is only a construction point for the peak and corner here. It is NotchWidth from
        ' the neck point toward LapelPt, and no marker is drawn at it.
        LOCATE(FNeckPt, LapelPt, udtSetting.NotchWidth, NotchPt)

        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                        End If

                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        LocateMid(NotchPt, LapelPt, P3)

                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2), P1)
                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, P3)
                        AddArcBP(P3, P1, P0)

                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = P0.X + 0.03 : dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)

                    Case Else
                        ' The rounded corner is cut back 2.0 toward the neck point and toward the
                        ' roll line bottom, with P1 1.75 along to shape the arc.
                        LOCATE(LapelPt, FNeckPt, dRadius, P0)
                        LOCATE(LapelPt, FNeckPt, dRadius - 0.25, P1)

                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                        End If

                        LOCATE(LapelPt, dpRollBot, dRadius, P4)
                        AddArcBP(P0, P1, P4)
                        AddLineBP(FNeckPt, P0)
                        AddLineBP(P4, dpRollBot)

                End Select


            Case Else

                Select Case udtStyle.LapelStyle
                    Case 2
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(FNeckPt, NotchPt)
                        AddLineBP(LapelPt, NotchPt)

                    Case Else
                        ' A plain pointed revere is one straight edge from the neck point to
                        ' LapelPt.
                        AddLineBP(FNeckPt, LapelPt)
                End Select

                ' The arc to the roll line bottom uses the same guide point rule as the other
                ' lapels: 0.5 above dpRollBot for UClosure 2, otherwise 0.03 right of and 0.5
                ' below LapelPt.
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select

    End Sub

End Module
