' Draws waist darts on pattern pieces: a sheath front dart that can be swung by an angle and given
' a seam allowance, plus peplum bodice darts, lining darts and open pleats. Each routine reads
' shared pattern state (udtStyle, udtSetting, the finished lengths, the dart points, FWDart and
' BWDart) and builds dart points against the finished waist length. It sends segments to
' DrawDartLeg, DrawWaistDartLeg and DrawDartCenter, with LINELENGTH, LinePt, Locate and FindInt
' supplying the geometry. Many shared points are overwritten in place, so the order of steps
' decides which position a later step sees. PeplumFrontWaistDarts hands off to
' PeplumFrontWaistPleats when the style asks for waist pleats.
Imports CADEngineCameo.NET
Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Draws the sheath front waist dart from the shared hip, waist and dart-point values. Its left
    ''' leg and lower point are swung by dAngle about the upper dart point. A second dart follows
    ''' when NumFTorsoDarts is 2, and a seam allowance around the dart when SeamAll is positive.
    ''' </summary>
    Friend Sub SheathRightFrontDartsForWaist(ByVal dAngle As Double)
        ' Cleared before the helpers run so a value left by an earlier call cannot pick the
        ' hem-intersection branch; the test further down sees only what the calls in between set.
        gbFDartHemInt = False
        Select Case giGarmentType
            Case 2, 4, 7
            Case 3
                If udtStyle.ULength = 4 Then

                End If
            Case 5
                If udtStyle.ULength = 0 Then

                End If
        End Select
        ' FrontFinLength is the Y of the waistline used by every waist dart point below, and
        ' SideFrontFinLength is the Y of the side hem.
        GetSkirtFinLength(FrontFinLength, BackFinLength,
                              SideFrontFinLength, SideBackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)
        ' The side waist sits 0.75 in from the hip width, and that reduced width is the basis of
        ' the dart intake below.
        FSideWaist.X = FHip - 0.75
        FSideWaist.Y = FrontFinLength
        FSideHip.X = FHip
        FSideHip.Y = -udtSetting.HipDepth
        ' Intake is split evenly across the front darts and floored at 0.125. Example: FHip 10,
        ' FWaist 7.25 and two darts give (9.25 - 7.25) / 2 = 1.0. A waist wider than 9.25 gives a
        ' negative value, which becomes 0.125.
        FWDart = ((FHip - 0.75) - FWaist) / udtStyle.NumFTorsoDarts
        If FWDart < 0.125 Then
            FWDart = 0.125
        End If
        ' The legs straddle the upper dart point on the waistline, left at +FWDart/2 in X and
        ' right at -FWDart/2. With FUDartPoint.X = 4 and FWDart = 1 they land at 4.5 and 3.5.
        WaistLeftDart.X = FUDartPoint.X + FWDart / 2
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.X = FUDartPoint.X - FWDart / 2
        WaistRightDart.Y = FrontFinLength
        FSideHem.X = FHip
        FSideHem.Y = SideFrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' Passes the right leg and the hem line from the centre front hem to the side hem; FDartPt
        ' is read right after whenever gbFDartHemInt is set.
        GetFrontDartPointHemInt(WaistRightDart,
                                FLDartPoint, CfHem, FSideHem, FDartPt)
        ' When the dart meets the hem, its lower point is placed 0.5 higher in Y than that
        ' crossing.
        If gbFDartHemInt Then
            FLDartPoint.Y = FDartPt.Y + 0.5
        End If
        If gbFDartHemInt = True Then
            Call CalcFrontDartHemInt(CfHem,
                                FSideWaist, FSideHip, FSideHem,
                                WaistRightDart, WaistLeftDart, FLDartPoint)
            Call DrawDartLeg(WaistRightDart, gdpRightDartInt1)
            ' Each swung point is rebuilt with LinePt from FUDartPoint, using its current distance
            ' and dAngle, and overwrites itself. From here WaistLeftDart and gdpLeftDartInt1 hold
            ' swung positions, while WaistRightDart keeps its unswung one.
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, WaistLeftDart)

            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            Call LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, dAngle, gdpLeftDartInt1)
            Call DrawWaistDartLeg(WaistLeftDart, gdpLeftDartInt1)

        Else
            ' With no hem crossing, the dart runs down to FLDartPoint, and a vertical guide from
            ' FLDartPoint up to the waistline is kept in gdpRightDartInt1.
            Call DrawWaistDartLeg(FLDartPoint, WaistRightDart)
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength
            Call DrawWaistDartLeg(FLDartPoint, gdpRightDartInt1)
            ' FLDartPoint is swung in place, so the left leg, the swung guide and every later step
            ' that reads FLDartPoint use the swung lower point.
            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            Call LinePt(FUDartPoint, FLDartPoint, LegLength, dAngle, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, WaistLeftDart)
            Call DrawWaistDartLeg(FLDartPoint, WaistLeftDart)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            ' Swings the unswung vertical guide into gdpLeftDartInt1, leaving gdpRightDartInt1 as
            ' it was.
            Call LinePt(FUDartPoint, gdpRightDartInt1, LegLength, dAngle, gdpLeftDartInt1)
            Call DrawWaistDartLeg(gdpLeftDartInt1, FLDartPoint)

        End If
        ' The second dart sits 2.25 further in +X, with its upper point lowered by UFDartLength +
        ' 1 and its lower point at -LFDartLength. Both body-side cases set the same positions. Any
        ' other giFBodySide keeps the first dart's waist points, with its left point already
        ' swung.
        If udtStyle.NumFTorsoDarts = 2 Then

            Select Case giFBodySide
                Case 0
                    WaistRightDart.X = FUDartPoint.X - FWDart / 2 + 2.25
                    WaistRightDart.Y = FrontFinLength
                    WaistLeftDart.X = FUDartPoint.X + FWDart / 2 + 2.25
                    WaistLeftDart.Y = FrontFinLength
                Case 1
                    WaistRightDart.X = FUDartPoint.X - FWDart / 2 + 2.25
                    WaistRightDart.Y = FrontFinLength
                    WaistLeftDart.X = FUDartPoint.X + FWDart / 2 + 2.25
                    WaistLeftDart.Y = FrontFinLength
            End Select

            FUDartPoint.X = FUDartPoint.X + 2.25
            FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength - 1
            FLDartPoint.X = FUDartPoint.X
            FLDartPoint.Y = -udtSetting.LFDartLength

            LegLength = LINELENGTH(FUDartPoint, FUDartPoint)
            Call LinePt(FUDartPoint, FUDartPoint, LegLength, dAngle, FUDartPoint)
            ' Chooses by where the waistline sits against the lower dart point. Example:
            ' FrontFinLength -6 and LFDartLength 7 give -6 > -7, so the legs end at
            ' gdpRightDartInt2 and gdpLeftDartInt2 with a centre line to their midpoint. Otherwise
            ' a closed diamond is drawn through FLDartPoint.
            If FrontFinLength > -udtSetting.LFDartLength Then
                LegLength = LINELENGTH(FUDartPoint, WaistRightDart)
                Call LinePt(FUDartPoint, WaistRightDart,
                                 LegLength, dAngle, WaistRightDart)
                LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt2)
                Call LinePt(FUDartPoint, gdpRightDartInt2,
                                LegLength, dAngle, gdpRightDartInt2)
                Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                Call LinePt(FUDartPoint, WaistLeftDart,
                                LegLength, dAngle, WaistLeftDart)
                LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt2)
                Call LinePt(FUDartPoint, gdpLeftDartInt2,
                                LegLength, dAngle, gdpLeftDartInt2)
                Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                Call DrawDartLeg(FUDartPoint, WaistDartCenter)
            Else
                LegLength = LINELENGTH(FUDartPoint, WaistRightDart)
                Call LinePt(FUDartPoint, WaistRightDart,
                                 LegLength, dAngle, WaistRightDart)
                LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
                Call LinePt(FUDartPoint, FLDartPoint, LegLength, dAngle, FLDartPoint)
                Call DrawDartLeg(FLDartPoint, WaistRightDart)

                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, WaistLeftDart)
                Call DrawDartLeg(FLDartPoint, WaistLeftDart)

                Call DrawDartLeg(FUDartPoint, FLDartPoint)
            End If
        End If
        ' Upper legs use whatever points are current: the second dart's when NumFTorsoDarts is 2,
        ' otherwise the first dart's with its left leg swung.
        Call DrawDartLeg(FUDartPoint, WaistRightDart)
        Call DrawDartLeg(FUDartPoint, WaistLeftDart)
        ' Reloads the dart points and rebuilds the unswung waist points, since the drawing above
        ' overwrote them; the seam-allowance pass starts from these.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        WaistLeftDart.X = FUDartPoint.X + FWDart / 2
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.X = FUDartPoint.X - FWDart / 2
        WaistRightDart.Y = FrontFinLength

        ' seam allow for the fron

        If udtSetting.SeamAll > 0 Then
            ' P0–P1 is built from the right upper leg and P2–P3 from the swung left leg, each from
            ' SeamAll and gdRAngle with opposite signs. Int2 is where those two lines meet near
            ' the upper dart point.
            Call Locate(WaistRightDart, FUDartPoint, udtSetting.SeamAll, P0)
            Call Locate(FUDartPoint, WaistRightDart, udtSetting.SeamAll, P1)
            Call LinePt(WaistRightDart, P0, udtSetting.SeamAll, -gdRAngle, P0)
            Call LinePt(FUDartPoint, P1, udtSetting.SeamAll, gdRAngle, P1)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, dpP0)
            Call Locate(dpP0, FUDartPoint, udtSetting.SeamAll, P2)
            Call Locate(FUDartPoint, dpP0, udtSetting.SeamAll, P3)
            Call LinePt(dpP0, P2, udtSetting.SeamAll, gdRAngle, P2)
            Call LinePt(FUDartPoint, P3, udtSetting.SeamAll, -gdRAngle, P3)
            Call FindInt(P0, P1, P2, P3, Int2)
            ' P0 and P1 are reused below as the waistline from X = 0 to X = -FHip. Int3 is
            ' therefore found against the waistline rather than the right-leg allowance, while
            ' Int4 still uses P2–P3.
            If FrontFinLength > -udtSetting.LFDartLength Then
                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                Call FindInt(WaistRightDart, dpP1, P0, P1, WaistDartCenter)
                Call Locate(WaistRightDart, WaistDartCenter, udtSetting.SeamAll, P4)
                Call Locate(WaistDartCenter, WaistRightDart, udtSetting.SeamAll, P5)
                Call LinePt(WaistRightDart, P4, udtSetting.SeamAll, gdRAngle, P4)
                Call LinePt(WaistDartCenter, P5, udtSetting.SeamAll, -gdRAngle, P5)
                Call DrawWaistDartLeg(P4, P5)
                dpP1.X = FUDartPoint.X
                dpP1.Y = -udtSetting.LFDartLength
                P0.X = 0
                P0.Y = FrontFinLength
                P1.X = -FHip
                P1.Y = FrontFinLength
                ' WaistDartCenter is found on the unswung left leg. It and WaistLeftDart are then
                ' both swung by dAngle before the left allowance P6–P7 is built.
                Call FindInt(WaistLeftDart, dpP1, P0, P1, WaistDartCenter)
                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, WaistLeftDart)
                LegLength = LINELENGTH(FUDartPoint, WaistDartCenter)
                Call LinePt(FUDartPoint, WaistDartCenter, LegLength, dAngle, WaistDartCenter)
                Call Locate(WaistLeftDart, WaistDartCenter, udtSetting.SeamAll, P6)
                Call Locate(WaistDartCenter, WaistLeftDart, udtSetting.SeamAll, P7)
                Call LinePt(WaistLeftDart, P6, udtSetting.SeamAll, -gdRAngle, P6)
                Call LinePt(WaistDartCenter, P7, udtSetting.SeamAll, gdRAngle, P7)
                Call DrawWaistDartLeg(P6, P7)

                Call FindInt(P0, P1, P4, P5, Int3)
                Call FindInt(P2, P3, P6, P7, Int4)
                Call DrawWaistDartLeg(Int3, Int2)
                Call DrawWaistDartLeg(Int4, Int2)
            Else
                ' With the lower dart point above the waistline, the allowances follow the lower
                ' legs to FLDartPoint. Int3 and Int4 join each upper-leg allowance to its
                ' lower-leg one.
                Call Locate(WaistRightDart, FLDartPoint, udtSetting.SeamAll, P4)
                Call Locate(FLDartPoint, WaistRightDart, udtSetting.SeamAll, P5)
                Call LinePt(WaistRightDart, P4, udtSetting.SeamAll, gdRAngle, P4)
                Call LinePt(FLDartPoint, P5, udtSetting.SeamAll, -gdRAngle, P5)
                LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
                Call LinePt(FUDartPoint, WaistLeftDart, LegLength, dAngle, WaistLeftDart)
                ' FLDartPoint is swung in place before the left lower-leg allowance, so the right
                ' allowance uses the unswung lower point and the left uses the swung one.
                LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
                Call LinePt(FUDartPoint, FLDartPoint, LegLength, dAngle, FLDartPoint)
                Call Locate(WaistLeftDart, FLDartPoint, udtSetting.SeamAll, P6)
                Call Locate(FLDartPoint, WaistLeftDart, udtSetting.SeamAll, P7)
                Call LinePt(WaistLeftDart, P6, udtSetting.SeamAll, -gdRAngle, P6)
                Call LinePt(FLDartPoint, P7, udtSetting.SeamAll, gdRAngle, P7)
                Call FindInt(P0, P1, P4, P5, Int3)
                Call FindInt(P2, P3, P6, P7, Int4)
                Call DrawWaistDartLeg(Int3, Int2)
                Call DrawWaistDartLeg(Int3, P5)
                Call DrawWaistDartLeg(Int4, P7)
                Call DrawWaistDartLeg(Int4, Int2)

                ' Closes the allowance at the waistline below the upper point. A point on the
                ' swung centre line is offset with SeamAll and gdRAngle, overwriting P0, and
                ' joined to P7. A point SeamAll in +X on the unswung line is joined to P5.
                dpP0.X = FUDartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                Call LinePt(FUDartPoint, dpP0, LegLength, dAngle, dpP0)
                Call Locate(dpP0, P0, udtSetting.SeamAll, P0)
                Call LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                Call DrawWaistDartLeg(P0, P7)

                dpP0.X = FUDartPoint.X + udtSetting.SeamAll
                dpP0.Y = FrontFinLength
                Call DrawWaistDartLeg(dpP0, P5)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the peplum front bodice dart from the given upper point and waist points, then repeats
    ''' it toward -X once, twice or three times for 2, 3 or 4 front darts. The waist points are
    ''' shifted in place, so the caller gets back the last dart's positions.
    ''' </summary>
    Friend Sub PeplumFrontWaistDarts(ByVal FUDartPoint As Point2d,
                                     ByRef WaistRightDart As Point2d,
                                     ByRef WaistLeftDart As Point2d)
        Dim mid1 As Double
        Dim mid2 As Double
        ' Waist pleats replace darts entirely; the pleat routine does its own drawing, so nothing
        ' below runs.
        If udtStyle.FWaistPleats = True Then
            Call PeplumFrontWaistPleats(FUDartPoint, WaistRightDart, WaistLeftDart)
            Exit Sub
        End If
        GetDressWaistLength(FrontFinLength, BackFinLength)
        ' Intake is the gap between the given waist points, floored at 0.125 and stored in the
        ' shared FWDart. The darts here are drawn from the points themselves.
        FWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        If FWDart < 0.125 Then
            FWDart = 0.125
        End If
        ' The upper point is lowered by UFDartLength, and the centre line's lower end is set on
        ' the waistline directly below it.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        ' These dart styles skip the first dart but still get the repeated darts below.
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                GoTo SkipDetermineDartType
            Case Else

        End Select
        Select Case udtStyle.FDartShape
            ' Shape 1 curves each leg through a point 0.25 above its waist point; any other shape
            ' draws straight legs. The repeated darts below are always straight.
            Case 1
                dpP2.X = WaistRightDart.X
                dpP2.Y = WaistRightDart.Y + 0.25
                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                dpP2.X = WaistLeftDart.X
                dpP2.Y = WaistLeftDart.Y + 0.25
                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
            Case Else
                Call DrawDartLeg(FUDartPoint, WaistRightDart)
                Call DrawDartLeg(FUDartPoint, WaistLeftDart)
        End Select

        Call DrawDartCenter(FUDartPoint, FLDartPoint)

