''' <summary>
''' Draws front neckline facing pieces for several collar styles, plus a shawl collar for a vest, as
''' lines and arcs on numbered layers of gActiveCAD. Most facing routines start from the global
''' front neck point gdpFNeckPt, the shoulder point gdpFShldPt and the back neck length
''' gdBNeckLength. They put the centre front neck point at udtMeas.Cf less udtSetting.FNeckDepth and
''' build the back neck line, usually swung by a roll angle. They square off a collar-width band to
''' CbStylePt, with an optional button extension, then draw the style's front edge, facing edge,
''' hem, label and seams before calling BackNecklineFacings. ShawlVestCollar instead draws the
''' collar on layer 116 and ends with SeparatePieces. Points pass between steps only through the
''' shared module fields and the globals, so the order of steps inside each routine matters and
''' values left by one routine reach the next.
''' </summary>
Module modShawlCollars
    ''' <summary>
    ''' Every point and length here is a module-level field that all routines share, so values
    ''' survive from one call to the next. A routine that reads a field it does not set gets
    ''' whatever the last routine left there.
    ''' </summary>
    Dim FHip, BHip As Double, CfNeckPt, CbNeckPt, CbStylePt As Point2d, dRollAmount, LegLength, dAngle As Double,
        FExtension, BExtension, FrontFinLength, HemAllowance, Distance As Double, FSideHem, CfHem, dpP0, dpP1, dpP2,
        P0, P1, P2, P3, P4, P6, P10, FNeckPt, TopNotch, BotNotch, NotchPt, MidNotch As Point2d

    ''' <summary>
    ''' Draws the plain shawl collar front facing. It rolls the back neck line, builds the collar
    ''' band out to the back style point and closes the back. It then draws the outer edge and the
    ''' roll line down to the centre front, adds the paired neckline marks, the facing edge and hem,
    ''' the label and seams, and finally calls BackNecklineFacings. In this routine CfNeckPt sits at
    ''' X = FExtension, not at 0 as in the notched, wing, band and Shelley routines.
    ''' </summary>
    Friend Sub ShawlFacing()
        '--------------------------------
        ' DRAWN IN GERBER FORMAT
        '--------------------------------
        gActiveCAD.SetLayer(-1, 129)
        ' Everything drawn from here to the end goes onto layer 129 in colFacingFront, the same
        ' layer number that DrawText and AddSeams are given below.
        gActiveCAD.SetColor(-1, colFacingFront)

        ' GetExtensions and GetHip fill the module fields through their arguments. FExtension
        ' places CfNeckPt on the next lines, and BExtension may be overwritten later when the back
        ' closure carries a button extension.
        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        CfNeckPt.X = FExtension
        ' The centre front neck height is the centre front length less the front neck depth. For
        ' example, Cf 17 and FNeckDepth 3 give Y 14; every later expression "udtMeas.Cf -
        ' udtSetting.FNeckDepth" is this same height.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' FrontFinLength is the facing's lower end. Garment type 5 takes -FinLength for closures
        ' 1, 2 and 17 and FacingWidth for any other closure. Other garments take -Blousing for the
        ' three cropped style names and otherwise follow the same closure rule. A negative result
        ' puts the facing end below the origin.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        'find hemlines
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        ' Hem shape 3 drops the facing end further. For example, FinLength 20 and FrontHemDepth
        ' 1.5 give FrontFinLength -21.5.
        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        'Check Neckline Roll Type****
        With udtStyle
            ' Roll types 1 to 4 map to roll amounts 0, 1, 2 and 3. Any other value assigns
            ' nothing, so dRollAmount keeps whatever the previous routine in this module left
            ' there.
            Select Case .CollarRollType
                Case 1
                    dRollAmount = 0.0#        'regular neckline
                Case 2
                    dRollAmount = 1.0#
                Case 3
                    dRollAmount = 2.0#
                Case 4
                    dRollAmount = 3.0#
            End Select
        End With

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        ' P6 is placed past gdpFNeckPt on the line from CfNeckPt, at the front neck length plus
        ' gdBNeckLength, so it continues the front neckline by one back neck length. INCHtoRAD
        ' turns dRollAmount into an angle at gdpFNeckPt, and LinePt swings the back neck line by
        ' that angle to give CbNeckPt.
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        ' Both Locate calls re-measure CbNeckPt to exactly gdBNeckLength from gdpFNeckPt along the
        ' swung direction. The second call works from the copy in dpP1, so its input point is a
        ' different variable from the one it writes.
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)
        ' CbStylePt starts at right angle gdRAngle to the back neck line at CbNeckPt. It is then
        ' re-measured to exactly CollarWidth, which makes CbNeckPt to CbStylePt the collar's
        ' centre back edge.
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        ' Back closures 3 and 4 get a button extension of half the button width plus 0.5;
        ' ButtonWidth 1 gives 1.0, replacing the BExtension from GetExtensions. DrawCB marks the
        ' centre back, and dpP0 and dpP1 are pushed out by BExtension at right angles from each
        ' end of it. Three lines then close the extension. Other closures draw only the centre
        ' back edge.
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        'mark Cb
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 lies on the shoulder line carried past gdpFNeckPt by CollarWidth. It is where the
        ' collar's outer edge, drawn next, meets the roll line drawn after it.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        With udtStyle
            ' Roll types 1 and 2 join CbStylePt to P10 with a straight line. Types 3 and 4 use an
            ' arc whose middle point sits 0.25 in from CbStylePt at right angles. Any other roll
            ' type draws no outer edge here.
            Select Case .CollarRollType
                Case 1, 2
                    AddLineBP(CbStylePt, dpP1)
                Case 3, 4
                    Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                    LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                    AddArcBP(CbStylePt, dpP0, dpP1)
            End Select
        End With

        dpP1.X = FExtension + 0.05
        ' The roll line is an arc from CfNeckPt to P10 through a point 0.05 right of and 0.25
        ' above CfNeckPt.
        dpP1.Y = CfNeckPt.Y + 0.25
        AddArcBP(CfNeckPt, dpP1, P10)

        'Draw collar curve
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        Distance = Math.Abs(((dpP1.Y - dpP0.Y) / 2) - 2)
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Cf side button marks
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' P1 and P2 lie 3 and 6 from the front neck point along the line toward the centre front
        ' neck. Each DrawArcMarkings call is given P1 shifted 0.125 right, then 0.125 left,
        ' together with P2, which draws a pair of marks.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'front facing piece
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' P0 is FacingWidth along the shoulder from the front neck point. The facing's inner edge
        ' runs from there to (-FacingWidth, neck height), and DrawFrontFacingHemline closes the
        ' piece at FrontFinLength.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'add text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        ' DrawText receives only a position and the layer, so gsPieceName is set before the call.
        ' The label sits 0.5 beyond the facing edge and 1 above the neck; seams follow only when
        ' SeamAll is positive.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws the shawl facing with a scalloped outer collar. It sets up FrontFinLength, the roll
    ''' and the collar band exactly as ShawlFacing does. The difference is that the outer edge and
    ''' the roll line are each drawn as bulging arcs, with the roll line split into two at its
    ''' midpoint, which gives the scallops.
    ''' </summary>
    Friend Sub ScallopedShawlFacing()
        '--------------------------------
        ' DRAWN IN GERBER FORMAT
        '--------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        'find hemlines
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        'Check Neckline Roll Type****
        With udtStyle
            Select Case .CollarRollType
                Case 1
                    dRollAmount = 0.0#        'regular neckline
                Case 2
                    dRollAmount = 1.0#
                Case 3
                    dRollAmount = 2.0#
                Case 4
                    dRollAmount = 3.0#
            End Select
        End With

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        ' The roll, CbNeckPt, CbStylePt and back closure steps repeat ShawlFacing, with the same
        ' results for the same inputs and the same dependence on dRollAmount for unlisted roll
        ' types.
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        'mark Cb
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 is again the shoulder line extended by CollarWidth. Whatever the roll type, the
        ' outer edge is a single arc from CbStylePt to P10.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP0.X = CbStylePt.X
        dpP0.Y = CbStylePt.Y
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        ' The arc's middle point is taken 0.25 from P10 toward CbStylePt and then moved 0.25 in X,
        ' so the edge bows outward by about a quarter rather than running straight.
        Locate(dpP1, CbStylePt, 0.25, P0)
        P0.X = P0.X + 0.25
        AddArcBP(CbStylePt, P0, dpP1)

        'Draw collar curve
        'mark collar curve
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y
        ' P1 is the midpoint of the arc that runs from CfNeckPt through the point 0.05 right and
        ' 0.25 up to P10. The roll line is drawn as two arcs meeting at P1, each with a middle
        ' point 0.25 from P1 and shifted 0.25 in X, forming two scallops.
        LocateMidArc(CfNeckPt, dpP1, dpP2, P1)
        Locate(P1, dpP2, 0.25, P0)
        P0.X = P0.X + 0.25
        AddArcBP(dpP2, P0, P1)
        Locate(P1, CfNeckPt, 0.25, P0)
        P0.X = P0.X + 0.25
        AddArcBP(CfNeckPt, P0, P1)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        Distance = Math.Abs(((dpP1.Y - dpP0.Y) / 2) - 2)
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' These are the same paired neckline marks as in ShawlFacing, at 3 and 6 from the front
        ' neck point with 0.125 offsets either side.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'front facing piece
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' The facing edge, hem, label, seams and back facings follow the same order and positions
        ' as in ShawlFacing.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'add text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws the shawl facing with a notch cut into the roll line. The roll line from P10 down to
    ''' the front is built as an arc, and points at NotchDepth and NotchDepth plus NotchWidth along
    ''' it mark the notch's top and bottom. NotchShape then picks a straight-cut, square or shaped
    ''' notch, which also draws the arc pieces either side of it.
    ''' </summary>
    Friend Sub NotchedShawlFacing()
        '--------------------------------
        ' DRAWN IN GERBER FORMAT
        '--------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        'Check Neckline Roll Type****
        With udtStyle
            Select Case .CollarRollType
                Case 1
                    dRollAmount = 0.0#        'regular neckline
                Case 2
                    dRollAmount = 1.0#
                Case 3
                    dRollAmount = 2.0#
                Case 4
                    dRollAmount = 3.0#
            End Select
        End With

        ' CfNeckPt is at X 0 here, so the roll and front facing are measured from the centre front
        ' line. The neckline marking below is given the point at FExtension instead.
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        'find hemlines
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)

        ' The roll and back closure steps match ShawlFacing, but the front neck length is measured
        ' from the X 0 centre front point, so P6 and the roll start from a slightly different line
        ' when FExtension is not 0.
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        'mark Cb
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        ' The outer collar edge is always a straight line from CbStylePt to P10 in this routine,
        ' whatever the roll type.
        AddLineBP(CbStylePt, dpP1)

        'create collar roll
        dpP0.X = P10.X
        ' The roll arc runs from dpP0 at P10 to dpP2 at (FExtension, neck height). Its middle
        ' point dpP1 is taken 0.25 from P10 toward the front and then nudged 0.1 in X.
        dpP0.Y = P10.Y
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = CfNeckPt.Y
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        ' The notch is measured along the roll arc from P10. For example, NotchDepth 2 and
        ' NotchWidth 1 place TopNotch at 2, P0 at 1.75, BotNotch at 3 and P1 at 3.25; P0 and P1
        ' serve as arc middles for the pieces either side of the notch.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        'create notch
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        ' The line above turns NotchShape 0 into 1 inside udtStyle itself, so the style keeps 1
        ' after this routine. Values outside 1 to 3 draw neither the notch nor the roll arcs.
        With udtStyle
            Select Case .NotchShape
                Case 1 ' *****  Straight-Cut
                    ' Straight cut: MidNotch is halfway through the notch (2.5 in the example
                    ' above). NotchPt is found CollarWidth less 0.25 from MidNotch at right
                    ' angles, giving a V whose sides run to TopNotch and BotNotch. The roll arc is
                    ' then drawn from P10 to TopNotch and from the front point to BotNotch.
                    LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2,
                                MidNotch)
                    Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                    LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                    AddLineBP(TopNotch, NotchPt)
                    AddLineBP(BotNotch, NotchPt)
                    AddArcBP(dpP0, P0, TopNotch)
                    AddArcBP(dpP2, P1, BotNotch)

                Case 2 ' Square
                    ' Square: P2 and P3 are set out CollarWidth/2 at right angles from TopNotch
                    ' and BotNotch, turned in opposite directions. Joining TopNotch, P2, P3 and
                    ' BotNotch cuts a rectangular notch.
                    LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                    LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)
                    LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                    LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)
                    AddLineBP(TopNotch, P2)
                    AddLineBP(BotNotch, P3)
                    AddLineBP(P2, P3)
                    AddArcBP(dpP0, P0, TopNotch)
                    AddArcBP(dpP2, P1, BotNotch)

                Case 3 ' * * * Shaped * * *
                    ' Shaped: this uses the same NotchPt as the straight cut. One arc runs from
                    ' NotchPt through a point 0.25 toward TopNotch back to P10. Another runs from
                    ' NotchPt to P3, one unit along the arc from BotNotch. P1 is then reset to
                    ' 1.25 along so that the last arc reaches the front point through it.
                    LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2,
                                MidNotch)
                    Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                    LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                    Locate(NotchPt, TopNotch, 0.25, P2)
                    AddArcBP(NotchPt, P2, dpP0)
                    Locate(NotchPt, BotNotch, 0.25, P2)
                    LocatePtArc(BotNotch, P1, dpP2, 1, P3)
                    AddArcBP(NotchPt, P2, P3)
                    LocatePtArc(BotNotch, P1, dpP2, 1.25, P1)
                    AddArcBP(dpP2, P1, P3)
            End Select
        End With

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y
        Locate(dpP2, dpP0, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        Distance = Math.Abs(((dpP1.Y - dpP0.Y) / 2) - 2)
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Cf side marks
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The paired neckline marks and the facing piece follow the same steps as ShawlFacing.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'front facing piece
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'add text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws the wing shawl facing. The roll line is replaced by two straight lines that meet at a
    ''' triangular notch apex, one from P10 and one from the front neck point at FExtension. The
    ''' remaining setup and finishing steps match the other shawl facings.
    ''' </summary>
    Friend Sub WingShawlFacing()
        '--------------------------------
        ' DRAWN IN GERBER FORMAT
        '--------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        'find hemlines
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        'Check Neckline Roll Type****
        With udtStyle
            Select Case .CollarRollType
                Case 1
                    dRollAmount = 0.0#        'regular neckline
                Case 2
                    dRollAmount = 1.0#
                Case 3
                    dRollAmount = 2.0#
                Case 4
                    dRollAmount = 3.0#
            End Select
        End With

        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        ' The marking is drawn from the front neck point to (FExtension, neck height), while
        ' CfNeckPt itself stays at X 0.
        DrawMarkings(gdpFNeckPt, dpP1)

        ' The roll, CbNeckPt, CbStylePt and back closure steps are the same as in
        ' NotchedShawlFacing, measured from the X 0 centre front point.
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        'mark Cb
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        ' The outer collar edge is a straight line from CbStylePt to P10.
        AddLineBP(CbStylePt, dpP1)

        'create triangular notch
        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        ' The notch apex X is CollarWidth plus FExtension plus NotchWidth, for example 3 + 1 + 0.5
        ' = 4.5. Its Y halves only FNeckDepth before subtracting 2: Cf 17, FNeckDepth 8 and
        ' NotchDepth 1 give 17 - 4 - 2 + 1 = 12.
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        ' The second side of the triangle runs from the front neck point at FExtension up to the
        ' same apex.
        AddLineBP(dpP0, dpP1)

        'mark Cf sides
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = gdpFNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The paired marks sit 3 and 6 from the front neck point, with the same 0.125 offsets as
        ' the other facings.
        Locate(dpP0, dpP1, 3, P1)
        Locate(dpP0, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y
        dpP2.X = P2.X
        dpP2.Y = P2.Y
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        '*****  FRONT SHAWL FACING
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' The facing edge, hem, label, seams and back facings follow the same order as in
        ' ShawlFacing.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'Add text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws the band collar facing. FrontFinLength is always -FinLength here, with no garment,
    ''' style or hem-shape rule. The band has no roll, and its front edge is a straight line from
    ''' P10. The hem is drawn per HemShape: a weskit point for 4, a rounded corner for 6, and
    ''' otherwise a square hem with its own seam box.
    ''' </summary>
    Friend Sub BandNeckFacing()
        '-----------------------------------------
        ' DRAWS BAND NECKLINE FACING IN GERBER
        '-----------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        'facing length
        FrontFinLength = -udtSetting.FinLength
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'find hemlines
        Select Case giGarmentType
            ' Garment types 5 and 3 use SeamAll. Other garments with HemShape 1 and no hemline
            ' treatment use HemWidth, and everything else uses SeamAll. The result is read only by
            ' the square-hem seam box below.
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        Call GetHip(FHip, BHip)

        ' P0 is placed FacingWidth plus SeamAll along the shoulder from the front neck point, one
        ' seam allowance further than in the shawl facings.
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth + udtSetting.SeamAll, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth

        '-- NECKLINE ROLL
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        ' P6 and LegLength carry an extra 0.125 beyond the back neck length. The Locate at the
        ' re-measure step brings CbNeckPt back to exactly gdBNeckLength from the front neck point.
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        LegLength = gdBNeckLength + 0.125
        ' As in BandNeckline, the band has no roll, whatever an earlier routine left in dRollAmount.
        dRollAmount = 0.0#
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)

        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 is the shoulder line extended by CollarWidth. The band's outer edge and front edge
        ' are both straight lines to it.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        AddLineBP(CbStylePt, P10)

        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        AddLineBP(dpP0, P10)

        '-----------------------------------------
        '*****  FRONT
        '-----------------------------------------
        dpP0.X = FExtension
        ' The front edge is a vertical line at X FExtension from neck height down to
        ' FrontFinLength. The next line draws the facing's inner edge from (-FacingWidth, neck
        ' height) to P0.
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)

        '-----------------------------------------
        '*****  NEW FRONT HEMSHAPES
        '-----------------------------------------
        With udtStyle
            Select Case .HemShape
                ' Weskit hem: a short line runs at hem level from X 0 to FExtension, and
                ' DrawWeskitHemShape takes over from FrontFinLength.
                Case 4
                    FSideHem.X = -FHip
                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    DrawWeskitHemShape(FrontFinLength)
                Case 6
                    ' Round hem: the arc bends from the front edge into the hem with its middle
                    ' point at (-2.75, hem), before DrawRoundFrontHemShape is called.
                    CfHem.X = 0.0#
                    CfHem.Y = FrontFinLength
                    dpP0.X = FExtension
                    ' CfHem sits at the facing end, so the front edge runs from 3 above
                    ' FrontFinLength up to the neck, and the arc ends at (-3, FrontFinLength).
                    dpP0.Y = CfHem.Y + 3.0#
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = CfHem.Y + 3.0#
                    dpP1.X = -2.75
                    dpP1.Y = CfHem.Y
                    dpP2.X = -3.0#
                    dpP2.Y = CfHem.Y
                    AddArcBP(dpP0, dpP1, dpP2)
                    DrawRoundFrontHemShape(FrontFinLength)
                Case Else
                    ' Other hem shapes mark the centre front at X 0 from hem to neck. They draw a
                    ' square hemline from X CollarWidth to -FacingWidth, then the vertical inner
                    ' edge.
                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0.0#
                    dpP1.Y = CfNeckPt.Y
                    DrawMarkings(dpP0, dpP1)
                    If udtSetting.SeamAll > 0.0# Then
                        ' With SeamAll positive, a seam box is outlined below the hem. For
                        ' example, CollarWidth 3, SeamAll 0.5, FacingWidth 2.5, HemAllowance 1.5
                        ' and FrontFinLength -20 give a top stub from X 3.5 to 3 at -20, a bottom
                        ' from 3.5 to -3 at -21.5, and sides at 3.5 and -3.
                        dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = udtSetting.CollarWidth
                        dpP1.Y = FrontFinLength
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = udtSetting.CollarWidth + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                    dpP0.X = udtSetting.CollarWidth
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    DrawHemline(dpP0, dpP1)
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = CfNeckPt.Y
                    AddLineBP(dpP0, dpP1)
            End Select
        End With

        'Add text
        dpP0.X = -1
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Band Collar Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws the Shelley neckline facing. The roll is fixed at -0.5 and the collar band is built as
    ''' in the shawl facings. The centre front edge from CbStylePt down to CfNeckPt is then either a
    ''' curved neckline (FNeckline 100) or a straight line, with seam lines for closures 0 and 5.
    ''' Hem, label, seams and back facings follow.
    ''' </summary>
    Friend Sub ShelleyNecklineFacing()
        '--------------------------------------------
        ' DRAWS SHELLEY NECKLINE FACINGS
        '--------------------------------------------
        Dim SeamNeckPt As Point2d
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        ' Garment type 5 with closures 1, 2 or 17 ends the facing at half the hip
                        ' depth below the origin, rather than at -FinLength.
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        ' find hemline
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll

        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        ' The roll is fixed and negative, so whatever CollarRollType holds, the back neck line
        ' swings the opposite way to the shawl rolls.
        dRollAmount = -0.5

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        '-- NECKLINE ROLL
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        ' The roll, CbNeckPt re-measure, CbStylePt and back closure steps match ShawlFacing, using
        ' the -0.5 roll.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        'Shelley Collar shape
        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        '*****  FRONT FACING PIECE
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)

        'mark CF
        Select Case udtStyle.FNeckline
            Case 100

                ' Neckline 100 curves from CbStylePt to CfNeckPt through P0, the midpoint of the
                ' two moved by FNeckWidth less 1 in X and FNeckHeight in Y. For example,
                ' FNeckWidth 2 and FNeckHeight 1 move it 1 right and 1 up. Two arcs meet at P0,
                ' with middle points P1, 0.25 from CbStylePt, and P2, from LocatePtArc at -0.25.
                LocateMid(CbStylePt, CfNeckPt, P0)
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight
                Locate(CbStylePt, CfNeckPt, 0.25, P1)
                LocatePtArc(P0, P1, CbStylePt, -0.25, P2)
                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)

            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 5
                        ' Closures 0 and 5 mark the straight edge from CbStylePt to CfNeckPt. When
                        ' SeamAll is positive, they also offset each end by SeamAll at right
                        ' angles, in opposite turn directions, to set up the seam line.
                        DrawMarkings(CbStylePt, CfNeckPt)
                        If udtSetting.SeamAll > 0.0# Then
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)
                            dpP1.X = FExtension
                            dpP1.Y = 0.0#
                            ' SeamNeckPt is where the offset seam line P0–P1 crosses the line from
                            ' CfNeckPt to (FExtension, 0). The seam is drawn from P1 to there, and
                            ' DrawCF marks CfNeckPt to SeamNeckPt.
                            FindInt(P0, P1, CfNeckPt, dpP1, SeamNeckPt)
                            DrawHemlineSeam(P1, SeamNeckPt)
                            DrawCF(CfNeckPt, SeamNeckPt)
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y - FrontFinLength
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y - FrontFinLength - HemAllowance
                            DrawHemline(dpP0, dpP1)
                        End If
                    Case Else
                        ' Other closures draw only the straight edge from CbStylePt to CfNeckPt,
                        ' with no markings or seam lines.
                        AddLineBP(CbStylePt, CfNeckPt)
                End Select
        End Select
        Select Case udtStyle.UClosure
            ' Closures 1, 2 and 17 add a line at neck height from X 0 out to FExtension.
            Case 1, 2, 17
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)
        End Select

        'add hem markings
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'add text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        ' The label is placed 2 above Cf rather than 1 above the neck as in the shawl facings.
        dpP0.Y = udtMeas.Cf + 2
        gsPieceName = "Shelley Neck Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

    ''' <summary>
    ''' Draws a shawl collar for a vest. The neckline from the front neck point to CfNeckPt goes
    ''' onto the front layer 100. The collar itself goes onto layer 116, as a band of CollarWidth
    ''' along that neckline ending in an arc at the centre front. It is then labelled, seamed when
    ''' SeamAll is positive, and passed to SeparatePieces.
    ''' </summary>
    Friend Sub ShawlVestCollar()
        '--------------------------------------------
        ' DRAWS SHAWL COLLAR FOR VEST
        '--------------------------------------------
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        ' The neckline line goes on layer 100 in colUFront. After the layer switch, the same line
        ' is drawn again on the collar layer, so both pieces carry it.
        AddLineBP(gdpFNeckPt, CfNeckPt)

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        AddLineBP(FNeckPt, CfNeckPt)
        ' This local dAngle hides the module field of the same name, so this routine leaves the
        ' shared dAngle as it was. CalcAngle is given the front neck point, the centre front neck
        ' and the shoulder point.
        Dim dAngle As Double = CalcAngle(FNeckPt, CfNeckPt, gdpFShldPt)
        Locate(FNeckPt, CfNeckPt, udtSetting.CollarWidth, P0)
        ' P10 is CollarWidth from FNeckPt, turned by -dAngle off the neckline. This gives the
        ' collar's edge at the neck point.
        LinePt(FNeckPt, P0, udtSetting.CollarWidth, -dAngle, P10)
        AddLineBP(FNeckPt, P10)

        LegLength = LINELENGTH(FNeckPt, CfNeckPt)
        ' P0 is a third of the neckline length from CfNeckPt; a 9 neckline puts it 3 in. P1 starts
        ' at right angles there and is re-measured to CollarWidth, and P10 to P1 becomes the
        ' collar's outer edge.
        Locate(CfNeckPt, FNeckPt, LegLength / 3.0#, P0)
        LinePt(P0, CfNeckPt, LegLength / 3.0#, gdRAngle, P1)
        Locate(P0, P1, udtSetting.CollarWidth, P1)
        AddLineBP(P10, P1)

        ' P2 is found at -0.25 on the line from P1 toward P10 and serves as the middle point of
        ' the closing arc from CfNeckPt to P1.
        Locate(P1, P10, -0.25, P2)
        AddArcBP(CfNeckPt, P2, P1)

        dpP0.X = FNeckPt.X + 1
        dpP0.Y = FNeckPt.Y - 1
        gsPieceName = "Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
        ' SeparatePieces is called for layer 116 with the point (5, 0), after the seams have been
        ' added to that layer.
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(116, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the Sally neckline facing without any roll. The back neck line runs straight up from
    ''' the front neck point by gdBNeckLength. The collar band is CollarWidth wide, and the front
    ''' neckline is two straight lines meeting at P4, set by FNeckWidth and FNeckHeight. The
    ''' facing's inner edge, hem, label, seams and back facings follow.
    ''' </summary>
    Friend Sub SallyNecklineFacing()
        '----------------------------------
        ' DRAWN IN GERBER
        '----------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Call GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' FrontFinLength follows the same rules as ShelleyNecklineFacing, including half the hip
        ' depth for garment type 5 with closures 1, 2 and 17.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 17
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        'find hemline
                        Select Case udtStyle.UClosure
                            Case 1, 2, 17
                                FrontFinLength = -udtSetting.FinLength
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll

        If udtStyle.HemShape = 3 Then
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If


        Call GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        CbNeckPt.X = gdpFNeckPt.X
        ' CbNeckPt is straight up from the front neck point. For example, gdBNeckLength 3 and a
        ' neck point at Y 14 give Y 17, and CbStylePt sits CollarWidth to its right.
        CbNeckPt.Y = gdpFNeckPt.Y + gdBNeckLength
        AddLineBP(gdpFNeckPt, CbNeckPt)

        CbStylePt.X = CbNeckPt.X + udtSetting.CollarWidth
        CbStylePt.Y = CbNeckPt.Y
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            BExtension = (udtSetting.ButtonWidth / 2#) + 0.5
            DrawCB(CbStylePt, CbNeckPt)
            Locate(CbNeckPt, CbStylePt, BExtension, dpP0)
            LinePt(CbNeckPt, dpP0, BExtension, gdRAngle, dpP0)
            Locate(CbStylePt, CbNeckPt, BExtension, dpP1)
            LinePt(CbStylePt, dpP1, BExtension, -gdRAngle, dpP1)
            AddLineBP(dpP0, dpP1)
            AddLineBP(CbStylePt, dpP1)
            AddLineBP(CbNeckPt, dpP0)
        Else
            AddLineBP(CbStylePt, CbNeckPt)
        End If

        P3.X = gdpFNeckPt.X + udtSetting.CollarWidth
        P3.Y = gdpFNeckPt.Y
        ' P3 is the front neck point moved CollarWidth in X. It closes the band from CbStylePt
        ' down to the neck level.
        AddLineBP(CbStylePt, P3)

        P4.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        ' P4 sets the front neckline's turning point. For example, a neck point at X 3 with
        ' FNeckWidth 2 gives X 5, at FNeckHeight above the centre front neck. Lines from CfNeckPt
        ' and from P3 meet there.
        P4.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)

        'CF FACING PIECE****
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        ' CbStylePt is reused here as the facing's lower inner corner, at P0's X and FacingWidth
        ' below P4. After this routine the shared field no longer holds the collar style point.
        CbStylePt.X = P0.X
        CbStylePt.Y = P4.Y - udtSetting.FacingWidth
        AddLineBP(CbStylePt, P0)

        Select Case udtStyle.UClosure
            ' Only closures 1 and 2 get the neck-height line out to FExtension here; closure 17
            ' does not, unlike ShelleyNecklineFacing.
            Case 1, 2
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)
        End Select

        'CF FACING END****

        'add facing lines
        dpP0.X = -udtSetting.FacingWidth
        ' The inner edge continues from the reused CbStylePt corner to (-FacingWidth, FacingWidth
        ' below the centre front neck).
        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, CbStylePt)

        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'add text
        dpP0.X = -(udtSetting.FacingWidth - 0.25)
        ' The label sits 0.25 inside the facing edge and 1 below the neck, with the name set
        ' before DrawText reads the position and layer.
        dpP0.Y = CfNeckPt.Y - 1.0#
        gsPieceName = "Sally Neck Facing"
        DrawText(dpP0, 129)

        'add seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        'mark Back facings
        BackNecklineFacings()

    End Sub

End Module
