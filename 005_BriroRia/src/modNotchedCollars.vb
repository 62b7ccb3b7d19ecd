''' <summary>
''' Builds the facing, collar and vest neckline outlines for notched, square-lapel and revere styles
''' by computing points from the measurement and setting records and adding lines, arcs, labels and
''' markings to the active CAD drawing. Each routine first selects a layer and colour (129 front
''' facing, 116 collar, 100 jacket front), so everything it adds belongs to that piece. Working
''' points live in module-level fields that keep their values between calls. FExtension comes from
''' GetExtensions in the facing and vest routines. The global gdpRollLineTop is written by
''' LapelNecklineFacing, SquareLapelNecklineFacing and LapelVestNeckline, so SquaredNotchedCollar
''' and RevereVestNeckline rely on one of those having run first. LapelNecklineFacing hands
''' LapelStyle 3 to SquareLapelNecklineFacing; both notched facings then call NotchedUpperCollar
''' unless giComponentFlag is 3, and all three facings finish with BackNecklineFacings.
''' </summary>
Module modNotchedCollars
    Dim FHip, BHip As Double
    ''' <summary>
    ''' CfNeckPt is the roll-line bottom; each facing routine sets it before drawing the facing edge.
    ''' </summary>
    Dim CfNeckPt, CbNeckPt, CbStylePt As modStructures.Point2d
    ''' <summary>
    ''' Module-level, so it keeps its last value: a CollarRollType outside 1 to 4 leaves whatever
    ''' the previous call set, or zero on the very first call.
    ''' </summary>
    Dim dRollAmount As Double
    ''' <summary>
    ''' Scratch points shared by every routine, used as reference lines and as the middle control
    ''' point of arcs; each routine assigns them before reading them.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    Dim LegLength As Double

    ''' <summary>
    ''' Copy of gdpFNeckPt taken at the start of each routine, although the facing width lines still
    ''' read the global directly.
    ''' </summary>
    Dim FNeckPt As modStructures.Point2d
    ''' <summary>
    ''' Negative (fin length or blousing) or positive (facing width) depending on closure and style;
    ''' handed to DrawFrontFacingHemline as the hem offset.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim P0, P1, P2, P4, P9, P10 As modStructures.Point2d
    ''' <summary>
    ''' Used only by the square-lapel and squared collar routines, where it marks the outer lapel
    ''' corner before the notch angle is applied.
    ''' </summary>
    Dim TopNotch As modStructures.Point2d
    Dim NotchPt As modStructures.Point2d
    Dim dAngle As Double
    Dim FExtension, BExtension As Double
    Dim dpMidNeck As modStructures.Point2d
    Dim dpRollBot As modStructures.Point2d
    Dim LapelPt As modStructures.Point2d
    ''' <summary>
    ''' Holds the success flag of gActiveCAD.Last so the mirror-line data is attached only when a
    ''' last entity handle was returned.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Draws the notched-lapel front facing on layer 129: roll line, neckline arc, lapel edge and
    ''' notch, facing width lines and hem, then the label and seams, and finally the upper collar
    ''' and back facings. It writes gdpRollLineTop, which later collar routines read.
    ''' </summary>
    Friend Sub LapelNecklineFacing()
        'Render the Front Neckline(s)
        Dim dpArcPt As modStructures.Point2d = Nothing
        Dim lNumPts As Long = Nothing
        Dim P3 As modStructures.Point2d
        Dim CollarWidth As Double
        ' Corner size for LapelShape 2 with a non-peaked style: the edge is cut back this far from
        ' LapelPt on both sides and an arc joins the cut ends.
        Dim dRadius As Double = 2.0#

        gActiveCAD.SetLayer(-1, 129) : gActiveCAD.SetColor(-1, colFacingFront) 'Front Neckline

        ' Square lapels run a separate routine that sets its own fin length, facing, collar and
        ' back facings, so the exit keeps any of the steps below from drawing a second facing.
        Select Case udtStyle.LapelStyle
            Case 3 ' SQUARED

                Call SquareLapelNecklineFacing()
                Exit Sub
        End Select

        ' Garment type 5 ignores the style text; otherwise cropped and box styles take negative
        ' blousing before closure is checked. Closures 1, 2 and 17 hang the facing down by the fin
        ' length, any other closure uses the facing width. Example: FinLength 2 with closure 1
        ' gives -2.
        If giGarmentType = 5 Then
            Select Case udtStyle.UClosure
                Case 1, 2, 17
                    FrontFinLength = -udtSetting.FinLength                 '31.12.2010
                Case Else : FrontFinLength = udtSetting.FacingWidth
            End Select
        Else
            Select Case udtStyleText.UStyle
                Case "Cropped", "Crop Top", "Box" : FrontFinLength = (-udtSetting.Blousing)
                Case Else : Select Case udtStyle.UClosure
                        Case 1, 2, 17 : FrontFinLength = -udtSetting.FinLength  '31.12.2010
                        Case Else : FrontFinLength = udtSetting.FacingWidth
                    End Select
            End Select
        End If
        If udtStyle.HemShape = 3 Then FrontFinLength = FrontFinLength

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        Call modDartCalculations.GetHip(FHip, BHip)
        ' Example: Cf 20 and FNeckDepth 8 place the roll-line bottom at (FExtension, 12).
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfNeckPt.X = dpRollBot.X : CfNeckPt.Y = dpRollBot.Y

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Generate the Convergence point arc at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' Half the collar width less 0.25; CollarWidth 3 gives 1.25.
        CollarWidth = udtSetting.CollarWidth / 2 - 0.25
        ' The distance passed is the full shoulder-to-neck leg plus that half width, so with a leg
        ' of 4 the point P3 is placed 5.25 from the shoulder point, beyond the neck point.
        LOCATE(gdpFShldPt, FNeckPt, LegLength + CollarWidth, P3)
        ' dpMidNeck is placed 0.25 from the neck point and then turned by gdRAngle at 0.25, giving
        ' the through-point for the neck arc added below.
        LOCATE(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = udtMeas.Cf
        ' Both reference points sit at Y = Cf, differing only by 0.25 in X, so they define a level
        ' line at the centre-front height for FindArcInt to meet.
        dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf
        ' Finds where the roll line from the roll bottom through P3 meets that level, returning
        ' the roll-line top; dpP0 and lNumPts receive the call's other outputs.
        FindArcInt(dpRollBot, P3, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lNumPts)

        'Locate the Notch Depth on the Roll Line Top
        LOCATE(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        ' Must follow the notch-depth move, otherwise the neckline arc would end at the unlowered
        ' roll-line top.
        AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        'Caclulate the Notch and Lapel Pts
        dpP1.X = 0.0# : dpP1.Y = gdpRollLineTop.Y

        ' dpP1 sits on X = 0 at the roll-top height, so the leg is the horizontal run to X = 0;
        ' adding LapelWidth carries LapelPt past it. Example: roll top X 2.5 and LapelWidth 3 give
        ' a distance of 5.5.
        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        LOCATE(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)

        'convert the Lapel Angle to Radion
        dAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' P4 is turned by -gdRAngle from the neck point, giving the second line for the notch
        ' intersection.
        LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)

        LegLength = LINELENGTH(NotchPt, LapelPt)
        ' Rotates LapelPt about NotchPt by the lapel angle while keeping its distance.
        LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)

        dpP0.X = FExtension : dpP0.Y = 0.0#
        ' Straight edge from the roll-line bottom down to Y = 0 at the extension X.
        AddLineBP(dpRollBot, dpP0)

        DrawMarkings(gdpRollLineTop, dpRollBot)
        CircleMarking(gdpRollLineTop)

        'Plot the Notch
        'Pt 7 Determined Above
        LOCATE(gdpRollLineTop, LapelPt, udtSetting.NotchWidth, NotchPt)
        DrawTriangleMarking(NotchPt)

        ' LapelShape 2 rounds the lapel corner with arcs; any other value keeps a sharp corner.
        ' LapelStyle 2 adds a peak in both cases.
        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        ' Peaked lapel: LapelPt is raised PeakDepth above the notch. Example:
                        ' notch Y 16 and PeakDepth 1.5 put the peak at Y 17.5.
                        LapelPt.Y = NotchPt.Y + udtSetting.PeakDepth
                        AddLineBP(gdpRollLineTop, NotchPt)
                        ' Closure 2 bends the edge through a point 0.5 above the roll-line bottom;
                        ' other closures use a point just right of and 0.5 below the upper end.
                        ' Example: LapelPt (4, 10) gives (4.03, 9.5).
                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                        End If

                        LegLength = LINELENGTH(NotchPt, LapelPt)
                        ' The peak edge runs straight from the notch to the midpoint, then curves.
                        LocateMid(NotchPt, LapelPt, dpArcPt)

                        ' P1 and P0 are taken half the peak edge length along the curve that runs
                        ' from LapelPt to the roll bottom, P0 another 0.25 further, so the arc
                        ' from the midpoint bends into that curve.
                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2), P1)
                        LocatePtArc(LapelPt, dpP1, dpRollBot, (LegLength / 2) + 0.25, P0)
                        AddLineBP(NotchPt, dpArcPt)
                        AddArcBP(dpArcPt, P1, P0)

                        If udtStyle.UClosure = 2 Then
                            dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                        Else
                            ' The control point is recomputed from P0 because the last arc now
                            ' starts there instead of at LapelPt.
                            dpP1.X = P0.X + 0.03 : dpP1.Y = P0.Y - 0.5
                        End If
                        AddArcBP(P0, dpP1, dpRollBot)

                    Case Else
                        ' P0 at the full radius and P1 0.25 short of it set the corner arc's start
                        ' and through-point; P4 sits the same radius down toward the roll bottom.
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
                        AddLineBP(LapelPt, gdpRollLineTop)
                End Select

                ' Same closure rule as above, but the edge curve starts at the unrounded LapelPt.
                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select
        'setup cfshldpt and cbshldpt
        If Not gbComboFacing Then
            LOCATE(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        Else                                                  'sheath
            LOCATE(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
        End If
        AddLineBP(gdpFNeckPt, P0)

        If Not gbComboFacing Then
            ' The inner facing edge runs from FacingWidth left of centre front at the roll-bottom
            ' height up to the shoulder edge end P0.
            dpP1.X = -udtSetting.FacingWidth : dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP1, P0)
        Else                                                  'combo
            Call ComboSheathArmholeFacingFront(129, colFacingFront)
        End If
        ' Draws the hem using CfNeckPt as its reference and the signed length chosen at the top.
        Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        ' Label position: FacingWidth 3 gives X -2.5, one unit above the roll-bottom height.
        dpP0.X = -udtSetting.FacingWidth + 0.5 : dpP0.Y = CfNeckPt.Y + 1.0

        gsPieceName = "Notched Collar Facing"
        DrawText(dpP0, 129)

        If udtSetting.SeamAll > 0.0# Then AddSeams(129, colFacingFront, True)

        ' Component flag 3 skips the upper collar, so only the facings are drafted.
        If giComponentFlag <> 3 Then Call NotchedUpperCollar()
        Call BackNecklineFacings()

        'Separate the Back Facings
        If gbComboFacing Then dpP0.X = -3 : dpP0.Y = 0.0# : SeparatePieces(139, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts the upper collar on layer 116 for the squared style. It builds the notch from the
    ''' front neck point, swings the centre neckline by the roll amount to place the centre back,
    ''' draws the centre-back line with mirror data, adds the notch shape, seams, alignment and
    ''' labels. It reads FExtension and gdpRollLineTop from earlier routines.
    ''' </summary>
    Friend Sub SquaredNotchedCollar()

        gActiveCAD.SetLayer(-1, 116) 'Collar
        gActiveCAD.SetColor(-1, colUCollar)

        'Determine the Amount the collar Rolls
        Select Case udtStyle.CollarRollType
            Case 1 : dRollAmount = 1.0#
            Case 2 : dRollAmount = 2.0#
            Case 3 : dRollAmount = 3.0#
            Case 4 : dRollAmount = 4.0#
        End Select

        ' Both angles come from degree settings; a notch angle of zero or less leaves the notch
        ' point horizontal below.
        Dim dNotchAngle As Double = DEG2RAD(udtSetting.NotchAngle)
        Dim dLapelAngle As Double = DEG2RAD(udtSetting.LapelAngle)

        ' FExtension is not fetched here, so it holds whatever the last GetExtensions call stored.
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y 'Pt 1

        'Generate the Convergence point arc (Pt 3) at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch
        'Pt 0
        Dim dpTemp As Double = LINELENGTH(FNeckPt, gdpFShldPt) : Dim dpTemp2 As Double = udtSetting.CollarWidth / 2 - 0.25
        Dim P3 As modStructures.Point2d

        LOCATE(gdpFShldPt, FNeckPt, dpTemp + dpTemp2, P3)

        dpP0.X = 0.0# : dpP0.Y = 0.0#
        ' A level line at the notch-depth height; P3 to the origin is the roll line, and their
        ' crossing gives P2.
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2.0# : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth ' For Ortho and Polar
        FindInt(P3, dpP0, dpP1, dpP2, P2)

        'Determine the NotchPt
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpTemp = LINELENGTH(P2, dpP1)
        ' TopNotch is carried NotchWidth past X = 0 on that level. Example: P2 at X 2 with
        ' NotchWidth 1.5 gives a distance of 3.5.
        LOCATE(P2, dpP1, dpTemp + udtSetting.NotchWidth, TopNotch)

        dpTemp = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, dpTemp, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)

        AddLineBP(FNeckPt, NotchPt)

        ' TopNotch is swung about NotchPt by the lapel angle, only after NotchPt has been found
        ' from the unswung point.
        dpTemp = LINELENGTH(NotchPt, TopNotch) : LinePt(NotchPt, TopNotch, dpTemp, dLapelAngle, TopNotch)

        CircleMarking(NotchPt)

        'Draw Center Neckline
        'Pt 7 Determined Above

        dpTemp = LINELENGTH(FNeckPt, NotchPt)
        ' P0 is pushed past the neck point by the back neck length plus 0.125 ease; gdBNeckLength
        ' 3.5 gives 3.625 beyond FNeckPt.
        LOCATE(NotchPt, FNeckPt, dpTemp + gdBNeckLength + (0.125), P0)
        dpTemp = gdBNeckLength + (0.125)
        ' The roll amount is turned into an angle at NotchPt, and P0 is swung by it so the centre
        ' neckline bends upward by the roll.
        dAngle = INCHtoRAD(NotchPt, P0, dRollAmount)
        LinePt(NotchPt, P0, dpTemp, dAngle, P0)
        ' CbNeckPt lies exactly the back neck length from the neck point along the swung line, so
        ' the 0.125 ease only set the direction.
        LOCATE(FNeckPt, P0, gdBNeckLength, CbNeckPt)
        AddLineBP(FNeckPt, CbNeckPt)

        FilledRectangleMarking(FNeckPt)

        ' CbStylePt is turned off the centre neckline by gdRAngle and then set to exactly
        ' CollarWidth from CbNeckPt.
        dpTemp = udtSetting.CollarWidth : LinePt(CbNeckPt, FNeckPt, dpTemp, gdRAngle, CbStylePt)
        LOCATE(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        DrawCB(CbStylePt, CbNeckPt)
        ' Must come straight after DrawCB so the last entity is the centre-back line that receives
        ' the mirror data.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetMirrorLineXData(glEHandle0)

        'Generate the Under Collar Outline if Automatic Seam is Selected
        If udtSetting.SeamAll > 0.0# Then
            ' Negative distances extend the centre back past both ends by the seam allowance,
            ' giving the under-collar outline.
            LOCATE(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P0)
            LOCATE(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P1)
            DrawCB(CbStylePt, P0)
            DrawCB(CbNeckPt, P1)
        End If

        'Plot the Sewline
        Dim P5 As modStructures.Point2d
        LOCATE(CbNeckPt, CbStylePt, dpTemp2, P5)

        ' Reads the global roll-line top set by a facing routine, so one must have run earlier in
        ' the same draft.
        DrawMarkings(gdpRollLineTop, P3)
        DrawMarkings(P3, P5)

        ' P9 lies the back neck length from CbStylePt, turned by gdRAngle, forming the collar's
        ' outer edge.
        LinePt(CbStylePt, CbNeckPt, gdBNeckLength, gdRAngle, P9)
        LOCATE(CbStylePt, P9, gdBNeckLength, P9)
        AddLineBP(CbStylePt, P9)

        ' A notch shape of 0 is rewritten to 1 in the style record itself, so later readers also
        ' see 1; values other than 1 and 2 draw no notch.
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        Select Case udtStyle.NotchShape
            Case 1
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                AddLineBP(NotchPt, P10)
                ' The notch point starts NotchPoint to the right of P10, then swings by the notch
                ' angle. Example: P10 (2, 15) and NotchPoint 1 give (3, 15) before the swing.
                P0.X = P10.X + udtSetting.NotchPoint : P0.Y = P10.Y
                If dNotchAngle > 0.0# Then LinePt(P10, P0, udtSetting.NotchPoint, dNotchAngle, P0)
                AddLineBP(P10, P0)
                DrawTriangleMarking(P10)
                AddLineBP(P9, P0)

            Case 2
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                AddLineBP(NotchPt, P10)
                P0.X = P10.X + udtSetting.NotchPoint : P0.Y = P10.Y
                If dNotchAngle > 0.0# Then LinePt(P10, P0, udtSetting.NotchPoint, dNotchAngle, P0)
                ' P1 must be placed before the next line overwrites P0, because both are measured
                ' from the old P0 toward P9; P1 sits 0.25 short of the new P0 to guide the rounded
                ' notch arc.
                LOCATE(P0, P9, udtSetting.NotchPoint - 0.25, P1)
                LOCATE(P0, P9, udtSetting.NotchPoint, P0)
                AddArcBP(P10, P1, P0)
                DrawTriangleMarking(P10)
                AddLineBP(P9, P0)
        End Select

        'Plot the Seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(116, colUCollar, True)

        'Align the All Pieces
        dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y + udtSetting.CollarWidth
        ' CbNeckPt and a point CollarWidth straight above it form the target for the CbNeckPt to
        ' CbStylePt edge, standing the collar upright along the centre back.
        AlignPieces(116, CbNeckPt, CbStylePt, CbNeckPt, dpP0)

        'Plot Piece Text and Lable
        dpP0.X = CbStylePt.X + 1.0# : dpP0.Y = CbStylePt.Y - 0.25
        gsPieceName = "Notched Collar"
        DrawText(dpP0, 116)
        ' The fold note sits 0.25 right of the centre back at half the collar width.
        dpP0.X = CbNeckPt.X + 0.25 : dpP0.Y = CbNeckPt.Y + (udtSetting.CollarWidth / 2.0#)
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Separate the pieces
        dpP0.X = 4.0# : dpP0.Y = 3.0#
        ' Moves the collar piece by (4, 3) away from the other pieces.
        SeparatePieces(116, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the square-lapel front facing on layer 129: neckline, square lapel with optional
    ''' rounded corner, notch and roll markings, facing edges, hem, label and seams, then the upper
    ''' collar and back facings. It sets gdpRollLineTop only after drawing, for later routines.
    ''' </summary>
    Friend Sub SquareLapelNecklineFacing()
        'Determine Height of the Front Facing
        gActiveCAD.SetLayer(-1, 129) : gActiveCAD.SetColor(-1, colFacingFront) 'Front Facing
        ' Same fin length rule as the notched facing: type 5 checks closure only, other garments
        ' check cropped or box styles first.
        If giGarmentType = 5 Then
            Select Case udtStyle.UClosure
                Case 1, 2, 17
                    FrontFinLength = -udtSetting.FinLength  '31.12.2010
                Case Else : FrontFinLength = udtSetting.FacingWidth
            End Select
        Else
            Select Case udtStyleText.UStyle
                Case "Cropped", "Crop Top", "Box" : FrontFinLength = (-udtSetting.Blousing)
                Case Else : Select Case udtStyle.UClosure
                        Case 1, 2, 17 : FrontFinLength = -udtSetting.FinLength  '31.12.2010
                        Case Else : FrontFinLength = udtSetting.FacingWidth
                    End Select
            End Select
        End If

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        Call modDartCalculations.GetHip(FHip, BHip)

        ' Same height as the roll bottom in the other facings: Cf minus the front neck depth at
        ' the extension X.
        CfNeckPt.X = FExtension : CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Find the end of the Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        ' The distance is the shoulder-to-neck leg plus 1.0, so P1 lies one unit past the neck
        ' point along that line.
        LOCATE(gdpFShldPt, FNeckPt, LegLength + 1.0#, P1)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = 0.0#
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        dpP2.X = -2.0# : dpP2.Y = udtMeas.Cf - udtSetting.NotchDepth
        ' P2 is where the P1 to origin line crosses the level at the notch depth.
        FindInt(P1, dpP0, dpP1, dpP2, P2)

        'Determine the Lapel Pt
        dpP1.X = 0.0# : dpP1.Y = udtMeas.Cf - udtSetting.NotchDepth
        LegLength = LINELENGTH(P2, dpP1)
        ' Here the lapel width, not the notch width, carries the outer corner past X = 0.
        LOCATE(P2, dpP1, LegLength + udtSetting.LapelWidth, TopNotch)

        dAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(TopNotch, P2, FNeckPt, P4, NotchPt)

        AddLineBP(FNeckPt, NotchPt)

        'Determine the NotchPt Angle
        LegLength = LINELENGTH(NotchPt, TopNotch)
        LinePt(NotchPt, TopNotch, LegLength, dAngle, TopNotch)

        Select Case udtStyle.LapelShape
            Case 2

                ' Rounded corner: P0 and P1 at 0.5 and 0.25 back toward the notch, P4 0.5 along
                ' the front edge curve, joined by one arc.
                LOCATE(TopNotch, NotchPt, 0.5, P0)
                LOCATE(TopNotch, NotchPt, 0.25, P1)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + 0.5
                Else
                    dpP1.X = TopNotch.X + 0.03 : dpP1.Y = TopNotch.Y - 0.5
                End If

                ' The curve from TopNotch to CfNeckPt is the same one drawn in the sharp branch,
                ' so P4 lands on that edge.
                LocatePtArc(TopNotch, dpP1, CfNeckPt, 0.5, P4)

                AddArcBP(P0, P1, P4)

                AddLineBP(NotchPt, P0)
                AddLineBP(P4, CfNeckPt)

                LegLength = LINELENGTH(NotchPt, TopNotch)
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)

            Case Else ' 1
                AddLineBP(TopNotch, NotchPt)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + 0.5
                    AddArcBP(TopNotch, dpP1, CfNeckPt)
                Else
                    dpP1.X = TopNotch.X + 0.03 : dpP1.Y = TopNotch.Y - 0.5
                    AddArcBP(TopNotch, dpP1, CfNeckPt)
                End If

                LegLength = LINELENGTH(NotchPt, TopNotch)
                LOCATE(NotchPt, TopNotch, udtSetting.NotchWidth, P10)
                DrawTriangleMarking(P10)

        End Select

        'Front roll line bottom
        LOCATE(NotchPt, TopNotch, 1.0#, gdpRollLineTop)
        DrawMarkings(gdpRollLineTop, CfNeckPt)

        CircleMarking(NotchPt)

        'Add the Facing Width Sew Line
        If Not gbComboFacing Then
            LOCATE(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        Else                                                  'sheath
            LOCATE(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
        End If
        AddLineBP(gdpFNeckPt, P0)

        If Not gbComboFacing Then
            dpP1.X = -udtSetting.FacingWidth : dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP1, P0)
        Else                                                  'sheath 01.02.2011
            Call ComboSheathArmholeFacingFront(129, colFacingFront)
        End If
        Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        'Plot Piece Text and Label
        dpP0.X = -udtSetting.FacingWidth + 0.5 : dpP0.Y = CfNeckPt.Y + 1.0

        gsPieceName = "Notched Collar Facing"
        DrawText(dpP0, 129)

        'Plot the Seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(129, colFacingFront, True)

        ' Component flag 3 leaves out the upper collar.
        If giComponentFlag <> 3 Then Call NotchedUpperCollar()
        Call BackNecklineFacings()

        'Separate the Back Facings
        If gbComboFacing Then dpP0.X = -3 : dpP0.Y = 0.0# : SeparatePieces(139, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the revere front facing on layer 129. The lapel hinges at the front neck point rather
    ''' than at a roll-line top; the same shape, facing width, hem, label and seam steps follow. No
    ''' upper collar is called, and gdpRollLineTop is not set.
    ''' </summary>
    Friend Sub RevereNecklineFacing()
        'Determine Height of the Front Facing
        Dim dRadius As Double = 2.0#, P3 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 129) : gActiveCAD.SetColor(-1, colFacingFront) 'Front Facing

        If giGarmentType = 5 Then
            Select Case udtStyle.UClosure
                Case 1, 2, 17
                    FrontFinLength = -udtSetting.FinLength                         '31.12.2010
                Case Else : FrontFinLength = udtSetting.FacingWidth
            End Select
        Else
            Select Case udtStyleText.UStyle
                Case "Cropped", "Crop Top", "Box" : FrontFinLength = (-udtSetting.Blousing)
                Case Else : Select Case udtStyle.UClosure
                        Case 1, 2, 17 : FrontFinLength = -udtSetting.FinLength                  '31.12.2010
                        Case Else : FrontFinLength = udtSetting.FacingWidth
                    End Select
            End Select
        End If

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        Call modDartCalculations.GetHip(FHip, BHip)
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth
        CfNeckPt.X = dpRollBot.X : CfNeckPt.Y = dpRollBot.Y

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y
        'Caclulate the Notch and Lapel Pts

        dAngle = DEG2RAD(udtSetting.LapelAngle)
        ' LapelPt starts level with the neck point at FExtension plus LapelWidth, then swings
        ' about the neck point. Example: FExtension 1 and LapelWidth 3 give X 4.
        LapelPt.X = FExtension + udtSetting.LapelWidth : LapelPt.Y = FNeckPt.Y
        LegLength = LINELENGTH(FNeckPt, LapelPt)

        LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)

        ' The roll marking runs from the neck point itself to the roll bottom, since this style
        ' has no separate roll-line top.
        DrawMarkings(FNeckPt, dpRollBot)

        ' The notch is NotchWidth along the swung line from the neck point.
        LOCATE(FNeckPt, LapelPt, udtSetting.NotchWidth, NotchPt)

        Select Case udtStyle.LapelShape
            Case 2
                Select Case udtStyle.LapelStyle
                    Case 2
                        ' Peak handling matches the notched facing, with the neck point in place
                        ' of the roll-line top.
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
                        ' Corner rounding is measured toward the neck point here, since that is
                        ' where the upper lapel edge starts.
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
                        AddLineBP(FNeckPt, LapelPt)
                End Select

                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select

        'setup cfshldpt and cbshldpt
        If Not gbComboFacing Then
            LOCATE(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, P0)
        Else                                                  'sheath      
            LOCATE(gdpFNeckPt, gdpFShldPt, gdFShLth, P0)
        End If

        AddLineBP(gdpFNeckPt, P0)

        If Not gbComboFacing Then
            dpP1.X = -udtSetting.FacingWidth : dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP1, P0)
        Else
            Call ComboSheathArmholeFacingFront(129, colFacingFront)
        End If
        Call DrawFrontFacingHemline(CfNeckPt, FrontFinLength)

        dpP0.X = -udtSetting.FacingWidth + 0.5 : dpP0.Y = CfNeckPt.Y + 1.0
        gsPieceName = "Revere Collar Facing"
        DrawText(dpP0, 129)

        'Plot the Seams
        If udtSetting.SeamAll > 0.0# Then AddSeams(129, colFacingFront, True)

        ' Only the back facings follow; this style has no upper collar step.
        Call BackNecklineFacings()

        'Separate the Back Facings
        If gbComboFacing Then dpP0.X = -3 : dpP0.Y = 0.0# : SeparatePieces(139, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a vest front with a notched lapel: the roll line and neck arc go on the jacket front
    ''' layer 100, and the roll line and lapel outline go again on the under collar layer 116, which
    ''' is labelled, seamed and moved. It writes gdpRollLineTop. It sets neither CfNeckPt nor the
    ''' fin length, and draws no facings.
    ''' </summary>
    Friend Sub LapelVestNeckline()
        'Render the Front Neckline(s)
        Dim lNumPts As Long = Nothing
        Dim CollarWidth As Double
        Dim P3 As modStructures.Point2d
        Dim dRadius As Double = 2.0#

        gActiveCAD.SetLayer(-1, 100) : gActiveCAD.SetColor(-1, colUFront) 'Jacket Front

        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Generate the Convergence point arc at the Front Shoulder
        'Foinf the INT of Both Points at the Too Notch

        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        CollarWidth = udtSetting.CollarWidth / 2 - 0.25
        LOCATE(gdpFShldPt, FNeckPt, LegLength + CollarWidth, P3)

        LOCATE(FNeckPt, gdpFShldPt, 0.25, dpMidNeck)
        LinePt(FNeckPt, dpMidNeck, 0.25, gdRAngle, dpMidNeck)

        'Find the Intersection of the Roll Line Top
        dpP0.X = 0.0# : dpP0.Y = udtMeas.Cf
        dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf
        ' Same roll-line search as the facing: the roll line from the bottom through P3 meets the
        ' level at Y = Cf, then drops by the notch depth.
        FindArcInt(dpRollBot, P3, dpP0, dpP1, FNeckPt, gdpRollLineTop, dpP0, lNumPts)

        'Locate the Notch Depth on the Roll Line Top
        LOCATE(gdpRollLineTop, dpRollBot, udtSetting.NotchDepth, gdpRollLineTop)

        'Caclulate the Notch and Lapel Pts
        dpP1.X = 0.0# : dpP1.Y = gdpRollLineTop.Y

        LegLength = LINELENGTH(gdpRollLineTop, dpP1)
        LOCATE(gdpRollLineTop, dpP1, LegLength + udtSetting.LapelWidth, LapelPt)

        'convert the Lapel Angle to Radion
        dAngle = DEG2RAD(udtSetting.LapelAngle)

        'Find the intersection of the Shoulder/Front Neckline
        LegLength = LINELENGTH(FNeckPt, gdpFShldPt)
        LinePt(FNeckPt, gdpFShldPt, LegLength, -gdRAngle, P4)

        'Pt 4 Already Determinedb
        FindInt(LapelPt, gdpRollLineTop, FNeckPt, P4, NotchPt)

        LegLength = LINELENGTH(NotchPt, LapelPt)
        LinePt(NotchPt, LapelPt, LegLength, dAngle, LapelPt)


        ' The roll line is added once on the front layer and, after the layer switch, again on the
        ' collar layer, so both pieces get that edge; the neck arc stays only on the front.
        AddLineBP(gdpRollLineTop, dpRollBot)
        Call AddArcBP(FNeckPt, dpMidNeck, gdpRollLineTop)

        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar) 'Under Collar

        AddLineBP(gdpRollLineTop, dpRollBot)

        Select Case udtStyle.LapelShape
            Case 2

                ' Same rounded corner as the notched facing, using a radius of 2 and a
                ' through-point 0.25 short of it.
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
            Case Else

                AddLineBP(LapelPt, gdpRollLineTop)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select

        ' The collar label sits one unit right of and two below the roll-line top.
        dpP0.X = gdpRollLineTop.X + 1 : dpP0.Y = gdpRollLineTop.Y - 2

        gsPieceName = "Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        ' Moves the collar layer by (5, 0) so it is clear of the front.
        dpP0.X = 5.0# : dpP0.Y = 0.0#
        SeparatePieces(116, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a vest front with a revere lapel hinged at the neck point: the roll edge goes on the
    ''' front layer 100, then the roll edge and lapel outline go on the under collar layer 116,
    ''' which is labelled, seamed and moved.
    ''' </summary>
    Friend Sub RevereVestNeckline()
        Dim dRadius As Double = 2.0#

        'Render the Front Neckline(s)
        gActiveCAD.SetLayer(-1, 100) : gActiveCAD.SetColor(-1, colUFront) 'Jacket Front
        'Extend Roll Line Bottom for Baste
        Call GetExtensions(FExtension, BExtension)
        dpRollBot.X = FExtension : dpRollBot.Y = udtMeas.Cf - udtSetting.FNeckDepth

        'Find the Beginning of the Front Neckline
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y

        'Caclulate the Notch and Lapel Pts
        dAngle = DEG2RAD(udtSetting.LapelAngle)
        LapelPt.X = FExtension + udtSetting.LapelWidth : LapelPt.Y = FNeckPt.Y
        LegLength = LINELENGTH(FNeckPt, LapelPt)
        ' The lapel point swings about the neck point by the lapel angle, as in the revere facing.
        LinePt(FNeckPt, LapelPt, LegLength, dAngle, LapelPt)

        AddLineBP(FNeckPt, dpRollBot) ''05.06.2012

        gActiveCAD.SetLayer(-1, 116) : gActiveCAD.SetColor(-1, colUCollar) 'Under Collar

        ' Repeats the roll edge on the collar layer so the collar piece is closed along it.
        AddLineBP(FNeckPt, dpRollBot)

        Select Case udtStyle.LapelShape
            Case 2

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

            Case Else
                AddLineBP(FNeckPt, LapelPt)

                If udtStyle.UClosure = 2 Then
                    dpP1.X = dpRollBot.X : dpP1.Y = dpRollBot.Y + 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                Else
                    dpP1.X = LapelPt.X + 0.03 : dpP1.Y = LapelPt.Y - 0.5
                    AddArcBP(LapelPt, dpP1, dpRollBot)
                End If

        End Select

        ' gdpRollLineTop is not computed here, so the label is placed from the value left by an
        ' earlier routine.
        dpP0.X = gdpRollLineTop.X + 1.0 : dpP0.Y = gdpRollLineTop.Y - (2.0#)
        gsPieceName = "Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = 5.0# : dpP0.Y = 0.0#
        SeparatePieces(116, dpP0)

    End Sub

End Module