SkipDetermineDartType:
        ' mid1 is the X step between darts and mid2 how far each further upper point drops. With 3
        ' darts, the extras sit 1.75 and 3.5 toward -X, with upper points 0.75 and 1.5 lower.
        ' Other counts leave both at 0 and draw no extra dart.
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                mid1 = 2.25
                mid2 = 1
            Case 3
                mid1 = 1.75
                mid2 = 0.75
            Case 4
                mid1 = 1.25
                mid2 = 0.5
        End Select

        ' The three Select blocks cascade: 2 runs this one only, 3 runs this and the next, and 4
        ' runs all three. Each extra dart is placed from the previous one.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1
                FUDartPoint.Y = FUDartPoint.Y - mid2
                FLDartPoint.X = FUDartPoint.X
                Call DrawDartLeg(FUDartPoint, WaistRightDart)
                Call DrawDartLeg(FUDartPoint, WaistLeftDart)
                Call DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1
                FUDartPoint.Y = FUDartPoint.Y - mid2
                FLDartPoint.X = FUDartPoint.X
                Call DrawDartLeg(FUDartPoint, WaistRightDart)
                Call DrawDartLeg(FUDartPoint, WaistLeftDart)
                Call DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select

        Select Case udtStyle.NumFTorsoDarts

            Case 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1
                FUDartPoint.Y = FUDartPoint.Y - mid2
                FLDartPoint.X = FUDartPoint.X
                Call DrawDartLeg(FUDartPoint, WaistRightDart)
                Call DrawDartLeg(FUDartPoint, WaistLeftDart)
                Call DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select
    End Sub

    ''' <summary>
    ''' Draws a lining front dart centred on the given upper point, keeping the width between the
    ''' given waist points with a floor of 0.125. WaistRightDart goes to +X and WaistLeftDart to -X
    ''' of the centre, and the recentred points are returned even when the style skips drawing.
    ''' </summary>
    Friend Sub PeplumLiningFrontWaistDarts(ByVal FUDartPoint As Point2d,
                                           ByRef WaistRightDart As Point2d,
                                           ByRef WaistLeftDart As Point2d)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        FWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X) / 1
        If FWDart < 0.125 Then
            FWDart = 0.125
        End If
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength
        WaistRightDart.X = FUDartPoint.X + FWDart / 2
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                Exit Sub
            Case Else
        End Select
        Call DrawDartLeg(FUDartPoint, WaistRightDart)
        Call DrawDartLeg(FUDartPoint, WaistLeftDart)
        Call DrawDartCenter(FUDartPoint, FLDartPoint)

    End Sub

    ''' <summary>
    ''' Draws the lining back dart centred on the back upper dart point, with the width of the given
    ''' waist points and both points on BackFinLength. Example: upper point X 3 and width 1 give
    ''' WaistRightDart.X 2.5 and WaistLeftDart.X 3.5.
    ''' </summary>
    Friend Sub PeplumLiningBackWaistDarts(ByRef WaistRightDart As Point2d,
                                          ByRef WaistLeftDart As Point2d)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        BWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X) / 1

        ' Unlike the front lining, a width under 0.125 is not floored: the routine returns with
        ' the waist points untouched and nothing drawn.
        If BWDart < 0.125 Then
            Exit Sub
        End If
        ' The upper point is lowered by UBDartLength, and the centre line ends on the back
        ' waistline at the X that GetBackDartPoint gave BLDartPoint.
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength
        WaistRightDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.X = BUDartPoint.X + BWDart / 2
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        ' Back dart styles 5 to 8 keep the recomputed waist points but draw nothing.
        Select Case udtStyle.BDarts
            Case 5, 6, 7, 8
                Exit Sub
            Case Else
        End Select
        Call DrawDartLeg(BUDartPoint, WaistRightDart)
        Call DrawDartLeg(BUDartPoint, WaistLeftDart)
        Call DrawDartCenter(BUDartPoint, BLDartPoint)

    End Sub

    ''' <summary>
    ''' Draws open waist pleats instead of darts. Each pleat has two lines from points FWDart/2
    ''' either side of the upper point down to the waist points, plus a centre line straight down.
    ''' Extra pleats follow the same 2/3/4 cascade and offsets as PeplumFrontWaistDarts, and the
    ''' waist points come back shifted.
    ''' </summary>
    Friend Sub PeplumFrontWaistPleats(ByVal FUDartPoint As Point2d,
                                      ByRef WaistRightDart As Point2d,
                                      ByRef WaistLeftDart As Point2d)

        Dim mid1 As Double
        Dim mid2 As Double
        Dim dpTmp As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength)
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        FWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        If FWDart < 0.125 Then
            FWDart = 0.125
        End If

        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13
                GoTo SkipDetermineDartType
            Case Else
        End Select
        ' Example: upper point X 5 and FWDart 1 start the lines at X 5.5 (to WaistRightDart) and
        ' 4.5 (to WaistLeftDart), both at the upper point's height.
        dpTmp.X = FUDartPoint.X + FWDart / 2
        dpTmp.Y = FUDartPoint.Y
        Call DrawDartLeg(dpTmp, WaistRightDart)

        dpTmp.X = FUDartPoint.X - FWDart / 2
        Call DrawDartLeg(dpTmp, WaistLeftDart)

        ' This first centre line ends at WaistRightDart's incoming Y, because the waist Y values
        ' are set to FrontFinLength only after this pleat.
        dpP1.X = FUDartPoint.X
        dpP1.Y = WaistRightDart.Y
        Call DrawDartLeg(FUDartPoint, dpP1)

