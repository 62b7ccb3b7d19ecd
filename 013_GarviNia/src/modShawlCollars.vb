''' <summary>
''' Draws collar outlines and front facing pattern pieces for shawl, scalloped, notched and wing
''' shawl collars, band collars, and Shelley, Sally and vest necklines into the active CAD drawing
''' through gActiveCAD and helpers such as AddLineBP, AddArcBP, Locate and LinePt. Each collar
''' routine and its matching facing rebuild the same neck, back-centre and lapel geometry from the
''' shared points gdpFNeckPt and gdpFShldPt and the length gdBNeckLength, which must already hold
''' the bodice values. All working points and lengths are module fields, so each routine overwrites
''' what the previous one stored. Any value a routine does not assign, such as dRollAmount for an
''' unlisted roll type, carries over from earlier calls. Every facing routine draws on layer 129,
''' adds seams when SeamAll is positive and ends by calling BackNecklineFacings.
''' </summary>
Module modShawlCollars
    ''' <summary>
    ''' Lengths shared by every routine in the module. Each routine fills FExtension and BExtension
    ''' through GetExtensions at its start. BExtension is replaced by the back-closure width
    ''' whenever BClosure is 3 or 4. Routines that take a BustAdj parameter hide this BustAdj field,
    ''' so only the facing routines read or set the field.
    ''' </summary>
    Dim FHip, BHip, LegLength, dAngle, FExtension, BExtension, _
        BustAdj, dRollAmount, FrontFinLength, HemAllowance, Distance As Double
    ''' <summary>
    ''' Working points shared across routines. Names such as P0, P2 and dpP1 are reused for
    ''' unrelated points within one routine, so a value only means something until its next
    ''' assignment. CbNeckPt and CbStylePt are the two ends of the collar's back-centre edge. P10 is
    ''' the shoulder line carried past the neck point by the collar width.
    ''' </summary>
    Dim CfNeckPt, CbNeckPt, CbStylePt, FSideHem, CfHem, dpP0, dpP1, dpP2, P0, P1, P2, P3, P4, P6, P10,
        FNeckPt, TopNotch, BotNotch, NotchPt, MidNotch As Point2d

    ''' <summary>
    ''' Draws the plain shawl collar outline on the caller's layer and colour. The caller's BustAdj,
    ''' doubled, is added to the Y of the neck, collar-end and dart points. For example, BustAdj
    ''' 0.375 adds 0.75. The routine relies on gdpFNeckPt, gdpFShldPt and gdBNeckLength being set
    ''' before the call.
    ''' </summary>
    Friend Sub ShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: ShawlCollar()
        '
        '   DESCRIPTION: Creates pattern bock for a Shawl Collar
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Roll types 1 to 4 map to a roll of 0 to 3, that is, the type minus one. Any other type
        ' leaves dRollAmount at the value the last routine in this module stored.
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

        ' From here on, FExtension is the X of the front edge, used by the lapel arc and the bust
        ' curve.
        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = FExtension
        ' The centre-front neck is FNeckDepth below the Cf measurement, plus twice the bust shift.
        ' For example, Cf 16, FNeckDepth 3 and BustAdj 0.25 give Y = 16 − 3 + 0.5 = 13.5.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        ' P6 lies on the line from CfNeckPt through gdpFNeckPt, at the front-neck leg plus the
        ' back neck length. This gives the line the back neck is laid against, continuing the
        ' front neckline; a 4-inch leg and a 7-inch back neck put P6 11 from CfNeckPt.
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        ' The roll amount is turned into the angle that swings the back-neck leg off that
        ' continuation line, so the roll type directly changes where CbNeckPt lands.
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        ' Measuring again from gdpFNeckPt with gdBNeckLength keeps the swung leg at the exact back
        ' neck length.
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        ' The back-centre neck gets the same doubled bust shift as the front. It is then pulled
        ' back onto a gdBNeckLength leg from gdpFNeckPt, so the shift changes the leg's direction
        ' but not its length.
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        ' CbStylePt is set off from CbNeckPt at gdRAngle to the back neck line, then forced to
        ' exactly CollarWidth. This makes the back-centre edge of the collar CollarWidth long,
        ' e.g. 3 for a 3-inch collar.
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            ' Half the button width plus 0.5 replaces the value GetExtensions returned. For
            ' example, ButtonWidth 1 gives BExtension 1.0.
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 is the shoulder line from gdpFShldPt carried past gdpFNeckPt by CollarWidth. For
        ' example, a 5-inch shoulder and a 3-inch collar put P10 8 from gdpFShldPt.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        ' Roll types 1 and 2 give a straight outer collar edge to the shifted P10. Types 3 and 4
        ' bow the edge through a point set 0.25 in from CbStylePt. Any other type draws no outer
        ' edge.
        Select Case udtStyle.CollarRollType
            Case 1, 2
                AddLineBP(CbStylePt, dpP1)
            Case 3, 4
                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                AddArcBP(CbStylePt, dpP0, dpP1)
        End Select

        ' The lapel edge is an arc from CfNeckPt to the shifted P10, passing through a point 0.05
        ' past the front edge in X and 0.25 above CfNeckPt in Y.
        dpP1.X = FExtension + 0.05
        dpP1.Y = CfNeckPt.Y + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y + (BustAdj * 2)
        AddArcBP(CfNeckPt, dpP1, dpP2)

        'Bust Curve
        dpP0.X = FExtension
        ' The bust-curve points use the neck line without the bust shift. Because dpP1 is exactly
        ' 0.25 above dpP0, the first Distance is always |0.125 − 2| = 1.875.
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        Distance = Math.Abs(((dpP1.Y - dpP0.Y) / 2) - 2)
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)
        ' Half the vertical drop from dpP0 to P10 sets the next two distances. A drop of 10 gives
        ' |5 − 3| = 2 for P3 and |5 − 2.5| = 2.5 for P4. Math.Abs keeps them positive for small
        ' drops, e.g. a drop of 4 gives 1 and 0.5.
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        ' P2 is placed 2.5 along the arc through P0, P4 and P3. It is then turned about P4 at
        ' gdRAngle, keeping its distance from P4.
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        'Shoulder Darts
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        ' Each marking arc runs from gdpFNeckPt through a point 0.125 to one side of P1 to the
        ' shifted P2. The two arcs are therefore 0.25 apart at P1 and meet at P2.
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Draws the front facing for the plain shawl collar on layer 129. It first repeats
    ''' ShawlCollar's neck, collar-end and lapel construction, then adds the shoulder edge, inner
    ''' facing edge, hemline, label and seams. Having no BustAdj parameter, it sets the module field
    ''' from the front-dart setting.
    ''' </summary>
    Friend Sub ShawlFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: ShawlFacing()
        '
        '   DESCRIPTION:    Creates the pattern block for the Front Neckline shawl facing.
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        ' With no front darts there is no bust shift. Otherwise BustCupAdjustment supplies the
        ' value that every later BustAdj * 2 in this routine uses.
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If
        'Facing CF Neck
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' FrontFinLength sets the lower end of the facing. For garment type 5, closures 1, 2 and
        ' 15 take the negated FinLength and other closures take FacingWidth. Other garment types
        ' check the Cropped, Crop Top and Box styles first, which take the negated Blousing.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        ' A sawtooth hem subtracts FrontHemDepth from the end value. For example, FinLength 22 and
        ' FrontHemDepth 2 turn −22 into −24.
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        ' This uses the same roll mapping as ShawlCollar, so the facing's back neck swings by the
        ' same amount as the collar it lines.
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
        ' The neck, back-centre and collar-end steps below must stay in step with ShawlCollar, or
        ' the facing's neck edge will not match the collar.
        DrawMarkings(gdpFNeckPt, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)

        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 here is computed exactly as in ShawlCollar, so the outer edge and the lapel arc end
        ' at the same corner.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        Select Case udtStyle.CollarRollType
            Case 1, 2
                AddLineBP(CbStylePt, dpP1)
            Case 3, 4
                Locate(CbStylePt, CbNeckPt, 0.25, dpP0)
                LinePt(CbStylePt, dpP0, 0.25, gdRAngle, dpP0)
                AddArcBP(CbStylePt, dpP0, dpP1)
        End Select

        dpP1.X = FExtension + 0.05
        dpP1.Y = CfNeckPt.Y + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y + (BustAdj * 2)
        ' The lapel arc repeats the collar's arc, so the facing's front edge follows it.
        AddArcBP(CfNeckPt, dpP1, dpP2)

        'Bust Curve
        dpP0.X = FExtension
        ' The bust-curve points are recomputed as in the collar, with the first Distance again
        ' fixed at 1.875.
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

        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The dart markings are placed 3 and 6 from the neck point, matching the collar piece.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        'Facing CF Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The facing's shoulder edge runs FacingWidth from gdpFNeckPt toward the bust-shifted
        ' shoulder point. Its end, P0, anchors the inner edge.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        '**** Shaped Hemline ******************************************************
        dpP1.X = -udtSetting.FacingWidth
        ' The inner facing edge starts at X = −FacingWidth at the centre-front neck height and
        ' runs to P0. For example, FacingWidth 3 puts it at X = −3.
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        ' DrawFrontFacingHemline takes the neck point and the FrontFinLength chosen above to close
        ' the lower end of the facing.
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)
        ' Seams are added only for a positive SeamAll. A zero value leaves the piece without a
        ' seam allowance.
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' The back neckline facings are drawn last, after this front piece is complete.
        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a shawl collar whose outer edge and lapel are arcs, on the caller's layer and colour.
    ''' The neck, back-centre and closure steps match ShawlCollar, and the caller's BustAdj shifts
    ''' the points the same way. The difference starts at the outer edge, which is always an arc
    ''' whatever the roll type.
    ''' </summary>
    Friend Sub ScallopedShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: ScallopedShawlCollar()
        '
        '   DESCRIPTION: Creates pattern bock for a Scalloped Shawl Collar
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        ' This is the same type-minus-one roll mapping as the other shawl collars. An unlisted
        ' type keeps the previous module value.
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
        ' Start at Back Neck
        CfNeckPt.X = FExtension
        ' CfNeckPt keeps FExtension as its X here, so the neck leg and P6 are measured from the
        ' front edge rather than from the centre front.
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        DrawMarkings(gdpFNeckPt, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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
        'End of Collar and gradually increase the width by the collar width. 
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 is the collar corner that both the outer-edge arc and the upper lapel scallop end
        ' on.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        ' From the end collar point (CbStylePt), find a point tangent to the fornt shoulder and the arc's radius
        dpP0.X = CbStylePt.X
        dpP0.Y = CbStylePt.Y + (BustAdj * 2)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        Locate(dpP1, CbStylePt, 0.25, P0) ' Find a point tangential from collar end
        P0.X = P0.X + 0.25 ' Adjust by the radius
        ' From Collar End (CbStylePt), draw an arc by connecting the collar end point (CbStylePt) and
        ' the adjusted front shoulder (P10).
        AddArcBP(CbStylePt, P0, dpP1)

        'Bust Curve
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y + (BustAdj * 2)
        ' LocateMidArc finds P1 on the plain lapel arc through CfNeckPt, dpP1 and dpP2. P1 splits
        ' the lapel into two scallops that each bulge 0.25 in X.
        LocateMidArc(CfNeckPt, dpP1, dpP2, P1)
        Locate(P1, dpP2, 0.25, P0) ' Find a point tangential from P1 on the arc
        P0.X = P0.X + 0.25 ' Increase X by the radius of the arc 
        ' Draw an arc connecting the adjusted collar end point (P10) and the midpoint.
        AddArcBP(dpP2, P0, P1)
        Locate(P1, CfNeckPt, 0.25, P0) ' Find a point tangential from P1 on the arc
        P0.X = P0.X + 0.25 ' Increase X of P0 by 0.25
        ' The second scallop closes the lapel at CfNeckPt. Both scallops share the end P1, so the
        ' lapel edge runs unbroken from P10 to the neck.
        AddArcBP(CfNeckPt, P0, P1)

        'Bust Curve
        dpP0.X = FExtension
        ' The bust-curve points are computed from the unshifted neck line and P10 exactly as in
        ' ShawlCollar, with the first Distance fixed at 1.875.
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
        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The dart markings repeat the 3 and 6 positions with the ±0.125 offsets used by every
        ' shawl collar.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Draws the front facing for the scalloped shawl collar on layer 129. It rebuilds the
    ''' scalloped outline from ScallopedShawlCollar, then adds the shoulder edge, inner edge, hem,
    ''' label and seams in the same order as ShawlFacing. It sets the module BustAdj itself from the
    ''' front-dart setting.
    ''' </summary>
    Friend Sub ScallopedShawlFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: ScallopedShawlFacing()
        '
        '   DESCRIPTION:    Creates the pattern block for the scalloped shawl facing.
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        ' The bust shift comes from BustCupAdjustment only when front darts are on. Otherwise it
        ' is zero, so the facing lines up with an unshifted collar.
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If
        'Facing CF Neck
        CfNeckPt.X = FExtension
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' The end of the facing is chosen by the same garment-type, style and closure rules as the
        ' plain shawl facing.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        ' For a sawtooth hem, FrontHemDepth is subtracted after the choice above, whichever branch
        ' ran.
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        ' The roll must match the collar's so the back neck of the facing lies on the collar's
        ' back neck.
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
        DrawMarkings(gdpFNeckPt, CfNeckPt)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        ' The collar end is fixed at exactly CollarWidth from CbNeckPt, as in the collar piece.
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        'From the end collar point (CbStylePt), find a pont tangent to the front elongated shoulder and the arc's radius    
        dpP0.X = CbStylePt.X
        dpP0.Y = CbStylePt.Y + (BustAdj * 2)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)        'The elongated point P10 is can be adusted by the BustAdj
        Locate(dpP1, CbStylePt, 0.25, P0)        'Locate the point P0 tangent to P10 and the radius.
        P0.X = P0.X + 0.25                      ' Adjust by the ratius.
        'From the end collar point (CbStylePt), draw an arc connecting the end collar point (CbStylePt) to the elongated point P10 with the radius.
        AddArcBP(CbStylePt, P0, dpP1)

        'From the CfNeck
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = P10.X
        dpP2.Y = P10.Y + (BustAdj * 2)
        LocateMidArc(CfNeckPt, dpP1, dpP2, P1)          'Locate the midentpoint of the arc from the CfNeck. 
        Locate(P1, dpP2, 0.25, P0)                      'Locate from the arc midentpoint's tangent to P10
        P0.X = P0.X + 0.25                              'Adjust by the radius
        'From P1, draw an arc by connecting the elongated point P10 to the CFneck with the midentpoint of the arc 
        AddArcBP(dpP2, P0, P1)
        'From the arc midentpoint's tangent to the CfNeck
        Locate(P1, CfNeckPt, 0.25, P0)
        P0.X = P0.X + 0.25
        AddArcBP(CfNeckPt, P0, P1)

        'Bust Curve
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        Distance = Math.Abs(((dpP1.Y - dpP0.Y) / 2) - 2)
        ' The bust-curve points use the same 1.875 first distance and the P10 drop for P3 and P4
        ' as the collar.
        LocatePtArc(P10, dpP1, dpP0, Distance, P0)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 3)
        LocatePtArc(P10, dpP1, dpP0, Distance, P3)
        Distance = Math.Abs(((P10.Y - dpP0.Y) / 2) - 2.5)
        LocatePtArc(P10, dpP1, dpP0, Distance, P4)
        LocatePtArc(P0, P4, P3, 2.5, P2)
        Distance = LINELENGTH(P4, P2)
        LinePt(P4, P2, Distance, gdRAngle, P2)

        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        'Facing CF Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The shoulder edge is FacingWidth long toward the bust-shifted shoulder point. Its end P0
        ' also starts the inner edge.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        '**** Shaped Hemline ******************************************************
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)
        ' The hemline closes the facing at the FrontFinLength chosen above.
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        ' The label reads the same as the plain shawl facing, so the two pieces are labelled
        ' alike.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        ' The back neckline facings follow, as in every facing routine in this module.
        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a shawl collar with a notch in the lapel, on the caller's layer and colour. It first
    ''' recomputes the back neck through GetCbNeckPoint, CalcNeckline and CalcNeckShoulderPoints and
    ''' overwrites the global gdBNeckLength. Routines run after it, including NotchedShawlFacing,
    ''' then use that length.
    ''' </summary>
    Friend Sub NotchedShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: NotchedShawlCollar()
        '
        '   DESCRIPTION: Creates pattern bock for a Notched Shawl Collar
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)
        CalcNeckline()
        CalcNeckShoulderPoints(0)

        'Find CF Neck
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        'Find length of CB Neck
        dpP1.X = CbNeckPt.X + 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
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
        'Face beginning of lapel
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)
        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        'Extend collar width from the end of collar
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        AddLineBP(CbStylePt, dpP1)

        'Find notch points
        'The AddArc function draws a counterclockwise. Therefore, draw an arc from the shoulder neckpoint to the CfNeckPoint.
        dpP0.X = P10.X
        dpP0.Y = P10.Y + (BustAdj * 2)
        ' The lapel arc runs from the shifted P10 (dpP0) to the front edge at neck height (dpP2).
        ' The middle point set here is then replaced by a point 0.25 from dpP0 toward dpP2, moved
        ' 0.1 in X.
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = CfNeckPt.Y
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        ' Four points are placed along the lapel arc by distance. With NotchDepth 2 and NotchWidth
        ' 1, P0 is at 1.75, TopNotch at 2, BotNotch at 3 and P1 at 3.25. P0 and P1 then act as
        ' middle points for the lapel arcs on either side of the notch.
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)
        ' A NotchShape of 0 is written back to the shared udtStyle as 1, so later code sees shape
        ' 1 too. Values other than 1 to 3 draw no notch and no lapel edge.
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        Select Case udtStyle.NotchShape
            Case 1                                      'Style 1-Straight Across
                ' For shape 1, MidNotch is the notch centre, 2.5 in the example above. NotchPt is
                ' CollarWidth − 0.25 from it, turned by −gdRAngle, and both notch ends meet there.
                ' CollarWidth 3 gives a 2.75 offset.
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 2                                              'Style 2-Two equal leg
                ' For shape 2, each notch end gets its own leg of CollarWidth / 2, turned
                ' +gdRAngle at the top and −gdRAngle at the bottom, and the leg ends are joined.
                ' CollarWidth 3 gives legs of 1.5.
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)
                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)
                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)


            Case 3                                                          'Style 3-Short Leg pointing to front of jacket
                ' For shape 3, NotchPt is found as in shape 1. The top is an arc from NotchPt to
                ' dpP0, and the lower side an arc from NotchPt to P3, which is 1 along the arc
                ' starting at BotNotch.
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                Locate(NotchPt, TopNotch, 0.25, P2)
                AddArcBP(NotchPt, P2, dpP0)
                Locate(NotchPt, BotNotch, 0.25, P2)
                LocatePtArc(BotNotch, P1, dpP2, 1, P3)

                AddArcBP(NotchPt, P2, P3)
                ' P1 is moved to 1.25 along that arc, just past P3, so the last arc from the front
                ' edge bends through it back up to P3.
                LocatePtArc(BotNotch, P1, dpP2, 1.25, P1)
                AddArcBP(dpP2, P1, P3)
        End Select

        'Bust Curve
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

        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The dart markings sit 3 and 6 from the neck point toward the unshifted centre-front
        ' neck.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Draws the front facing for the notched shawl collar on layer 129. It repeats
    ''' NotchedShawlCollar's notch construction so the facing edge follows the same notch. It reads
    ''' gdBNeckLength as earlier code left it, so calling NotchedShawlCollar first makes both pieces
    ''' use the same back neck length.
    ''' </summary>
    Friend Sub NotchedShawlFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: NotchedShawlFacing()
        '
        '   DESCRIPTION:    Creates the pattern block for the Notched shawl facing.
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        'Facing CF Neck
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
        ' Without front darts there is no bust shift. Otherwise BustCupAdjustment fills the module
        ' BustAdj that CfNeckPt and every shifted point use.
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If
        ' CfNeckPt is at X = 0, matching the notched collar rather than the plain shawl facing.
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' The end of the facing follows the same garment-type, style and closure rules as the
        ' other shawl facings.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        ' A sawtooth hem subtracts FrontHemDepth from the end, e.g. −22 becomes −24 for a depth of
        ' 2.
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        'Face beginning of lapel
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        ' The markings run to the front edge at the shifted neck height, as in the collar piece.
        DrawMarkings(gdpFNeckPt, dpP1)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        ' The collar end is fixed at CollarWidth from the back-centre neck, as in the collar.
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        'Extend collar width from the end of collar
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        AddLineBP(CbStylePt, dpP1)

        'Find notch points
        'The AddArc function draws a counterclockwise. Therefore, draw an arc from the shoulder neckpoint to the CfNeckPoint.
        dpP0.X = P10.X
        ' The lapel arc ends and middle point are rebuilt here exactly as in the collar, so the
        ' notch lands at the same distances along it.
        dpP0.Y = P10.Y + (BustAdj * 2)
        dpP1.X = FExtension + 0.05
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.25
        dpP2.X = FExtension
        dpP2.Y = CfNeckPt.Y
        Locate(dpP0, dpP2, 0.25, dpP1)
        dpP1.X = dpP1.X + 0.1
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth, TopNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth - 0.25, P0)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth, BotNotch)
        LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth + 0.25, P1)
        ' The default written back to udtStyle matches NotchedShawlCollar, so the two pieces draw
        ' the same notch shape.
        If udtStyle.NotchShape = 0 Then udtStyle.NotchShape = 1
        Select Case udtStyle.NotchShape
            Case 1                                      'Style 1-Straight Across
                ' Shape 1 joins both notch ends to NotchPt, which is CollarWidth − 0.25 from the
                ' notch centre.
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.NotchDepth + udtSetting.NotchWidth / 2, MidNotch)
                Locate(MidNotch, BotNotch, udtSetting.CollarWidth - 0.25, NotchPt)
                LinePt(MidNotch, NotchPt, udtSetting.CollarWidth - 0.25, -gdRAngle, NotchPt)
                AddLineBP(TopNotch, NotchPt)
                AddLineBP(BotNotch, NotchPt)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 2                                              'Style 2-Two equal legs
                ' Shape 2 uses two CollarWidth / 2 legs joined across their ends, as in the
                ' collar.
                LocatePtArc(TopNotch, P0, dpP0, udtSetting.CollarWidth / 2, P2)
                LinePt(TopNotch, P2, udtSetting.CollarWidth / 2, gdRAngle, P2)
                LocatePtArc(BotNotch, P1, dpP2, udtSetting.CollarWidth / 2, P3)
                LinePt(BotNotch, P3, udtSetting.CollarWidth / 2, -gdRAngle, P3)
                AddLineBP(TopNotch, P2)
                AddLineBP(BotNotch, P3)
                AddLineBP(P2, P3)
                AddArcBP(dpP0, P0, TopNotch)
                AddArcBP(dpP2, P1, BotNotch)

            Case 3                                                          'Style 3-Short Leg pointing to front of jacket
                ' Shape 3 uses the same short-leg arcs as the collar.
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

        'Bust Curve
        dpP0.X = FExtension
        ' The bust-curve middle point depends on P10, as in NotchedShawlCollar.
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
        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'Facing CF Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The shoulder edge is FacingWidth from gdpFNeckPt toward the bust-shifted shoulder point,
        ' ending at P0.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)

        'Shaped Hemline
        dpP1.X = -udtSetting.FacingWidth
        ' The inner edge goes from X = −FacingWidth at the shifted neck height to P0. For example,
        ' FacingWidth 3 puts it at X = −3.
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP1, P0)

        ' The hemline closes the facing at the FrontFinLength chosen above.
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        ' The same piece name as the plain shawl facing is used for the label.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' The back neckline facings are drawn last.
        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a wing shawl collar whose lapel is two straight lines meeting at a wing point, instead
    ''' of an arc. The caller's BustAdj shifts the points, and the roll type feeds the back-neck
    ''' angle as in the other shawl collars.
    ''' </summary>
    Friend Sub WingShawlCollar(ByVal BustAdj As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: WingShawlCollar()
        '
        '   DESCRIPTION: Creates pattern bock for a Wing Shawl Collar
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        ' CfNeckPt is at X = 0, so the neck leg and P6 are measured from the centre front.
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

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

        'Face beginning of lapel
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        ' P10 is the far corner of the collar, CollarWidth beyond gdpFNeckPt along the shoulder
        ' line.
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        'CF Line
        AddLineBP(CbStylePt, dpP1)

        ' The wing point is CollarWidth + NotchWidth past FExtension in X. In Y, only FNeckDepth
        ' is halved before 2 is subtracted. For example, Cf 16, FNeckDepth 4, BustAdj 0.25 and
        ' NotchDepth 1 give 16 − 2 − 2 + 0.5 + 1 = 13.5. CollarWidth 3, FExtension 1 and
        ' NotchWidth 1 give X = 5.
        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.Y = (udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2) + (BustAdj * 2) + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        ' The upper wing edge runs from the wing point to the shifted P10.
        AddLineBP(dpP0, dpP1)

        ' The lower wing edge runs from the front edge at neck height to the same wing point,
        ' closing the lapel.
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = (udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2) + (BustAdj * 2) + udtSetting.NotchDepth
        AddLineBP(dpP0, dpP1)

        'Shoulder Darts
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' The dart markings are 3 and 6 along the line toward the unshifted centre-front neck.
        Locate(gdpFNeckPt, dpP1, 3, P1)
        Locate(gdpFNeckPt, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Draws the front facing for the wing shawl collar on layer 129. The wing lines repeat
    ''' WingShawlCollar, followed by the shoulder edge, inner edge, hemline, label and seams. It
    ''' sets the module BustAdj from the front-dart setting.
    ''' </summary>
    Friend Sub WingShawlFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: WingShawlFacing()
        '
        '   DESCRIPTION:    Creates the pattern block for the wing shawl facing.
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If

        'Facing CF Neck
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' The end of the facing is chosen by the same rules as the other shawl facings.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If

        ' The roll mapping must match WingShawlCollar so the back neck lines up.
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

        'Face beginning of lapel
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Extend upper front plus Collar Width
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        'CF Line
        AddLineBP(CbStylePt, dpP1)

        ' The wing point must be computed the same way as in WingShawlCollar so the facing's wing
        ' corner coincides with the collar's.
        dpP0.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP0.Y = (udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2) + (BustAdj * 2) + udtSetting.NotchDepth
        dpP1.X = P10.X
        dpP1.Y = P10.Y + (BustAdj * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = udtSetting.CollarWidth + FExtension + udtSetting.NotchWidth
        dpP1.Y = (udtMeas.Cf - udtSetting.FNeckDepth / 2 - 2) + (BustAdj * 2) + udtSetting.NotchDepth
        AddLineBP(dpP0, dpP1)

        'Shoulder Darts
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = gdpFNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = (udtMeas.Cf - udtSetting.FNeckDepth)
        Locate(dpP0, dpP1, 3, P1)
        Locate(dpP0, dpP1, 6, P2)
        dpP1.X = P1.X + 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)
        dpP1.X = P1.X - 0.125
        dpP1.Y = P1.Y + (BustAdj * 2)
        dpP2.X = P2.X
        dpP2.Y = P2.Y + (BustAdj * 2)
        DrawArcMarkings(gdpFNeckPt, dpP1, dpP2)

        'Facing CF Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The shoulder edge is FacingWidth long toward the bust-shifted shoulder point.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        'Shaped Hemline
        dpP1.X = -udtSetting.FacingWidth
        ' The inner edge starts at X = −FacingWidth on the shifted neck height.
        dpP1.Y = CfNeckPt.Y

        AddLineBP(dpP1, P0)
        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        dpP0.Y = CfNeckPt.Y + 1
        ' The label text is shared with the other shawl facings.
        gsPieceName = "Shawl Collar Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws the front neckline and centre-front edge for a band collar on layer 100, down to the
    ''' caller's FinLength, then the hemline. A straight, untreated hem also gets a seamline. Here
    ''' the caller's BustAdj shifts only CfNeckPt.
    ''' </summary>
    Friend Sub BandNeckline(ByVal FinLength As Double, ByVal BustAdj As Double)
        '-----------------------------------------------------------------------
        '   SUBROUTINE: BandNeckline()
        '
        '   DESCRIPTION: Creates Neckline for a Band Collar.
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetExtensions(FExtension, BExtension)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' HemAllowance is SeamAll for garment types 5 and 3 and for any hem that is not straight.
        ' A straight hem with treatment "None" gets HemWidth, unless the style is Peplum or Tail
        ' Coat.
        Select Case giGarmentType
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1 '****************************** Straight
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
        ' Weskit, Caftan and Oversized styles always fall back to SeamAll, overriding the choice
        ' above. Other styles keep it.
        Select Case udtStyleText.UStyle
            Case "Weskit", "Caftan", "Oversized"
                HemAllowance = udtSetting.SeamAll
            Case Else
        End Select

        'Face beginning of lapel
        dpP1.X = 0
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(gdpFNeckPt, dpP1)
        ' P6 is measured from the unshifted front edge at the neck, not from CfNeckPt, and carried
        ' 0.125 past gdBNeckLength. For example, a 4-inch leg and a 7-inch back neck put P6 11.125
        ' from dpP0.
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        'Find CB Neck
        LegLength = gdBNeckLength + 0.125
        ' The band has no roll, whatever an earlier shawl or Shelley routine left in dRollAmount.
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        ' The back-centre point is pulled back to exactly gdBNeckLength from gdpFNeckPt, so the
        ' final back neck leg carries no extra 0.125.
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Elongate shoulder by collarwidth
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        ' The band's outer edge is a straight line from the collar end to the unshifted P10.
        AddLineBP(CbStylePt, P10)

        'Bottom Cf Neck up to Jacket Length

        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        ' P10 is joined straight to the front edge at the shifted neck height.
        AddLineBP(dpP0, P10)

        'Find CF Deck up to approximate finished jacketlength
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        ' The front edge drops straight from the neck to the caller's FinLength at X = FExtension.
        dpP1.X = FExtension
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = FinLength
        ' Only a straight hem (HemShape 1) with no hemline treatment gets DrawHemline. Every other
        ' combination gets a plain line from the front edge to X = 0.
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
        'Seamline on hemline
        If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Then        'If Seam allowance is greater than 0, Draw seamline at hem 07/2020
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    ' The seamline is a short drop of HemAllowance at X = FExtension + SeamAll,
                    ' then a line across at FinLength − HemAllowance. For example, FinLength −20
                    ' and HemAllowance 1.5 put it at −21.5.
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
    ''' Draws the facing for a band collar jacket on layer 129. FrontFinLength is always the negated
    ''' FinLength here, whatever the closure. The hem shape then chooses between a whiskered end, a
    ''' round front, or a default straight end with seamlines.
    ''' </summary>
    Friend Sub BandNeckFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: BandNeckFacing
        '
        '   DESCRIPTION:    Creates the pattern piece used as a facing under a band collar jacket
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        FrontFinLength = -udtSetting.FinLength
        ' The module BustAdj is set from the front-dart setting and shifts only CfNeckPt in this
        ' routine.
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If

        'Facing CF Neck
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

        ' These are the same HemAllowance rules as BandNeckline, but without the style exceptions.
        ' Outside garment types 3 and 5, a straight untreated hem always gets HemWidth here.
        Select Case giGarmentType
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1 '****************************** Straight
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
        'Facing CF Shoulder
        Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth + udtSetting.SeamAll, P0)
        AddLineBP(gdpFNeckPt, P0)

        'Bottom Cf Neck up to Jacket Length
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        LegLength = LINELENGTH(dpP0, gdpFNeckPt)
        Locate(dpP0, gdpFNeckPt, LegLength + gdBNeckLength + 0.125, P6)

        'Find CB Neck
        LegLength = gdBNeckLength + 0.125
        ' The roll is forced to 0, as in BandNeckline, so the facing's back neck matches the band.
        dRollAmount = 0
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Elongate shoulder by collarwidth
        LegLength = LINELENGTH(gdpFShldPt, gdpFNeckPt)
        Locate(gdpFShldPt, gdpFNeckPt, LegLength + udtSetting.CollarWidth, P10)
        AddLineBP(CbStylePt, P10)

        'Bottom Cf Neck up to Jacket Length
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        AddLineBP(dpP0, P10)

        'Find CF Deck up to approximate finished jacketlength
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = FrontFinLength
        ' The front edge runs the full negated finished length.
        AddLineBP(dpP0, dpP1)
        ' The inner edge runs from X = −FacingWidth at the unshifted neck height to the shoulder
        ' end P0.
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)

        Select Case udtStyle.HemShape
            Case 4 '************************************************************* Whiskered
                ' For a whiskered hem, only FSideHem.X is set, to −FHip from GetHip. Its Y keeps
                ' whatever an earlier call left. A line across at the hem and DrawWeskitHemShape
                ' finish the end.
                FSideHem.X = -FHip
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
                DrawWeskitHemShape(FrontFinLength)
            Case 6 '************************************************************* Round Front
                ' For a round front, the front edge stops 3 above the hem. An arc then curves from
                ' there through (−2.75, hem) to (−3, hem) before DrawRoundFrontHemShape. For
                ' example, FrontFinLength −20 starts the arc at Y = −17.
                CfHem.X = 0
                CfHem.Y = FrontFinLength
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3
                dpP1.X = -2.75
                dpP1.Y = CfHem.Y
                dpP2.X = -3
                dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)
                DrawRoundFrontHemShape(FrontFinLength)
            Case Else 'Draw Markings from the neckpoint to hemline

                ' For the default end, markings run up the centre front from the hem to the neck.
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = CfNeckPt.Y
                DrawMarkings(dpP0, dpP1)
                'SeamLine  at hemline
                If udtSetting.SeamAll > 0 Then
                    ' With a positive SeamAll, four seamlines mark the hem allowance. They are a
                    ' short line at the hem beyond CollarWidth, a line across at FrontFinLength −
                    ' HemAllowance, and two drops of HemAllowance at the outer ends. For example,
                    ' CollarWidth 3, SeamAll 0.5 and FacingWidth 3 span X from 3.5 to −3.5.
                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = udtSetting.CollarWidth
                    dpP1.Y = FrontFinLength
                    DrawHemlineSeam(dpP0, dpP1)
                    'SeamLine on hemline.
                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    'Hemline at facing match to the seamline
                    dpP0.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = udtSetting.CollarWidth + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    'Seamline at facing match to the seamline
                    dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                End If

                'FCF Hemline
                dpP0.X = udtSetting.CollarWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength

                DrawHemline(dpP0, dpP1)

                'CF Back of Facing
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FrontFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        'CF Facing Text
        dpP0.X = -1
        dpP0.Y = CfNeckPt.Y + 1
        gsPieceName = "Band Collar Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws the front facing for the Shelley neckline on layer 129. The back neck swings with a
    ''' fixed roll of −0.5. The neckline between the collar end and CfNeckPt depends on whether
    ''' FNeckline is 57 and on the closure. IntPt only holds a seam intersection.
    ''' </summary>
    Friend Sub ShelleyNecklineFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: Shelley Neckline Facing()
        '
        '   DESCRIPTION:    Creates the pattern block for the front "Shelley" neckline facing
        '-----------------------------------------------------------------------
        Dim IntPt As Point2d
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If
        ' For garment type 5 with closures 1, 2 or 15, the facing end is half the hip depth,
        ' negated; for example, HipDepth 8 gives −4. Other closures use FacingWidth, and other
        ' garment types follow the shawl facings' choices.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If
        ' A fixed roll replaces the roll-type mapping, so udtStyle.CollarRollType has no effect on
        ' this facing.
        dRollAmount = -(1 / 2)

        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        LegLength = LINELENGTH(CfNeckPt, gdpFNeckPt)
        Locate(CfNeckPt, gdpFNeckPt, LegLength + gdBNeckLength, P6)
        'Find CB Neck
        LegLength = gdBNeckLength
        dAngle = INCHtoRAD(gdpFNeckPt, P6, dRollAmount)
        LinePt(gdpFNeckPt, P6, LegLength, dAngle, CbNeckPt)
        Locate(gdpFNeckPt, CbNeckPt, gdBNeckLength, CbNeckPt)
        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + (BustAdj * 2)
        Locate(gdpFNeckPt, dpP1, gdBNeckLength, CbNeckPt)
        AddLineBP(gdpFNeckPt, CbNeckPt)

        'Find End of Collar
        LegLength = udtSetting.CollarWidth
        LinePt(CbNeckPt, gdpFNeckPt, LegLength, gdRAngle, CbStylePt)
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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
        'Notch top
        Locate(CbStylePt, CbNeckPt, 1 / 4, dpP0)            'From cb stylept to cb neckpt, find 1/4" from cb style pt
        LinePt(CbStylePt, dpP0, 1 / 4, gdRAngle, dpP0)     'From cb stylept, extend 1/4 in degrees of gdrangle

        'Face CF Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The shoulder edge is FacingWidth long toward the bust-shifted shoulder point, and P0 is
        ' its end.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        'Facing edge
        dpP1.X = -udtSetting.FacingWidth
        ' The inner edge runs from X = −FacingWidth at the unshifted neck height to P0.
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        AddLineBP(dpP1, P0)

        Select Case udtStyle.FNeckline
            Case 57                            '************************** Rectangular Neckline
                ' For FNeckline 57, the neckline is two arcs meeting at P0. P0 is the midpoint of
                ' CbStylePt–CfNeckPt, moved by FNeckWidth − 1 in X and FNeckHeight in Y. For
                ' example, FNeckWidth 2 and FNeckHeight 1 move it by 1 and 1.
                LocateMid(CbStylePt, CfNeckPt, P0)
                P0.X = P0.X - 1 + udtSetting.FNeckWidth
                P0.Y = P0.Y + udtSetting.FNeckHeight
                Locate(CbStylePt, CfNeckPt, 1 / 4, P1)
                ' P2 comes from a distance of −1/4 on the arc through P0, P1 and CbStylePt. It
                ' bends the second arc from P0 down to CfNeckPt.
                LocatePtArc(P0, P1, CbStylePt, -1 / 4, P2)
                AddArcBP(CbStylePt, P1, P0)
                AddArcBP(P0, P2, CfNeckPt)
            Case Else
                Select Case udtStyle.UClosure
                    ' Closures 0 and 5 mark the neck edge instead of drawing it. With a positive
                    ' SeamAll they also build the seam corner. P0 and P1 are set SeamAll off each
                    ' end at ±gdRAngle. IntPt is where that offset line meets the line from
                    ' CfNeckPt to (FExtension, 0), and the centre front is drawn to IntPt.
                    Case 0, 5
                        DrawMarkings(CbStylePt, CfNeckPt)
                        If udtSetting.SeamAll > 0 Then
                            Locate(CfNeckPt, CbStylePt, udtSetting.SeamAll, P0)
                            LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Locate(CbStylePt, CfNeckPt, udtSetting.SeamAll, P1)
                            LinePt(CbStylePt, P1, udtSetting.SeamAll, gdRAngle, P1)
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, CfNeckPt, dpP1, IntPt)
                            DrawHemlineSeam(P1, IntPt)
                            DrawCF(CfNeckPt, IntPt)
                            ' P0 is placed again with a negative SeamAll distance from P1. A
                            ' further short seamline is then turned off it by −gdRAngle.
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)
                            dpP0.X = FExtension
                            ' The front-edge hem mark spans from CfNeckPt.Y − FrontFinLength down
                            ' a further HemAllowance, which equals SeamAll here. For example,
                            ' CfNeckPt.Y 13, FrontFinLength 3 and SeamAll 0.5 give Y from 10 to
                            ' 9.5.
                            dpP0.Y = CfNeckPt.Y - FrontFinLength
                            dpP1.X = FExtension
                            dpP1.Y = CfNeckPt.Y - FrontFinLength - HemAllowance
                            DrawHemline(dpP0, dpP1)
                        End If

                    Case Else
                        ' Other closures draw the neck edge as a single straight line.
                        AddLineBP(CbStylePt, CfNeckPt)
                End Select
        End Select

        'Bottom CF Neck up to Jacket Length
        Select Case udtStyle.UClosure
            ' Button closures 1, 2 and 15 add a line across the neck from the centre front to the
            ' front edge.
            Case 1, 2, 15           'Neckline for button closure
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)

        End Select

        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth + 0.5)
        ' The label height is taken from Cf + 2 rather than from the neck point.
        dpP0.Y = udtMeas.Cf + 2
        gsPieceName = "Shelley Neck Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        BackNecklineFacings()
    End Sub

    ''' <summary>
    ''' Draws a vest front neckline on layer 100 and a separate collar piece on layer 116. There is
    ''' no bust shift, roll or back-centre construction. The collar is then labelled, seamed and
    ''' handed to SeparatePieces.
    ''' </summary>
    Friend Sub ShawlVestCollar()
        '-----------------------------------------------------------------------
        '     SUBROUTINE: ShawlVestCollar()
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        GetExtensions(FExtension, BExtension)
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        ' Neck
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        AddLineBP(gdpFNeckPt, CfNeckPt)

        'Collar
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        AddLineBP(FNeckPt, CfNeckPt) ' starting point and ending point
        ' The negated angle from CalcAngle on FNeckPt, CfNeckPt and the shoulder point turns the
        ' collar-width leg at FNeckPt. P10 is its end, CollarWidth from FNeckPt.
        Dim angle As Double = CalcAngle(FNeckPt, CfNeckPt, gdpFShldPt)
        Locate(FNeckPt, CfNeckPt, udtSetting.CollarWidth, P0)         ' Find point on the front shoulder  
        LinePt(FNeckPt, P0, udtSetting.CollarWidth, -angle, P10)          ' Locate point on the elongated front shoulder
        AddLineBP(FNeckPt, P10)                    ' Draw line from collar point to P10
        LegLength = LINELENGTH(FNeckPt, CfNeckPt)
        ' The outer front corner P1 starts one third of the neck line from CfNeckPt, is turned at
        ' gdRAngle and set CollarWidth out. For example, a 9-inch neck line puts the base 3 from
        ' CfNeckPt.
        Locate(CfNeckPt, FNeckPt, LegLength / 3, P0)
        LinePt(P0, CfNeckPt, LegLength / 3, gdRAngle, P1)
        Locate(P0, P1, udtSetting.CollarWidth, P1)
        AddLineBP(P10, P1)
        ' The lower collar edge is an arc from CfNeckPt to P1, through a point found with a −1/4
        ' distance on the P1–P10 line.
        Locate(P1, P10, -1 / 4, P2)
        AddArcBP(CfNeckPt, P2, P1)
        dpP0.X = FNeckPt.X + 1
        dpP0.Y = FNeckPt.Y - 1
        gsPieceName = "Collar"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

        ' The offset (5, 0) is passed only after the label and seams already exist on layer 116.
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(116, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the front facing for the Sally neckline on layer 129. The back neck is a straight line
    ''' of gdBNeckLength from gdpFNeckPt with no roll. The neckline is built from straight lines
    ''' through P3 and P4 rather than arcs.
    ''' </summary>
    Friend Sub SallyNecklineFacing()
        '-----------------------------------------------------------------------
        '   SUBROUTINE: SallyNecklineFacing
        '
        '   DESCRIPTION:    Creates the pattern piece used as a facing under a Sally neckline
        '-----------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        GetExtensions(FExtension, BExtension)
        GetHip(FHip, BHip)
        If udtStyle.FDarts = 0 Then
            BustAdj = 0
        Else
            BustCupAdjustment(BustAdj)
        End If
        'Facing CF Neck
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' The end of the facing follows the Shelley rules; for example, garment type 5 with a
        ' button closure uses half the hip depth, negated.
        Select Case giGarmentType   'Set up for new hemline in jackets
            Case 5
                Select Case udtStyle.UClosure
                    Case 1, 2, 15
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                    Case Else
                        FrontFinLength = udtSetting.FacingWidth
                End Select

            Case Else
                Select Case udtStyleText.UStyle
                    Case "Cropped", "Crop Top", "Box"
                        FrontFinLength = -udtSetting.Blousing
                    Case Else
                        Select Case udtStyle.UClosure
                            Case 1, 2, 15
                                FrontFinLength = -udtSetting.FinLength
                            Case Else
                                FrontFinLength = udtSetting.FacingWidth
                        End Select
                End Select
        End Select
        HemAllowance = udtSetting.SeamAll
        If udtStyle.HemShape = 3 Then       'Sawtooth
            FrontFinLength = FrontFinLength - udtSetting.FrontHemDepth
        End If
        GetExtensions(FExtension, BExtension)
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
        ' CbNeckPt is gdBNeckLength from gdpFNeckPt in Y only, and CbStylePt is CollarWidth from
        ' it in X only. This makes the back-centre edge a right-angled step from the neck line.
        CbNeckPt.X = gdpFNeckPt.X
        CbNeckPt.Y = gdpFNeckPt.Y + gdBNeckLength
        AddLineBP(gdpFNeckPt, CbNeckPt)

        CbStylePt.X = CbNeckPt.X + udtSetting.CollarWidth
        CbStylePt.Y = CbNeckPt.Y

        'CB Closure if Needed
        If udtStyle.BClosure = 4 Or udtStyle.BClosure = 3 Then      'Button or Zipper
            BExtension = (udtSetting.ButtonWidth / 2) + 0.5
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

        'Line from FNeck at sally neck p1 to fnk 7.25
        P3.X = gdpFNeckPt.X + udtSetting.CollarWidth
        P3.Y = gdpFNeckPt.Y
        AddLineBP(CbStylePt, P3)

        ' P4 is the corner of the Sally neckline, FNeckWidth from gdpFNeckPt in X and FNeckHeight
        ' above CfNeckPt. For example, FNeckHeight 1.5 and CfNeckPt.Y 13 give Y = 14.5; both
        ' CfNeckPt and P3 join it.
        P4.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        P4.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, P4)
        AddLineBP(P3, P4)
        'Facing Shoulder
        dpP1.X = gdpFShldPt.X
        dpP1.Y = gdpFShldPt.Y + (BustAdj * 2)
        ' The shoulder edge is FacingWidth toward the bust-shifted shoulder point, and its end P0
        ' sets the X of the notch corner.
        Locate(gdpFNeckPt, dpP1, udtSetting.FacingWidth, P0)
        AddLineBP(gdpFNeckPt, P0)
        'Notch
        CbStylePt.X = P0.X
        CbStylePt.Y = P4.Y - udtSetting.FacingWidth
        AddLineBP(CbStylePt, P0)
        'Bottom CF Neck up to Jacket Length
        Select Case udtStyle.UClosure
            ' Only closures 1 and 2 add the neck line to the front edge here. Closure 15, which
            ' the Shelley facing includes, does not.
            Case 1, 2           'Neckline for button closure
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        ' The lower edge starts at X = −FacingWidth, FacingWidth below the neck, and runs to the
        ' notch corner. For example, FacingWidth 3 and CfNeckPt.Y 13 start it at (−3, 10).
        dpP0.X = -udtSetting.FacingWidth
        dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
        dpP1.X = -udtSetting.FacingWidth
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, CbStylePt)

        DrawFrontFacingHemline(CfNeckPt, FrontFinLength)
        'CF Facing Text
        dpP0.X = -(udtSetting.FacingWidth - 1 / 4)
        dpP0.Y = CfNeckPt.Y - 1

        gsPieceName = "Sally Neck Facing"
        DrawText(dpP0, 129)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        BackNecklineFacings()
    End Sub
End Module
