Option Strict Off
Option Explicit On
Module modCalcPantDarts

    ' Calculate Pant Considerations:
    '
    ' 1. Hip Circumference (or waist if this is bigger) plus the hip ease plus 1" if it
    '    is a flared style (for third wave garments) divided by four equals the total Hip
    '    measurement for all pants.
    ' 2. Waist Circumference plus the waist ease plus the Cfdrop or Cbdrop for high waisted
    '    or slightly above waist style divided by four equals the total Waist measurement
    '    for all pants.
    ' 3. All Hip measurements equal half the Total Hip Measurement.  The same applies to
    '    all Waist measurements.
    ' 4. The Hip depth for all pant styles is equal and measured from the 7 inch of the body
    '    from the Center Front seam.
    ' 5. The Sideseam is equal until the waist for the front and back, however, on the
    '    waist the Front sideseam can be moved 1/4 to the front by subtracting 1/4 from
    '    the Front Waist measurement for girl fit garments.  On trousers, the front waist
    '    is always larger than the back waist.
    ' 6. The higher the waist type (ie. Ss + height waist) the more dart uptake on that
    '    particular measurement.
    ' 7. The Front and Back Waist length is not exactly the Waist measurement.  It can be
    '    more, if the dart uptake such as number of darts, size of dart and rotation of
    '    dart is added to the shape of the waistline.  Likewise, the more shaped the waist,
    '    the longer the waist because the longer the side of an isoscles triangle, the
    '    longer the base.
    ' 8. A Pants Dart has four possible rotations.  Between the Waistline and the Hipline.
    '    One between the Hipline and Crotchline, one on the inside or outside leg of the
    '    garment, and one on the front 1/3 or back 1/3 of the crotchline on the garment.
    ' 9. The Front Crotch Extension is equal to the Front Hip Measurement times the Front
    '    Crotch Percentage which varies from 10% - 20% to 30%-35% depending upon the crotch
    '    cut angle, type of garment and waist type.   The Back Crotch Extension is equal to
    '    the Back Hip Measurement times the Back Crotch Percentage which varies from 10% -
    '    20% to 50% depending upon the crotch cut angle, type of garment and waist type.
    ' 10. The higher the waist type, the less extension on the crotch is necessary to keep
    '     the bulk of the back fabric showing in the center back.  On Skinny fit garments,
    '     the extension is less than on a Block fit garment and the extension is more on
    '     a Loose fit garment.
    ' 11. Never bring the crotch in less than in the block pattern.  If you do, the back
    '     crotch seam will always be short.
    '
    ' Calculate Pant At Crotch Considerations:
    '
    ' 1. REMEMBER that for any at crotch garment, there must be the same number of darts
    '    in the front and back of the garment.
    ' 2. Typically, there can be a 1/4" difference in between the thigh and crotch gain
    '    for comfort in the front and back of a pants pattern which means that the height
    '    at crotch garment can be shortened the same amount in the back as the front.   On
    '    a separate grain measuement line, the front leg is larger on the grain line than
    '    the back leg by .5" to 1" depending upon the size.


    Dim LegLength As Double

    ''' <summary>
    ''' dpP0 and dpP1 are scratch points that are overwritten by many routines, so no value survives
    ''' between calls.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim RDart2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart2 As Point2d
    Dim LDart3 As Point2d
    Dim FCrotchPt As Point2d
    Dim BCrotchPt As Point2d
    Dim CbWaistPt As Point2d
    Dim CfWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim CenterWaist As Point2d
    Dim CbDartPt As Point2d
    ''' <summary>
    ''' dAngle is in radians, set from gdWildCutAngle by each wild-cut routine before use.
    ''' </summary>
    Dim dAngle As Double

    Dim LeftBot As Point2d, RightBot As Point2d
    Dim FMidHip As Point2d, BMidHip As Point2d
    Dim FSideHip As Point2d, BSideHip As Point2d
    Dim FHip As Double, BHip As Double
    Dim FWaist As Double, BWaist As Double
    Dim Sideseam As Double, CFront As Double, CBack As Double
    Dim Crotch As Double
    Dim FGrain As Double, BGrain As Double
    Dim FHem As Double, BHem As Double
    Dim FCrotchExt As Double, BCrotchExt As Double
    Dim FDart As Double, BDart As Double, SDart As Double
    Dim FWaistLen As Double, BWaistLen As Double
    ''' <summary>
    ''' WaistLen1 to WaistLen4 are shared by the waist-length functions and the draw routines. A
    ''' draw routine must finish using them before any later call to CalcFrontWaistLength or
    ''' CalcBackWaistLength.
    ''' </summary>
    Dim WaistLen1 As Double
    Dim WaistLen2 As Double
    Dim WaistLen3 As Double
    Dim WaistLen4 As Double
    ''' <summary>
    ''' These are reset on every GetPantDimensions call for types 1, 5 and 6.
    ''' </summary>
    Dim FMidCrotch As Point2d  'Alter for Wild Cut
    Dim BMidCrotch As Point2d  'Alter for Wild Cut

    '******************************************************************************************
    '* Subroutine      :  GetPantDimensions
    '* Description     :  To obtain the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub GetPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d,
                            ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
                            ByRef FMidHip As Point2d, ByRef BMidHip As Point2d,
                            ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                            ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d,
                            ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d,
                            ByRef FWaist As Double, ByRef BWaist As Double,
                            ByRef FGrain As Double, ByRef BGrain As Double,
                            ByRef FHem As Double, ByRef BHem As Double,
                            ByRef FCrotchExt As Double, ByRef BCrotchExt As Double,
                            ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        ' Fills every outline point and width for woven pants. All outputs are ByRef, and the
        ' module holds variables of the same names, so each draw routine calls this first and
        ' works from fresh values. A LowWaist of zero is replaced by WaistCir inside udtSetting
        ' itself, so later calls and other routines see the filled-in value rather than zero.
        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir

        Dim StdCrotch As Double
        Dim HipDepth As Double
        Dim Diff As Double

        HipDepth = udtSetting.HipDepth
        'Globally, the Hip and Waist of a pants garment are determined by:
        '(gdHipCir + HipEase) / 4, and (WaistCir + Waist Ease) / 4
        'The waist circumference is the larger the usual the smaller one is increased
        '1/2 of the difference on each side.

        Select Case giGarmentType

            Case 5

                Call GetHip(FHip, BHip)
                Call GetWaist(FWaist, BWaist)
                Sideseam = gdSideseam
                CFront = Sideseam - 0.125  'Slant on Front side 1/8 less than back side
                CBack = Sideseam - 0.25  'back sideseam 1/4 less because of waist comfort

            Case Else
                FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
                BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4

                ' In both nonzero branches the front gains SSMove and the back loses it, so FWaist
                ' + BWaist is unchanged. Example: 7.75 each with SSMove 0.25 becomes 8.0 and 7.5.
                If udtSetting.SSMove = 0 Then ' do nothing

                ElseIf udtSetting.SSMove > 0 Then
                    FWaist = FWaist + udtSetting.SSMove
                    BWaist = BWaist - udtSetting.SSMove

                ElseIf udtSetting.SSMove < 0 Then
                    FWaist = FWaist + udtSetting.SSMove
                    BWaist = BWaist + Math.Abs(udtSetting.SSMove)
                End If
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

                ' The hip gets the same side-seam shift as the waist, so the front and back hip
                ' totals stay equal.
                If udtSetting.SSMove = 0 Then ' do nothing

                ElseIf udtSetting.SSMove > 0 Then
                    FHip = FHip + udtSetting.SSMove
                    BHip = BHip - udtSetting.SSMove
                ElseIf udtSetting.SSMove < 0 Then
                    FHip = FHip + udtSetting.SSMove
                    BHip = BHip + Math.Abs(udtSetting.SSMove)
                End If

                CFront = gdSideseam  'Adjustment for Skin as oppose to blocks
                CBack = gdSideseam  'Adjustment for Skin as oppose to blocks
                Sideseam = CFront  'Adjustment for Skin as oppose to blocks

        End Select
        gdFrontHip = FHip
        gdBackHip = BHip

        '* Crotch Extensions

        Select Case udtStyle.CrotchCut
            ' The extension is a percentage of the quarter hip plus the user's offset. Example:
            ' FHip 10 with gdFCrotch 0.15 gives 1.5. BHip 10 with gdBCrotch 0.4 gives 4 - 0.75 =
            ' 3.25.
            Case 1
                FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
            Case 2
                FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                ' Cut 2 keeps the full back proportion, with no 0.75 reduction.
                BCrotchExt = (BHip * gdBCrotch) + udtSetting.BCrotchExt
            Case 3
                ' Cut 3 takes the front extension from the hip-size table instead of gdFCrotch.
                ' The back takes 1 off instead of 0.75.
                FCrotchExt = JEANSCROTCH() + udtSetting.FCrotchExt
                BCrotchExt = (BHip * gdBCrotch) - 1 + udtSetting.BCrotchExt
            Case Else
                FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
        End Select
        ' Culottes replace whatever the crotch cut chose, including the jeans table, with the cut
        ' 1 formulas.
        Select Case udtStyleText.LStyle
            Case "Culottes"
                FCrotchExt = FHip * gdFCrotch + udtSetting.FCrotchExt
                BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
        End Select

        ' The total width across both hips and both extensions. Below, it is raised to at least
        ' the thigh circumference plus an allowance.
        StdCrotch = FHip + BHip + (FCrotchExt + BCrotchExt)

        Select Case udtStyleText.LStyle
            Case "Classic Jeans"
                ' Classic Jeans use a 1.5 allowance whatever the crotch cut. Diff is negative when
                ' short, and each extension takes half of the shortfall. Example: StdCrotch 24.75
                ' against 23 + 1.5 = 24.5 needs nothing. Against 25.5 it needs 0.375 on each side.
                Diff = StdCrotch - (gdThighCir + 1.5)
                'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                'back of the leg at the thigh area and the crotch.
                If StdCrotch < (gdThighCir + 1.5) Then
                    FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                    BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                End If
            Case Else
                Select Case udtStyle.CrotchCut
                    Case 1
                        ' Allowances by cut: 1 takes 2.5, 2 takes 3.5, 3 takes 2, and any other
                        ' cut takes 3.5. After the check the total equals the minimum exactly, or
                        ' stays above it.
                        Diff = StdCrotch - (gdThighCir + 2.5)
                        'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                        'back of the leg at the thigh area and the crotch.
                        If StdCrotch < (gdThighCir + 2.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                        End If
                    Case 2
                        Diff = StdCrotch - (gdThighCir + 3.5)
                        'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                        'back of the leg at the thigh area and the crotch.
                        If StdCrotch < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                        End If
                    Case 3
                        Diff = StdCrotch - (gdThighCir + 2)
                        'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                        'back of the leg at the thigh area and the crotch.
                        If StdCrotch < (gdThighCir + 2) Then
                            FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                        End If
                    Case Else
                        Diff = StdCrotch - (gdThighCir + 3.5)
                        'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                        'back of the leg at the thigh area and the crotch.
                        If StdCrotch < (gdThighCir + 3.5) Then
                            FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                            BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                        End If
                End Select
        End Select

        ' gdBodyWidth cancels out of BGrain, leaving (BCrotchExt + BHip) / 2. Example: BHip 10 and
        ' BCrotchExt 3.25 give 6.625. FHip 10 and FCrotchExt 1.5 give an FGrain of 5.75.
        FGrain = (FHip + FCrotchExt) / 2
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2

        ' The front hem is 0.25 under half the hem and the back 0.25 over, so the two still add up
        ' to PantHemCir. Example: 16 gives 7.75 and 8.25.
        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25

        ' The hem gets the same side-seam shift as the waist and hip, and the total is unchanged.
        If udtSetting.SSMove = 0 Then ' do nothing

        ElseIf udtSetting.SSMove > 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove

        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If

        '*  Darts Orientation      (3rd Wave Change)

        Call CalcPantDartUptake(FDart, BDart, SDart)

        '**

        Select Case giGarmentType

            ' Type 5 keeps a level waist at gdSideseam with side waists a fixed 0.75 inside the
            ' hips. Dart widths do not move these points, and the mid hip sits at half the hip
            ' depth instead of the full depth.
            Case 5

                CfWaistPt.X = 0
                CfWaistPt.Y = gdSideseam
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = gdSideseam

                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = gdSideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = gdSideseam

                '   Crotch calculation  for correct Crotch on pants
                Crotch = gdCrotchDepth + udtSetting.CrotchEase

                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch

                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0   'Trouser Fit
                FMidHip.Y = gdSideseam - HipDepth / 2
                BMidHip.X = -gdBodyWidth
                BMidHip.Y = gdSideseam - HipDepth / 2

            ' Layout: the front runs from centre front at X = 0 toward negative X, and the back
            ' runs from centre back at -gdBodyWidth toward its side. Y is height, with the waist
            ' at sideseam height and the crotch below it. The centre waists move in by one dart
            ' width toward the side, and each side waist sits SDart inside its hip. For example,
            ' FHip 10 and SDart 0.9 give FSideWaist.X = -9.1.
            Case Else

                'Calculations to include dart legs and waistbands
                CfWaistPt.X = -FDart
                CfWaistPt.Y = CFront
                CbWaistPt.X = -(gdBodyWidth - BDart)
                CbWaistPt.Y = CBack
                FSideWaist.X = -(FHip - SDart)
                FSideWaist.Y = Sideseam
                BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
                BSideWaist.Y = Sideseam
                '   Crotch calculation  for correct Crotch on pants
                Crotch = gdCrotchDepth + udtSetting.CrotchEase
                FCrotchPt.X = FCrotchExt
                FCrotchPt.Y = FSideWaist.Y - Crotch
                BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
                BCrotchPt.Y = BSideWaist.Y - Crotch
                FMidHip.X = 0   'Trouser Fit
                FMidHip.Y = FSideWaist.Y - HipDepth  'Depth is from the Side Waist
                BMidHip.X = CbWaistPt.X  ' This works also for Boyfriend type pant fit
                BMidHip.Y = BSideWaist.Y - HipDepth

        End Select
        ' Side hips are always HipDepth below their side waists as they stand before any drop. A
        ' later SsDrop therefore lowers the waist but leaves the hip where it is.
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        ' Low Drop or High dip Front and Back Waist modifications begin here
        Select Case giGarmentType
            ' In this routine only garment types 1 and 6 get waist drops. CfDrop and CbDrop apply
            ' whenever they are nonzero, of either sign, and are passed to Locate from the centre
            ' waist toward the mid hip.
            Case 1, 6

                If udtSetting.CfDrop = 0 Then ' do nothing
                Else
                    Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
                End If
                If udtSetting.CbDrop = 0 Then ' do nothing
                Else
                    Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
                End If

                ' The X values are equal when SDart is zero, because both are computed from FHip
                ' the same way. The side seam is then vertical and a plain Y subtraction lowers
                ' it. The front test also decides the back.
                If FSideWaist.X = FSideHip.X Then

                    If udtSetting.SsDrop = 0 Then ' do nothing
                    Else
                        FSideWaist.Y = FSideWaist.Y - udtSetting.SsDrop
                        BSideWaist.Y = BSideWaist.Y - udtSetting.SsDrop
                    End If

                Else

                    If udtSetting.SsDrop = 0 Then ' do nothing
                    Else
                        ' For a shaped side, LocatePtArc is given a helper point 0.25 above the
                        ' side hip. dpP0 is module-level scratch and is overwritten by each use.
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y + 0.25
                        Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)

                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y + 0.25
                        Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)

                    End If
                End If
        End Select

        'Moves the Point at Crotch in to the basic crotch point
        Select Case giGarmentType
            ' Type 5 places each crotch mid point at a distance of -0.25 from the mid hip toward
            ' the centre waist, that is, beyond the mid hip. The mid hip itself is not moved.
            Case 5  'Correct Crotch Point because of Fit and Ease on pants
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            Case 1, 6
                ' These lengths are measured after the drops and with the current FDart and BDart.
                ' They must be taken before the Pull On and elastic overrides below, which only
                ' reset X positions.
                FWaistLen = CalcFrontWaistLength(CfWaistPt, FSideWaist, FDart)
                BWaistLen = CalcBackWaistLength(CbWaistPt, BSideWaist, BDart)

                'Check if Fronthip and Backhip modification required
                'Difference must be evenly distributed among the remaining darts in the
                'paln garments.

                If FWaistLen = FWaist And BWaistLen = BWaist Then 'Do Nothing
                Else
                    If udtStyle.NumFWaistDarts > 0 Then
                        FDart = FDart + (FWaistLen - FWaist) / udtStyle.NumFWaistDarts
                    Else
                        FDart = FWaistLen - FWaist
                        CfWaistPt.X = CfWaistPt.X - FDart
                    End If

                    If udtStyle.NumBWaistDarts > 0 Then
                        BDart = BDart + (BWaistLen - BWaist) / udtStyle.NumBWaistDarts
                    End If
                End If

                ' Pull On returns to straight centres and sides with no dart offsets. It runs
                ' after the redistribution, so the adjusted FDart and BDart are still returned to
                ' the caller.
                Select Case udtStyleText.LStyle
                    Case "Pull On"
                        CfWaistPt.X = 0
                        CbWaistPt.X = -(gdBodyWidth)
                        FSideWaist.X = FSideHip.X
                        BSideWaist.X = BSideHip.X
                End Select

                ' Elastic waist 3 resets the same four X values as Pull On. Waist 4 resets only
                ' the centre back, and 7 only the centre front.
                Select Case udtStyle.LWaist
                    Case 3  'Elastic Back  (Elastic Front/Back moves hipline over center point)
                        CfWaistPt.X = 0
                        CbWaistPt.X = -(gdBodyWidth)
                        FSideWaist.X = FSideHip.X
                        BSideWaist.X = BSideHip.X
                    Case 4  'Elastic Back
                        CbWaistPt.X = -(gdBodyWidth)
                    Case 7  'Wheelchair Style has a Front and Back waist the same length
                        CfWaistPt.X = 0
                End Select

                'Calculations to include Crotch points
                Call Locate(FSideHip, FMidHip, FHip, FMidHip)
                ' Crotch mid points are located from the centre waist direction, so they must come
                ' after the centre X overrides above. The mid hip is first relocated FHip along
                ' the hip line from the side hip. The crotch point then sits 0.25 past the mid
                ' hip, on the side away from the waist.
                Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

                'Calculations to include Crotch points
                Call Locate(BSideHip, BMidHip, BHip, BMidHip)
                Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

                ' The same offset goes to both the mid hip and the mid crotch, so their spacing is
                ' kept. Zero settings leave both unchanged.
                FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth  'Alter for Wild Cut Style
                FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight 'Alter for Wild Cut Style
                FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth  'Alter for Wild Cut Style
                FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight 'Alter for Wild Cut Style
                BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth  'Alter for Wild Cut Style
                BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight 'Alter for Wild Cut Style
                BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth  'Alter for Wild Cut Style
                BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight 'Alter for Wild Cut Style

        End Select

        ' Moves each side waist onto its hip X and moves the centre waist the same distance the
        ' same way, so the waist width is kept. Example: FSideHip.X -10 and FSideWaist.X -9.1 give
        ' TUp1 0.9. CfWaistPt.X goes from -0.675 to -1.575, keeping the width at 8.425.
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then

            Dim TUp1 As Double
            Dim TUp2 As Double

            TUp1 = System.Math.Abs(FSideHip.X - FSideWaist.X)
            TUp2 = System.Math.Abs(BSideHip.X - BSideWaist.X)

            FSideWaist.X = FSideHip.X
            BSideWaist.X = BSideHip.X
            CfWaistPt.X = CfWaistPt.X - TUp1
            CbWaistPt.X = CbWaistPt.X + TUp2

        End If

    End Sub

    '* Subroutine      :  GetKnitPantDimensions
    '* Description     :  To obtain the pants body front and back outline for a stretch
    '*                    fabric pants.
    '******************************************************************************************
    Friend Sub GetKnitPantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d,
                            ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
                            ByRef FMidHip As Point2d, ByRef BMidHip As Point2d,
                            ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                            ByRef CrotchPt As Point2d, ByRef BCrotchPt As Point2d,
                            ByRef FMidCrotch As Point2d, ByRef BMidCrotch As Point2d,
                            ByRef FWaist As Double, ByRef BWaist As Double,
                            ByRef FGrain As Double, ByRef BGrain As Double,
                            ByRef FHem As Double, ByRef BHem As Double,
                            ByRef FCrotchExt As Double, ByRef BCrotchExt As Double)

        ' Knit outline with no darts. The side waist is placed directly at the waist width, and
        ' every quarter measure is scaled by StretchReduction. Drops here apply to every garment
        ' type. A wild cut rotates only the back centre and back side waist.
        Dim StdCrotch, Diff As Double

        If udtSetting.LowWaist = 0 Then udtSetting.LowWaist = udtMeas.WaistCir
        ' Example: HipCir 38 and HipEase 2 give 40 / 4 = 10. With StretchReduction 0.9 that is 9.
        FHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) * udtSetting.StretchReduction
        FWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction
        BWaist = ((udtSetting.LowWaist + udtSetting.WaistEase) / 4) * udtSetting.StretchReduction

        ' WaistFit 3 puts the waist halfway to the hip; for example, 7 and 9 give 8. WaistFit 2
        ' makes the waist equal to the hip, which gives a vertical side seam.
        Select Case udtStyle.WaistFit
            Case 3
                FWaist = FWaist + (FHip - FWaist) / 2
                BWaist = BWaist + (BHip - BWaist) / 2
            Case 2
                FWaist = FHip
                BWaist = BHip
        End Select

        ' The waist fit is applied first and the side-seam shift second, so the shift lands on the
        ' blended waist.
        If udtSetting.SSMove > 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If

        If udtSetting.SSMove > 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If

        CFront = gdSideseam  'Adjustment for Skin as oppose to blocks
        CBack = gdSideseam  'Adjustment for Skin as oppose to blocks
        Sideseam = CFront  'Adjustment for Skin as oppose to blocks
        gdFrontHip = FHip
        gdBackHip = BHip

        ' *** Crotch Extensions

        Dim FNewHip As Double, BNewHip As Double

        ' The crotch extensions start from the unscaled quarter hip, without SSMove, so they do
        ' not follow the front and back shift.
        FNewHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)
        BNewHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4)

        Select Case udtStyle.CrotchCut
            Case 1
                FCrotchExt = (FNewHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BNewHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
            Case 2
                FCrotchExt = (FNewHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BNewHip * gdBCrotch) + udtSetting.BCrotchExt
            Case Else
                FCrotchExt = (FNewHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BNewHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
        End Select
        Select Case udtStyleText.LStyle
            ' Churidaar Pants and Leggings ignore the user extension offsets and add a fixed 1 to
            ' each side. Palazzo uses the cut 1 formulas.
            Case "Churidaar Pants", "Leggings"
                FCrotchExt = (FNewHip * gdFCrotch) + 1
                BCrotchExt = (BNewHip * gdBCrotch) - 0.75 + 1
            Case "Palazzo"
                FCrotchExt = (FNewHip * gdFCrotch) + udtSetting.FCrotchExt
                BCrotchExt = (BNewHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt
        End Select

        StdCrotch = FHip + BHip + (FCrotchExt + BCrotchExt)

        ' The thigh minimum is applied only when StretchType is below 2. There is no Classic Jeans
        ' case here.
        If udtSetting.StretchType < 2 Then
            Select Case udtStyle.CrotchCut
                Case 1
                    Diff = StdCrotch - (gdThighCir + 2.5)
                    'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                    'back of the leg at the thigh area and the crotch.
                    If StdCrotch < (gdThighCir + 2.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
                Case 2
                    Diff = StdCrotch - (gdThighCir + 3.5)
                    'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                    'back of the leg at the thigh area and the crotch.
                    If StdCrotch < (gdThighCir + 3.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
                Case 3
                    Diff = StdCrotch - (gdThighCir + 2)
                    'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                    'back of the leg at the thigh area and the crotch.
                    If StdCrotch < (gdThighCir + 2) Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
                Case Else
                    Diff = StdCrotch - (gdThighCir + 3.5)
                    'Extends the crotch for the Classic Jeans to prevent the wrinkles in the
                    'back of the leg at the thigh area and the crotch.
                    If StdCrotch < (gdThighCir + 3.5) Then
                        FCrotchExt = FCrotchExt + Math.Abs(Diff / 2)
                        BCrotchExt = BCrotchExt + Math.Abs(Diff / 2)
                    End If
            End Select
        End If
        '***

        FCrotchExt = FCrotchExt * udtSetting.StretchReduction
        ' The extensions are scaled after the thigh check, so the thigh minimum holds before this
        ' scaling, not after it.
        BCrotchExt = BCrotchExt * udtSetting.StretchReduction

        FGrain = (FHip + FCrotchExt) / 2
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2

        FHem = ((udtSetting.PantHemCir / 2) - 0.25) * udtSetting.StretchReduction
        BHem = ((udtSetting.PantHemCir / 2) + 0.25) * udtSetting.StretchReduction

        If udtSetting.SSMove > 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove
        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If

        'Calculations to include dart legs and waistbands
        CfWaistPt.X = 0
        ' The knit centres stay at X = 0 and -gdBodyWidth with no dart offset.
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth    'no change
        CbWaistPt.Y = CBack
        FSideWaist.X = -FWaist
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = Sideseam
        '   Crotch calculation  for correct Crotch on pants
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        CrotchPt.X = FCrotchExt
        CrotchPt.Y = FSideWaist.Y - Crotch
        BCrotchPt.X = -(gdBodyWidth + BCrotchExt)    'no change
        BCrotchPt.Y = BSideWaist.Y - Crotch
        FMidHip.X = 0   'Trouser Fit
        FMidHip.Y = FSideWaist.Y - udtSetting.HipDepth  'Depth is from the Side Waist
        BMidHip.X = CbWaistPt.X  ' This works also for Boyfriend type pant fit
        BMidHip.Y = BSideWaist.Y - udtSetting.HipDepth
        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        'Low Drop or High Dip Front and Back Waist modification is Effective
        'Only when the waist is straight.  This modification are neglected
        'if the waist is curved as it is in boyfriend style.

        If udtSetting.CfDrop = 0 Then ' do nothing
        Else
            Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
        End If
        If udtSetting.CbDrop = 0 Then ' do nothing
        Else
            Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
        End If

        If udtSetting.SsDrop = 0 Then ' do nothing
        Else

            ' With WaistFit 2 the side waist and side hip share X, so a straight Locate toward the
            ' hip lowers the side. Other fits go through LocatePtArc with a point 0.25 above the
            ' hip.
            Select Case udtStyle.WaistFit

                Case 2
                    Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
                    Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)

                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.SsDrop, FSideWaist)

                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP0, BSideHip, udtSetting.SsDrop, BSideWaist)
            End Select
        End If

        'Calculations to include Crotch points
        Call Locate(FSideHip, FMidHip, FHip, FMidHip)
        Call Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

        'Calculations to include Crotch points
        Call Locate(BSideHip, BMidHip, BHip, BMidHip)
        Call Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)

        FMidHip.X = FMidHip.X + udtSetting.FCrotchWidth  'Alter for Wild Cut Style
        FMidHip.Y = FMidHip.Y + udtSetting.FCrotchHeight 'Alter for Wild Cut Style
        FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth  'Alter for Wild Cut Style
        FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight 'Alter for Wild Cut Style
        BMidHip.X = BMidHip.X + udtSetting.BCrotchWidth  'Alter for Wild Cut Style
        BMidHip.Y = BMidHip.Y + udtSetting.BCrotchHeight 'Alter for Wild Cut Style
        BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth  'Alter for Wild Cut Style
        BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight 'Alter for Wild Cut Style


        ' These are stored before the wild cut and the Boyfriend shift, so they hold the computed
        ' widths.
        gdFrontWaist = FWaist
        gdBackWaist = BWaist

        ' The wild cut runs after the crotch points, so the mid hip and mid crotch are not
        ' rotated. It pivots on BSideHip, which is final by this point.
        If udtStyle.WildCut Then CalculateWildCut(BSideWaist, CbWaistPt, BSideHip)

        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then

            Dim TUp1 As Double
            Dim TUp2 As Double

            TUp1 = System.Math.Abs(FSideHip.X - FSideWaist.X)
            TUp2 = System.Math.Abs(BSideHip.X - BSideWaist.X)

            FSideWaist.X = FSideHip.X
            BSideWaist.X = BSideHip.X
            CfWaistPt.X = CfWaistPt.X - TUp1
            CbWaistPt.X = CbWaistPt.X + TUp2

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the centre back waist and back side waist with LinePt from BSideHip. Each keeps its
    ''' own distance from BSideHip and uses the angle -dAngle, converted from the degrees in
    ''' gdWildCutAngle. The local LegLength hides the module variable of the same name.
    ''' </summary>
    Friend Sub CalculateWildCut(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d, BSideHip As Point2d)

        dAngle = DEG2RAD(gdWildCutAngle)
        Dim LegLength As Double
        LegLength = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

    End Sub

    ''' <summary>
    ''' Returns the front waist length without the dart intakes, using the same dart spacing as the
    ''' draw routines. It overwrites the module-level LegLength and WaistLen1 to WaistLen4. Worked
    ''' case with one dart: CfWaistPt.X -0.675, FDartPosition 3, FDart 0.675, FSideWaist.X -9.1
    ''' gives 3 + 4.75 = 7.75. That matches FWaist 7.75, so no redistribution follows.
    ''' </summary>
    Friend Function CalcFrontWaistLength(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FDart As Double) As Double

        'Calculates the waist length for the Front of all pants.
        'Used to calulate the Top and Bottom of the base pattern

        Dim BaseLeg, LegLen1, LegLen2, LegLen3, LegLen4, LegLen5, MidLeg1, MidLeg2 As Point2d
        Dim t As Point2d

        ' t is the far leg of the first dart. The second and third darts are spaced in thirds of
        ' the distance from t to the side waist.
        t.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        t.Y = CfWaistPt.Y
        LegLength = LINELENGTH(t, FSideWaist) / 3

        Select Case udtStyle.NumFWaistDarts

            Case 1
                BaseLeg.X = CfWaistPt.X - udtSetting.FDartPosition
                BaseLeg.Y = CfWaistPt.Y

                LegLen1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LegLen1.Y = CfWaistPt.Y

                WaistLen1 = LINELENGTH(CfWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(LegLen1, FSideWaist)
                CalcFrontWaistLength = WaistLen1 + WaistLen2

            Case 2
                BaseLeg.X = CfWaistPt.X - udtSetting.FDartPosition
                BaseLeg.Y = CfWaistPt.Y

                LegLen1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LegLen1.Y = CfWaistPt.Y

                ' The second dart is centred one third of the way from t toward the side, with
                ' half of FDart on each side of that centre.
                Call Locate(t, FSideWaist, LegLength, MidLeg1)
                Call Locate(MidLeg1, t, FDart / 2, LegLen2)
                Call Locate(MidLeg1, t, -FDart / 2, LegLen3)

                WaistLen1 = LINELENGTH(CfWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(LegLen1, LegLen2)
                WaistLen3 = LINELENGTH(LegLen3, FSideWaist)

                CalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3

            Case 3

                BaseLeg.X = CfWaistPt.X - udtSetting.FDartPosition
                BaseLeg.Y = CfWaistPt.Y

                LegLen1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
                LegLen1.Y = CfWaistPt.Y

                Call Locate(t, FSideWaist, LegLength, MidLeg1)
                Call Locate(MidLeg1, t, FDart / 2, LegLen2)
                Call Locate(MidLeg1, t, -FDart / 2, LegLen3)

                ' The third dart centre is measured one third in from the side waist back toward
                ' t, so two darts divide the span into thirds.
                Call Locate(FSideWaist, t, LegLength, MidLeg2)
                Call Locate(MidLeg2, t, FDart / 2, LegLen4)
                Call Locate(MidLeg2, t, -FDart / 2, LegLen5)

                WaistLen1 = LINELENGTH(CfWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(LegLen1, LegLen2)
                WaistLen3 = LINELENGTH(LegLen3, LegLen4)
                WaistLen4 = LINELENGTH(LegLen5, FSideWaist)

                CalcFrontWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
            Case Else

                ' Zero darts, or a count above three, is measured as one straight line with no
                ' intake removed.
                CalcFrontWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        End Select

    End Function

    ''' <summary>
    ''' Back counterpart of CalcFrontWaistLength. X grows from the centre back toward the side, so
    ''' dart offsets are added rather than subtracted. Counts of 2 and 3 also true the second dart's
    ''' legs before measuring.
    ''' </summary>
    Friend Function CalcBackWaistLength(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BDart As Double) As Double

        'Calculates the waist length for the Back of all pants.
        'Used to calulate the Top and Bottom of the base pattern

        Dim BaseLeg, DartLeg, LegLen1, LegLen2, LegLen3, LegLen4, MidLeg1, MidLeg2, MidLeg3 As Point2d
        Dim t As Point2d
        Dim RDartLen, LDartLen As Double

        t.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        t.Y = CbWaistPt.Y
        LegLength = LINELENGTH(t, BSideWaist) / 3

        Select Case udtStyle.NumBWaistDarts

            Case 2

                Call Locate(t, BSideWaist, LegLength, MidLeg1)
                Call Locate(MidLeg1, t, -BDart / 2, LegLen1)
                Call Locate(MidLeg1, t, BDart / 2, LegLen2)

                MidLeg3.X = MidLeg1.X
                ' The dart tip sits straight below the dart centre, at LBDartLength below the
                ' centre back waist height.
                MidLeg3.Y = CbWaistPt.Y - udtSetting.LBDartLength

                RDartLen = LINELENGTH(LegLen1, MidLeg3)
                LDartLen = LINELENGTH(LegLen2, MidLeg3)
                ' RDartLen is reused to hold the difference between the two leg lengths. That
                ' difference, passed as a negative distance, moves LegLen1 along its leg relative
                ' to the tip.
                RDartLen = LDartLen - RDartLen
                Call Locate(LegLen1, MidLeg3, -RDartLen, LegLen1)

                BaseLeg.X = CbWaistPt.X + udtSetting.BDartPosition
                BaseLeg.Y = CbWaistPt.Y

                DartLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                DartLeg.Y = CbWaistPt.Y

                WaistLen1 = LINELENGTH(CbWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(DartLeg, LegLen2)
                WaistLen3 = LINELENGTH(LegLen1, BSideWaist)

                CalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3

            Case 3

                Call Locate(t, BSideWaist, LegLength, MidLeg1)
                Call Locate(MidLeg1, t, -BDart / 2, LegLen1)
                Call Locate(MidLeg1, t, BDart / 2, LegLen2)

                MidLeg3.X = MidLeg1.X
                MidLeg3.Y = CbWaistPt.Y - udtSetting.LBDartLength

                RDartLen = LINELENGTH(LegLen1, MidLeg3)
                LDartLen = LINELENGTH(LegLen2, MidLeg3)
                RDartLen = LDartLen - RDartLen
                Call Locate(LegLen1, MidLeg3, -RDartLen, LegLen1)

                Call Locate(BSideWaist, t, LegLength, MidLeg2)
                Call Locate(MidLeg2, BSideWaist, -BDart / 2, LegLen3)
                Call Locate(MidLeg2, BSideWaist, BDart / 2, LegLen4)

                BaseLeg.X = CbWaistPt.X + udtSetting.BDartPosition
                BaseLeg.Y = CbWaistPt.Y

                DartLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                DartLeg.Y = CbWaistPt.Y

                WaistLen1 = LINELENGTH(CbWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(DartLeg, LegLen2)
                WaistLen3 = LINELENGTH(LegLen1, LegLen3)
                WaistLen4 = LINELENGTH(LegLen4, BSideWaist)

                CalcBackWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + WaistLen4
            Case Else

                ' Every count other than 2 or 3, including zero, is measured as a single dart of
                ' width BDart.
                BaseLeg.X = CbWaistPt.X + udtSetting.BDartPosition
                BaseLeg.Y = CbWaistPt.Y

                LegLen2.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
                LegLen2.Y = CbWaistPt.Y
                WaistLen1 = LINELENGTH(CbWaistPt, BaseLeg)
                WaistLen2 = LINELENGTH(LegLen2, BSideWaist)

                CalcBackWaistLength = WaistLen1 + WaistLen2

        End Select

    End Function

    '* Subroutine : GetCulottePantDimensions
    Friend Sub GetCulottePantDimensions(ByRef CfWaistPt As Point2d, ByRef CbWaistPt As Point2d,
                                ByRef FSideWaist As Point2d, ByRef BSideWaist As Point2d,
                                ByRef FSideHip As Point2d, ByRef BSideHip As Point2d,
                                ByRef FCrotchPt As Point2d, ByRef BCrotchPt As Point2d,
                                ByRef FWaist As Double, ByRef BWaist As Double,
                                ByRef FGrain As Double, ByRef BGrain As Double,
                                ByRef FHem As Double, ByRef BHem As Double,
                                ByRef FCrotchExt As Double, ByRef BCrotchExt As Double,
                                ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        ' Culotte outline. The crotch points come from half the quarter hip instead of gdFCrotch,
        ' while FCrotchExt is still computed for the grain widths. Drops apply only when they are
        ' greater than zero, so negative settings are ignored.
        FWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4
        BWaist = (udtSetting.LowWaist + udtSetting.WaistEase) / 4

        If udtSetting.SSMove = 0 Then ' do nothing

        ElseIf udtSetting.SSMove > 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist - udtSetting.SSMove

        ElseIf udtSetting.SSMove < 0 Then
            FWaist = FWaist + udtSetting.SSMove
            BWaist = BWaist + Math.Abs(udtSetting.SSMove)
        End If

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

        If udtSetting.SSMove = 0 Then ' do nothing

        ElseIf udtSetting.SSMove > 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip - udtSetting.SSMove

        ElseIf udtSetting.SSMove < 0 Then
            FHip = FHip + udtSetting.SSMove
            BHip = BHip + Math.Abs(udtSetting.SSMove)
        End If

        CFront = gdSideseam  'Adjustment for Skin as oppose to blocks
        CBack = gdSideseam  'Adjustment for Skin as oppose to blocks
        Sideseam = CFront  'Adjustment for Skin as oppose to blocks

        '* Crotch Extensions
        FCrotchExt = (FHip * gdFCrotch) + udtSetting.FCrotchExt
        BCrotchExt = (BHip * gdBCrotch) - 0.75 + udtSetting.BCrotchExt

        FGrain = (FHip + FCrotchExt) / 2
        BGrain = ((gdBodyWidth + BCrotchExt) - (gdBodyWidth - BHip)) / 2

        FHem = udtSetting.PantHemCir / 2 - 0.25
        BHem = udtSetting.PantHemCir / 2 + 0.25

        If udtSetting.SSMove = 0 Then ' do nothing

        ElseIf udtSetting.SSMove > 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem - udtSetting.SSMove

        ElseIf udtSetting.SSMove < 0 Then
            FHem = FHem + udtSetting.SSMove
            BHem = BHem + Math.Abs(udtSetting.SSMove)
        End If

        'Calculate Pant Dart Uptake
        Call CalcPantDartUptake(FDart, BDart, SDart)

        'Calculations to include dart legs and waistbands for Culotte Pants
        CfWaistPt.X = 0
        CfWaistPt.Y = CFront
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = CBack

        FSideWaist.X = -(FHip - SDart)
        FSideWaist.Y = Sideseam
        BSideWaist.X = -(gdBodyWidth - (BHip - SDart))
        BSideWaist.Y = Sideseam

        '   Crotch calculation  for correct Crotch on pants
        Crotch = gdCrotchDepth + udtSetting.CrotchEase
        ' Example: FHip 10 and a zero offset give FCrotchPt.X = 5 - 0.75 = 4.25.
        FCrotchPt.X = (FHip / 2) - 0.75 + udtSetting.FCrotchExt
        FCrotchPt.Y = FSideWaist.Y - Crotch
        BCrotchPt.X = -(gdBodyWidth + ((BHip / 2) - 0.75) + udtSetting.BCrotchExt)
        BCrotchPt.Y = BSideWaist.Y - Crotch

        FSideHip.X = -FHip
        FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = BSideWaist.Y - udtSetting.HipDepth

        'Low Drop or High Dip Front and Back Waist modification is Effective
        'Only when the waist is straight.  This modification are neglected
        'if the waist is curved as it is in boyfriend style.
        If udtSetting.CfDrop > 0 Then
            Call Locate(CfWaistPt, FMidHip, udtSetting.CfDrop, CfWaistPt)
        End If

        If udtSetting.CbDrop > 0 Then
            Call Locate(CbWaistPt, BMidHip, udtSetting.CbDrop, CbWaistPt)
        End If

        If udtSetting.SsDrop > 0 Then
            Call Locate(FSideWaist, FSideHip, udtSetting.SsDrop, FSideWaist)
            Call Locate(BSideWaist, BSideHip, udtSetting.SsDrop, BSideWaist)
        End If

        FWaistLen = LINELENGTH(CfWaistPt, FSideWaist)
        BWaistLen = LINELENGTH(CbWaistPt, BSideWaist)

        Call CalcPantDartUptake(FDart, BDart, SDart)

    End Sub

    ''' <summary>
    ''' Splits the hip-to-waist difference into front dart, back dart and side dart shares. Example:
    ''' HipCir 38, HipEase 2, LowWaist 30, WaistEase 1 gives UnitDart 20 - 15.5 = 4.5. With SSMove 0
    ''' and one front dart, FDart = 4.5 * 0.3 / 2 = 0.675 and SDart = 4.5 * 0.4 / 2 = 0.9. When a
    ''' style has zero darts on a side, FDart or BDart is not assigned, so the caller's ByRef value
    ''' is kept.
    ''' </summary>
    Friend Sub CalcPantDartUptake(ByRef FDart As Double, ByRef BDart As Double, ByRef SDart As Double)

        Dim UnitDart As Double
        Dim LDart, BDartRate, SDartRate As Double
        Select Case giGarmentType

            Case 5
                ' Type 5 takes the body WaistCir. Every other type takes LowWaist, which
                ' GetPantDimensions may have filled from WaistCir.
                UnitDart = (((udtMeas.HipCir + udtSetting.HipEase) / 2) - ((udtMeas.WaistCir + udtSetting.WaistEase) / 2))
            Case Else
                UnitDart = (((udtMeas.HipCir + udtSetting.HipEase) / 2) - ((udtSetting.LowWaist + udtSetting.WaistEase) / 2))
        End Select

        'LDart, BDartRate, and SDartRate were set as percentages out of the total combined
        'waist and sideseam dart allowance.

        If udtSetting.SSMove = 0 Then
            LDart = 0.3
            BDartRate = 0.3
            SDartRate = 0.4
        ElseIf udtSetting.SSMove < 0 Then
            LDart = 0.4
            BDartRate = 0.2
            SDartRate = 0.4
        ElseIf udtSetting.SSMove > 0 Then
            LDart = 0.2
            BDartRate = 0.4
            SDartRate = 0.4

        End If

        ' The divisor is the dart count plus one, so one dart takes half of its share. Math.Round
        ' defaults to banker's rounding at the third decimal.
        If udtStyle.NumFWaistDarts > 0 Then FDart = System.Math.Round(UnitDart * LDart / (udtStyle.NumFWaistDarts + 1), 3)
        If udtStyle.NumBWaistDarts > 0 Then BDart = System.Math.Round(UnitDart * BDartRate / (udtStyle.NumBWaistDarts + 1), 3)
        SDart = System.Math.Round(UnitDart * SDartRate / 2, 3)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawOneFrontPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawOneFrontPantDart(ByRef FSideWaist As Point2d,
                            ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d)

        ' Draws the front waist with one dart. GetPantDimensions first overwrites all module-level
        ' measures and the caller's FSideWaist.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Front Waist and dart calculations

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y
        ' A high waist (5) or faced waist (11) draws the waist as markings, and the true-dart
        ' triangle is skipped below.
        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        ' The stored waist length adds only the waist segments between the darts, so the dart
        ' intake is left out.
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        Dim dpP0 As Point2d
        Dim MidDart As Point2d

        ' Wrap Pants refetch the hip, which overwrites the module FHip and BHip. The side is moved
        ' half a hip further from the centre front. Only the final segment, drawn after this,
        ' reaches the moved side.
        Select Case udtStyleText.LStyle

            Case "Wrap Pants"

                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select

        dpP0.X = FSideWaist.X + 0.25
        dpP0.Y = FSideWaist.Y - 0.05

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, FSideWaist)
        Else
            Call AddLineBP(LDart1, FSideWaist)
        End If
        gdFWaistLength = WaistLen1 + LINELENGTH(LDart1, FSideWaist)

        ' The high waist band bottom is 2.5 below the waist. A Boyfriend side is straight, so
        ' plain Locate is used. Other styles follow the curved side through LocatePtArc.
        If udtStyle.LWaist = 5 Then 'High Waist
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
                Call Locate(FSideWaist, FSideHip, 2.5, LeftBot)
            Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, 2.5, LeftBot)
            End If

            Call Locate(CfWaistPt, FMidHip, 2.5, RightBot)
            ' Levels the centre front band corner with the side corner.
            RightBot.Y = LeftBot.Y
            Call DrawPantsFrontHighWaist(RDart1, LDart1, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        If udtStyle.LWaist = 11 Then 'Faced Waist
            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
                Call Locate(FSideWaist, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            End If

            RightBot.Y = LeftBot.Y
            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        ' MidDart is output only, so its incoming value is never read.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Dart (centerline) on a triangle.
            Call TrueFirstFrontDart(RDart1, LDart1, MidDart, DartPt1)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawTwoFrontPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawTwoFrontPantDarts(ByRef FSideWaist As Point2d,
                            ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                            ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        ' Draws two front darts. The second dart is centred at LocateMid1 of BaseLeg and the side
        ' waist, where BaseLeg lies on the waist line below the first dart's tip.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Front Waist and dart calculations
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        Dim dpP0 As Point2d
        Dim BaseLeg As Point2d

        BaseLeg.X = DartPt1.X
        BaseLeg.Y = LDart1.Y

        Dim MidLeg1 As Point2d
        MidLeg1 = LocateMid1(BaseLeg, FSideWaist)

        Call Locate(MidLeg1, LDart1, FDart / 2, RDart2)
        Call Locate(MidLeg1, LDart1, -FDart / 2, LDart2)

        ' The second tip is 0.25 shorter than the first. The front passes -gdRAngle to LinePt,
        ' while the back routines pass +gdRAngle because the back runs the other way along X.
        Call Locate(MidLeg1, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(MidLeg1, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"

                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select

        dpP0.X = FSideWaist.X + 0.25
        dpP0.Y = FSideWaist.Y - 0.05

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, FSideWaist)
        Else
            Call AddLineBP(LDart2, FSideWaist)
        End If

        gdFWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LDart2, FSideWaist)

        If udtStyle.LWaist = 11 Then 'Faced Waist
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP0, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        ' Each True call overwrites MidLeg1 with its own midpoint before reading it.
        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Dart (centerline) on a triangle.
            Call TrueFirstFrontDart(RDart1, LDart1, MidLeg1, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, MidLeg1, DartPt2)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawThreeFrontPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawThreeFrontPantDarts(ByRef FSideWaist As Point2d,
                            ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                            ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d,
                            ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef DartPt3 As Point2d)

        ' Draws three front darts. The darts are centred at one third and two thirds of the way
        ' from BaseLeg to the side waist.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Front Waist and dart calculations
        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

        Dim BaseLeg As Point2d

        BaseLeg.X = DartPt1.X
        BaseLeg.Y = LDart1.Y

        Dim MidLeg1, MidLeg2 As Point2d
        Dim LegLen As Double
        LegLen = LINELENGTH(BaseLeg, FSideWaist)

        Call Locate(BaseLeg, FSideWaist, LegLen / 3, MidLeg1)

        Call Locate(MidLeg1, LDart1, FDart / 2, RDart2)
        Call Locate(MidLeg1, LDart1, -FDart / 2, LDart2)

        Call Locate(MidLeg1, LDart1, udtSetting.LFDartLength - 0.25, DartPt2)
        Call LinePt(MidLeg1, DartPt2, udtSetting.LFDartLength - 0.25, -gdRAngle, DartPt2)

        Call Locate(MidLeg1, FSideWaist, LegLen / 3, MidLeg2)

        Call Locate(MidLeg2, LDart2, FDart / 2, RDart3)
        Call Locate(MidLeg2, LDart2, -FDart / 2, LDart3)

        ' The third tip is 0.5 shorter than the first, so each dart toward the side is shorter.
        Call Locate(MidLeg2, LDart2, udtSetting.LFDartLength - 0.5, DartPt3)
        Call LinePt(MidLeg2, DartPt3, udtSetting.LFDartLength - 0.5, -gdRAngle, DartPt3)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CfWaistPt, RDart1)
        Else
            Call AddLineBP(CfWaistPt, RDart1)
        End If
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, RDart2)
        Else
            Call AddLineBP(LDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(LDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, RDart3)
        Else
            Call AddLineBP(LDart2, RDart3)
        End If
        WaistLen3 = LINELENGTH(LDart2, RDart3)

        Call DrawDartLeg(RDart3, DartPt3)
        Call DrawDartLeg(LDart3, DartPt3)

        Select Case udtStyleText.LStyle

            Case "Wrap Pants"

                Call GetHip(FHip, BHip)
                FSideHip.X = -(Math.Abs(FSideHip.X) + FHip / 2)
                FSideWaist.X = FSideHip.X
        End Select

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart3, FSideWaist)
        Else
            Call AddLineBP(LDart3, FSideWaist)
        End If
        gdFWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(LDart3, FSideWaist)

        If udtStyle.LWaist = 11 Then 'Faced Waist
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Dart (centerline) on a triangle.
            Call TrueFirstFrontDart(RDart1, LDart1, MidLeg1, DartPt1)
            Call TrueSecondFrontDart(RDart2, LDart2, MidLeg1, DartPt2)
            ' The third front dart uses the same drawing as the second.
            Call TrueSecondFrontDart(RDart3, LDart3, MidLeg2, DartPt3)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawElasticFrontPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawElasticFrontPantDarts(ByRef FSideWaist As Point2d,
                            ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef DartPt1 As Point2d,
                            ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Calculations to include dart legs and waistbands
        FDart = FDart / 2

        ' FDart is halved for elastic waists. The module FDart keeps the halved value until the
        ' next GetPantDimensions call.
        Dim MidLeg As Point2d, BaseLeg As Point2d
        BaseLeg.X = -(udtSetting.FDartPosition + FDart)
        BaseLeg.Y = CfWaistPt.Y
        Dim LegLen As Double
        LegLen = LINELENGTH(BaseLeg, FSideWaist) / 3

        Call Locate(BaseLeg, FSideWaist, LegLen, MidLeg)
        Call Locate(MidLeg, BaseLeg, FDart / 2, RDart2)
        Call Locate(MidLeg, BaseLeg, -FDart / 2, LDart2)

        Call Locate(MidLeg, BaseLeg, udtSetting.LFDartLength, DartPt2)
        Call LinePt(MidLeg, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)
        'End of calculations for dart legs and waistbands

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = RDart1.X - FDart / 2
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = RDart1.X - FDart
        LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        WaistLen1 = LINELENGTH(CfWaistPt, RDart1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(DartPt1, LDart1)

        Call AddLineBP(FSideWaist, LDart1)
        WaistLen2 = LINELENGTH(FSideWaist, LDart1)

        gdFWaistLength = WaistLen1 + WaistLen2

        'Display the true Dart (centerline) on a triangle.
        Call TrueFirstFrontDart(RDart1, LDart1, MidLeg, DartPt1)

    End Sub
    '******************************************************************************************
    '* Subroutine      :  DrawElasticPantBackDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawElasticPantBackDarts(ByRef BSideWaist As Point2d)

        ' The back layer and colour are set before any drawing, so every back line lands on layer
        ' 112.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Calculations to include dart legs and waistbands
        BDart = BDart / 2

        ' BDart is halved for the elastic back, as FDart is for the front.
        Dim LegLen1 As Double, LegLen2 As Double
        Dim MidLeg1 As Point2d, BaseLeg As Point2d
        BaseLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BaseLeg.Y = CbWaistPt.Y
        Dim LegLen As Double
        LegLen = LINELENGTH(BaseLeg, BSideWaist) / 3

        Call Locate(BaseLeg, BSideWaist, LegLen, MidLeg1)

        Dim BCenterWaist As Point2d, RDart1 As Point2d
        Dim LDart1 As Point2d, DartPt1 As Point2d
        Dim RDart2 As Point2d, DartNose As Point2d

        Call Locate(MidLeg1, BaseLeg, -BDart / 2, LDart1)
        Call Locate(MidLeg1, BaseLeg, BDart / 2, RDart2)

        BCenterWaist.X = MidLeg1.X
        BCenterWaist.Y = CbWaistPt.Y - udtSetting.LBDartLength

        DartNose.X = CbWaistPt.X + udtSetting.BDartPosition
        DartNose.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        LegLen1 = LINELENGTH(LDart1, BCenterWaist)
        LegLen2 = LINELENGTH(RDart2, BCenterWaist)
        ' The difference between the leg lengths moves LDart1 along its leg relative to
        ' BCenterWaist.
        LegLen1 = LegLen2 - LegLen1

        Call Locate(LDart1, BCenterWaist, -LegLen1, LDart1)
        'End of calculations for dart legs and waistbands

        Dim DartRot As Point2d
        DartRot.X = CbWaistPt.X + udtSetting.BDartPosition
        DartRot.Y = CbWaistPt.Y

        Call AddLineBP(CbWaistPt, DartRot)
        WaistLen1 = LINELENGTH(CbWaistPt, DartRot)

        Call DrawDartLeg(DartNose, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)

        Call AddLineBP(RDart1, BSideWaist)
        WaistLen2 = LINELENGTH(RDart1, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2

        'Display the true Dart (centerline) on a triangle.
        Call TrueFirstBackDart(RDart1, DartNose, MidLeg1, DartPt1)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawWildCutElasticPantBackDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawWildCutElasticPantBackDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        ' The caller's CbWaistPt and BSideWaist are rotated in place, so the caller sees the
        ' wild-cut positions. Unlike the elastic back, BDart is not halved here.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Calculations to include dart legs and waistbands
        Dim MidLeg1 As Point2d, BaseLeg As Point2d
        BaseLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BaseLeg.Y = CbWaistPt.Y
        Dim LegLen As Double
        LegLen = LINELENGTH(BaseLeg, BSideWaist) / 3

        Call Locate(BaseLeg, BSideWaist, LegLen, MidLeg1)

        Dim RDart1 As Point2d
        Dim LDart1 As Point2d, DartPt1 As Point2d

        RDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        LDart1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)

        CbDartPt.X = CbWaistPt.X + udtSetting.BDartPosition
        CbDartPt.Y = CbWaistPt.Y

        ' Every point pivots on BSideHip with its own pre-rotation distance. The order of these
        ' pairs does not matter as long as BSideHip is unchanged.
        LegLen = LINELENGTH(BSideHip, CbDartPt)
        LinePt(BSideHip, CbDartPt, LegLen, -dAngle, CbDartPt)

        LegLen = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLen, -dAngle, CbWaistPt)

        LegLen = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLen, -dAngle, RDart1)

        LegLen = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLen, -dAngle, LDart1)

        LegLen = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLen, -dAngle, DartPt1)

        LegLen = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLen, -dAngle, BSideWaist)

        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)

        Call AddLineBP(LDart1, BSideWaist)
        WaistLen2 = LINELENGTH(LDart1, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2

        'Display the true Dart (centerline) on a triangle.
        Call TrueFirstBackDart(LDart1, RDart1, MidLeg1, DartPt1)

    End Sub
    '******************************************************************************************
    '* Subroutine      :  DrawOneBackPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawOneBackPantDart()

        ' Draws one back dart. Here RDart1 is the leg nearer the centre back and LDart1 the leg
        ' nearer the side.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        CenterWaist.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        CenterWaist.Y = CbWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, BSideWaist) / 3

        Dim MidLeg2 As Point2d
        Call Locate(CenterWaist, BSideWaist, LegLength, MidLeg2)

        Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d

        RDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        RDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        LDart1.Y = CbWaistPt.Y

        ' dpP1 has the same coordinates as RDart1 and ends the first waist segment.
        dpP1.X = CbWaistPt.X + udtSetting.BDartPosition
        dpP1.Y = CbWaistPt.Y

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, dpP1)
        Else
            Call AddLineBP(CbWaistPt, dpP1)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, dpP1)

        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)

        Select Case udtStyleText.LStyle

            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                ' Wrap Pants move the back side half a hip further from the centre back, the
                ' mirror of the front.
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart1, BSideWaist)
        Else
            Call AddLineBP(LDart1, BSideWaist)
        End If
        WaistLen2 = LINELENGTH(LDart1, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2

        ' The band bottom is 2.5 below the waist. The side corner is RightBot and the centre back
        ' corner is LeftBot, the mirror of the front.
        If udtStyle.LWaist = 5 Then 'High Waist

            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
                Call Locate(BSideWaist, BSideHip, 2.5, RightBot)
            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, 2.5, RightBot)
            End If
            Call Locate(CbWaistPt, BMidHip, 2.5, LeftBot)
            Call DrawPantsBackHighWaist(LDart1, RDart1, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        If udtStyle.LWaist = 11 Then 'Faced Waist

            If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
                Call Locate(BSideWaist, BSideHip, udtSetting.WaistbandWidth, RightBot)
            Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, RightBot)
            End If
            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawPantsBackFacedWaist(LDart1, RDart1, RDart2, LDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Dart (centerline) on a triangle.
            Call TrueFirstBackDart(LDart1, RDart1, MidLeg2, DartPt1)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawWildCutOneBackPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawWildCutOneBackPantDart(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        ' Wild-cut version of DrawOneBackPantDart. CbDartPt and DartNose start at the same place
        ' and are both rotated.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim LegLen As Double, BaseLeg As Point2d
        BaseLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BaseLeg.Y = CbWaistPt.Y
        LegLen = LINELENGTH(BaseLeg, BSideWaist) / 3

        Dim MidLeg2 As Point2d
        Call Locate(BaseLeg, BSideWaist, LegLen, MidLeg2)

        Dim DartNose As Point2d, DartPt1 As Point2d
        DartNose.X = CbWaistPt.X + udtSetting.BDartPosition
        DartNose.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        Dim LDart1 As Point2d
        LDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        LDart1.Y = CbWaistPt.Y

        dAngle = DEG2RAD(gdWildCutAngle)

        CbDartPt.X = CbWaistPt.X + udtSetting.BDartPosition
        CbDartPt.Y = CbWaistPt.Y

        LegLen = LINELENGTH(BSideHip, CbDartPt)
        LinePt(BSideHip, CbDartPt, LegLen, -dAngle, CbDartPt)

        LegLen = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLen, -dAngle, CbWaistPt)

        LegLen = LINELENGTH(BSideHip, DartNose)
        LinePt(BSideHip, DartNose, LegLen, -dAngle, DartNose)

        LegLen = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLen, -dAngle, LDart1)

        LegLen = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLen, -dAngle, DartPt1)

        LegLen = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLen, -dAngle, BSideWaist)

        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(DartNose, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)

        Select Case udtStyleText.LStyle

            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        Call AddLineBP(LDart1, BSideWaist)
        WaistLen2 = LINELENGTH(LDart1, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2

        'Display the true Dart (centerline) on a triangle.
        Call TrueFirstBackDart(LDart1, DartNose, MidLeg2, DartPt1)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawTwoBackPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawTwoBackPantDarts()

        ' Draws two back darts. The names are the other way round from DrawOneBackPantDart: LDart1
        ' is nearer the centre back.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim dpMidLeg1 As New Point2d, dpMidLeg2 As New Point2d
        Dim LegLen1 As Double, LegLen2 As Double

        Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d
        Dim RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d


        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dpMidLeg2.X = DartPt1.X
        dpMidLeg2.Y = LDart1.Y

        dpMidLeg1 = LocateMid1(dpMidLeg2, BSideWaist)

        Call Locate(dpMidLeg1, LDart1, BDart / 2, RDart2)
        Call Locate(dpMidLeg1, LDart1, -BDart / 2, LDart2)

        Call Locate(dpMidLeg1, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(dpMidLeg1, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        ' Trues the second dart by moving LDart2 by the difference in leg lengths to DartPt2.
        LegLen1 = LINELENGTH(LDart2, DartPt2)
        LegLen2 = LINELENGTH(RDart2, DartPt2)
        LegLen1 = LegLen2 - LegLen1
        Call Locate(LDart2, DartPt2, -LegLen1, LDart2)

        Dim BaseLeg As Point2d
        BaseLeg.X = CbWaistPt.X + udtSetting.BDartPosition
        BaseLeg.Y = CbWaistPt.Y

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, BaseLeg)
        Else
            Call AddLineBP(CbWaistPt, BaseLeg)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, BaseLeg)

        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(RDart1, RDart2)
        Else
            Call AddLineBP(RDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(RDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, BSideWaist)
        Else
            Call AddLineBP(LDart2, BSideWaist)
        End If

        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LDart2, BSideWaist)

        If udtStyle.LWaist = 11 Then 'Faced Waist
            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)

            BaseLeg.X = BSideHip.X
            BaseLeg.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, BaseLeg, BSideHip, udtSetting.WaistbandWidth, RightBot)
            ' The leg order passed to DrawPantsBackFacedWaist follows this routine's swapped
            ' names.
            Call DrawPantsBackFacedWaist(RDart1, LDart1, LDart2, RDart2, RDart3, LDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Darts (centerline) on a triangle.
            Call TrueFirstBackDart(RDart1, LDart1, dpMidLeg1, DartPt1)
            Call TrueSecondBackDart(LDart2, RDart2, dpMidLeg1, DartPt2)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawWildCutTwoBackPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawWildCutTwoBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        ' The legs are trued before rotation. The rotation then uses the same pivot and angle as
        ' the other wild-cut routines.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim dpMidLeg1 As New Point2d, dpMidLeg2 As New Point2d

        Dim LegLen As Double, LegLen1 As Double, LegLen2 As Double

        Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d
        Dim RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dpMidLeg2.X = DartPt1.X
        dpMidLeg2.Y = LDart1.Y

        dpMidLeg1 = LocateMid1(dpMidLeg2, BSideWaist)

        Call Locate(dpMidLeg1, LDart1, BDart / 2, RDart2)
        Call Locate(dpMidLeg1, LDart1, -BDart / 2, LDart2)

        Call Locate(dpMidLeg1, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(dpMidLeg1, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        LegLen1 = LINELENGTH(LDart2, DartPt2)
        LegLen2 = LINELENGTH(RDart2, DartPt2)
        LegLen1 = LegLen2 - LegLen1
        Call Locate(LDart2, DartPt2, -LegLen1, LDart2)

        dAngle = DEG2RAD(gdWildCutAngle)

        CbDartPt.X = CbWaistPt.X + udtSetting.BDartPosition
        CbDartPt.Y = CbWaistPt.Y

        LegLen = LINELENGTH(BSideHip, CbDartPt)
        LinePt(BSideHip, CbDartPt, LegLen, -dAngle, CbDartPt)

        LegLen = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLen, -dAngle, CbWaistPt)

        LegLen = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLen, -dAngle, LDart1)

        LegLen = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLen, -dAngle, RDart2)

        LegLen = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLen, -dAngle, RDart1)

        LegLen = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLen, -dAngle, LDart2)

        LegLen = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLen, -dAngle, DartPt1)

        LegLen = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLen, -dAngle, DartPt2)

        LegLen = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLen, -dAngle, BSideWaist)

        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)


        Call AddLineBP(RDart1, RDart2)
        WaistLen2 = LINELENGTH(RDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        Call AddLineBP(LDart2, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2 + LINELENGTH(LDart2, BSideWaist)


        'Display the true Darts (centerline) on a triangle.

        Call TrueFirstBackDart(RDart1, LDart1, dpMidLeg1, DartPt1)
        Call TrueSecondBackDart(LDart2, RDart2, dpMidLeg1, DartPt2)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawThreeBackPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawThreeBackPantDarts(ByRef BSideWaist As Point2d)

        ' Draws three back darts. The centres are at one third and two thirds of the span from the
        ' first dart centre to the side waist.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim dpMidLeg1 As New Point2d, dpMidLeg2 As New Point2d
        Dim LegLen1 As Double, LegLen2 As Double

        Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d
        Dim RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d
        Dim RDart3 As Point2d, LDart3 As Point2d, DartPt3 As Point2d

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dpMidLeg2.X = DartPt1.X
        dpMidLeg2.Y = LDart1.Y

        LegLen1 = LINELENGTH(dpMidLeg2, BSideWaist)
        Call Locate(dpMidLeg2, BSideWaist, LegLen1 / 3, dpMidLeg1)

        Call Locate(dpMidLeg1, LDart1, BDart / 2, RDart2)
        Call Locate(dpMidLeg1, LDart1, -BDart / 2, LDart2)

        Call Locate(dpMidLeg1, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(dpMidLeg1, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)


        ' dpMidLeg2 is reused. It held the base point and now holds the two-thirds centre, while
        ' LegLen1 still holds the original span.
        Call Locate(dpMidLeg1, BSideWaist, LegLen1 / 3, dpMidLeg2)

        Call Locate(dpMidLeg2, RDart2, BDart / 2, RDart3)
        Call Locate(dpMidLeg2, RDart2, -BDart / 2, LDart3)

        Call Locate(dpMidLeg2, RDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        Call LinePt(dpMidLeg2, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)


        ' Only the second dart's legs are trued here.
        LegLen1 = LINELENGTH(LDart2, DartPt2)
        LegLen2 = LINELENGTH(RDart2, DartPt2)
        LegLen1 = LegLen2 - LegLen1
        Call Locate(LDart2, DartPt2, -LegLen1, LDart2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(CbWaistPt, LDart1)
        Else
            Call AddLineBP(CbWaistPt, LDart1)
        End If
        WaistLen1 = LINELENGTH(CbWaistPt, LDart1)

        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(RDart1, RDart2)
        Else
            Call AddLineBP(RDart1, RDart2)
        End If
        WaistLen2 = LINELENGTH(RDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart2, RDart3)
        Else
            Call AddLineBP(LDart2, RDart3)
        End If

        WaistLen3 = LINELENGTH(LDart2, RDart3)

        Call DrawDartLeg(RDart3, DartPt3)
        Call DrawDartLeg(LDart3, DartPt3)

        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        If udtStyle.LWaist = 5 Or udtStyle.LWaist = 11 Then
            Call DrawMarkings(LDart3, BSideWaist)
        Else
            Call AddLineBP(LDart3, BSideWaist)
        End If

        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(LDart3, BSideWaist)

        If udtStyle.LWaist = 11 Then 'Faced Waist
            Call Locate(CbWaistPt, BMidHip, udtSetting.WaistbandWidth, LeftBot)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, RightBot)
            Call DrawPantsBackFacedWaist(RDart1, LDart1, LDart2, RDart2, LDart3, RDart3, BSideWaist, RightBot, CbWaistPt, LeftBot)
        End If

        If udtStyle.LWaist <> 5 And udtStyle.LWaist <> 11 Then
            'Display the true Darts (centerline) on a triangle.
            Call TrueFirstBackDart(RDart1, LDart1, dpMidLeg1, DartPt1)
            Call TrueSecondBackDart(LDart2, RDart2, dpMidLeg1, DartPt2)
            Call TrueThirdBackDart(LDart3, RDart3, dpMidLeg2, DartPt3)
        End If

    End Sub

    '******************************************************************************************
    '* Subroutine      :  DrawWildCutThreeBackPantDarts
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub DrawWildCutThreeBackPantDarts(ByRef BSideWaist As Point2d, ByRef CbWaistPt As Point2d)

        ' Wild-cut version of DrawThreeBackPantDarts. Every dart point is rotated about BSideHip
        ' before drawing.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim dpMidLeg1 As New Point2d, dpMidLeg2 As New Point2d

        Dim LegLen As Double, LegLen1 As Double, LegLen2 As Double

        Dim RDart1 As Point2d, LDart1 As Point2d, DartPt1 As Point2d
        Dim RDart2 As Point2d, LDart2 As Point2d, DartPt2 As Point2d
        Dim RDart3 As Point2d, LDart3 As Point2d, DartPt3 As Point2d

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        dpMidLeg2.X = DartPt1.X
        dpMidLeg2.Y = LDart1.Y

        LegLen1 = LINELENGTH(dpMidLeg2, BSideWaist)
        Call Locate(dpMidLeg2, BSideWaist, LegLen1 / 3, dpMidLeg1)

        Call Locate(dpMidLeg1, LDart1, BDart / 2, RDart2)
        Call Locate(dpMidLeg1, LDart1, -BDart / 2, LDart2)

        Call Locate(dpMidLeg1, LDart1, udtSetting.LBDartLength - 0.25, DartPt2)
        Call LinePt(dpMidLeg1, DartPt2, udtSetting.LBDartLength - 0.25, gdRAngle, DartPt2)

        Call Locate(dpMidLeg1, BSideWaist, LegLen1 / 3, dpMidLeg2)

        Call Locate(dpMidLeg2, RDart2, BDart / 2, RDart3)
        Call Locate(dpMidLeg2, RDart2, -BDart / 2, LDart3)

        Call Locate(dpMidLeg2, RDart2, udtSetting.LBDartLength - 0.5, DartPt3)
        Call LinePt(dpMidLeg2, DartPt3, udtSetting.LBDartLength - 0.5, gdRAngle, DartPt3)


        LegLen1 = LINELENGTH(LDart2, DartPt2)
        LegLen2 = LINELENGTH(RDart2, DartPt2)
        LegLen1 = LegLen2 - LegLen1
        Call Locate(LDart2, DartPt2, -LegLen1, LDart2)

        dAngle = DEG2RAD(gdWildCutAngle)

        CbDartPt.X = CbWaistPt.X + udtSetting.BDartPosition
        CbDartPt.Y = CbWaistPt.Y

        LegLen = LINELENGTH(BSideHip, CbDartPt)
        LinePt(BSideHip, CbDartPt, LegLen, -dAngle, CbDartPt)

        LegLen = LINELENGTH(BSideHip, CbWaistPt)
        LinePt(BSideHip, CbWaistPt, LegLen, -dAngle, CbWaistPt)

        LegLen = LINELENGTH(BSideHip, LDart1)
        LinePt(BSideHip, LDart1, LegLen, -dAngle, LDart1)

        LegLen = LINELENGTH(BSideHip, RDart2)
        LinePt(BSideHip, RDart2, LegLen, -dAngle, RDart2)

        LegLen = LINELENGTH(BSideHip, RDart3)
        LinePt(BSideHip, RDart3, LegLen, -dAngle, RDart3)

        LegLen = LINELENGTH(BSideHip, RDart1)
        LinePt(BSideHip, RDart1, LegLen, -dAngle, RDart1)

        LegLen = LINELENGTH(BSideHip, LDart2)
        LinePt(BSideHip, LDart2, LegLen, -dAngle, LDart2)

        LegLen = LINELENGTH(BSideHip, LDart3)
        LinePt(BSideHip, LDart3, LegLen, -dAngle, LDart3)

        LegLen = LINELENGTH(BSideHip, DartPt1)
        LinePt(BSideHip, DartPt1, LegLen, -dAngle, DartPt1)

        LegLen = LINELENGTH(BSideHip, DartPt2)
        LinePt(BSideHip, DartPt2, LegLen, -dAngle, DartPt2)

        LegLen = LINELENGTH(BSideHip, DartPt3)
        LinePt(BSideHip, DartPt3, LegLen, -dAngle, DartPt3)

        LegLen = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideHip, BSideWaist, LegLen, -dAngle, BSideWaist)

        Call AddLineBP(CbWaistPt, CbDartPt)
        WaistLen1 = LINELENGTH(CbWaistPt, CbDartPt)

        Call DrawDartLeg(LDart1, DartPt1)
        Call DrawDartLeg(RDart1, DartPt1)


        Call AddLineBP(RDart1, RDart2)
        WaistLen2 = LINELENGTH(RDart1, RDart2)

        Call DrawDartLeg(RDart2, DartPt2)
        Call DrawDartLeg(LDart2, DartPt2)


        Call AddLineBP(LDart2, RDart3)
        WaistLen3 = LINELENGTH(LDart2, RDart3)

        Call DrawDartLeg(RDart3, DartPt3)
        Call DrawDartLeg(LDart3, DartPt3)


        Select Case udtStyleText.LStyle
            Case "Wrap Pants"
                Call GetHip(FHip, BHip)
                BSideHip.X = -(Math.Abs(BSideHip.X) - BHip / 2)
                BSideWaist.X = BSideHip.X
        End Select

        Call AddLineBP(LDart3, BSideWaist)

        gdBWaistLength = WaistLen1 + WaistLen2 + WaistLen3 + LINELENGTH(LDart3, BSideWaist)

        'Display the true Darts (centerline) on a triangle.

        Call TrueFirstBackDart(RDart1, LDart1, dpMidLeg1, DartPt1)
        Call TrueSecondBackDart(LDart2, RDart2, dpMidLeg1, DartPt2)
        Call TrueThirdBackDart(LDart3, RDart3, dpMidLeg2, DartPt3)

    End Sub
    '**********************************************************************************************
    '*  Subroutines to obtain the dart legs and dart points only
    '**********************************************************************************************
    '******************************************************************************************
    '* Subroutine      :  CalcOneFrontPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub CalcOneFrontPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                  ByRef DartPt1 As Point2d)

        ' Point-only versions. They recompute all measures but draw nothing.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim LegLength As Double
        'Front Waist and dart calculations

        Dim BaseLeg As Point2d

        BaseLeg.X = -(udtSetting.FDartPosition + FDart)
        BaseLeg.Y = CfWaistPt.Y
        LegLength = LINELENGTH(BaseLeg, FSideWaist) / 3

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y

    End Sub

    '******************************************************************************************
    '* Subroutine      :  CalcTwoFrontPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub CalcTwoFrontPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                  ByRef DartPt1 As Point2d,
                                  ByRef RDart2 As Point2d, ByRef LDart2 As Point2d,
                                  ByRef DartPt2 As Point2d)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        Dim LegLength As Double

        'Front Waist and dart calculations
        Dim BaseLeg As Point2d

        BaseLeg.X = -(udtSetting.FDartPosition + FDart)
        BaseLeg.Y = CfWaistPt.Y
        LegLength = LINELENGTH(BaseLeg, FSideWaist) / 3

        Dim MidLeg1 As Point2d
        Call Locate(BaseLeg, FSideWaist, LegLength, MidLeg1)

        Call Locate(MidLeg1, BaseLeg, FDart / 2, RDart2)
        Call Locate(MidLeg1, BaseLeg, -FDart / 2, LDart2)

        Call Locate(MidLeg1, BaseLeg, udtSetting.LFDartLength, DartPt2)
        Call LinePt(MidLeg1, DartPt2, udtSetting.LFDartLength, -gdRAngle, DartPt2)

        RDart1.X = CfWaistPt.X - udtSetting.FDartPosition
        RDart1.Y = CfWaistPt.Y

        DartPt1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart / 2)
        DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

        LDart1.X = CfWaistPt.X - (udtSetting.FDartPosition + FDart)
        LDart1.Y = CfWaistPt.Y
    End Sub
    '******************************************************************************************
    '* Subroutine      :  CalcOneBackPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub CalcOneBackPantDartPoint(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                  ByRef DartPt1 As Point2d)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim LegLength As Double
        Dim BaseLeg2 As Point2d   'Point A
        BaseLeg2.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BaseLeg2.Y = CbWaistPt.Y
        LegLength = LINELENGTH(BaseLeg2, BSideWaist) / 3

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

    End Sub

    '******************************************************************************************
    '* Subroutine      :  CalcTwoBackPantDart
    '* Description     :  Draws the pants dimensions to include the waist points, dart
    '*                    widths, grain and hem widths and crotch extensions.
    '*
    '******************************************************************************************
    Friend Sub CalcTwoBackPantDartPoints(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                 ByRef DartPt1 As Point2d, ByRef RDart2 As Point2d,
                                 ByRef LDart2 As Point2d, ByRef DartPt2 As Point2d)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Backside Waist and dart calculations
        Dim LegLength As Double, LegLen1 As Double, LegLen2 As Double
        Dim BaseLeg As Point2d, MidLeg1 As Point2d

        BaseLeg.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        BaseLeg.Y = CbWaistPt.Y

        LegLength = LINELENGTH(BaseLeg, BSideWaist) / 3
        Call Locate(BaseLeg, BSideWaist, LegLength, MidLeg1)

        Call Locate(MidLeg1, BaseLeg, -BDart / 2, RDart2)
        Call Locate(MidLeg1, BaseLeg, BDart / 2, LDart2)

        DartPt2.X = MidLeg1.X
        DartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength

        LDart1.X = CbWaistPt.X + udtSetting.BDartPosition
        LDart1.Y = CbWaistPt.Y

        DartPt1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart / 2)
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        RDart1.X = CbWaistPt.X + (udtSetting.BDartPosition + BDart)
        RDart1.Y = CbWaistPt.Y

        LegLen1 = LINELENGTH(RDart2, DartPt2)
        LegLen2 = LINELENGTH(LDart2, DartPt2)
        LegLen1 = LegLen2 - LegLen1
        ' Trues RDart2 against LDart2. The names are the other way round from
        ' DrawTwoBackPantDarts.
        Call Locate(RDart2, DartPt2, -LegLen1, RDart2)

    End Sub

    ''' <summary>
    ''' Front crotch extension for the jeans cut, stepped by hip size. Every If is evaluated, so the
    ''' last range that matches sets the result. Example: HipCir 38 gives 2.
    ''' </summary>
    Friend Function JEANSCROTCH() As Double

        If udtMeas.HipCir = 0 Then JEANSCROTCH = 0
        ' From 32 up the ranges are half-open and contiguous, mostly in steps of 1/8 per 2 inches.
        ' The band from 36 to 40 is wider.
        If udtMeas.HipCir < 32 Then JEANSCROTCH = 1.375
        If udtMeas.HipCir >= 32 And udtMeas.HipCir < 33 Then JEANSCROTCH = 1.5
        If udtMeas.HipCir >= 33 And udtMeas.HipCir < 34 Then JEANSCROTCH = 1.625
        If udtMeas.HipCir >= 34 And udtMeas.HipCir < 35 Then JEANSCROTCH = 1.75
        If udtMeas.HipCir >= 35 And udtMeas.HipCir < 36 Then JEANSCROTCH = 1.875
        If udtMeas.HipCir >= 36 And udtMeas.HipCir < 40 Then JEANSCROTCH = 2
        If udtMeas.HipCir >= 40 And udtMeas.HipCir < 42 Then JEANSCROTCH = 2.125
        If udtMeas.HipCir >= 42 And udtMeas.HipCir < 44 Then JEANSCROTCH = 2.25
        If udtMeas.HipCir >= 44 And udtMeas.HipCir < 46 Then JEANSCROTCH = 2.375
        If udtMeas.HipCir >= 46 And udtMeas.HipCir < 48 Then JEANSCROTCH = 2.5
        If udtMeas.HipCir >= 48 And udtMeas.HipCir < 50 Then JEANSCROTCH = 2.625
        If udtMeas.HipCir >= 50 And udtMeas.HipCir < 52 Then JEANSCROTCH = 2.75
        If udtMeas.HipCir >= 52 And udtMeas.HipCir < 54 Then JEANSCROTCH = 2.875
        If udtMeas.HipCir >= 54 And udtMeas.HipCir < 56 Then JEANSCROTCH = 3
        If udtMeas.HipCir >= 56 And udtMeas.HipCir < 58 Then JEANSCROTCH = 3.125
        If udtMeas.HipCir >= 58 And udtMeas.HipCir < 60 Then JEANSCROTCH = 3.25
        If udtMeas.HipCir >= 60 And udtMeas.HipCir < 62 Then JEANSCROTCH = 3.375
        If udtMeas.HipCir >= 62 And udtMeas.HipCir < 64 Then JEANSCROTCH = 3.5
        If udtMeas.HipCir >= 64 And udtMeas.HipCir < 66 Then JEANSCROTCH = 3.625
        If udtMeas.HipCir >= 66 And udtMeas.HipCir < 68 Then JEANSCROTCH = 3.75
        If udtMeas.HipCir >= 68 And udtMeas.HipCir < 70 Then JEANSCROTCH = 3.875
        If udtMeas.HipCir >= 70 Then JEANSCROTCH = 4

    End Function

    '******************************************************************************************
    '* Subroutine      :  TrueFirstFrontDart
    '* Description     :  Locates the center point that defines the dart width and uses that
    '*                 :  point to calculate the dart angle.
    '******************************************************************************************
    Friend Sub TrueFirstFrontDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d, ByRef MidDart As Point2d, ByRef DartPt1 As Point2d)

        'Display the true Dart (centerline) on a triangle.
        MidDart = LocateMid1(RDart1, LDart1)
        ' The midpoint of the dart legs is raised 0.125 above the waist to form the peak of the
        ' drawn triangle. MidDart is output only, so its incoming value is never read.
        MidDart.Y = MidDart.Y + 0.125
        Call AddLineBP(MidDart, RDart1)
        Call AddLineBP(MidDart, LDart1)

        Call DrawDartCenter(MidDart, DartPt1)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  TrueSecondFrontDart
    '* Description     :  Locates the center point that defines the dart width and uses that
    '*                 :  point to calculate the dart angle.
    '******************************************************************************************
    Friend Sub TrueSecondFrontDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)

        'Display the true Dart (centerline) on a triangle.
        MidDart2 = LocateMid1(RDart2, LDart2)
        ' Same peak rule as TrueFirstFrontDart, and the incoming MidDart2 value is overwritten.
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart2)

        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  TrueFirstBackDart
    '* Description     :  Locates the center point that defines the dart width and uses that
    '*                 :  point to calculate the dart angle.
    '******************************************************************************************
    Friend Sub TrueFirstBackDart(ByRef RDart1 As Point2d, ByRef LDart1 As Point2d,
                                 ByRef MidDart2 As Point2d, ByRef DartPt1 As Point2d)

        'Display the true Dart (centerline) on a triangle.
        MidDart2 = LocateMid1(RDart1, LDart1)
        ' Same peak rule. Callers pass their dart-centre variable, which is replaced here.
        MidDart2.Y = MidDart2.Y + 0.125

        Call AddLineBP(MidDart2, RDart1)
        Call AddLineBP(MidDart2, LDart1)
        Call DrawDartCenter(MidDart2, DartPt1)

    End Sub

    '******************************************************************************************
    '* Subroutine      :  TrueSecondBackDart
    '* Description     :  Locates the center point that defines the dart width and uses that
    '*                 :  point to calculate the dart angle.
    '******************************************************************************************
    Friend Sub TrueSecondBackDart(ByRef RDart2 As Point2d, ByRef LDart2 As Point2d, ByRef MidDart2 As Point2d, ByRef DartPt2 As Point2d)

        'Display the true Dart (centerline) on a triangle.
        MidDart2 = LocateMid1(RDart2, LDart2)
        ' Same peak rule as the first back dart.
        MidDart2.Y = MidDart2.Y + 0.125
        Call AddLineBP(MidDart2, RDart2)
        Call AddLineBP(MidDart2, LDart2)
        Call DrawDartCenter(MidDart2, DartPt2)

    End Sub
    '******************************************************************************************
    '* Subroutine      :  TrueThirdBackDart
    '* Description     :  Locates the center point that defines the dart width and uses that
    '*                 :  point to calculate the dart angle.
    '******************************************************************************************
    Friend Sub TrueThirdBackDart(ByRef RDart3 As Point2d, ByRef LDart3 As Point2d, ByRef MidDart3 As Point2d, ByRef DartPt3 As Point2d)

        'Display the true Dart (centerline) on a triangle.
        MidDart3 = LocateMid1(RDart3, LDart3)
        ' Same peak rule as the first back dart.
        MidDart3.Y = MidDart3.Y + 0.125
        Call AddLineBP(MidDart3, RDart3)
        Call AddLineBP(MidDart3, LDart3)
        Call DrawDartCenter(MidDart3, DartPt3)

    End Sub


End Module
