' modSheathWaistDarts routines of modSheathWaistDarts.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Draws the front waist dart of a peplum from the dart point down to FrontFinLength, then
    ''' repeats it for up to three more darts, each moved left and raised. FUDartPoint is passed
    ''' ByVal, so the shifts to it stay local. The two waist points are ByRef, so the caller gets
    ''' back the last dart's shifted X values. If udtStyle.FWaistPleats is True, all drawing is
    ''' handed to PeplumFrontWaistPleats.
    ''' </summary>
    Friend Sub PeplumFrontWaistDarts(ByVal FUDartPoint As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d)

        ' Pleats replace darts completely, so the routine returns right after the pleat routine
        ' has drawn everything.
        If udtStyle.FWaistPleats = True Then
            PeplumFrontWaistPleats(FUDartPoint, WaistRightDart, WaistLeftDart)
            Exit Sub
        End If

        Dim dBCVWOffset As Double
        Dim dFCVWOffset As Double

        ' Runs before FrontFinLength is read below, where it sets the lower end of each dart's
        ' centre line.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' The dart width comes from how far apart the caller's two waist points are, whichever one
        ' is further left.
        FWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)

        ' Widths below 1/8 are raised to 1/4. A width from 1/8 up to 1/4 is kept as it is: 0.1
        ' becomes 0.25, while 0.2 stays 0.2.
        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        ' Moves the dart apex up by udtSetting.UFDartLength from the point the caller passed. This
        ' only changes the local copy.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength

        ' The lower centre point shares the apex's X and sits at FrontFinLength, so the centre
        ' line is vertical.
        FLDartPoint.X = FUDartPoint.X

        FLDartPoint.Y = FrontFinLength

        Select Case udtStyle.FDarts

            ' The first dart is drawn only when FDarts is below 1 or above 2. With 1 or 2 it is
            ' skipped, but the extra darts below are still drawn, placed relative to where it
            ' would have been.
            Case Is < 1, Is > 2
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select

        ' Each extra dart moves left by dFCVWOffset and its apex rises by dBCVWOffset. More darts
        ' means smaller steps. Any count other than 2 to 4 leaves both offsets at 0, and no extra
        ' darts are drawn.
        Select Case udtStyle.NumFTorsoDarts

            Case 2
                'FRONT DART 2
                dFCVWOffset = 2.25
                dBCVWOffset = 1

            Case 3
                'FRONT DART 2
                dFCVWOffset = 1.75
                dBCVWOffset = 0.75

            Case 4
                'FRONT DART 2
                dFCVWOffset = 1.25
                dBCVWOffset = 0.5

        End Select

        ' These three Select blocks fall through on purpose. A count of 4 draws in all three, 3 in
        ' the first two, and 2 in the first only.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4

                ' The shifts add up across blocks. With 3 torso darts, dart 2 is 1.75 left and
                ' 0.75 higher than dart 1, and dart 3 is 3.5 left and 1.5 higher. FLDartPoint.Y
                ' stays at FrontFinLength, so later centre lines are longer.
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                FLDartPoint.X = FUDartPoint.X
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)


        End Select

        Select Case udtStyle.NumFTorsoDarts

            ' Third dart: moved again from the second dart's position, not from the first.
            Case 3, 4
                'FRONT DART 3
                'Get left dart point

                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                FLDartPoint.X = FUDartPoint.X
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select

        Select Case udtStyle.NumFTorsoDarts

            ' Fourth dart. After this the ByRef waist points hold X values moved 3 × 1.25 = 3.75
            ' left of where the caller had them.
            Case 4
                'FRONT DART 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset

                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                FLDartPoint.X = FUDartPoint.X
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)

        End Select

    End Sub

    ''' <summary>
    ''' Pleat version of PeplumFrontWaistDarts. Instead of two legs meeting at the apex, each pleat
    ''' is drawn as two lines. They start FWDart/2 either side of the apex at the apex's height and
    ''' run to the waist points. A separate line is drawn from the apex to the waist line. Extra
    ''' pleats are moved the same way as the extra darts.
    ''' </summary>
    Friend Sub PeplumFrontWaistPleats(ByVal FUDartPoint As modStructures.Point2d, ByRef WaistRightDart As modStructures.Point2d, ByRef WaistLeftDart As modStructures.Point2d)

        Dim dBCVWOffset, dFCVWOffset As Double
        Dim dpPleat As modStructures.Point2d

        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' The apex is raised by UFDartLength before anything is placed from it.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength


        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = FrontFinLength

        ' Same width rule as the dart version: the gap between the caller's waist points, with
        ' anything under 1/8 raised to 1/4.
        FWDart = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        Select Case udtStyle.FDarts

            Case Is < 1, Is > 2
                ' The pleat's top corners are set at the apex height, FWDart/2 either side of it.
                ' With an apex X of -4 and FWDart 1, they fall at -3.5 and -4.5.
                dpPleat.X = FUDartPoint.X + FWDart / 2
                dpPleat.Y = FUDartPoint.Y

                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(dpPleat, WaistLeftDart)

                ' dpP1 is not declared in this routine, so setting it here overwrites a point that
                ' other code can also see.
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

        End Select

        ' The offsets are the same as the dart version: 2.25/1, 1.75/0.75 or 1.25/0.5. Any other
        ' count leaves them at 0.
        Select Case udtStyle.NumFTorsoDarts

            Case 2
                'FRONT DART 2
                dFCVWOffset = 2.25
                dBCVWOffset = 1

            Case 3
                'FRONT DART 2
                dFCVWOffset = 1.75
                dBCVWOffset = 0.75

            Case 4
                'FRONT DART 2
                dFCVWOffset = 1.25
                dBCVWOffset = 0.5

        End Select

        ' From here on, both waist ends are at FrontFinLength. The first pleat used the caller's
        ' Y, but later pleats do not. Because the parameters are ByRef, the caller also gets this
        ' Y back.
        WaistLeftDart.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength


        Select Case udtStyle.NumFTorsoDarts

            ' Second pleat. Its centre line is drawn from the moved apex straight down to the
            ' waist-line Y that was just set.
            Case 2, 3, 4

                'FRONT DART 2
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FLDartPoint.X = FUDartPoint.X
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                ' The corners are worked out again after the apex moves. The pleat width stays
                ' FWDart while the position changes.
                dpPleat.X = FUDartPoint.X + FWDart / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)
                dpPleat.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

        End Select

        Select Case udtStyle.NumFTorsoDarts

            ' Third pleat. It builds on the second pleat's moved points, so its X has moved by
            ' twice dFCVWOffset in total.
            Case 3, 4

                'Get left dart point

                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                FLDartPoint.X = FUDartPoint.X
                dpPleat.X = FUDartPoint.X + FWDart / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)
                dpPleat.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(dpPleat, WaistLeftDart)
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

        End Select

        Select Case udtStyle.NumFTorsoDarts

            ' Fourth pleat. It is reached only when NumFTorsoDarts is 4, and it moves the points
            ' by a third step of 1.25.
            Case 4
                'FRONT DART 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
                FLDartPoint.X = FUDartPoint.X
                dpPleat.X = FUDartPoint.X + FWDart / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)
                dpPleat.X = FUDartPoint.X - FWDart / 2
                DrawDartLeg(dpPleat, WaistLeftDart)
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

        End Select

    End Sub

    ''' <summary>
    ''' Draws the front waist darts of a dress skirt from the skirt's finished length. The first
    ''' dart is placed from the front dart point and hip and waist sizes. Up to three more are moved
    ''' left, each a little shorter. If udtStyle.FWaistPleats is True, the work goes to
    ''' DressFrontWaistPleats.
    ''' </summary>
    Friend Sub DressFrontWaistDarts()

        ' Every waist point and dart length in this routine is measured from
        ' udtSetting.SkirtFinLength.
        Dim FinLength As Double = udtSetting.SkirtFinLength

        If udtStyle.FWaistPleats = True Then
            DressFrontWaistPleats()
            Exit Sub
        End If

        Dim dFCVWOffset As Double

        ' The dart point is fetched first, because the right leg's X is placed from FUDartPoint.X.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The side waist is set 0.75 in from the side hip. With FHip 10, the side waist X is -9.25
        ' and the side hip X is -10. The side hip is HipDepth above FinLength. Nothing in this
        ' routine draws these points.
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = FinLength

        FSideHip.X = -FHip
        FSideHip.Y = FinLength - udtSetting.HipDepth

        ' FDartWidth only decides where the right leg goes. FWDart is the width of the dart
        ' itself.
        Dim FDartWidth As Double = GetFrontDartWidth(FWaist, FHip)

        FWDart = GetFrontWaistDartWidth(FWaist, FHip)

        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        ' With FUDartPoint.X = -4, FDartWidth 1 and FWDart 0.75, the right end is at -3.5 and the
        ' left end at -4.25.
        WaistRightDart.X = FUDartPoint.X + FDartWidth / 2

        WaistLeftDart.X = WaistRightDart.X - FWDart

        ' LocateMid sets WaistDartCenter from the two leg ends. Its Y is set again just below, so
        ' whatever Y it wrote does not matter.
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistLeftDart.Y = FinLength
        WaistRightDart.Y = FinLength
        ' The dart tip is set LFDartLength above the waist line.
        WaistDartCenter.Y = FinLength - udtSetting.LFDartLength

        DrawDartLeg(WaistDartCenter, WaistRightDart)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)
        ' The centre line runs from the waist line at the tip's X up to the tip.
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y

        DrawDartCenter(dpP0, WaistDartCenter)

        ' The spacing between darts depends on the dart count. Any count other than 2 to 4 leaves
        ' it at 0, and no extra darts are drawn.
        Select Case udtStyle.NumFWaistDarts
            Case 2
                'FRONT DART 2
                dFCVWOffset = 2.25

            Case 3
                'FRONT DART 2
                dFCVWOffset = 1.75

            Case 4
                'FRONT DART 2
                dFCVWOffset = 1.25

        End Select

        ' The blocks fall through: 4 darts draw in all three, 3 in two of them, and 2 in one.
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                ' Each later dart tip is 1/4 nearer the waist line than the one before. With
                ' LFDartLength 4, the dart lengths are 4, 3.75, 3.5 and 3.25.
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 1 / 4
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

        Select Case udtStyle.NumFWaistDarts

            ' Third dart. It moves left from the second dart by dFCVWOffset again, keeping the
            ' same width.
            Case 3, 4
                'Get left dart point

                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                ' 1/2 taken off the first dart's length.
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 1 / 2

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

        Select Case udtStyle.NumFWaistDarts

            Case 4
                'FRONT DART 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                ' The fourth dart is 3/4 shorter than the first. Its X has moved by 3 × 1.25 =
                ' 3.75 from the first dart.
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 3 / 4
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)

                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y

                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

    End Sub

    ''' <summary>
    ''' Draws the back waist darts of a dress skirt. The first dart is placed from gdBodyWidth,
    ''' udtSetting.BTorsoDartPosition and the back dart width. Later darts step towards positive X,
    ''' each starting dFCVWOffset past the previous dart's right end, and each 1/4 shorter. If
    ''' udtStyle.BWaistPleats is True, the work goes to DressBackWaistPleats.
    ''' </summary>
    Friend Sub DressBackWaistDarts()

        Dim FinLength As Double = udtSetting.SkirtFinLength

        If udtStyle.BWaistPleats = True Then
            DressBackWaistPleats()
            Exit Sub
        End If

        Dim dFCVWOffset As Double
        Dim dBlouse As Double = udtMeas.Cb * 0.44

        GetEmpireFinLength(0, CbWaistPt.Y)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The back dart width uses the same rule as the front: under 1/8 is raised to 1/4.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        ' The first dart is centred on -(gdBodyWidth - BTorsoDartPosition). WaistLeftDart is the
        ' end with the larger X. With gdBodyWidth 10, a position of 3 and BWDart 1, the left end
        ' is at -6.5 and the right end at -7.5.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart / 2)
        WaistLeftDart.Y = FinLength

        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition + BWDart / 2)
        WaistRightDart.Y = FinLength

        ' The tip's X comes from the back dart point, not from between the two leg ends. Only the
        ' later darts are centred with LocateMid.
        WaistDartCenter.X = BUDartPoint.X
        WaistDartCenter.Y = FinLength - udtSetting.LBDartLength

        DrawDartLeg(WaistDartCenter, WaistRightDart)
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        ' The back spacings are 2, 1.5 or 1 for 2, 3 or 4 darts. Any other count leaves the
        ' spacing at 0, and only the first dart is drawn.
        Select Case udtStyle.NumBWaistDarts
            Case 2
                'BACK DART 2
                dFCVWOffset = 2
            Case 3
                'BACK DART 2
                dFCVWOffset = 1.5
            Case 4
                'BACK DART 2
                dFCVWOffset = 1

        End Select

        ' Each later dart starts from the previous WaistRightDart.X. For the first dart that is
        ' its more negative end, so the new dart is measured from there.
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                ' From here on, the left end is lower in X and the right end is BWDart above it.
                ' Continuing the example with 3 darts: dart 2 runs from -6 to -5, and dart 3 from
                ' -3.5 to -2.5.
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 1 / 4
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Third dart. It is placed from the second dart's right end, and its tip is 1/2 nearer the
        ' waist line than the first dart's tip.
        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + BWDart / 2
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 1 / 2
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Fourth dart, reached only with 4 darts. It is 1 past the third dart's right end, and its
        ' tip is 3/4 nearer the waist line.
        Select Case udtStyle.NumBWaistDarts
            Case 4

                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 3 / 4
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

    End Sub

    ''' <summary>
    ''' Pleat version of DressFrontWaistDarts. Points, widths and spacing are worked out the same
    ''' way. Each pleat is drawn as two vertical lines, from the dart-tip height down to each waist
    ''' end, plus a centre line from the waist line up to the tip.
    ''' </summary>
    Friend Sub DressFrontWaistPleats()

        Dim FinLength As Double = udtSetting.SkirtFinLength
        Dim dFCVWOffset As Double

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = FinLength

        FSideHip.X = -FHip
        FSideHip.Y = FinLength - udtSetting.HipDepth

        Dim FDartWidth As Double = GetFrontDartWidth(FWaist, FHip)

        FWDart = GetFrontWaistDartWidth(FWaist, FHip)

        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If

        WaistRightDart.X = FUDartPoint.X + FDartWidth / 2

        WaistLeftDart.X = WaistRightDart.X - FWDart

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistLeftDart.Y = FinLength
        WaistRightDart.Y = FinLength
        WaistDartCenter.Y = FinLength - udtSetting.LFDartLength

        ' The leg's top point keeps the waist end's X and only takes the tip's Y, so the line is
        ' vertical and the pleat stays open at full width.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)
        dpP0.X = WaistLeftDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistLeftDart)

        ' dpP0 is reused for the centre line, so each leg line must be drawn before it is
        ' overwritten.
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y

        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumFWaistDarts
            Case 2
                'FRONT DART 2
                dFCVWOffset = 2.25

            Case 3
                'FRONT DART 2
                dFCVWOffset = 1.75

            Case 4
                'FRONT DART 2
                dFCVWOffset = 1.25

        End Select

        ' Second pleat: moved left by dFCVWOffset, with its top 1/4 nearer the waist line.
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 1 / 4

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y

                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Third pleat: moved left again, with its top 1/2 nearer the waist line than the first
        ' pleat's.
        Select Case udtStyle.NumFWaistDarts

            Case 3, 4
                'Get left dart point

                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 1 / 2

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)

                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Fourth pleat, drawn only when NumFWaistDarts is 4. Its top is 3/4 nearer the waist line.
        Select Case udtStyle.NumFWaistDarts

            Case 4
                'FRONT DART 4
                WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LFDartLength + 3 / 4

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

    End Sub

    ''' <summary>
    ''' Pleat version of DressBackWaistDarts. It places the back pleats exactly as the darts are
    ''' placed. Each pleat is drawn as two vertical lines from the tip height to the waist ends,
    ''' plus a centre line.
    ''' </summary>
    Friend Sub DressBackWaistPleats()
        Dim FinLength As Double = udtSetting.SkirtFinLength
        Dim dFCVWOffset As Double
        Dim dBlouse As Double = udtMeas.Cb * 0.44

        GetEmpireFinLength(0, CbWaistPt.Y)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        ' As with the back darts, the first pleat's left end has the larger X. It is BWDart to the
        ' right of WaistRightDart.
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - BWDart / 2)
        WaistLeftDart.Y = FinLength

        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition + BWDart / 2)
        WaistRightDart.Y = FinLength

        WaistDartCenter.X = BUDartPoint.X
        WaistDartCenter.Y = FinLength - udtSetting.LBDartLength

        ' Both side lines keep their waist end's X and rise to the tip height set from
        ' LBDartLength.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)
        dpP0.X = WaistLeftDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistLeftDart)
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Select Case udtStyle.NumBWaistDarts
            Case 2
                'BACK DART 2
                dFCVWOffset = 2
            Case 3
                'BACK DART 2
                dFCVWOffset = 1.5
            Case 4
                'BACK DART 2
                dFCVWOffset = 1

        End Select

        ' Later pleats are placed from the previous WaistRightDart.X plus the spacing, with width
        ' BWDart. With a right end of -7.5, spacing 2 and BWDart 1, the next pleat runs from -5.5
        ' to -4.5.
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 1 / 4


                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)

                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Third pleat. It is measured from the second pleat's right end, and its top is 1/2 nearer
        ' the waist line.
        Select Case udtStyle.NumBWaistDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + BWDart / 2
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 1 / 2

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)


                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        ' Fourth pleat, drawn only when NumBWaistDarts is 4. Its spacing is 1, and its top is 3/4
        ' nearer the waist line.
        Select Case udtStyle.NumBWaistDarts
            Case 4
                WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                WaistRightDart.X = WaistLeftDart.X + BWDart
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                WaistDartCenter.Y = FinLength - udtSetting.LBDartLength + 3 / 4

                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

    End Sub

End Module
