' Draws the front side pieces of sheath skirts: the side seam from waist to hem, the hem line and,
' for some styles, seam and hem allowance outlines. Each routine reads measurements and style
' choices from the shared udtSetting, udtStyle and udtMeas records. Each also works through
' module-level scratch points such as FSideHip, FSideHem, dpP0, dpP1 and P0 to P4, so their values
' only matter within one call. The first three routines read gdpLeftDartInt1 and gdpRightDartInt1,
' which must be set beforehand, and can write the front hem length to gdFHemline for later code. Y
' falls negative below the waist, so hem depths are stored as negative values and a test such as
' FrontFinLength >= -LFDartLength means the hem lies at or above that level.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors

Partial Module modSheathSkirts

    ''' <summary>
    ''' Builds the left front side: side hip and hem are turned about FUDartPoint by -dAngle, and
    ''' the side seam is then drawn as a straight line or an arc. The seam's shape depends on how
    ''' high the hem sits.
    ''' </summary>
    Friend Sub SheathStraightSkirtForWaist(ByVal FUDartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As modStructures.Point2d)

        '    '''''''''''''''''''''''''''''''''
        '    'SHEATH SKIRT FRONT STRAIGHT SKIRT
        '    'BASED ON PERP ONTO WAIST FRONT AND BACK
        '    'CALCULATED12/10/03
        '    'SHEATH SKIRT FRONT SIDE PARTS
        '    'CALCULATED 29/10/03
        '    '''''''''''''''''''''''''''''''''

        GetLayer(iLayerNum, colLayerColor, 1)
        ' FHip, passed to GetHip here, supplies the side X below whenever WaistFit is not 2.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Dim dpHem As modStructures.Point2d

        ' Garment type 3 ends the hem RaiseWaist above the hip line and takes SeamAll as its hem
        ' allowance: HipDepth 8 and RaiseWaist 1 give FrontFinLength -7. Any other type uses the
        ' finished length and HemWidth.
        Select Case giGarmentType
            Case Is = 3
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select

        ' WaistFit 2 keeps the side vertical by placing hip and hem straight under the side waist;
        ' otherwise they sit at -FHip, because the left half lies on negative X.
        If udtStyle.WaistFit = 2 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = FSideWaist.X
            FSideHem.Y = FrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
        End If


        '160310 fit changes have added 1t to the hem and raise the hem based on hem width
        'If the FrontFinLength >= SetHip then the hem is raised
        If FrontFinLength >= -udtSetting.LFDartLength Then
            '    'raised hem create hem and side curve
            dpP1.X = FSideHip.X
            ' dpP1 starts 0.25 above the side hip and later becomes the middle point of the side
            ' curve.
            dpP1.Y = FSideHip.Y + 0.25
            ' LegLength is measured afresh for each point, so each LinePt call gets that point's
            ' own distance from FUDartPoint together with -dAngle; the right-hand routine passes
            ' +dAngle instead.
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            ' LocatePtArc gets the side waist, dpP1 and the side hip, with the magnitude of the
            ' hem depth as the distance. dpP1 is placed 0.25 short of the hem: FrontFinLength -6
            ' gives 5.75 for dpP1 and 6 for FSideHem.
            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength), FSideHem)

            ' A waist left of the side hip, or within 0.1 of it horizontally, gets a straight
            ' seam; otherwise the seam is an arc through dpP1. The Y test skips a zero-height line
            ' when the hem sits at waist level.
            If FSideWaist.X < FSideHip.X Then 'WaistFit  added in
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                If System.Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            End If

        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength), FSideHem)

            If FSideWaist.X < FSideHip.X Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                If System.Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            End If

        Else
            '    'Hipline hem add 1/4 back
            dpP1.X = FSideHip.X
            ' Hem below the hip line: the curve ends at the side hip, and the hem point is turned
            ' separately and joined to it by a straight line.
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(FUDartPoint, dpP1)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FUDartPoint, FSideHip)
            LinePt(FUDartPoint, FSideHip, LegLength, -dAngle, FSideHip)

            ' Here the test compares against dpP1, the turned point 0.25 above the hip, rather
            ' than against the hip itself.
            If FSideWaist.X < dpP1.X Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                If System.Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            End If

            ' FSideHem is turned only in this branch; in the two branches above, its position
            ' comes from LocatePtArc instead.
            LegLength = LINELENGTH(FUDartPoint, FSideHem)
            LinePt(FUDartPoint, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideHip, FSideHem)
        End If

        ' dpHem is the centre front hem at X 0. Both hem segments start from the dart
        ' intersections, so those must already be set.
        dpHem.X = 0
        dpHem.Y = FrontFinLength

        Call AddLineBP(gdpRightDartInt1, dpHem)
        ' gdFHemline, set next, takes this segment's length, subtracts FUDartPoint.X and adds
        ' gdFHemlineExt: a segment 5 long with FUDartPoint.X -3 and no extension gives 8.
        Call AddLineBP(gdpLeftDartInt1, FSideHem)

        'adjusted 2003-05-03
        gdFHemline = LINELENGTH(gdpLeftDartInt1, FSideHem) - FUDartPoint.X + gdFHemlineExt

    End Sub

    ''' <summary>
    ''' Mirror of SheathStraightSkirtForWaist for the right front: the side sits at +FHip, points
    ''' are turned by +dAngle and the X comparisons are reversed. It then draws the hem according to
    ''' FWaistStyle and, when SeamAll is positive, the allowance outline.
    ''' </summary>
    Friend Sub SheathRightStraightSkirtForWaist(ByVal DartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As modStructures.Point2d)

        '    '''''''''''''''''''''''''''''''''
        '    'SHEATH SKIRT FRONT STRAIGHT SKIRT
        '    'BASED ON PERP ONTO WAIST FRONT AND BACK
        '    'CALCULATED12/10/03
        '    'SHEATH SKIRT FRONT SIDE PARTS
        '    'CALCULATED 29/10/03
        '    '''''''''''''''''''''''''''''''''

        GetLayer(iLayerNum, colLayerColor, 1)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Dim dpHem As modStructures.Point2d

        Select Case giGarmentType
            Case Is = 3
                FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
                FrontFinLength = -udtSetting.FinLength
        End Select

        If udtStyle.WaistFit = 2 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = FSideWaist.X
            FSideHem.Y = FrontFinLength
        Else
            FSideHip.X = FHip
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = FHip
            FSideHem.Y = FrontFinLength
        End If


        '160310 fit changes have added 1t to the hem and raise the hem based on hem width
        'If the FrontFinLength >= SetHip then the hem is raised
        If FrontFinLength >= -udtSetting.LFDartLength Then
            '    'raised hem create hem and side curve
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)

            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength), FSideHem)

            ' Reversed test: on the right half, a waist with greater X than the hip lies outside
            ' it.
            If FSideWaist.X > FSideHip.X Then 'WaistFit  added in
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                If System.Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            End If

        ElseIf FrontFinLength >= -udtSetting.HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)

            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength + 0.25), dpP1)
            LocatePtArc(FSideWaist, dpP1, FSideHip, System.Math.Abs(FrontFinLength), FSideHem)

            If FSideWaist.X > FSideHip.X Then
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            Else
                If System.Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            End If

        Else
            '    'Hipline hem add 1/4 back
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP1)
            LinePt(DartPoint, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, dAngle, FSideHip)

            If FSideWaist.X > dpP1.X Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                If System.Math.Abs(dpP1.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            End If

            LegLength = LINELENGTH(DartPoint, FSideHem)
            LinePt(DartPoint, FSideHem, LegLength, dAngle, FSideHem)
            AddLineBP(FSideHip, FSideHem)
        End If

        ' FWaistStyle 1 draws a straight hem with DrawHemline and records gdFHemline. Style 2
        ' draws a curved centre hem and does not set gdFHemline. Any other value draws no hem
        ' here.
        Select Case udtStyle.FWaistStyle

            Case Is = 1

                dpHem.X = 0
                dpHem.Y = FrontFinLength

                Call DrawHemline(gdpRightDartInt1, dpHem)
                Call DrawHemline(gdpLeftDartInt1, FSideHem)

                'adjusted 2003-05-03
                gdFHemline = LINELENGTH(gdpLeftDartInt1, FSideHem) - DartPoint.X + gdFHemlineExt

            Case Is = 2

                dpHem.X = 0
                dpHem.Y = FrontFinLength
                Call AddLineBP(gdpLeftDartInt1, FSideHem)

                ' Style 2 starts dpP1 0.25 inside the side hem and relocates it with LocatePtArc
                ' at 0.25. If that result's X exceeds the right dart intersection's X, it retries
                ' with -0.25.
                dpP1.X = FSideHem.X - 0.25
                dpP1.Y = FSideHem.Y
                Call LocatePtArc(gdpRightDartInt1, dpP1, FSideHem, 0.25, dpP1)
                If dpP1.X > gdpRightDartInt1.X Then
                    Call LocatePtArc(gdpRightDartInt1, dpP1, FSideHem, -0.25, dpP1)
                End If

                ' The middle point is raised 0.1 before the arc from the right dart intersection
                ' to the centre hem is drawn.
                dpP1.Y = dpP1.Y + 0.1
                Call AddArcBP(gdpRightDartInt1, dpP1, dpHem)

        End Select
        ' Allowances are drawn only for FWaistStyle 1; style 2 has an empty case.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.FWaistStyle

                Case Is = 1

                    ' This is a vertical line SeamAll right of the right dart intersection,
                    ' dropping HemAllowance below the hem, followed by the fold line back to X 0:
                    ' hem -20 and HemAllowance 1.5 put the fold at -21.5.
                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = gdpRightDartInt1.X + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)

                    ' Both ends of the left hem segment are pushed outward by SeamAll. The first
                    ' call writes gdpLeftDartInt1 itself, and the second reads it afterwards, so
                    ' swapping these calls changes FSideHem. Later code reading gdpLeftDartInt1
                    ' gets the extended point.
                    Call Locate(gdpLeftDartInt1, FSideHem, -udtSetting.SeamAll, gdpLeftDartInt1)
                    Call Locate(FSideHem, gdpLeftDartInt1, -udtSetting.SeamAll, FSideHem)

                    ' P0 and P1 lie HemAllowance in from each end and are turned by opposite signs
                    ' of gdRAngle, because their base lines run in opposite directions. The three
                    ' lines below join them to each other and to the segment ends.
                    Call Locate(gdpLeftDartInt1, FSideHem, HemAllowance, P0)
                    Call Locate(FSideHem, gdpLeftDartInt1, HemAllowance, P1)

                    Call LinePt(gdpLeftDartInt1, P0, HemAllowance, -gdRAngle, P0)
                    Call LinePt(FSideHem, P1, HemAllowance, gdRAngle, P1)

                    Call DrawHemlineSeam(P0, P1)
                    Call DrawHemlineSeam(gdpLeftDartInt1, P0)
                    Call DrawHemlineSeam(FSideHem, P1)

                Case Is = 2

            End Select

        End If


    End Sub

    ''' <summary>
    ''' Flared front piece: the side hem is turned about DartPoint by the dart angle, then about the
    ''' side waist by an angle derived from HemFlare. The hem is a curve from the side hem to the
    ''' left dart intersection. giFBodySide 0 or 2 builds the left side, and 1 the right; any other
    ''' value leaves FSideHem unchanged. It always uses FinLength and does not set HemAllowance, so
    ''' the allowance uses whatever the module holds.
    ''' </summary>
    Friend Sub SheathFlaredSkirtForWaist(ByVal DartPoint As modStructures.Point2d, ByVal dAngle As Double, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)

        '    '''''''
        '    'FLARE SKIRT CAD FRONT PIECE
        '    'THIS IS A SHEATH MODSHEATHSKIRTS PRODUCED DIFFERENTLY TO STRAIGHT SKIRT LOOK THROUGH FLARE!!!!!
        '    'CALCULATED 26/10/03
        '    'CHECKED 11/12/03
        '    'fix for flare allowance to piece
        '    'fold allowance for non tubular is hemline width
        '    'these fits only have laser cut hem lines and curves to flare from
        '    'tubular flare has full garment flare out so no fold allowance required
        '''''''
        GetLayer(iLayerNum, colLayerColor, 1)
        FrontFinLength = -udtSetting.FinLength

        Select Case giFBodySide

            Case 0, 2
                FSideHem.X = -FHip
                FSideHem.Y = FrontFinLength

            Case 1
                FSideHem.X = FHip
                FSideHem.Y = FrontFinLength

        End Select

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf

        ' INCHtoRAD gets a vertical reference from the origin of length udtMeas.Cf plus the
        ' HemFlare amount; dFlareAngle is the extra turn applied at the side waist.
        dFlareAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        dpP0.X = DartPoint.X
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength

        ' Straight hem for the centre part, from DartPoint's X to the centre line at X 0.
        Call DrawHemline(dpP0, dpP1)

        Select Case giFBodySide

            Case 0, 2

                dpP0.X = DartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(DartPoint, dpP0)
                LinePt(DartPoint, dpP0, LegLength, -dAngle, FCenterHem)
                LegLength = LINELENGTH(DartPoint, FSideHem)
                LinePt(DartPoint, FSideHem, LegLength, -dAngle, FSideHem)

                ' The second turn uses the waist-to-hem distance with the side waist as its base
                ' point, so the flare moves only the hem end.
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                LinePt(FSideWaist, FSideHem, LegLength, -dFlareAngle, FSideHem)

            Case 1

                dpP0.X = DartPoint.X
                dpP0.Y = FrontFinLength
                LegLength = LINELENGTH(DartPoint, dpP0)

                LegLength = LINELENGTH(DartPoint, FSideHem)
                LinePt(DartPoint, FSideHem, LegLength, dAngle, FSideHem)

                LegLength = LINELENGTH(FSideWaist, FSideHem)
                LinePt(FSideWaist, FSideHem, LegLength, dFlareAngle, FSideHem)

        End Select

        ' The hem curve ends at the left dart intersection, which must be set before this routine
        ' runs.
        FCenterHem.X = gdpLeftDartInt1.X
        FCenterHem.Y = gdpLeftDartInt1.Y

        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

        Select Case giFBodySide

            Case 0, 2

                ' P0 lies 0.25 up the side seam from the hem and is turned by gdRAngle with the
                ' side's sign; it is the middle point of the hem curve. gdFHemline then uses that
                ' curve's arc length in place of a straight span.
                Call Locate(FSideHem, FSideWaist, 0.25, P0)
                Call LinePt(FSideHem, P0, 0.25, -gdRAngle, P0)

            Case 1

                Call Locate(FSideHem, FSideWaist, 0.25, P0)
                Call LinePt(FSideHem, P0, 0.25, gdRAngle, P0)

        End Select

        Call DrawHemlineCurve(FSideHem, P0, FCenterHem)

        'adjusted 2003-05-03
        gdFHemline = LENGTHOFARC(FCenterHem, P0, FSideHem) - DartPoint.X + gdFHemlineExt

        ' Allowance outline: a fold line HemAllowance below the centre hem, from SeamAll left of
        ' DartPoint to X 0, and a vertical line joining it to the hem.
        If udtSetting.SeamAll > 0 Then

            dpP0.X = DartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance

            Call DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = DartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = DartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance

            Call DrawHemlineSeam(dpP0, dpP1)

            ' P1 lies HemAllowance along the hem curve from FCenterHem and is turned by gdRAngle.
            ' P2 and P3 are SeamAll steps in from each end of FCenterHem–P1, also turned, and form
            ' a short seam line.
            LocatePtArc(FCenterHem, P0, FSideHem, HemAllowance, P1)

            Call LinePt(FCenterHem, P1, HemAllowance, gdRAngle, P1)

            Call Locate(FCenterHem, P1, udtSetting.SeamAll, P2)
            Call LinePt(FCenterHem, P2, udtSetting.SeamAll, gdRAngle, P2)

            Call Locate(P1, FCenterHem, udtSetting.SeamAll, P3)
            Call LinePt(P1, P3, udtSetting.SeamAll, -gdRAngle, P3)

            Call DrawHemlineSeam(P2, P3)

            ' A negative HemWidth places dpP1 the opposite way from the 0.25 used for P0 above. P4
            ' and P0 are SeamAll offsets from the side hem and from dpP1, and the allowance curve
            ' runs from P0 through dpP1 to P3.
            Call Locate(FSideHem, FSideWaist, -udtSetting.HemWidth, dpP1)
            Call Locate(FSideHem, FSideWaist, udtSetting.SeamAll, P4)
            Call LinePt(FSideHem, P4, udtSetting.SeamAll, gdRAngle, P4)
            Call Locate(dpP1, FSideHem, udtSetting.SeamAll, P0)
            Call LinePt(dpP1, P0, udtSetting.SeamAll, gdRAngle, P0)

            Call DrawHemlineSeam(P0, P4)
            Call DrawHemlineCurve(P0, dpP1, P3)

        End If

    End Sub

    ''' <summary>
    ''' Side seam of the front princess panel. The front hem level comes from CalcFrontSkirtHemline,
    ''' and the lower dart points are kept above that hem. The seam is drawn on layer 5, shaped by
    ''' where the side hem falls, and all points then go to SkirtFrontPrincessPanelHemShapes.
    ''' </summary>
    Friend Sub SheathPrincessPanelStraightSkirtFront(ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d, ByVal SideWaistRightDart As modStructures.Point2d, ByVal SideWaistLeftDart As modStructures.Point2d, ByVal FUDartPoint As modStructures.Point2d, _
    ByVal SideFUDartPoint As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FHip As Double)
        '     '''''''''''''''''''''''''''
        '     'SHEATH PRINCESS PANEL STRAIGHT SKIRT FRONT
        '     'CALCULATED 28/10/03
        '     'HEMLINE LENGTH CHECKED AND AMENDED 29/07/2004
        '     'MADE PRIMARY LINE 090304
        '     'HEMLINE CALCULATION CHECKED AND AMENDED 23/05/05
        '     'ADDED DARTPOINT TO FSIDEHEM CALCULATION 290708
        '     'fix for flare allowance to piece
        '     'fold allowance for non tubular is hemline width
        '     'these fits only have laser cut hem lines and curves to flare from
        '     'tubular flare has full garment flare out so no fold allowance required
        '     '''''''''''''''''''''''''''

        If udtStyle.WaistFit = 2 Then
            ' With WaistFit 2 the side is vertical and the hem starts at SideFrontFinLength. For
            ' other fits, FSideHem is not set before CalcFrontSkirtHemline receives it.
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = FSideWaist.X
            FSideHem.Y = SideFrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If

        Dim dpFrontHem As modStructures.Point2d
        ' dpFrontHem.Y, read right after this call, is the front hem level used for the dart
        ' points and centre hem.
        CalcFrontSkirtHemline(dpFrontHem, FSideHip, FSideHem)

        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength

        ' A hem higher than the lower dart end lifts the dart end to 0.5 above the hem:
        ' LFDartLength 5 and hem Y -4 give a dart end at -3.5. The side dart end shares this Y.
        If dpFrontHem.Y > -udtSetting.LFDartLength Then
            FLDartPoint.Y = dpFrontHem.Y + 0.5
        End If

        SideFLDartPoint.X = SideFUDartPoint.X
        SideFLDartPoint.Y = FLDartPoint.Y

        ' FCenterHem drops from the lower dart point to the hem level; dpSideFrontHem does the
        ' same under the side dart point, at the side hem's level.
        FCenterHem.X = FLDartPoint.X
        FCenterHem.Y = dpFrontHem.Y

        Dim dpSideFrontHem As modStructures.Point2d
        dpSideFrontHem.X = SideFUDartPoint.X
        dpSideFrontHem.Y = FSideHem.Y

        GetLayer(iLayerNum, colLayerColor, 5)
        ' There are four cases by side hem height: at or above the lower dart level, exactly on
        ' the hip line, between the two, or below the hip line. The second case needs an exact
        ' match with -HipDepth. Only the first and third call CalcFrontSideHemInt.
        If FSideHem.Y >= -udtSetting.LFDartLength Then

            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

            ' Unless the garment type is 3 or ULength is 4, Y is reset to the finished length
            ' after the side intersection is found, while its X is kept.
            If Not giGarmentType = 3 And Not udtStyle.ULength = 4 Then FSideHem.Y = -udtSetting.FinLength

            ' Fits 1 and 3 use a straight seam when the waist is left of the hem or within 0.1 of
            ' it, and otherwise an arc through a point 0.25 above the hem. Any other fit draws a
            ' straight seam.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    If System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf FSideHem.Y = -udtSetting.HipDepth Then

            If Not giGarmentType = 3 And Not udtStyle.ULength = 4 Then FSideHem.Y = -udtSetting.FinLength

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    If System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf FSideHem.Y > -udtSetting.HipDepth Then

            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

            If Not giGarmentType = 3 And Not udtStyle.ULength = 4 Then FSideHem.Y = -udtSetting.FinLength

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    If System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    Else
                        dpP1.X = FSideHem.X
                        dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            ' Below the hip line, the seam runs waist to hip, with an arc point 0.25 above the
            ' hip. The hip-to-hem part becomes a box pleat when SsBoxPleat is set.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            If Not giGarmentType = 3 And Not udtStyle.ULength = 4 Then FSideHem.Y = -udtSetting.FinLength

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    If System.Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                    End If
                End If
            Else
                AddLineBP(FSideWaist, FSideHip)
            End If

            If udtStyle.SsBoxPleat = True Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
        End If

        ' FSideHem is passed here after the branches above may have reset its Y to the finished
        ' length.
        Call SkirtFrontPrincessPanelHemShapes(dpFrontHem, FCenterHem, dpSideFrontHem, WaistRightDart, WaistLeftDart, SideWaistRightDart, SideWaistLeftDart, FLDartPoint, SideFLDartPoint, FSideHem)
    End Sub

End Module
