''' <summary>
''' Drafts the waist, torso and side darts of sheath, dress and men's panels by working out dart
''' leg, tip and hem points and passing each segment to DrawDartLeg or DrawDartCenter. Dart widths
''' come from the hip-to-waist excess split over the dart count the style asks for. Each extra dart
''' is a copy of the first, moved sideways by a step that depends on the count and, in the sheath
''' and dress methods, made shorter. The module-level points are scratch state shared by all
''' methods, and the width functions also overwrite FWDart or BWDart as they compute. Front work
''' lies at negative X from centre front at zero, and back work is measured from centre back at
''' -gdBodyWidth.
''' </summary>
Module modSheathWaistDarts

    ''' <summary>
    ''' Scratch state shared by the methods below; each method assigns the points it reads before
    ''' drawing with them, so one drawing routine's values are only meaningful inside that call.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    Private CfHem As modStructures.Point2d
    Private FSideWaist As modStructures.Point2d
    Private FSideHip As modStructures.Point2d
    ''' <summary>
    ''' dpP0 and dpP1 hold the two ends of one segment at a time and are refilled before each
    ''' drawing call.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private FWaist As Double
    Private BWaist As Double
    Private FHip As Double
    Private BHip As Double
    Private BustAdj As Double
    ''' <summary>
    ''' Also written by the Get...DartWidth functions, so calling any of them changes these fields
    ''' even when the caller keeps the result in a local.
    ''' </summary>
    Private FWDart As Double
    Private BWDart As Double
    Private WaistLeftDart As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d
    Private WaistDartCenter As modStructures.Point2d
    Private FLDartPoint As modStructures.Point2d
    Private FUDartPoint As modStructures.Point2d
    Private BLDartPoint As modStructures.Point2d
    Private BUDartPoint As modStructures.Point2d

    Friend Sub SheathFrontWaistDarts()

        ' Cleared first so that a call leaving at the width check below does not keep the flag
        ' from an earlier pattern.
        gbFDartHemInt = False

        Dim bSheath As Boolean

        ' Only the exact style text "Sheath" turns on the hem-related drawing below; the legs
        ' above the waist are drawn for any style.
        If udtStyleText.UStyle = "Sheath" Then bSheath = True

        ' Waist Y for the dart legs; at 0.0 the waist lies on the X axis, with hip and side hem at
        ' negative Y.
        Dim Extension As Double = 0.0

        GetSkirtFinLength(FrontFinLength, BackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)

        ' Side waist sits 0.75 inside the hip width, the same 0.75 the width functions subtract,
        ' so the dart intake covers the span between the waist and this point.
        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = FrontFinLength

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth

        ' One torso dart's width from the excess divided by NumFTorsoDarts; below 0.125, including
        ' zero or negative excess, nothing is drawn and the layer and colour calls at the end are
        ' skipped.
        FWDart = GetFrontDartWidth(FWaist, FHip)

        If FWDart < 0.125 Then Exit Sub

        ' Hem line from centre front at X 0 to the side hem; its two ends can have different Y, so
        ' the line may slope.
        FSideHem.X = -FHip
        FSideHem.Y = -udtSetting.FinLength
        CfHem.X = 0.0
        CfHem.Y = FrontFinLength

        ' The waist ends straddle the upper dart point by half the width on each side. Example:
        ' FUDartPoint.X -4 and FWDart 1 give -4.5 and -3.5.
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        ' Default hem ends 0.25 either side of the dart centre; they keep these values unless the
        ' sheath hem branch replaces them with FindInt results.
        gdpRightDartInt1.X = WaistDartCenter.X + 0.25
        gdpLeftDartInt1.X = WaistDartCenter.X - 0.25

        WaistLeftDart.Y = Extension
        WaistRightDart.Y = Extension
        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y
        WaistDartCenter.Y = CfHem.Y

        ' True when the centre-front hem lies higher than -LFDartLength, so the lower dart would
        ' pass the hem; it picks the hem-ending branch and keeps the lower tip from moving for the
        ' second dart.
        If CfHem.Y > -udtSetting.LFDartLength Then gbFDartHemInt = True Else gbFDartHemInt = False

        ' FDarts values 8, 9, 12 and 13 draw no first dart, but the second dart further down is
        ' still drawn for two to four torso darts.
        Select Case udtStyle.FDarts
            Case 8, 9, 12, 13

            Case Else

                ' Upper half: both legs from the upper tip down to the waist, then a leg along the
                ' dart centre from the tip to the waist line.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bSheath = True Then

                    If gbFDartHemInt = True Then

                        ' Each lower leg, aimed from its waist point toward FLDartPoint, is cut
                        ' where it crosses the hem line and the crossing is written into
                        ' gdpRightDartInt1 or gdpLeftDartInt1.
                        FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                        FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)

                        ' The left end takes the right end's Y so both legs stop on one level when
                        ' the hem line slopes.
                        gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                        DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                        DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y
                        dpP1.X = FUDartPoint.X
                        dpP1.Y = gdpRightDartInt1.Y

                        DrawDartLeg(dpP0, dpP1)

                    Else

                        ' The lower tip lies above the hem, so the legs close at FLDartPoint and
                        ' form a full diamond.
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y
                        DrawDartCenter(dpP0, FLDartPoint)

                    End If

                End If

        End Select

        Dim InXU As Double
        Dim InYU As Double

        ' Steps for the second dart: InXU moves it toward the side seam, InYU shortens the upper
        ' half and, when the lower tip is free, the lower half. Counts other than 2 to 4 leave
        ' both at zero and draw no second dart.
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                InXU = 2.25
                InYU = 1
            Case 3
                InXU = 1.75
                InYU = 0.75
            Case 4
                InXU = 1.25
                InYU = 0.5
        End Select

        ' Changed only after the first dart is drawn, so the first dart keeps its full length.
        ' Example with 3 darts: an upper tip at Y 5 moves to 4.25.
        FUDartPoint.Y = FUDartPoint.Y - InYU

        ' A dart that meets the hem keeps its lower end on the hem, so only a free lower tip is
        ' raised.
        If gbFDartHemInt = False Then

            FLDartPoint.Y = FLDartPoint.Y + InYU

        End If

        ' Exactly one extra dart is drawn here whether the count is 2, 3 or 4; the count changes
        ' only the spacing and shortening.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4

                ' Moving both waist points by -InXU keeps the width and shifts the dart toward the
                ' side. Example with 2 darts: a first dart centred at -4 puts the second at -6.25.
                WaistLeftDart.X = WaistLeftDart.X - InXU
                WaistRightDart.X = WaistRightDart.X - InXU

                FUDartPoint.X = FUDartPoint.X - InXU
                ' The lower tip is put directly under the moved upper tip, whatever X it had
                ' before.
                FLDartPoint.X = FUDartPoint.X

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                ' The second dart's hem ends are fixed at centre ±0.25 on CfHem.Y; FindInt is not
                ' called for them.
                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CfHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CfHem.Y
                WaistDartCenter.Y = CfHem.Y

                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bSheath = True Then

                    ' Legs run straight from the waist to the fixed hem points, and the centre
                    ' line ends at WaistDartCenter, whose Y was set to the hem.
                    If gbFDartHemInt = True Then

                        DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                        DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y

                        DrawDartCenter(dpP1, WaistDartCenter)

                    Else

                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)
                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)

                    End If

                End If

        End Select

        ' Reached only when the width check passed; layer 0 and colUFront are passed to gActiveCAD
        ' once all front segments are drawn.
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Back counterpart of the front sheath darts, with centre back at -gdBodyWidth; the second
    ''' dart starts a gap to the right of the first instead of being shifted by a whole step.
    ''' </summary>
    Friend Sub SheathBackWaistDarts()

        Dim bSheath As Boolean
        If udtStyleText.UStyle = "Sheath" Then bSheath = True
        Dim Extension As Double = 0.0

        GetSkirtFinLength(BackFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)

        If BWDart < 0.125 Then Exit Sub

        ' The side hem lies BHip to the right of centre back. Example: gdBodyWidth 20 and BHip 9
        ' give X -11, with the centre-back hem at -20.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = -udtSetting.FinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = Extension
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = Extension

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        gdpRightDartInt1.X = WaistDartCenter.X + 0.25
        gdpRightDartInt1.Y = CbHem.Y
        gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
        gdpLeftDartInt1.Y = CbHem.Y
        WaistDartCenter.Y = CbHem.Y

        ' Same hem test as on the front, but against LBDartLength.
        If CbHem.Y > -udtSetting.LBDartLength Then gbBDartHemInt = True Else gbBDartHemInt = False

        ' BDarts 5 to 8 skip the first dart; here the centre line runs from the upper tip down to
        ' the waist.
        Select Case udtStyle.BDarts
            Case 5, 6, 7, 8

            Case Else

                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bSheath = True Then

                    If gbBDartHemInt = True Then

                        ' Lower legs aimed at BLDartPoint are cut at the back hem line from centre
                        ' back to the side hem.
                        FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                        FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)

                        gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                        DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                        DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistRightDart.Y
                        dpP1.X = BUDartPoint.X
                        dpP1.Y = gdpRightDartInt1.Y
                        DrawDartLeg(dpP0, dpP1)

                    Else

                        DrawDartLeg(BLDartPoint, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                        DrawDartLeg(BLDartPoint, WaistLeftDart)

                    End If

                End If

        End Select

        Dim InXU As Double
        Dim InYU As Double

        ' Back steps: InXU is the gap between the first dart's right leg and the second dart's
        ' left leg, and InYU shortens the dart as on the front.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                InXU = 2.0
                InYU = 1.0
            Case 3
                InXU = 1.5
                InYU = 0.75
            Case 4
                InXU = 1.0
                InYU = 0.5
        End Select

        BUDartPoint.Y = BUDartPoint.Y - InYU

        If gbBDartHemInt = False Then

            BLDartPoint.Y = BLDartPoint.Y + InYU

        End If

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4

                ' Order matters: the new left leg is taken from the old right leg before the right
                ' leg is overwritten. Example: legs at -16.5 and -15.5, BWDart 1 and InXU 2 give a
                ' second dart from -13.5 to -12.5, centred at -13.
                WaistLeftDart.X = WaistRightDart.X + InXU
                WaistRightDart.X = WaistLeftDart.X + BWDart

                ' Both tips are centred on the new dart; the upper tip keeps its shortened Y.
                BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CbHem.Y
                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bSheath = True Then

                    If gbBDartHemInt = True Then

                        ' The hem-ending legs go to the fixed Int2 points, and WaistDartCenter is
                        ' refilled from those two hem points so the centre line ends on the hem.
                        DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                        DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                        LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, WaistDartCenter)

                    Else

                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)

                    End If

                End If

        End Select

        ' Layer 1 and colUBack are set for the back, again only when the width check passed.
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub

    ''' <summary>
    ''' Dress waist darts with the waist at Y FinLength and tips LFDartLength below it. The right
    ''' leg sits where a torso dart's right leg would fall, half the torso dart width right of
    ''' FUDartPoint, and the dart's own width, taken from NumFWaistDarts, extends leftward from that
    ''' leg.
    ''' </summary>
    Friend Sub DressFrontWaistDarts()

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)

        FSideWaist.X = -(FHip - 0.75)
        FSideWaist.Y = udtSetting.FinLength

        FSideHip.X = -FHip
        FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth

        ' The torso-dart width only places the right leg; both calls overwrite FWDart, and the
        ' second call's value is the one kept.
        Dim dTemp As Double = GetFrontDartWidth(FWaist, FHip)
        FWDart = GetFrontWaistDartWidth(FWaist, FHip)

        If FWDart < 0.125 Then Exit Sub

        WaistRightDart.X = FUDartPoint.X + (dTemp / 2)
        WaistLeftDart.X = WaistRightDart.X - FWDart

        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.Y = udtSetting.FinLength
        ' The tip lies on the dart centre, LFDartLength below the waist.
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength

        DrawDartLeg(WaistDartCenter, WaistRightDart)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Dim InX As Double

        ' InX is the sideways step between the centres of successive darts; other counts leave 0
        ' and draw no extra darts.
        Select Case udtStyle.NumFWaistDarts
            Case 2
                InX = 2.25
            Case 3
                InX = 1.75
            Case 4
                InX = 1.25
        End Select

        ' Cascading selects add the second, third and fourth darts, so a NumFWaistDarts value from
        ' 2 to 4 draws that many darts. Each copy moves InX further left and ends 0.25 higher;
        ' example with 3 darts and LFDartLength 4: tips 4, 3.75 and 3.5 below the waist.
        Select Case udtStyle.NumFWaistDarts
            Case 2, 3, 4

                WaistLeftDart.X = WaistLeftDart.X - InX
                WaistRightDart.X = WaistRightDart.X - InX

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.25

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 3, 4

                WaistLeftDart.X = WaistLeftDart.X - InX
                WaistRightDart.X = WaistRightDart.X - InX

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.5

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

        Select Case udtStyle.NumFWaistDarts
            Case 4

                WaistLeftDart.X = WaistLeftDart.X - InX
                WaistRightDart.X = WaistRightDart.X - InX

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.75

                DrawDartLeg(WaistDartCenter, WaistRightDart)
                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                dpP1.X = WaistDartCenter.X
                dpP1.Y = WaistRightDart.Y
                DrawDartCenter(dpP1, WaistDartCenter)

        End Select

    End Sub

    ''' <summary>
    ''' Dress back darts centred on BUDartPoint at waist Y FinLength, with tips LBDartLength below;
    ''' further darts go to the right, each starting InX past the previous dart's right leg.
    ''' </summary>
    Friend Sub DressBackWaistDarts()

        Dim BChest As Double = udtMeas.Cf / 3 * 2

        GetSkirtFinLength(BackFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)


        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Width from NumBWaistDarts; below 0.125 nothing is drawn.
        BWDart = GetBackWaistDartWidth(BWaist, BHip)

        If BWDart < 0.125 Then Exit Sub

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = udtSetting.FinLength
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = udtSetting.FinLength

        WaistDartCenter.X = BUDartPoint.X
        WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength

        DrawDartLeg(WaistDartCenter, WaistRightDart)
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistLeftDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, WaistLeftDart)

        Dim InX As Double
        Select Case udtStyle.NumBWaistDarts
            Case 2
                InX = 2.0
            Case 3
                InX = 1.5
            Case 4
                InX = 1.0
        End Select

        ' As on the front, the three selects add darts 2, 3 and 4 in turn, each 0.25 shorter than
        ' the one before; each leg line reads the value set just before it, so the order must
        ' stay.
        Select Case udtStyle.NumBWaistDarts
            Case 2, 3, 4

                WaistLeftDart.X = WaistRightDart.X + InX
                WaistRightDart.X = WaistLeftDart.X + BWDart

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.25

                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 3, 4

                WaistLeftDart.X = WaistRightDart.X + InX
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.5

                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

        Select Case udtStyle.NumBWaistDarts
            Case 4

                WaistLeftDart.X = WaistRightDart.X + InX
                WaistRightDart.X = WaistLeftDart.X + BWDart

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LBDartLength + 0.75

                DrawDartLeg(WaistDartCenter, WaistLeftDart)
                DrawDartLeg(WaistDartCenter, WaistRightDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)

        End Select

    End Sub

    ''' <summary>
    ''' Splits the hip-to-waist excess, FHip - 0.75 - FWaist, evenly over NumFTorsoDarts. Example:
    ''' FHip 10 and FWaist 7 give 2.25, so each of 3 darts is 0.75. The result is also stored in
    ''' FWDart; a count outside 0 to 4 returns whatever FWDart held, and a waist above FHip - 0.75
    ''' gives a negative width.
    ''' </summary>
    Friend Function GetFrontDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        Select Case udtStyle.NumFTorsoDarts
            Case 0
                FWDart = 0.0
            Case 1
                FWDart = FHip - 0.75 - FWaist
            Case 2
                FWDart = ((FHip - 0.75) - FWaist) / 2
            Case 3
                FWDart = ((FHip - 0.75) - FWaist) / 3
            Case 4
                FWDart = ((FHip - 0.75) - FWaist) / 4
        End Select

        GetFrontDartWidth = FWDart

    End Function

    ''' <summary>
    ''' Same split driven by NumFWaistDarts for the dress waist darts; it also writes FWDart.
    ''' </summary>
    Friend Function GetFrontWaistDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        Select Case udtStyle.NumFWaistDarts
            Case 0
                FWDart = 0.0
            Case 1
                FWDart = FHip - 0.75 - FWaist
            Case 2
                FWDart = ((FHip - 0.75) - FWaist) / 2
            Case 3
                FWDart = ((FHip - 0.75) - FWaist) / 3
            Case 4
                FWDart = ((FHip - 0.75) - FWaist) / 4
        End Select

        GetFrontWaistDartWidth = FWDart

    End Function

    ''' <summary>
    ''' Back split over NumBTorsoDarts, stored in BWDart; a count outside 0 to 4 returns the
    ''' previous BWDart.
    ''' </summary>
    Friend Function GetBackDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        Select Case udtStyle.NumBTorsoDarts
            Case 0
                BWDart = 0.0
            Case 1
                BWDart = BHip - 0.75 - BWaist
            Case 2
                BWDart = (BHip - 0.75 - BWaist) / 2
            Case 3
                BWDart = (BHip - 0.75 - BWaist) / 3
            Case 4
                BWDart = ((BHip - 0.75) - BWaist) / 4
        End Select

        GetBackDartWidth = BWDart

    End Function

    ''' <summary>
    ''' Dress back split over NumBWaistDarts, with the same rules and the same write to BWDart.
    ''' </summary>
    Friend Function GetBackWaistDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        Select Case udtStyle.NumBWaistDarts
            Case 0
                BWDart = 0.0
            Case 1
                BWDart = BHip - 0.75 - BWaist
            Case 2
                BWDart = ((BHip - 0.75) - BWaist) / 2
            Case 3
                BWDart = ((BHip - 0.75) - BWaist) / 3
            Case 4
                BWDart = ((BHip - 0.75) - BWaist) / 4
        End Select

        GetBackWaistDartWidth = BWDart


    End Function

    ''' <summary>
    ''' Draws each men's front torso dart as a diamond: a centre line from UFDartLength above the
    ''' waist to LFDartLength below, two upper legs from the top tip to the waist at Y 0, and two
    ''' lower legs from the waist to the bottom tip. One dart takes the whole DartWidth and two
    ''' darts take half each; any other count keeps a half width of 0, so the legs lie on the centre
    ''' line.
    ''' </summary>
    Friend Sub DrawMenFrontWaistDarts()

        Dim RHalf As Double
        Dim dblHalfDart As Double = 0.0

        Select Case udtStyle.NumFTorsoDarts
            Case 1
                dblHalfDart = udtSetting.DartWidth / 2
            Case 2
                dblHalfDart = udtSetting.DartWidth / 4
        End Select

        ' The first dart sits FTorsoDartPosition to the left of centre front.
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartCenter(dpP0, dpP1)

        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        dpP1.X = -udtSetting.FTorsoDartPosition - dblHalfDart
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        dpP1.X = -udtSetting.FTorsoDartPosition + dblHalfDart
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -udtSetting.FTorsoDartPosition - dblHalfDart
        dpP0.Y = 0.0
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -udtSetting.FTorsoDartPosition + dblHalfDart
        dpP0.Y = 0.0
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)

        If udtStyle.NumFTorsoDarts = 2 Then

            ' The second dart sits half the position again further out; example:
            ' FTorsoDartPosition 4 puts it at X -6.
            RHalf = udtSetting.FTorsoDartPosition / 2

            dpP0.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP0.Y = udtSetting.UFDartLength
            dpP1.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP1.Y = -udtSetting.LFDartLength
            DrawDartCenter(dpP0, dpP1)

            dpP0.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP0.Y = udtSetting.UFDartLength
            dpP1.X = -(udtSetting.FTorsoDartPosition + RHalf) - dblHalfDart
            dpP1.Y = 0.0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP0.Y = udtSetting.UFDartLength
            dpP1.X = -(udtSetting.FTorsoDartPosition + RHalf) + dblHalfDart
            dpP1.Y = 0.0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(udtSetting.FTorsoDartPosition + RHalf) - dblHalfDart
            dpP0.Y = 0.0
            dpP1.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP1.Y = -udtSetting.LFDartLength
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(udtSetting.FTorsoDartPosition + RHalf) + dblHalfDart
            dpP0.Y = 0.0
            dpP1.X = -(udtSetting.FTorsoDartPosition + RHalf)
            dpP1.Y = -udtSetting.LFDartLength
            DrawDartLeg(dpP0, dpP1)

            Exit Sub

        End If


    End Sub

    ''' <summary>
    ''' Back version of the diamond darts with the same width rules, positions measured from centre
    ''' back at -gdBodyWidth toward the side. Example: gdBodyWidth 20 and BTorsoDartPosition 4 put
    ''' the darts at X -16 and -14.
    ''' </summary>
    Friend Sub DrawMenBackWaistDarts()

        Dim RHalf As Double
        Dim dblHalfDart As Double = 0.0

        Select Case udtStyle.NumBTorsoDarts
            Case 1
                dblHalfDart = udtSetting.DartWidth / 2
            Case 2
                dblHalfDart = udtSetting.DartWidth / 4
        End Select

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = udtSetting.UBDartLength
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartCenter(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = udtSetting.UBDartLength
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dblHalfDart
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = udtSetting.UBDartLength
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dblHalfDart
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dblHalfDart
        dpP0.Y = 0.0
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dblHalfDart
        dpP0.Y = 0.0
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts = 2 Then

            RHalf = udtSetting.BTorsoDartPosition / 2

            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP0.Y = udtSetting.UBDartLength
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartCenter(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP0.Y = udtSetting.UBDartLength
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf)) - dblHalfDart
            dpP1.Y = 0.0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP0.Y = udtSetting.UBDartLength
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf)) + dblHalfDart
            dpP1.Y = 0.0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf)) - dblHalfDart
            dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf)) + dblHalfDart
            dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + RHalf))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartLeg(dpP0, dpP1)

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Draws a one-sided dart on the front side seam: a leg from the side at armhole depth in to
    ''' the waist at Y 0, then back out to the side LFDartLength below. The waist point moves
    ''' ddSpace toward centre front: the full DartWidth for WaistFit 1, half for 2, none otherwise,
    ''' so both legs then run along the side. Example: FChest 9 and ddSpace 1 give a waist point at
    ''' X -8.
    ''' </summary>
    Friend Sub DrawFrontSideDarts(ByVal FChest As Double, ByVal ArmDepth As modStructures.Point2d)


        Dim ddSpace As Double = 0.0


        Select Case udtStyle.WaistFit
            Case 1
                ddSpace = udtSetting.DartWidth
            Case 2
                ddSpace = udtSetting.DartWidth / 2
        End Select


        dpP0.X = -FChest
        dpP0.Y = ArmDepth.Y
        dpP1.X = -(FChest - ddSpace)
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP1.Y = -udtSetting.LFDartLength

        dpP0.X = -(FChest - ddSpace)
        dpP0.Y = 0.0
        dpP1.X = -FChest
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Back counterpart: the seam is at -(gdBodyWidth - BChest) and the waist point moves ddSpace
    ''' toward centre back. Example: gdBodyWidth 20, BChest 9 and ddSpace 1 give the seam at -11 and
    ''' the waist point at -12.
    ''' </summary>
    Friend Sub DrawBackSideDarts(ByVal BChest As Double, ByVal BArmDepth As modStructures.Point2d)


        Dim ddSpace As Double = 0.0


        Select Case udtStyle.WaistFit
            Case 1
                ddSpace = udtSetting.DartWidth
            Case 2
                ddSpace = udtSetting.DartWidth / 2
        End Select


        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = BArmDepth.Y
        dpP1.X = -(gdBodyWidth - (BChest - ddSpace))
        dpP1.Y = 0.0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - (BChest - ddSpace))
        dpP0.Y = 0.0
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)

    End Sub

End Module
