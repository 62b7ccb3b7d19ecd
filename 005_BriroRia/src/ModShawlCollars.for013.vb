' modShawlCollars routines of ModShawlCollars.vb that 013 also compile (linked).

Partial Module modShawlCollars

    ''' <summary>
    ''' Drafts a shawl collar from the front neck point. It draws a back neck edge swung by the roll
    ''' amount, a CollarWidth stand at centre back (with a button extension for BClosure 3 or 4), an
    ''' outer edge to P10 and a roll arc back to the front, plus two button marks. It reads
    ''' gdpFNeckPt, gdpFShldPt and gdBNeckLength without setting them, so these must be computed
    ''' before the call.
    ''' </summary>
    Friend Sub ShawlCollar(iLayerNum As Integer, LayerColor As Color)
        '-------------------------------
        ' DRAWN IN GERBER FORMAT
        '-------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'Check Neckline Roll Type****
        With udtStyle
            ' CollarRollType 1 to 4 gives a roll of 0, 1, 2 or 3. Any other value leaves
            ' dRollAmount at whatever an earlier routine stored, because the field is shared.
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

        ' Both extensions come back by reference. FExtension is the X of the front edge used
        ' throughout; BExtension may be replaced below.
        Call GetExtensions(FExtension, BExtension)

        ' CfNeckPt sits on the front extension, at Cf less the neck depth; for example, Cf 15 and
        ' depth 3 give Y 12.
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        ' The leg length passed here is the Cf-to-neck distance plus gdBNeckLength, which puts P6
        ' on the Cf-to-neck line, the back neck length beyond the neck point.
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        LegLength = gdBNeckLength
        ' dAngle comes from the roll amount relative to the neck point and P6, and CbNeckPt is set
        ' gdBNeckLength from the neck point at that angle. A larger roll therefore swings the back
        ' neck edge further off the straight extension.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)
        LegLength = udtSetting.CollarWidth
        ' CbStylePt is the outer centre-back corner, set CollarWidth from CbNeckPt with the
        ' gdRAngle turn from the neck line. The following Locate keeps that distance at exactly
        ' CollarWidth.
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        ' BClosure 3 or 4 adds a button extension. BExtension becomes half the button width plus
        ' 0.5 (ButtonWidth 1 gives 1.0), overriding the value from GetExtensions. The offset
        ' corners dpP0 and dpP1 are joined to each other and to both centre-back points beside the
        ' DrawCB line. Other closures get a single centre-back line.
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
        With udtStyle
            ' Roll types 1 and 2 close the outer edge with a straight line. Types 3 and 4 use an
            ' arc through a point 0.25 from CbStylePt, turned by gdRAngle. Any other type draws no
            ' outer edge.
            Select Case .CollarRollType
                Case 1, 2
                    AddLineBP(CbStylePt, dpP1)
                Case 3, 4
                    Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                    LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                    AddArcBP(CbStylePt, dpP0, dpP1)
            End Select
        End With

        ' The roll arc runs from CfNeckPt to P10 through a point 0.05 out in X and 0.25 on in Y
        ' from the neck corner.
        dpP1.X = FExtension + 0.05
        dpP1.Y = CfNeckPt.Y + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y
        AddArcBP(CfNeckPt, dpP1, dpP2)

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

    End Sub

    ''' <summary>
    ''' Uses the same centre-back and P10 construction as ShawlCollar, but the outer edge and the
    ''' front roll line are scalloped. Each is drawn as arcs through points moved 0.25 in X.
    ''' </summary>
    Friend Sub ScallopedShawlCollar(iLayerNum As Integer, LayerColor As Color)
        '-------------------------------
        ' DRAWN IN GERBER FORMAT
        '-------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call GetExtensions(FExtension, BExtension)

        'Check Neckline Roll Type****
        With udtStyle
            ' The roll type only changes dAngle here; the outer edge is the same arc for every
            ' type.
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

        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        DrawMarkings(gdpFNeckPt, CfNeckPt)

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
        dpP0.X = CbStylePt.X
        dpP0.Y = CbStylePt.Y
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        ' The outer edge is one arc from CbStylePt to P10. Its middle point is 0.25 from P10
        ' toward CbStylePt, pushed 0.25 in X.
        Locate(dpP1, CbStylePt, 0.25, P0)
        P0.X = P0.X + 0.25
        AddArcBP(CbStylePt, P0, dpP1)

        'Draw collar curve
        'mark collar curve
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y
        ' P1 is the midpoint of the CfNeckPt-to-P10 roll arc. Two arcs meet there, each bowed
        ' through a point 0.25 from P1 toward its far end and pushed 0.25 in X, giving two
        ' scallops.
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

        ' Same button marks as ShawlCollar: 3 and 6 along the front, straddling P1 by 0.125.
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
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

    End Sub

    ''' <summary>
    ''' Shawl collar with a notch cut into the front roll line. Unlike the other shawl routines, it
    ''' first calls GetCbNeckPoint, CalcNeckline and CalcNeckShoulderPoints and measures
    ''' gdBNeckLength itself.
    ''' </summary>
    Friend Sub NotchedShawlCollar(iLayerNum As Integer, LayerColor As Color)
        '-------------------------------
        ' DRAWN IN GERBER FORMAT
        '-------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call GetExtensions(FExtension, BExtension)
        Call GetCbNeckPoint(CbNeckPt)
        Call CalcNeckline()
        Call CalcNeckShoulderPoints()

        ' CfNeckPt is at X 0 here, not on the front extension, so the markings and the roll arc
        ' use FExtension explicitly.
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'mark collar curve
        dpP1.X = CbNeckPt.X + 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)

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
        DrawMarkings(gdpFNeckPt, dpP1)

        ' P6 is taken from CfNeckPt at X 0, so the roll axis differs slightly from ShawlCollar,
        ' where CfNeckPt is on FExtension.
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
        ' The outer edge is straight for every roll type.
        AddLineBP(CbStylePt, dpP1)

        'create collar roll
        dpP0.X = P10.X
        dpP0.Y = P10.Y
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = CfNeckPt.Y
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        ' Four points are taken at distances along that arc from P10: P0 at NotchDepth less 0.25,
        ' TopNotch at NotchDepth, BotNotch at depth plus width, and P1 0.25 further. For example,
        ' depth 2 and width 1 give 1.75, 2, 3 and 3.25.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        'create notch
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        With udtStyle
            Select Case .NotchShape
                ' Straight-cut: NotchPt lies CollarWidth less 0.25 from the notch middle, turned
                ' by -gdRAngle, and both notch ends run to it. Roll arcs fill only the parts
                ' outside the notch: P10 to TopNotch and the front corner to BotNotch.
                Case 1 ' *****  Straight-Cut
                    LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2,
                                MidNotch)
                    Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                    LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                    AddLineBP(TopNotch, NotchPt)
                    AddLineBP(BotNotch, NotchPt)
                    AddArcBP(dpP0, P0, TopNotch)
                    AddArcBP(dpP2, P1, BotNotch)

                ' Square: each notch end gets a leg half the collar width long, turned by gdRAngle
                ' at the top and -gdRAngle at the bottom, and the leg ends are joined.
                Case 2 ' Square
                    LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                    LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)
                    LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                    LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)
                    AddLineBP(TopNotch, P2)
                    AddLineBP(BotNotch, P3)
                    AddLineBP(P2, P3)
                    AddArcBP(dpP0, P0, TopNotch)
                    AddArcBP(dpP2, P1, BotNotch)

                ' Shaped: one arc runs from NotchPt round to P10. The lower side arcs from NotchPt
                ' to P3, 1 past BotNotch, and then to the front corner through P1, now re-taken
                ' 1.25 past BotNotch.
                Case 3 ' * * * Shaped * * *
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

    End Sub

    ''' <summary>
    ''' Shawl collar whose front is two straight lines meeting at a triangular wing point instead of
    ''' a roll arc. The back and centre-back parts match ShawlCollar.
    ''' </summary>
    Friend Sub WingShawlCollar(iLayerNum As Integer, LayerColor As Color)
        '-------------------------------
        ' DRAWN IN GERBER FORMAT
        '-------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call GetExtensions(FExtension, BExtension)

        ' CfNeckPt is at X 0, as in NotchedShawlCollar, so P6 is projected from the centre line
        ' and not from the front extension.
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
        DrawMarkings(gdpFNeckPt, dpP1)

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
        AddLineBP(CbStylePt, dpP1)

        'create triangular notch
        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        AddLineBP(dpP0, dpP1)

        'Cf side mark
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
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

    End Sub

    ''' <summary>
    ''' Draws the front band on layer 100 in the front colour, from the neck down to the hem at Y
    ''' FinLength. It has a flat back neck edge, the centre-back stand, straight outer and front
    ''' edges to P10, the front edge down, the hem and, when it applies, a hem seam guide.
    ''' </summary>
    Friend Sub BandNeckline(FinLength As Double)
        '--------------------------------------------
        ' DRAWN IN GERBER FORMAT
        '--------------------------------------------
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'find hemlines
        Select Case giGarmentType
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                Select Case udtStyleText.UStyle
                                    Case "Peplum", "Tail Coat"
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select
        Select Case udtStyleText.UStyle
            Case "Weskit", "Caftan", "Oversized"
                HemAllowance = udtSetting.SeamAll
        End Select

        dpP1.X = 0.0#
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)

        'create collarroll
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)
        LegLength = gdBNeckLength + 0.125
        ' The band has no roll, whatever an earlier shawl or Shelley routine left in dRollAmount.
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

        ' Both the outer edge from CbStylePt and the front neck corner meet P10 with straight
        ' lines; there is no roll arc.
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        AddLineBP(CbStylePt, P10)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        AddLineBP(dpP0, P10)

        'draw front hem
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = FinLength
        dpP1.X = 0.0#
        dpP1.Y = FinLength
        Select Case udtStyleText.HemlineTreatment
            Case "None"
                Select Case udtStyle.HemShape
                    Case 1
                        DrawHemline(dpP0, dpP1)
                    Case Else
                        AddLineBP(dpP0, dpP1)
                End Select
            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        'Draw front hem seamline
        If udtSetting.SeamAll > 0.0# And udtStyle.HemShape = 1 Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = 0.0#
                    dpP1.Y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Shelley neckline: the shawl centre-back construction with a fixed roll, then the collar edge
    ''' from CbStylePt to the front neck point, chosen by FNeckline, UClosure and garment type.
    ''' </summary>
    Friend Sub ShelleyNeckline(iLayerNum As Integer, LayerColor As Color)
        '--------------------------------------------
        ' DRAWS SHELLEY NECKLINE
        '--------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' A fixed -0.5 swings the back neck edge the opposite way from the positive shawl rolls,
        ' and CollarRollType is never read.
        dRollAmount = -0.5
        Call GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        '-- NECKLINE ROLL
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

        'Shelley Collar shape
        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        Dim SeamNeckPt As Point2d
        ' FNeckline 100 draws two arcs through P0, the midpoint of CbStylePt and CfNeckPt moved by
        ' FNeckWidth less 1 in X and by FNeckHeight in Y. For example, FNeckWidth 1 and
        ' FNeckHeight 0 leave P0 at the midpoint.
        Select Case udtStyle.FNeckline
            Case 100

                LocateMid(CbStylePt, CfNeckPt, P0)
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight
                Locate(CbStylePt, CfNeckPt, 0.25, P1)
                LocatePtArc(P0, P1, CbStylePt, -0.25, P2)
                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)

            Case Else

                ' UClosure 0 or 5 draw the edge as a DrawCF line, or a plain line for garment type
                ' 5, and add a facing guide when SeamAll is positive. Other closures get a plain
                ' line.
                Select Case udtStyle.UClosure
                    Case 0, 5
                        Select Case giGarmentType
                            Case 5
                                AddLineBP(CbStylePt, CfNeckPt)
                            Case Else
                                DrawCF(CbStylePt, CfNeckPt)
                        End Select
                        'add facing marking
                        If udtSetting.SeamAll > 0.0# And Not giGarmentType = 5 Then
                            ' P0 and P1 are set SeamAll off each end of the edge at plus or minus
                            ' gdRAngle. SeamNeckPt is where the line P0-P1 crosses the line from
                            ' CfNeckPt to (FExtension, 0). The guide runs from P1 to SeamNeckPt
                            ' and ends in two SeamAll-long segments past P1.
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)
                            dpP1.X = FExtension
                            dpP1.Y = 0.0#
                            FindInt(P0, P1, CfNeckPt, dpP1, SeamNeckPt)
                            DrawHemlineSeam(P1, SeamNeckPt)
                            DrawCF(CfNeckPt, SeamNeckPt)
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                        End If
                    Case Else
                        AddLineBP(CbStylePt, CfNeckPt)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Sally neckline made only of straight lines and with no roll. The back neck edge, the
    ''' CollarWidth stand and the front lines are placed by axis offsets from gdpFNeckPt and
    ''' CfNeckPt.
    ''' </summary>
    Friend Sub SallyNeckline(iLayerNum As Integer, LayerColor As Color)
        '------------------------------------------------------
        ' DRAWS SALLY NECKLINE IN GERBER
        '------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call GetExtensions(FExtension, BExtension)
        CfNeckPt.X = 0.0#
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' CbNeckPt is straight off the neck point by gdBNeckLength in Y; for example, (3, 10) with
        ' length 4 gives (3, 14). CbStylePt and P3 are then CollarWidth further in X.
        CbNeckPt.X = gdpFNeckPt.X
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
        AddLineBP(CbStylePt, P3)

        ' P4 is offset from the neck point's X by FNeckWidth and from the front neck Y by
        ' FNeckHeight. The lines CfNeckPt-P4 and P3-P4 close the front of the collar.
        P4.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        P4.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)

        With udtStyle
            ' A centre-front box pleat adds a stub from CfNeckPt to half the pleat width at neck
            ' level and keeps that point in the global gdpCfPleatAtNeck. This is skipped when
            ' giComponentFlag is 2.
            If .CFBoxPleat = True Then
                If Not giComponentFlag = 2 Then
                    gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y
                    AddLineBP(CfNeckPt, gdpCfPleatAtNeck)
                End If
            End If
        End With

    End Sub

End Module