SkipDetermineDartType:
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                mid1 = 2.25
                mid2 = 1
            Case 3
                mid1 = 1.75
                mid2 = 0.75
            Case 4
                mid1 = 1.25
                mid2 = 0.5
        End Select

        ' From here every pleat and centre line ends on the waistline at FrontFinLength.
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength

        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1
                FLDartPoint.X = FUDartPoint.X

                FUDartPoint.Y = FUDartPoint.Y - mid2

                dpTmp.X = FUDartPoint.X + FWDart / 2
                dpTmp.Y = FUDartPoint.Y
                Call DrawDartLeg(dpTmp, WaistRightDart)

                dpTmp.X = FUDartPoint.X - FWDart / 2
                Call DrawDartLeg(dpTmp, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                Call DrawDartLeg(FUDartPoint, dpP1)

        End Select

        Select Case udtStyle.NumFTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1

                FUDartPoint.Y = FUDartPoint.Y - mid2
                FLDartPoint.X = FUDartPoint.X

                dpTmp.X = FUDartPoint.X + FWDart / 2
                dpTmp.Y = FUDartPoint.Y
                Call DrawDartLeg(dpTmp, WaistRightDart)

                dpTmp.X = FUDartPoint.X - FWDart / 2
                Call DrawDartLeg(dpTmp, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                Call DrawDartLeg(FUDartPoint, dpP1)
        End Select

        Select Case udtStyle.NumFTorsoDarts

            Case 4
                WaistLeftDart.X = WaistLeftDart.X - mid1
                WaistRightDart.X = WaistRightDart.X - mid1
                FUDartPoint.X = FUDartPoint.X - mid1
                FUDartPoint.Y = FUDartPoint.Y - mid2
                FLDartPoint.X = FUDartPoint.X

                dpTmp.X = FUDartPoint.X + FWDart / 2
                dpTmp.Y = FUDartPoint.Y
                Call DrawDartLeg(dpTmp, WaistRightDart)

                dpTmp.X = FUDartPoint.X - FWDart / 2
                Call DrawDartLeg(dpTmp, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                Call DrawDartLeg(FUDartPoint, dpP1)
        End Select
    End Sub

End Module
