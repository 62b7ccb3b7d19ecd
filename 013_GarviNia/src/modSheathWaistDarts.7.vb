' Draws the waist darts and pleats of a sheath dress pattern: extra back peplum darts, the front
' and back lining darts, and the front dress waist darts with their pleats. Each routine first
' calls the Get* helpers to refresh the shared measurements and dart points. It then works out a
' dart width, draws one dart with DrawDartLeg and DrawDartCenter, and moves the same shared points
' sideways for each further dart. The routines share module-level state rather than passing it:
' WaistLeftDart, WaistRightDart, WaistDartCenter, the dpP0/dpP1/dpP2 scratch points, the
' hem-intersection points and the gbFDartHemInt/gbBDartHemInt flags.
Option Explicit On

Partial Module modSheathWaistDarts
#Region "Waist Darts Sheath"

    ''' <summary>
    ''' Draws the back top dart and then up to three peplum darts at the waist, each placed to one
    ''' side of the previous one. BUDartPoint is ByVal, so its changes stay local. The two waist
    ''' points are ByRef, so the caller gets back the ends of the last dart drawn.
    ''' </summary>
    Friend Sub PeplumBackWaistPleats(ByVal BUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim bularge As Double
        Dim bsmall As Double

        ' BackFinLength is read after this call and becomes the waist-line Y of the peplum darts
        ' below.
        Call GetDressWaistLength(FrontFinLength, BackFinLength)

        ' modify back darts
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength

        ' back dart width
        BWDart = Math.Abs(WaistRightDart.X - WaistLeftDart.X)
        ' A dart narrower than 0.125 draws nothing and leaves both ByRef points unchanged. For
        ' example, ends at X 3.0 and 2.0 give a width of 1.0, which is drawn.
        If BWDart < 0.125 Then Exit Sub

        ' draw back top dart
        Dim dpP As Point2d

        ' Back dart styles 5 to 8 skip the top dart, but the peplum darts below are still drawn.
        Select Case udtStyle.BDarts

            Case 5, 6, 7, 8

            Case Else
                ' The legs start half a dart width either side of the apex at its lowered Y, so
                ' the top of this dart is as wide as its waist opening.
                dpP.X = BUDartPoint.X + BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistRightDart)
                dpP.X = BUDartPoint.X - BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistLeftDart)

                ' dpP0 is module-level scratch, reused here as the waist end of the centre line.
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

        End Select

        ' set back bodice dart interval
        Select Case udtStyle.NumBTorsoDarts
            ' Fewer darts get wider spacing and larger apex steps. With a count outside 2 to 4,
            ' both values stay 0 and no peplum dart is drawn.
            Case 2
                bularge = 2.0
                bsmall = 1.0

            Case 3
                bularge = 1.5
                bsmall = 0.75

            Case 4
                bularge = 1.0
                bsmall = 0.5

        End Select

        ' draw back peplum darts
        ' set dart points
        BUDartPoint.Y = BUDartPoint.Y - bsmall

        ' All peplum dart ends sit on the back waist line, not on the Y the caller passed in.
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        ' draw dart 1
        Select Case udtStyle.NumBTorsoDarts

            Case 2, 3, 4

                ' Each new dart starts bularge past the previous right end and keeps the same
                ' width. For example, with 3 darts, right end 3.0 and width 1.0: left 4.5, right
                ' 5.5, apex X 5.0.
                WaistLeftDart.X = WaistRightDart.X + bularge
                WaistRightDart.X = WaistLeftDart.X + BWDart

                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                dpP.X = BUDartPoint.X + BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistRightDart)
                dpP.X = BUDartPoint.X - BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

        End Select

        ' Each further dart's apex moves another bsmall in Y, so the darts are staggered in
        ' length.
        BUDartPoint.Y = BUDartPoint.Y - bsmall

        ' draw dart 2
        Select Case udtStyle.NumBTorsoDarts

            Case 3, 4

                WaistLeftDart.X = WaistRightDart.X + bularge
                WaistRightDart.X = WaistLeftDart.X + BWDart

                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                dpP.X = BUDartPoint.X + BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistRightDart)
                dpP.X = BUDartPoint.X - BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

        End Select

        ' With 4 darts, the third peplum dart's apex ends up 3 × 0.5 below the top dart's apex.
        BUDartPoint.Y = BUDartPoint.Y - bsmall

        ' draw dart 3
        Select Case udtStyle.NumBTorsoDarts

            Case 4

                WaistLeftDart.X = WaistRightDart.X + bularge
                WaistRightDart.X = WaistLeftDart.X + BWDart

                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                dpP.X = BUDartPoint.X + BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistRightDart)
                dpP.X = BUDartPoint.X - BWDart / 2
                dpP.Y = BUDartPoint.Y
                Call DrawDartLeg(dpP, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

        End Select

    End Sub

    ''' <summary>
    ''' Draws two front lining waist darts on the side chosen by giFBodySide. The second dart is
    ''' shifted by 2.25 and shortened by 1. Whether the darts stop at their lower point or are cut
    ''' at the hem depends on the style and the hem height.
    ''' </summary>
    Friend Sub SheathFrontLiningWaistDarts()

        Dim fbulge As Double
        Dim fsmall As Double
        Dim singlecrzheight As Boolean
        Dim sFwaist As Double

        ' set flags and variables
        Select Case udtStyleText.UStyle

            ' Peplum, Box and Cropped get only the upper part of each dart. Peplum also lifts the
            ' waist line by RaiseWaist. Every other style also draws the lower part.
            Case "Peplum"

                singlecrzheight = False
                sFwaist = -udtSetting.RaiseWaist

            Case "Box", "Cropped"

                singlecrzheight = False
                sFwaist = 0

            Case Else

                singlecrzheight = True
                sFwaist = 0

        End Select

        ' Cleared first, so the flag stays False for styles that never test the hem.
        gbFDartHemInt = False

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call BustCupAdjustment(BustAdj)

        Select Case giFBodySide

            Case 0

                ' Side 0 is drawn at negative X and side 1 mirrors it. The side waist is set 0.75
                ' in from the hip.
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = FrontFinLength

                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth

            Case 1

                FSideWaist.X = FHip - 0.75
                FSideWaist.Y = FrontFinLength

                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth

        End Select

        ' front dart width
        FWDart = (FHip - 0.75 - FWaist) / 2

        ' The dart width is half the difference between the reduced hip and the waist, with a
        ' floor of 0.125. For example, FHip 10 and FWaist 7 give (10 − 0.75 − 7) / 2 = 1.125.
        If FWDart < 0.125 Then FWDart = 0.125

        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        Select Case giFBodySide

            Case 0

                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2

                ' Until FindInt replaces them, the hem points default to 0.25 either side of the
                ' dart centre, with the sign flipped for side 1.
                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25

            Case 1

                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25

        End Select

        WaistLeftDart.Y = sFwaist
        WaistRightDart.Y = sFwaist

        ' The default hem points and the centre both sit at the front hem Y.
        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y

        WaistDartCenter.Y = CfHem.Y

        If singlecrzheight = True Then

            ' The dart is cut at the hem when the hem lies above the dart's lower reach. For
            ' example, LFDartLength 7 and hem Y −5 give −5 > −7, so the dart is cut.
            If CfHem.Y > -udtSetting.LFDartLength Then

                gbFDartHemInt = True

            Else

                gbFDartHemInt = False

            End If

        End If

        ' draw front upper dart
        If udtStyleText.UStyle <> "Dolman" And udtStyleText.UStyle <> "Kimono" Then

            ' draw center dart 1
            Select Case udtStyle.FDarts

                ' Front dart styles 8, 9, 12 and 13 skip the first centre dart. Dolman and Kimono
                ' skip it as well.
                Case 8, 9, 12, 13

                Case Else

                    ' Each upper leg runs from the apex to a waist end, and a third line runs from
                    ' the apex straight down to the waist.
                    Call DrawDartLeg(FUDartPoint, WaistRightDart)
                    Call DrawDartLeg(FUDartPoint, WaistLeftDart)

                    dpP1.X = FUDartPoint.X
                    dpP1.Y = WaistRightDart.Y
                    Call DrawDartLeg(FUDartPoint, dpP1)

                    If singlecrzheight = True Then

                        If gbFDartHemInt = True Then

                            ' calc and draw dart intersection points
                            Call FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            ' Each lower leg is aimed at FLDartPoint but cut where it crosses the
                            ' hem line from CfHem to FSideHem.
                            Call FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)

                            ' Copying Y puts both cut points on one level, so the centre line
                            ' below ends at a single height.
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                            Call DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y

                            Call DrawDartLeg(dpP0, dpP1)

                        Else

                            ' draw full dart
                            Call DrawDartLeg(FLDartPoint, WaistRightDart)
                            Call DrawDartLeg(FLDartPoint, WaistLeftDart)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            Call DrawDartCenter(dpP0, FLDartPoint)

                        End If

                    End If

            End Select

        End If

        ' The second dart is offset 2.25 sideways, and its apexes are pulled 1 unit in.
        fbulge = 2.25
        fsmall = 1

        ' modify center front dart points and draw dart 2
        FUDartPoint.Y = FUDartPoint.Y - fsmall

        ' The lower point moves only when it is used. When the dart is cut at the hem, the hem
        ' points set below are used instead.
        If gbFDartHemInt = False Then FLDartPoint.Y = FLDartPoint.Y + fsmall

        Select Case giFBodySide

            Case 0

                WaistLeftDart.X = WaistLeftDart.X - fbulge
                WaistRightDart.X = WaistRightDart.X - fbulge

                FUDartPoint.X = FUDartPoint.X - fbulge
                FLDartPoint.X = FUDartPoint.X

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CfHem.Y

                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CfHem.Y

                WaistDartCenter.Y = CfHem.Y


            ' For side 1, the upper apex X is taken from FLDartPoint, not FUDartPoint, before the
            ' shift.
            Case 1

                WaistLeftDart.X = WaistLeftDart.X + fbulge
                WaistRightDart.X = WaistRightDart.X + fbulge

                FUDartPoint.X = FLDartPoint.X + fbulge
                FLDartPoint.X = FLDartPoint.X + fbulge

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CfHem.Y

                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CfHem.Y

                WaistDartCenter.Y = CfHem.Y

        End Select

        ' The second dart is drawn for every style, including Dolman, Kimono and the skipped dart
        ' styles above.
        Call DrawDartLeg(FUDartPoint, WaistRightDart)
        Call DrawDartLeg(FUDartPoint, WaistLeftDart)

        dpP1.X = FUDartPoint.X
        dpP1.Y = WaistRightDart.Y
        Call DrawDartLeg(FUDartPoint, dpP1)


        If singlecrzheight = True Then

            If gbFDartHemInt = True Then

                ' When both conditions hold, the legs run to FLDartPoint rather than being stopped
                ' at the hem.
                If giGarmentType = 3 And udtStyle.ULength = 4 Then

                    Call DrawDartLeg(WaistRightDart, FLDartPoint)
                    Call DrawDartLeg(WaistLeftDart, FLDartPoint)

                    dpP0.X = FUDartPoint.X
                    dpP0.Y = WaistRightDart.Y

                    dpP1.X = FUDartPoint.X
                    dpP1.Y = FLDartPoint.Y

                    Call DrawDartLeg(dpP0, dpP1)

                Else

                    ' These hem points come from the defaults set above, 0.25 either side of
                    ' centre, so this dart narrows to a width of 0.5 at the hem.
                    Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                    Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                    dpP1.X = FUDartPoint.X
                    dpP1.Y = WaistRightDart.Y
                    Call DrawDartCenter(dpP1, WaistDartCenter)

                End If

            Else

                Call DrawDartLeg(FLDartPoint, WaistRightDart)
                Call DrawDartLeg(FLDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                Call DrawDartCenter(dpP1, FLDartPoint)

            End If

        End If

        ' reset layer
        gActiveCAD.SetLayer(-1, 100)
        ' Together with the SetLayer call above, this puts the CAD drawing state back to the front
        ' settings before returning.
        gActiveCAD.SetColor(-1, colUFront)

    End Sub
    ''' <summary>
    ''' Back lining version of the two-dart routine. X is measured from the centre back at
    ''' −gdBodyWidth, and the second dart is placed 2 beyond the first.
    ''' </summary>
    Friend Sub SheathBackLiningWaistDarts()

        Dim bbulge As Double
        Dim bsmall As Double
        Dim singlecrzheight As Boolean
        Dim sBwaist As Double

        ' Cleared before the early exit below, so a skipped dart leaves the flag False.
        gbBDartHemInt = False

        ' set flags and variables
        Select Case udtStyleText.UStyle

            Case "Peplum"

                singlecrzheight = False
                sBwaist = -udtSetting.RaiseWaist

            Case "Box", "Cropped"

                singlecrzheight = False
                sBwaist = 0

            Case Else

                singlecrzheight = True
                sBwaist = 0

        End Select

        Call GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        ' A shaped back adds 1 to the waist, which narrows each dart by 0.5. For example, BHip 10
        ' and BWaist 7 give 1.125, and a shaped back gives 0.625.
        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1

        BWDart = (BHip - 0.75 - BWaist) / 2

        If BWDart < 0.125 Then Exit Sub

        ' Hem and side positions are offset by gdBodyWidth so that the centre back sits at X =
        ' −gdBodyWidth.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        Select Case giBBodySide

            Case 0

                ' On side 0 the left end has the smaller X. Side 1 swaps the ends, and the default
                ' hem offsets swap sign with them.
                WaistLeftDart.X = BUDartPoint.X - BWDart / 2
                WaistLeftDart.Y = sBwaist

                WaistRightDart.X = BUDartPoint.X + BWDart / 2
                WaistRightDart.Y = sBwaist

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpRightDartInt1.Y = CbHem.Y

                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.Y = CbHem.Y

                WaistDartCenter.Y = CbHem.Y

            Case 1

                WaistLeftDart.X = BUDartPoint.X + BWDart / 2
                WaistLeftDart.Y = sBwaist

                WaistRightDart.X = BUDartPoint.X - BWDart / 2
                WaistRightDart.Y = sBwaist

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpRightDartInt1.Y = CbHem.Y

                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.Y = CbHem.Y

                WaistDartCenter.Y = CbHem.Y

        End Select


        If singlecrzheight = True Then

            ' Same hem test as the front, but using LBDartLength.
            If CbHem.Y > -udtSetting.LBDartLength Then

                gbBDartHemInt = True

            Else

                gbBDartHemInt = False

            End If

        End If

        ' draw back dart 1
        Select Case udtStyle.BDarts

            ' Back dart styles 5 to 8 skip the first dart, but the second back dart is still
            ' drawn.
            Case 5, 6, 7, 8

            Case Else

                Call DrawDartLeg(BUDartPoint, WaistRightDart)
                Call DrawDartLeg(BUDartPoint, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(BUDartPoint, dpP0)

                If singlecrzheight = True Then


                    If gbBDartHemInt = True Then

                        ' angle back dart to hem
                        Call FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                        ' Both legs are aimed at BLDartPoint and cut at the hem line from CbHem to
                        ' BSideHem.
                        Call FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)

                        gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                        Call DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                        Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistRightDart.Y

                        dpP1.X = BUDartPoint.X
                        dpP1.Y = gdpRightDartInt1.Y

                        Call DrawDartLeg(dpP0, dpP1)

                    Else

                        ' When the dart stays clear of the hem, the legs and the centre line meet
                        ' at BLDartPoint.
                        Call DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        Call DrawDartCenter(dpP0, BLDartPoint)

                        Call DrawDartLeg(BLDartPoint, WaistLeftDart)

                    End If

                End If

        End Select

        ' modify center back dart points
        bbulge = 2
        bsmall = 1

        ' The second dart's upper apex moves 1 in Y. Its lower apex also moves when the dart is
        ' not cut at the hem.
        BUDartPoint.Y = BUDartPoint.Y - bsmall

        If gbBDartHemInt = False Then BLDartPoint.Y = BLDartPoint.Y + bsmall


        ' draw back dart 2
        Select Case giBBodySide

            Case 0

                ' The second dart starts 2 past the first dart's right end and keeps the same
                ' width. For example, right end 3 and width 1 give left 5, right 6 and apex 5.5.
                WaistLeftDart.X = WaistRightDart.X + bbulge
                WaistRightDart.X = WaistLeftDart.X + BWDart

                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                gdpRightDartInt2.Y = CbHem.Y

                gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt2.Y = CbHem.Y

                WaistDartCenter.Y = CbHem.Y

            Case 1

                ' On side 1 the dart is placed the other way. For example, right end 3.5 and width
                ' 1 give left 0.5, right 1.5 and apex 1.0.
                WaistLeftDart.X = WaistRightDart.X - BWDart - bbulge
                WaistRightDart.X = WaistLeftDart.X + BWDart

                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = BUDartPoint.X

                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                gdpRightDartInt2.Y = CbHem.Y

                gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt2.Y = CbHem.Y

                WaistDartCenter.Y = CbHem.Y

        End Select

        Call DrawDartLeg(BUDartPoint, WaistLeftDart)
        Call DrawDartLeg(BUDartPoint, WaistRightDart)

        dpP0.X = BUDartPoint.X
        dpP0.Y = WaistLeftDart.Y
        Call DrawDartCenter(BUDartPoint, dpP0)

        If singlecrzheight = True Then

            If gbBDartHemInt = True Then

                ' With this garment type and length, the lower legs go to BLDartPoint instead of
                ' the hem points.
                If giGarmentType = 3 And udtStyle.ULength = 4 Then

                    Call DrawDartLeg(WaistRightDart, BLDartPoint)
                    Call DrawDartLeg(WaistLeftDart, BLDartPoint)

                    dpP0.X = BUDartPoint.X
                    dpP0.Y = WaistRightDart.Y

                    dpP1.X = BUDartPoint.X
                    dpP1.Y = BLDartPoint.Y

                    Call DrawDartLeg(dpP0, dpP1)

                Else
                    Call DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                    Call DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                    ' The centre line ends at the midpoint of the two hem points, recomputed from
                    ' them.
                    WaistDartCenter = LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)

                    dpP0.X = BUDartPoint.X
                    dpP0.Y = WaistLeftDart.Y
                    Call DrawDartCenter(dpP0, WaistDartCenter)

                End If

            Else

                Call DrawDartLeg(BLDartPoint, WaistLeftDart)
                Call DrawDartLeg(BLDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                Call DrawDartCenter(dpP0, BLDartPoint)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws the front dress waist dart and up to three pleats beside it, unless waist pleats are
    ''' selected.
    ''' </summary>
    Friend Sub DressFrontWaistDarts()

        Dim fbulge, ftemp As Double

        ' Waist pleats replace this whole routine.
        If udtStyle.FWaistPleats = True Then

            DressFrontWaistPleats()

        Else

            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' get waist hip measurements
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call BustCupAdjustment(BustAdj)

            ' waist-hip points

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = udtSetting.FinLength

            FSideHip.X = -FHip
            FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth

            ' front dart width
            ftemp = GetFrontDartWidth(FWaist, FHip)

            ' ftemp fixes where the right end of the dart sits, and FWDart sets how wide the dart
            ' is. Darts under 0.125 are skipped entirely.
            FWDart = GetFrontWaistDartWidth(FWaist, FHip)

            If FWDart < 0.125 Then Exit Sub

            ' draw front waist darts

            WaistRightDart.X = FUDartPoint.X + ftemp / 2
            ' The dart is anchored at its right end, so a change in FWDart moves only the left
            ' end.
            WaistLeftDart.X = WaistRightDart.X - FWDart

            WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

            WaistLeftDart.Y = udtSetting.FinLength
            WaistRightDart.Y = udtSetting.FinLength
            ' The dart point sits LFDartLength below the waist. For example, FinLength 10 and
            ' LFDartLength 4 put it at 6.
            WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength


            ' Shape 1 draws curved legs guided by a point 0.25 below each waist end. Other shapes
            ' use straight legs.
            Select Case udtStyle.FDartShape
                Case 1
                    dpP2.X = WaistRightDart.X
                    dpP2.Y = WaistRightDart.Y - 0.25
                    Call DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistRightDart)
                    dpP2.X = WaistLeftDart.X
                    dpP2.Y = WaistLeftDart.Y - 0.25
                    Call DrawCurvedUpperDartLeg(WaistDartCenter, dpP2, WaistLeftDart)

                Case Else
                    Call DrawDartLeg(WaistDartCenter, WaistRightDart)
                    Call DrawDartLeg(WaistDartCenter, WaistLeftDart)

            End Select


            dpP0.X = WaistDartCenter.X
            dpP0.Y = WaistRightDart.Y
            Call DrawDartCenter(dpP0, WaistDartCenter)

            ' draw waist pleats

            Select Case udtStyle.NumFWaistDarts

                ' Fewer pleats get wider spacing. A count outside 2 to 4 leaves fbulge at 0 and
                ' draws no pleat.
                Case 2
                    fbulge = 2.25

                Case 3
                    fbulge = 1.75

                Case 4
                    fbulge = 1.25

            End Select

            ' draw waist pleat 1
            Select Case udtStyle.NumFWaistDarts

                Case 2, 3, 4

                    ' Each pleat keeps the dart's width and moves fbulge toward negative X from
                    ' the previous one.
                    WaistLeftDart.X = WaistLeftDart.X - fbulge
                    WaistRightDart.X = WaistRightDart.X - fbulge

                    WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                    ' Each pleat ends 0.25 shorter than the one before: +0.25, +0.5 and +0.75
                    ' above the dart point. With the example above, that gives 6.25, 6.5 and 6.75.
                    WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.25

                    Call DrawDartLeg(WaistDartCenter, WaistRightDart)
                    Call DrawDartLeg(WaistDartCenter, WaistLeftDart)

                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y

                    Call DrawDartCenter(dpP1, WaistDartCenter)

            End Select

            ' draw waist pleat 2
            Select Case udtStyle.NumFWaistDarts

                Case 3, 4

                    WaistLeftDart.X = WaistLeftDart.X - fbulge
                    WaistRightDart.X = WaistRightDart.X - fbulge

                    WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                    WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.5

                    Call DrawDartLeg(WaistDartCenter, WaistRightDart)
                    Call DrawDartLeg(WaistDartCenter, WaistLeftDart)

                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y

                    Call DrawDartCenter(dpP1, WaistDartCenter)

            End Select

            ' draw waist pleat 3
            Select Case udtStyle.NumFWaistDarts

                Case 4

                    WaistLeftDart.X = WaistLeftDart.X - fbulge
                    WaistRightDart.X = WaistRightDart.X - fbulge

                    WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)

                    WaistDartCenter.Y = udtSetting.FinLength - udtSetting.LFDartLength + 0.75

                    Call DrawDartLeg(WaistDartCenter, WaistRightDart)
                    Call DrawDartLeg(WaistDartCenter, WaistLeftDart)

                    dpP1.X = WaistDartCenter.X
                    dpP1.Y = WaistRightDart.Y

                    Call DrawDartCenter(dpP1, WaistDartCenter)

            End Select

        End If

    End Sub

#End Region

End Module
