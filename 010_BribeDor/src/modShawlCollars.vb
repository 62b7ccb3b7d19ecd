''' <summary>
''' Builds collar and neckline pattern pieces on the active CAD drawing as straight lines and
''' three-point arcs, starting from the bodice neck point, shoulder point and center-front neck
''' height. Most collar routines have a facing routine that redraws the same back neck seam and
''' collar edge on the FrontFacing layer. That facing routine then adds the facing's shoulder and
''' inner edges, hem, label and seam allowance, and each facing routine ends with
''' BackNecklineFacings. All routines share this module's private points and lengths as scratch, so
''' values left by one call carry into the next. They read gdpFNeckPt, gdpFShldPt and gdBNeckLength,
''' which must already be set; NotchedShawlCollar rewrites gdBNeckLength, so it changes what any
''' routine called after it measures.
''' </summary>
Module modShawlCollars
    'called from Bodice
    Private FHip, BHip As Double
    ''' <summary>
    ''' CfNeckPt is assigned only in ShawlCollar, ShawlFacing, NotchedShawlCollar,
    ''' NotchedShawlFacing, WingShawlCollar, WingShawlFacing, ShelleyNeckline, ShelleyNecklineFacing
    ''' and ShawlVestCollar. BandNeckFacing reads it without setting it. One of the
    ''' setters must therefore have run first, or that piece starts from a stale or zero point.
    ''' </summary>
    Private CfNeckPt, CbNeckPt, CbStylePt As Point2d

    ''' <summary>
    ''' dRollAmount keeps its value between calls. The CollarRollType selects cover only 1 to 4, so
    ''' any other type keeps the roll left by the previous routine. BandNeckline and BandNeckFacing
    ''' set it to 0 (no roll) themselves, whatever an earlier shawl or Shelley routine left.
    ''' </summary>
    Private dRollAmount As Double
    ''' <summary>
    ''' LegLength holds whichever distance the next Locate or LinePt call needs and is reassigned
    ''' just before each use; dAngle holds the roll after INCHtoRAD has converted it.
    ''' </summary>
    Private LegLength, dAngle As Double
    ''' <summary>
    ''' Every routine refills both from GetExtensions at its start. BExtension is then overwritten
    ''' with ButtonWidth / 2 + 0.5 when BClosure is 3 or 4, so after such a call it no longer holds
    ''' the GetExtensions value.
    ''' </summary>
    Private FExtension, BExtension As Double
    ''' <summary>
    ''' Hem level for the facing, passed to DrawFrontFacingHemline or used as the Y of hem lines.
    ''' The FinLength and Blousing branches negate the setting, while the FacingWidth branch keeps
    ''' it positive.
    ''' </summary>
    Private FacingFinLength As Double
    ''' <summary>
    ''' HemAllowance is chosen per routine from HemWidth or SeamAll and subtracted from a hem Y to
    ''' place the allowance line; Distance is scratch for positions along arcs.
    ''' </summary>
    Private HemAllowance, Distance As Double
    ''' <summary>
    ''' Assigned only in BandNeckFacing for HemShape 3 and 4, at the facing hem level; CfHem.Y
    ''' anchors the front curve drawn for shape 4.
    ''' </summary>
    Private FSideHem, CfHem As Point2d
    ''' <summary>
    ''' Scratch points rebuilt coordinate by coordinate before nearly every draw call; their
    ''' contents mean nothing outside the step that filled them.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' Construction points reused with different meanings in each routine: P10 is where the
    ''' collar's outer edge meets the extended shoulder line, P6 is the reference for the roll
    ''' angle, and P0 to P4 hold notch, marking and facing points in turn. FNeckPt is filled only by
    ''' ShawlVestCollar.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P6, P10, FNeckPt As Point2d
    ''' <summary>
    ''' Filled by the notched routines along the front collar arc from P10: TopNotch at NotchDepth,
    ''' BotNotch at NotchDepth + NotchWidth, MidNotch halfway between them, and NotchPt as the inner
    ''' tip of the notch.
    ''' </summary>
    Private TopNotch, BotNotch, NotchPt, MidNotch As Point2d

    '####################################################################################################################################
    '                                                               Shawl Collar Back
    '####################################################################################################################################
    Friend Sub ShawlCollar(iLayerNum As Integer, LayerColor As drawing.Color)
        ' Draws the shawl collar on the caller's layer and color. It sets the roll, swings the
        ' back neck length off the front neckline to find center back, and draws the neck seam,
        ' center back and back outer edge. It then draws the front outer arc to the CF neck point
        ' and two pairs of arc markings along the front neckline.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Maps CollarRollType 1 to 4 onto a roll of 0 to 3 in the units INCHtoRAD takes; for
        ' example, type 3 gives 2.
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        GetExtensions(FExtension, BExtension)
        ' CfNeckPt sits at FExtension in X and at the center-front length minus the front neck
        ' depth in Y; for example, Cf 16 and FNeckDepth 3 put it at Y 13.
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        DrawMarkings(gdpFNeckPt, CfNeckPt)

        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        ' The distance passed is the CF-to-neck length plus gdBNeckLength, so P6 lies on the
        ' CfNeckPt-to-neck line, gdBNeckLength beyond the neck point. It is the unrolled direction
        ' from which center back is swung.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)

        LegLength = gdBNeckLength
        ' INCHtoRAD turns the roll into an angle at gdpFNeckPt relative to P6. LinePt then lays a
        ' leg of gdBNeckLength at that angle to get CbNeckPt, so CollarRollType decides how far
        ' center back turns off the extended front line.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        ' Re-places CbNeckPt at gdBNeckLength from the neck point in the swung direction. It then
        ' repeats the placement from the dpP1 copy, so the second call's source and output are
        ' separate variables. The line drawn next is the collar's neck seam.
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        LegLength = udtSetting.CollarWidth
        ' CbStylePt is the outer edge at center back: a CollarWidth leg set at gdRAngle to the
        ' neck seam, then placed again at exactly CollarWidth from CbNeckPt.
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        ' For BClosure 3 and 4, center back becomes a fold-style line drawn by DrawCB, and an
        ' extension is added beyond it. BExtension is ButtonWidth / 2 + 0.5, so a 1-inch button
        ' gives 1.0. dpP0 and dpP1 sit BExtension off each end, turned by gdRAngle and -gdRAngle,
        ' and three lines close the extension.
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            'AXIS SYMMETRY
            'Centerback buttons
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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

        ' The distance from gdpFShldPt is the shoulder-to-neck length plus CollarWidth, so P10
        ' continues the shoulder line past the neck point by CollarWidth. It is where the outer
        ' edge crosses the shoulder, and it joins the back outer edge to the front arc.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        ' Roll types 1 and 2 join CbStylePt to P10 with a straight line. Types 3 and 4 curve that
        ' edge through a point 0.25 from CbStylePt toward the neck, turned by gdRAngle. Any other
        ' type matches no drawing case, so no back outer edge is added here.
        Select Case (udtStyle.CollarRollType)
            'no roll levels
            Case 1, 2
                AddLineBP(CbStylePt, dpP1)
            Case 3, 4
                'roll levels
                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                AddArcBP(CbStylePt, dpP0, dpP1)
            Case Else
        End Select

        'BACKOUTSIDE NECK EDGE
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y

        ' The front outer edge is an arc from CfNeckPt through a point 0.05 off in X and 0.25 off
        ' in Y to P10. That through point is fixed relative to CfNeckPt, so it stays near the CF
        ' end whatever the collar size.
        AddArcBP(CfNeckPt, dpP1, dpP2)

        'F-notch logic
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        ' The Y difference here is always the 0.25 set just above, so this Distance is |0.125 - 2|
        ' = 1.875 for every body size.
        Distance = Math.Abs((dpP1.Y - dpP0.Y) / 2 - 2)     '*** arbitrary  2 inches

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        ' For P3 and P4 the distance depends on the collar's Y span. A span P10.Y - dpP0.Y of 10
        ' gives 5 - 3 = 2 and 5 - 2.5 = 2.5. A span of 4 gives |2 - 3| = 1 and |2 - 2.5| = 0.5,
        ' because Math.Abs folds a negative result back to a positive distance.
        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' P1 and P2 are 3 and 6 from the neck point toward the CF neck point. Each DrawArcMarkings
        ' call gets the neck point, P1 shifted 0.125 in X (first one way, then the other), and P2,
        ' so the two marks straddle the neckline.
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
    ''' Draws the shawl collar facing on the FrontFacing layer. It repeats ShawlCollar's back-neck,
    ''' center-back and outer-edge construction and the same markings. It then adds the facing's
    ''' shoulder line, inner edge and hemline, labels the piece, adds seams and ends with
    ''' BackNecklineFacings.
    ''' </summary>
    Friend Sub ShawlFacing()

        gActiveCAD.SetLayer(-1, FrontFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        'calculated before the first use in the garment type select statement following.
        Call GetExtensions(FExtension, BExtension)

        ' FacingFinLength depends on the garment. For giGarmentType 5 it is the negated FinLength
        ' when UClosure is 1, 2 or 14, otherwise FacingWidth. Other garment types first check the
        ' UStyle text, where the three listed styles take the negated Blousing, before making the
        ' same closure test.
        Call GetHip(FHip, BHip)
        Select Case giGarmentType
            Case 5
                Select Case (udtStyle.UClosure)
                    Case 1, 2, 14
                        FacingFinLength = -udtSetting.FinLength
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case (udtStyleText.UStyle)
                    Case "Cropped", "Crop Top", "Box"
                        FacingFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case (udtStyle.UClosure)
                            Case 1, 2, 14
                                FacingFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FacingFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select

                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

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
            'AXIS SYMMETRY
            'Centerback buttons
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        Select Case (udtStyle.CollarRollType)
            'no roll levels
            Case 1, 2
                AddLineBP(CbStylePt, dpP1)
            Case 3, 4
                'roll levels
                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                AddArcBP(CbStylePt, dpP0, dpP1)
            Case Else
        End Select

        ' FRONTOUTSIDE NECK EDGE
        dpP1.X = FExtension + 0.05
        ' The through point is built here from CfNeckPt.Y rather than from the measurement
        ' expression; both give the same value, because CfNeckPt was set from that expression
        ' above.
        dpP1.Y = CfNeckPt.Y + 0.25

        AddArcBP(CfNeckPt, dpP1, P10)

        ''''''''''''''''''''''''''''''
        'F-notch logic
        ''''''''''''''''''''''''''''''
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        Distance = Math.Abs((dpP1.Y - dpP0.Y) / 2 - 2)       '*** arbitrary  2 inches
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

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

        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' P0 is FacingWidth from the neck point toward the shoulder point and ends the facing's
        ' shoulder edge. The inner edge then runs from X -FacingWidth at the CF neck height to P0;
        ' for example, FacingWidth 3 puts that corner at X -3.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y

        AddLineBP(dpP1, P0)
        ' The hemline uses the FacingFinLength chosen by the selection at the top of this routine.
        ' The label sits 0.5 inside the inner edge and 1 past CfNeckPt.Y.
        DrawFrontFacingHemline(CfNeckPt, FacingFinLength)

        dpP0.X = -udtSetting.FacingWidth + 0.5
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, FrontFacing)

        ' Seam allowance is added only when SeamAll is positive; with zero or less the facing
        ' keeps only its cut lines.
        If udtSetting.SeamAll > 0 Then
            AddSeams(FrontFacing, colFacingFront, True)
        End If

        ' Called only after the front facing is fully drawn, as the last step of every facing
        ' routine in this module.
        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a shawl collar with a notch in its front edge. Unlike the other routines, it first
    ''' recomputes the neckline, the neck and shoulder points and gdBNeckLength. It then builds the
    ''' back as ShawlCollar does, always joins CbStylePt to P10 with a straight line, and cuts the
    ''' notch in the shape that NotchShape selects.
    ''' </summary>
    Friend Sub NotchedShawlCollar(iLayerNum As Integer, LayerColor As drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        ' CbNeckPt, the neckline and the neck and shoulder points are all refreshed before the
        ' back neck arc is measured below, so the measurement reflects the current settings.
        GetCbNeckPoint(CbNeckPt)
        CalcNeckline()
        CalcNeckShoulderPoints()

        ' gdBNeckLength is remeasured as the arc from CbNeckPt through a point offset by 0.5 +
        ' BNeckWidth in X and BNeckHeight in Y to gdpBNeckPt. This writes the shared global, so
        ' every routine that runs afterwards uses this value. CbNeckPt is replaced by the swung
        ' point a few steps later.
        dpP1.X = CbNeckPt.X + 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
        ' find the length of the back neckline
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, gdpBNeckPt)
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth


        ' The markings are drawn before CfNeckPt is set; dpP1 holds the same point that CfNeckPt
        ' receives next.
        DrawMarkings(gdpFNeckPt, dpP1)



        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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
        'fix p10
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        ' Unlike ShawlCollar, the back outer edge here is always a straight line, so roll types 3
        ' and 4 get no curve on this piece.
        AddLineBP(CbStylePt, dpP1)

        dpP0.X = P10.X
        dpP0.Y = P10.Y

        'now hook to notch.
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' The front edge runs from P10 (dpP0) to the CF neck point (dpP2). Its through point is
        ' 0.25 from P10 toward that point, shifted 0.1 in X, and replaces the 0.05/0.25 point
        ' assigned just before.
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        ' Four distances along that arc from P10 fix the notch. With NotchDepth 1.5 and NotchWidth
        ' 1, P0 is at 1.25, TopNotch at 1.5, BotNotch at 2.5 and P1 at 2.75. P0 and P1 then serve
        ' as through points for the arcs on either side of the notch.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        'check for new, non blanks, and plain notch
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        Select Case udtStyle.NotchShape
            Case 1
                '''''''''''''''''''
                'Plain notch
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 2
                'dart notch
                'find dart point
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)

                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)

                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 3
                'box notch
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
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

        ''''''''''''''''''''''''''''''''''
        ' F-notch logic
        ''''''''''''''''''''''''''''''''''
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y

        ' The through point is rebuilt 0.25 from P10 toward the CF neck point and shifted 0.1 in
        ' X, so the Y difference feeding the first Distance depends on the collar's shape here,
        ' not on a fixed 0.25.
        Locate(dpP2, dpP0, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        Distance = Math.Abs((dpP1.Y - dpP0.Y) / 2 - 2)     '*** arbitrary  2 inches

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)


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
    ''' Facing counterpart of NotchedShawlCollar on the FrontFacing layer. It redraws the same back
    ''' edge, straight outer edge and notch, then adds the facing's shoulder line, inner edge, hem,
    ''' label and seams. It does not remeasure gdBNeckLength, so it uses whatever value the global
    ''' holds, including one left by NotchedShawlCollar.
    ''' </summary>
    Friend Sub NotchedShawlFacing()
        gActiveCAD.SetLayer(-1, FrontFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        GetHip(FHip, BHip)
        Select Case giGarmentType
            Case 5
                Select Case (udtStyle.UClosure)
                    Case 1, 2, 14
                        FacingFinLength = -udtSetting.FinLength
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case (udtStyleText.UStyle)
                    Case "Cropped", "Crop Top", "Box"
                        FacingFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case (udtStyle.UClosure)
                            Case 1, 2, 14
                                FacingFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FacingFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select

                End Select
        End Select

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth

        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        'fix p10
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        AddLineBP(CbStylePt, dpP1)

        dpP0.X = P10.X
        dpP0.Y = P10.Y

        'now hook to notch.
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth

        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)

        'check for new, non blanks, and plain notch
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1

        Select Case udtStyle.NotchShape
            Case 1
                '''''''''''''''''''
                'Plain notch
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 2
                'dart notch
                'find dart point
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)

                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)

                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 3
                'box notch
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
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

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y

        Locate(dpP2, dpP0, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        Distance = Math.Abs((dpP1.Y - dpP0.Y) / 2 - 2)     '*** arbitrary  2 inches

        LocatePtArc(P10, dpP1, dpP0, Distance, P0)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)

        Distance = Math.Abs((P10.Y - dpP0.Y) / 2 - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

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

        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' The facing edges follow the same construction as in ShawlFacing: a shoulder edge
        ' FacingWidth long, then an inner edge back to X -FacingWidth at the CF neck height.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y

        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FacingFinLength)

        dpP0.X = -udtSetting.FacingWidth + 0.5
        dpP0.Y = CfNeckPt.Y + 1
        ' gsPieceName is set just before DrawText; all three shawl facings use this same label
        ' text.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, FrontFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FrontFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a wing shawl collar. The back neck, center back and back outer edge are built as in
    ''' the other shawl routines. The front, however, is two straight lines that meet at a wing
    ''' point computed directly from the settings, with no arc and no notch cut.
    ''' </summary>
    Friend Sub WingShawlCollar(iLayerNum As Integer, LayerColor As drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth

        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        'fix p10
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)

        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        AddLineBP(CbStylePt, dpP1)

        ' The wing point is X = CollarWidth + FExtension + NotchWidth and Y = Cf - FNeckDepth / 2
        ' - 2 + NotchDepth, where only FNeckDepth is halved. For example, Cf 16, FNeckDepth 4,
        ' NotchDepth 1, CollarWidth 3, NotchWidth 1 and FExtension 1 give (5, 13). The front edge
        ' runs from P10 to that point and on to the CF neck point.
        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        AddLineBP(dpP0, dpP1)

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
    ''' Facing for the wing shawl collar on the FrontFacing layer. It redraws the same back edges
    ''' and the two-line front through the wing point, then adds the facing's shoulder and inner
    ''' edges, hem, label and seams, and ends with BackNecklineFacings.
    ''' </summary>
    Friend Sub WingShawlFacing()

        gActiveCAD.SetLayer(-1, FrontFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        Call GetHip(FHip, BHip)

        Select Case giGarmentType
            Case 5
                Select Case (udtStyle.UClosure)
                    Case 1, 2, 14
                        FacingFinLength = -udtSetting.FinLength
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case (udtStyleText.UStyle)
                    Case "Cropped", "Crop Top", "Box"
                        FacingFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case (udtStyle.UClosure)
                            Case 1, 2, 14
                                FacingFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FacingFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select

                End Select
        End Select

        Select Case udtStyle.CollarRollType
            Case 1
                dRollAmount = 0
            Case 2
                dRollAmount = 1
            Case 3
                dRollAmount = 2
            Case 4
                dRollAmount = 3
        End Select

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        DrawMarkings(gdpFNeckPt, dpP1)
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        'fix p10
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y

        AddLineBP(CbStylePt, dpP1)

        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2 + udtSetting.NotchDepth

        AddLineBP(dpP0, dpP1)

        ' dpP0 is a copy of gdpFNeckPt, so P1 and P2 land 3 and 6 along the front neckline, just
        ' as in the other routines.
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = gdpFNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth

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

        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y

        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FacingFinLength)

        dpP0.X = -udtSetting.FacingWidth + 0.5
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, FrontFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FrontFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a band collar and the bodice front edge below it on the Uback layer. The back neck is
    ''' built with no roll and a leg of gdBNeckLength + 0.125. The collar's front edge is a straight
    ''' line from the CF neck point to P10, and a straight edge at FExtension runs to FinLength, the
    ''' caller's hem level, where the hemline and its allowance are drawn.
    ''' </summary>
    Friend Sub BandNeckline(FinLength As Double)
        gActiveCAD.SetLayer(-1, Uback)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)

        ' HemAllowance becomes HemWidth only when the garment type is neither 5 nor 3, HemShape is
        ' 1, HemlineTreatment is "None", and the style is not Peplum or Tail Coat; every other
        ' case gets SeamAll. The select that follows then forces SeamAll for the three styles it
        ' lists, whatever was chosen here.
        Select Case (giGarmentType)
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case (udtStyle.HemShape)
                    Case 1
                        Select Case (udtStyleText.HemlineTreatment)
                            Case "None"
                                Select Case (udtStyleText.UStyle)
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


        ' The markings run from the neck point to X 0, not to FExtension as in the shawl routines.
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth


        DrawMarkings(gdpFNeckPt, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth

        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        ' P6 and the swing leg use gdBNeckLength + 0.125; a 7-inch back neck gives 7.125. Locate
        ' then places CbNeckPt at exactly gdBNeckLength from the neck point, so the drawn neck
        ' seam keeps the plain back neck length.
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        LegLength = gdBNeckLength + 0.125
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        'fix p10
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        ' The band's outer edge is straight from CbStylePt to P10 and straight again from P10 to
        ' the CF neck point, for every CollarRollType.
        AddLineBP(CbStylePt, P10)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP0, P10)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension
        ' FinLength is the hem Y supplied by the caller; the front edge is a line at FExtension
        ' from the CF neck height to that Y.
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = FinLength

        ' The hem from FExtension to X 0 goes through DrawHemline only for treatment "None" with
        ' HemShape 1; every other combination draws a plain line.
        Select Case (udtStyleText.HemlineTreatment)
            Case "None"
                Select Case (udtStyle.HemShape)
                    Case 1
                        DrawHemline(dpP0, dpP1)
                    Case Else
                        AddLineBP(dpP0, dpP1)
                End Select
            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        '''''hemline seam allowance
        If (udtSetting.SeamAll > 0) And (udtStyle.HemShape = 1) Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FinLength
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws the band collar facing on the FrontFacing layer, with its hem at the negated
    ''' FinLength. It rebuilds the band's back neck and outer edge as BandNeckline does, then shapes
    ''' the hem by HemShape: delegated shapes for 5, 3 and 4, and otherwise a straight hem with an
    ''' allowance box. It ends with the label, seams and BackNecklineFacings.
    ''' </summary>
    Friend Sub BandNeckFacing()
        gActiveCAD.SetLayer(-1, FrontFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        ' FacingFinLength is fixed to the negated FinLength, with none of the style or closure
        ' selection used by the shawl facings; FinLength 20 gives -20.
        FacingFinLength = -udtSetting.FinLength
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
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        GetHip(FHip, BHip)
        'get facing  neckline o1
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth + udtSetting.SeamAll, P0)
        AddLineBP(gdpFNeckPt, P0)

        'fix p6
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)
        LegLength = gdBNeckLength + 0.125
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)

        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)

        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)

        AddLineBP(CbStylePt, P10)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP0, P10)

        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension
        dpP1.Y = FacingFinLength
        AddLineBP(dpP0, dpP1)

        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The inner edge runs from X -FacingWidth at the CF neck height to P0, the end of the
        ' shoulder edge.
        AddLineBP(dpP1, P0)

        'the hemline, so that can change shape
        Select Case udtStyle.HemShape
            Case 5
                DrawRoundSideHemShapeFront(FacingFinLength)
            Case 3
                ' HemShape 3 and 4 record the side and CF hem points at the facing hem level;
                ' FSideHem.X is the negated front hip taken from GetHip.
                FSideHem.X = -FHip
                FSideHem.Y = FacingFinLength
                CfHem.X = 0
                CfHem.Y = FacingFinLength

                'dp1CF facing, must match with Bodice code
                dpP0.X = 0
                dpP0.Y = FacingFinLength
                dpP1.X = FExtension
                dpP1.Y = FacingFinLength
                AddLineBP(dpP0, dpP1)

                DrawWeskitHemShape(FacingFinLength)

            Case 4
                FSideHem.X = -FHip
                FSideHem.Y = FacingFinLength

                CfHem.X = 0
                CfHem.Y = FacingFinLength

                'dp1CF
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)

                ' For HemShape 4, the front curve is an arc from FExtension at 3 past the hem Y,
                ' through (-2.75, hem), to (-3, hem); DrawRoundFrontHemShape then draws the rest
                ' of the hem.
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = -2.75
                dpP1.Y = CfHem.Y
                dpP2.X = -3
                dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)

                DrawRoundFrontHemShape(FacingFinLength)

            Case Else

                dpP0.X = 0
                dpP0.Y = FacingFinLength
                dpP1.X = 0
                dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                DrawMarkings(dpP0, dpP1)

                ' With a positive SeamAll, the straight hem gets an allowance box: short verticals
                ' at CollarWidth + SeamAll and at -(FacingWidth + SeamAll), joined by a line
                ' HemAllowance past the hem. With CollarWidth 3, FacingWidth 3, SeamAll 0.5,
                ' HemAllowance 0.5 and FinLength 20, the corners are at X 3.5 and -3.5 and the
                ' bottom line is at Y -20.5.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FacingFinLength

                    dpP1.X = udtSetting.CollarWidth
                    dpP1.Y = FacingFinLength

                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FacingFinLength - HemAllowance

                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FacingFinLength

                    dpP1.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP1.Y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.Y = FacingFinLength

                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FacingFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' The hem runs from X CollarWidth to X -FacingWidth at the facing hem level, and
                ' the inner edge runs from there back to the CF neck height.
                dpP0.X = udtSetting.CollarWidth
                dpP0.Y = FacingFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FacingFinLength
                DrawHemline(dpP0, dpP1)

                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FacingFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)
        End Select

        ' The label is placed at X -1, 1 past CfNeckPt.Y; the Y comes from whatever CfNeckPt
        ' holds, because this routine does not assign it.
        dpP0.X = -1
        dpP0.Y = CfNeckPt.Y + 1

        gsPieceName = "Band Collar Facing"
        DrawText(dpP0, FrontFacing)

        If udtSetting.SeamAll > 0 Then AddSeams(FrontFacing, colFacingFront, True)

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a Shelley neckline on the caller's layer. The back is built as in the shawl routines,
    ''' but with a fixed roll of -0.5 and with CfNeckPt on X 0. The front is then a two-arc curve
    ''' when FNeckline is 100; otherwise UClosure chooses between a plain line and a CF line with
    ''' its own seam allowance.
    ''' </summary>
    Friend Sub ShelleyNeckline(iLayerNum As Integer, LayerColor As drawing.Color)
        ' Local point where the offset seam line crosses the line from CfNeckPt toward
        ' (FExtension, 0).
        Dim SeamIntPt As Point2d
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' The roll is fixed at -0.5, which overrides CollarRollType entirely and is negative,
        ' unlike the 0 to 3 range the shawl routines map from that type.
        dRollAmount = -0.5
        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        Select Case udtStyle.FNeckline
            Case 100
                'midpoint of CbStylePt and CfNeckPt, plus the FNeckWidth and FNeckHeight
                LocateMid(CbStylePt, CfNeckPt, P0)
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight

                Locate(CbStylePt, CfNeckPt, 0.25, P1)
                ' P2 is taken at a negative distance, -0.25, on the arc through P0, P1 and
                ' CbStylePt, and serves as the through point of the second arc.
                LocatePtArc(P0, P1, CbStylePt, -0.25, P2)

                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 7 'No Closure & swag
                        ' For UClosure 0 and 7, garment type 5 gets a plain cut line, while every
                        ' other type gets DrawCF and, when SeamAll is positive, the allowance
                        ' built next.
                        If giGarmentType = 5 Then
                            AddLineBP(CbStylePt, CfNeckPt)
                        Else
                            DrawCF(CbStylePt, CfNeckPt)
                        End If

                        If udtSetting.SeamAll > 0 And giGarmentType <> 5 Then
                            ' P0 and P1 are SeamAll from CfNeckPt and CbStylePt along the
                            ' neckline, turned by -gdRAngle and gdRAngle. SeamIntPt is where P0-P1
                            ' meets the line from CfNeckPt toward (FExtension, 0); the allowance
                            ' is drawn from P1 to that point, and DrawCF marks the short stretch
                            ' from CfNeckPt to it.
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)

                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)

                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, CfNeckPt, dpP1, SeamIntPt)

                            DrawHemlineSeam(P1, SeamIntPt)

                            DrawCF(CfNeckPt, SeamIntPt)

                            ' P0 is re-placed at -SeamAll from P1 along the P1-P0 line, and P1 is
                            ' then swung from P0 by -gdRAngle, so the two last lines close the
                            ' allowance at the back end.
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
    ''' Shelley neckline facing on the FrontFacing layer. It rebuilds the same back and front
    ''' neckline with the fixed -0.5 roll and adds the facing's shoulder and inner edges. It adds a
    ''' seam allowance and hem mark for UClosure 0 and 7 and a neck-height extension line for
    ''' UClosure 1, 2 and 14, then draws the facing hem, label and seams and calls
    ''' BackNecklineFacings.
    ''' </summary>
    Friend Sub ShelleyNecklineFacing()
        Dim SeamIntPt As Point2d
        ' This local FinLength is a point, not the Double setting of the same name; the UClosure
        ' select near the end fills it.
        Dim FinLength As Point2d
        gActiveCAD.SetLayer(-1, FrontFacing)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)

        Select Case giGarmentType
            Case 5
                Select Case (udtStyle.UClosure)
                    Case 1, 2, 14
                        FacingFinLength = -udtSetting.FinLength
                    Case Else
                        FacingFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case (udtStyleText.UStyle)
                    Case "Cropped", "Crop Top", "Box"
                        FacingFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case (udtStyle.UClosure)
                            Case 1, 2, 14
                                FacingFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FacingFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select

                End Select
        End Select

        HemAllowance = udtSetting.SeamAll
        dRollAmount = -0.5

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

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
            'axis symmetry
            BExtension = udtSetting.ButtonWidth / 2 + 0.5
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


        Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
        LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)

        '''''''''''' faced neckline and  back facing''''''

        '''get facing  neckline o1''''''''''''''''''''
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y
        ' The shoulder edge is FacingWidth from the neck point, as in the shawl facings. The inner
        ' edge to P0 is drawn before the FNeckline 100 branch reuses P0 for the neckline curve.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y

        AddLineBP(dpP1, P0)


        Select Case udtStyle.FNeckline
            Case 100
                'midpoint of CbStylePt and CfNeckPt, plus the FNeckWidth and FNeckHeight
                LocateMid(CbStylePt, CfNeckPt, P0)
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight

                Locate(CbStylePt, CfNeckPt, 0.25, P1)
                LocatePtArc(P0, P1, CbStylePt, -0.25, P2)

                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)
            Case Else
                Select Case udtStyle.UClosure
                    Case 0, 7 'No Closure & Blank
                        ' For UClosure 0 and 7, this routine draws the front as markings rather
                        ' than as a cut line, whatever the garment type.
                        DrawMarkings(CbStylePt, CfNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)

                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)

                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, CfNeckPt, dpP1, SeamIntPt)

                            DrawHemlineSeam(P1, SeamIntPt)

                            DrawCF(CfNeckPt, SeamIntPt)

                            Locate(P1, P0, -udtSetting.SeamAll, P0)

                            DrawHemlineSeam(P1, P0)

                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)

                            DrawHemlineSeam(P0, P1)

                            '''''''hemline seam allowance
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y - FacingFinLength
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y - FacingFinLength - HemAllowance
                            DrawHemline(dpP0, dpP1)
                        End If
                    Case Else

                        AddLineBP(CbStylePt, CfNeckPt)
                End Select
        End Select


        'hemline
        Select Case udtStyle.UClosure
            ' UClosure 0, 3 and 7 measure the fin point from the CF neck height; every other
            ' closure uses FacingFinLength directly as the Y.
            Case 0, 3, 7
                FinLength.X = 0
                FinLength.Y = CfNeckPt.Y - FacingFinLength
            Case Else
                FinLength.X = 0
                FinLength.Y = FacingFinLength
        End Select
        Select Case udtStyle.UClosure
            ' UClosure 1, 2 and 14 draw the neck-height line from X 0 to FExtension, closing the
            ' top of the front extension on the facing.
            Case 1, 2, 14
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
                dpP1.X = FExtension
                dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
                AddLineBP(dpP0, dpP1)

        End Select
        DrawFrontFacingHemline(CfNeckPt, FacingFinLength)

        ' The label sits at twice the facing width in negative X and 2 past Cf in Y; FacingWidth 3
        ' and Cf 16 put it at (-6, 18).
        dpP0.X = -udtSetting.FacingWidth * 2
        dpP0.Y = udtMeas.Cf + 2
        gsPieceName = "Shelley Neck Facing"
        DrawText(dpP0, FrontFacing)

        If udtSetting.SeamAll > 0 Then
            AddSeams(FrontFacing, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a flat collar for a vest. The front neckline is drawn as a bodice edge on the Uback
    ''' layer. The collar is then built on the Collar layer off the line from the neck point to the
    ''' CF neck point, labelled, seamed, and shifted with SeparatePieces.
    ''' </summary>
    Friend Sub ShawlVestCollar()
        gActiveCAD.SetLayer(-1, Uback)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        ' The neck-point-to-CF segment is drawn once on each layer: first as the bodice edge, then
        ' as the collar's neck edge.
        AddLineBP(gdpFNeckPt, CfNeckPt)

        gActiveCAD.SetLayer(-1, Collar)
        gActiveCAD.SetColor(-1, colUCollar)
        AddLineBP(FNeckPt, CfNeckPt)

        ' CalcAngle takes the neckline ends and the shoulder point. Turning a CollarWidth leg by
        ' the negative of that angle from the neckline direction gives P10, the collar's outer
        ' corner on the shoulder side.
        Dim L2PT2ANGLE As Double = CalcAngle(FNeckPt, CfNeckPt, gdpFShldPt)

        Locate(FNeckPt, CfNeckPt, udtSetting.CollarWidth, P0)

        LinePt(FNeckPt, P0, udtSetting.CollarWidth, -L2PT2ANGLE, P10)

        AddLineBP(FNeckPt, P10)

        LegLength = LINELENGTH(FNeckPt, CfNeckPt)

        ' P0 is a third of the neckline length from CfNeckPt; a 9-inch neckline gives 3. P1 is
        ' turned off the neckline by gdRAngle and set CollarWidth from P0, and P10-P1 becomes the
        ' collar's outer edge.
        Locate(CfNeckPt, FNeckPt, LegLength / 3, P0)
        LinePt(P0, CfNeckPt, LegLength / 3, gdRAngle, P1)

        Locate(P0, P1, udtSetting.CollarWidth, P1)
        AddLineBP(P10, P1)

        Locate(P1, P10, -(0.25), P2)            ' (-0.25) is to get rotation +ve so operates on +ve 0.25 to cause concave curve
        ' The arc from CfNeckPt through P2 to P1 closes the front end of the collar.
        AddArcBP(CfNeckPt, P2, P1)

        dpP0.X = FNeckPt.X + 1
        dpP0.Y = FNeckPt.Y - 1
        gsPieceName = "Collar"
        DrawText(dpP0, Collar)

        If udtSetting.SeamAll > 0 Then AddSeams(Collar, colUCollar, True)

        ' SeparatePieces is called last, after the label and seams are drawn, with the offset
        ' point (5, 0) for the Collar layer.
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(Collar, dpP0)
    End Sub

End Module
