' Draws the front waist darts of a sheath-style pattern piece on the active CAD drawing, or hands
' the job to the pleat routine when the style asks for front waist pleats. The garment type and
' length decide two things first: whether darts get lower legs below the waist (HemHalf), and how
' far the waist line is dropped (BrDrop). Shared lengths, dart points, waist and hip values are
' then refreshed. The first dart is placed around the upper dart point, and gbFDartHemInt records
' whether the hem cuts the lower legs; the flag stays set after the routine returns. Depending on
' NumFTorsoDarts, up to three more darts follow, each shifted sideways by LegDrop and shortened by
' LDropB, and each one reuses and changes the same global points, so these blocks must run in
' order.
Option Strict Off
Option Explicit On

Imports GarviNia.modCalc
Imports GarviNia.modConstants
Imports GarviNia.modDartCalculations
Imports GarviNia.modLIBGlobals
Imports GarviNia.modLayerConstants
Imports GarviNia.modMarkings
Imports GarviNia.modSettings
Imports GarviNia.modSheathStyleDefinitions
Imports GarviNia.modStructures

Partial Module modSheathWaistDarts


#Region "Sheath Front Waist Darts"

    ''' <summary>
    ''' Works entirely through shared state and takes no arguments. It reads udtStyle, udtStyleText,
    ''' udtSetting, giGarmentType and giFBodySide, overwrites the global dart and hem points, and
    ''' draws through gActiveCAD, so the style and settings must be set before it is called.
    ''' </summary>
    Friend Sub SheathFrontWaistDarts()

        ' Sideways spacing between successive darts; it stays 0 unless NumFTorsoDarts is 4, 5 or
        ' 6.
        Dim LegDrop As Double
        ' Nothing on a Boolean gives False, so types the Select below skips (coats, tabletop,
        ' skirt-pants) draw no lower dart legs. The same holds for skirt or pants lengths other
        ' than waist and foot.
        Dim HemHalf As Boolean = Nothing
        ' Y given to both waist dart ends. It starts at 0 and only hip or low lengths make it
        ' negative: with Blousing 1 both waist ends sit at Y = -1.
        Dim BrDrop As Double
        ' Per-dart shortening step; while it is 0 the repeated shortening lines below change
        ' nothing.
        Dim LDropB As Double

        ' Pleats replace darts entirely, and the routine returns before gbFDartHemInt is cleared
        ' or any layer is changed.
        If udtStyle.FWaistPleats Then
            SheathFrontWaistPleats()
            Exit Sub
        End If

        ' Cleared on every dart run so a True left from an earlier garment does not carry into
        ' this one.
        gbFDartHemInt = False
        Select Case giGarmentType
            Case gcSheath, gcVJacket
                ' A wrap style keeps HemHalf False, so only the upper dart legs and centre line
                ' are drawn for it.
                If udtStyleText.UStyle = "Wrap" Then
                    HemHalf = False
                    BrDrop = 0
                Else
                    HemHalf = True
                    BrDrop = 0
                End If
            Case gcSkirt, gcVSkirt, gcBelt
                HemHalf = True
                BrDrop = 0
            ' For these types HemHalf comes from the first Select and BrDrop from the second; a
            ' waist length sets HemHalf but leaves BrDrop at 0.
            Case gcSkt, gcSktBalance, gcPants, gcVPants, gcSuit
                Select Case udtStyle.ULength
                    Case gcWaist, gcFoot
                        HemHalf = True
                End Select
                Select Case udtStyle.ULength
                    Case gcHip
                        BrDrop = -udtSetting.Blousing
                    Case gcLow
                        BrDrop = -udtSetting.RaiseWaist
                    Case gcFoot
                        BrDrop = 0
                End Select
            Case gcDress, gcDDress
                ' Only a waist-length dress gets lower legs, while any length other than hip or
                ' low keeps the drop at 0.
                If udtStyle.ULength = gcWaist Then
                    HemHalf = True
                End If
                Select Case udtStyle.ULength
                    Case gcHip
                        BrDrop = -udtSetting.Blousing
                    Case gcLow
                        BrDrop = -udtSetting.RaiseWaist

                    Case Else
                        BrDrop = 0
                End Select
            ' These types keep the defaults of HemHalf False and BrDrop 0.
            Case gcCoat, gcWklen, gcFjkt
            Case gcTabletop
            Case gcSktPnt, gcSktPnt7
        End Select


        ' These five calls come before any point is placed, and everything below reads the
        ' lengths, dart points, waist and hip values passed to them.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)

        ' Moves the upper dart point by the upper dart length setting: with the point at Y = 4 and
        ' UFDartLength 1, it lands at Y = 3.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength

        ' The right side is drawn mirrored with negative X. For FHip 10, the right side waist sits
        ' at X = -9.25 and the side hip at X = -10, while the left side uses +9.25 and +10.
        Select Case giFBodySide
            Case gcRightSide
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = FrontFinLength
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case gcLeftSide
                FSideWaist.X = FHip - 0.75
                FSideWaist.Y = FrontFinLength
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select


        ' A dress shirt uses a fixed 1/2 width; every other style derives the width from the front
        ' waist and hip.
        Select Case udtStyleText.UStyle
            Case = "Dress Shirt"
                FWDart = 1 / 2
            Case Else
                FWDart = GetFrontDartWidth(FWaist, FHip)

        End Select


        ' Keeps a usable width: a computed width below 1/8, including zero or negative, becomes
        ' 1/8, so the two waist ends never coincide.
        If FWDart < 1 / 8 Then FWDart = 1 / 8

        ' The hem line runs from the centre front at X = 0 to the side at -FHip; FindInt uses it
        ' below to cut dart legs that would pass the hem.
        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' Both branches place the waist ends FWDart/2 either side of FUDartPoint.X at height
        ' BrDrop: with FUDartPoint.X 3 and FWDart 1, they land at 2.5 and 3.5. The Int1 points are
        ' provisional lower ends 1/4 either side of WaistDartCenter, swapped between body sides.
        Select Case udtStyle.FDarts
            Case gcFPleats
                Select Case giFBodySide
                    Case gcRightSide
                        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                        WaistLeftDart.Y = BrDrop
                        WaistRightDart.X = FUDartPoint.X + FWDart / 2
                        WaistRightDart.Y = BrDrop
                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt1.X = WaistDartCenter.X + 1 / 4
                        gdpLeftDartInt1.X = WaistDartCenter.X - 1 / 4
                    Case gcLeftSide
                        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                        WaistRightDart.X = FUDartPoint.X + FWDart / 2
                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt1.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt1.X = WaistDartCenter.X + 1 / 4
                End Select
                WaistLeftDart.Y = BrDrop
                WaistRightDart.Y = BrDrop

            Case Else
                Select Case giFBodySide
                    Case gcRightSide
                        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                        WaistRightDart.X = FUDartPoint.X + FWDart / 2
                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt1.X = WaistDartCenter.X + 1 / 4
                        gdpLeftDartInt1.X = WaistDartCenter.X - 1 / 4
                    Case gcLeftSide
                        WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                        WaistRightDart.X = FUDartPoint.X + FWDart / 2
                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt1.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt1.X = WaistDartCenter.X + 1 / 4
                End Select
                WaistLeftDart.Y = BrDrop
                WaistRightDart.Y = BrDrop

        End Select

        ' The provisional lower ends and the centre are put at hem height. The hem-cut branch
        ' below replaces the Int1 points through FindInt, and the centre Y is overwritten before
        ' the first dart is drawn.
        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y
        WaistDartCenter.Y = CfHem.Y

        ' Decides gbFDartHemInt. Foot-length pants test against the lower dart length according to
        ' their waist style, and other garments test only when lower legs are drawn.
        If (giGarmentType = gcPants) And (udtStyle.ULength = gcFoot) Then
            Select Case udtStyle.FWaistStyle
                Case gcFWaistBand
                    ' With CfHem.Y -5 and LFDartLength 7, -5 > -7 holds, so the lower point moves
                    ' to Y -4.5, 1/2 from the hem, and the flag is set.
                    If CfHem.Y > -udtSetting.LFDartLength Then
                        FLDartPoint.Y = CfHem.Y + 1 / 2
                        gbFDartHemInt = True
                    End If

                Case gcFWaistBandYoke, gcFWaistContour
                    ' The flag was cleared at the start, so it is True here only if a call made
                    ' since then set it. When it is True, the lower point moves 1/2 from FDartPt.
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
                    If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 1 / 2

            End Select

        Else
            If HemHalf Then
                ' A gcDDress garment is never treated as hem-cut, so its lower legs always run to
                ' FLDartPoint.
                If giGarmentType = gcDDress Then
                    gbFDartHemInt = False
                Else
                    ' Same test as for pants: CfHem.Y -9 against LFDartLength 7 gives False and
                    ' the legs reach FLDartPoint, while CfHem.Y -5 would set the flag and cut the
                    ' legs at the hem.
                    If CfHem.Y > -udtSetting.LFDartLength Then
                        gbFDartHemInt = True
                    Else
                        gbFDartHemInt = False
                    End If
                End If

            End If
        End If

        ' The first dart is drawn only for groove, groove-backed, contour and inseam types. For
        ' other types its points are still computed and become the starting positions for the
        ' extra darts below.
        Select Case udtStyle.FDarts
            Case gcFDartGroove, gcFDartGrooveBacked, gcFDartContour, gcFDartInseam

                Select Case udtStyle.FDartShape
                    ' For a curved dart, the control point for each upper leg is placed 1/4 above
                    ' its waist end (Y + 1/4); the lower legs below use 1/4 under it.
                    Case gcCurveDart
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        DrawDartLeg(FUDartPoint, WaistRightDart)
                        DrawDartLeg(FUDartPoint, WaistLeftDart)
                End Select
                ' WaistDartCenter held the hem height; it is moved onto the upper point's X at
                ' waist height, so the centre line runs from FUDartPoint to the waist line.
                WaistDartCenter.X = FUDartPoint.X
                WaistDartCenter.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, WaistDartCenter)


                ' Lower legs exist only when HemHalf is set. There are three cases: foot-length
                ' pants cut by the hem, other garments cut by the hem, and no hem cut.
                If HemHalf Then
                    If gbFDartHemInt Then
                        ' For foot-length pants, FLDartPoint was already placed 1/2 from the hem,
                        ' so the legs end there and the centre is a plain leg rather than a
                        ' DrawDartCenter mark.
                        If (giGarmentType = gcPants) And (udtStyle.ULength = gcFoot) Then


                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, FLDartPoint)
                                    DrawDartLeg(WaistLeftDart, FLDartPoint)
                            End Select

                            ' The centre line runs straight down from the waist at the upper
                            ' point's X to the height of the moved lower point.
                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            ' FindInt is given each leg, from its waist end toward FLDartPoint,
                            ' and the hem line from CfHem to FSideHem; each leg is then drawn to
                            ' whatever its Int1 point holds after the call.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            ' Forces both lower ends to one height, so the dart closes level; the
                            ' centre line then stops at that same height.
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpRightDartInt1, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpLeftDartInt1, dpP2, WaistLeftDart)
                                Case Else

                                    DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)
                            End Select

                            ' The centre line runs from the waist at the upper point's X straight
                            ' down to the level of the hem-cut ends.
                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(dpP0, dpP1)
                        End If
                    Else

                        ' No hem cut: both legs converge at FLDartPoint, and DrawDartCenter marks
                        ' the centre from the waist to that point.
                        Select Case udtStyle.FDartShape
                            Case gcCurveDart
                                dpP2.X = WaistRightDart.X
                                dpP2.Y = WaistRightDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                dpP2.X = WaistLeftDart.X
                                dpP2.Y = WaistLeftDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                            Case Else
                                DrawDartLeg(FLDartPoint, WaistRightDart)
                                DrawDartLeg(FLDartPoint, WaistLeftDart)
                        End Select

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y

                        DrawDartCenter(dpP0, FLDartPoint)
                    End If

                End If


        End Select

        ' Pants and gcDDress that do not reach the foot, with groove, contour or inseam darts,
        ' switch to LegLayer and its colour. Every extra dart below is then drawn on that layer
        ' until the reset at the end; groove-backed darts stay on the current layer.
        Select Case giGarmentType
            Case gcPants, gcDDress
                If udtStyle.ULength <> gcFoot Then
                    Select Case udtStyle.FDarts
                        Case gcFDartGroove, gcFDartContour, gcFDartInseam
                            gActiveCAD.SetLayer(-1, LegLayer)
                            gActiveCAD.SetColor(-1, colUSFront)
                    End Select
                End If
        End Select

        ' Sets the spacing and shortening for the extra darts. 4 gives LegDrop 2 1/4 and LDropB 1,
        ' 5 gives 1 3/4 and 3/4, and 6 gives 1 1/4 and 1/2, so more darts sit closer together and
        ' shrink less per step.
        Select Case udtStyle.NumFTorsoDarts
            Case gc4FTDarts
                LegDrop = 2 + 1 / 4
                LDropB = 1
            Case gc5FTDarts
                LegDrop = 1 + 3 / 4
                LDropB = 3 / 4
            Case gc6FTDarts
                LegDrop = 1 + 1 / 4
                LDropB = 1 / 2

        End Select
        ' Moves the upper point by -LDropB and the lower point by +LDropB before each extra dart,
        ' and the moves add up: with 5 darts, the second dart's points move 3/4 and the third's 1
        ' 1/2. A lower point already placed at the hem is left alone.
        FUDartPoint.Y = FUDartPoint.Y - LDropB
        If Not gbFDartHemInt Then FLDartPoint.Y = FLDartPoint.Y + LDropB

        ' The second dart, for 4, 5 or 6, is drawn whatever FDarts is, shifted LegDrop from the
        ' first: toward negative X on the right side and positive X on the left.
        Select Case udtStyle.NumFTorsoDarts
            Case gc4FTDarts, gc5FTDarts, gc6FTDarts

                Select Case giFBodySide
                    Case gcRightSide
                        WaistLeftDart.X = WaistLeftDart.X - LegDrop
                        WaistRightDart.X = WaistRightDart.X - LegDrop
                        ' On the right side, the lower point takes the upper point's X. With the
                        ' first dart at X 3 and LegDrop 1 3/4, this dart sits at X 1 1/4.
                        FUDartPoint.X = FUDartPoint.X - LegDrop
                        FLDartPoint.X = FUDartPoint.X

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        ' The Int2 ends sit at hem height, 1/4 either side of WaistDartCenter.
                        ' Unlike the first dart's ends, they are not recomputed with FindInt, so a
                        ' hem-cut dart here ends exactly on CfHem.Y.
                        gdpRightDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case gcLeftSide
                        WaistLeftDart.X = WaistLeftDart.X + LegDrop
                        WaistRightDart.X = WaistRightDart.X + LegDrop
                        FUDartPoint.X = FLDartPoint.X + LegDrop
                        FLDartPoint.X = FLDartPoint.X + LegDrop

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y


                End Select

                ' Same drawing order as the first dart: upper legs, a centre line up to the waist,
                ' then lower legs chosen by HemHalf and gbFDartHemInt.
                Select Case udtStyle.FDartShape
                    Case gcCurveDart
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        DrawDartLeg(FUDartPoint, WaistRightDart)
                        DrawDartLeg(FUDartPoint, WaistLeftDart)
                End Select
                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                ' HemHalf and gbFDartHemInt are not re-evaluated for the extra darts, so every
                ' dart follows the case decided for the first one.
                If HemHalf Then
                    If gbFDartHemInt Then
                        If (giGarmentType = gcPants) And (udtStyle.ULength = gcFoot) Then

                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, FLDartPoint)
                                    DrawDartLeg(WaistLeftDart, FLDartPoint)
                            End Select

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y
                            ' WaistDartCenter still holds the hem height here, so the centre mark
                            ' runs from the waist to the hem between the two Int2 ends.
                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else

                        Select Case udtStyle.FDartShape
                            Case gcCurveDart
                                dpP2.X = WaistRightDart.X
                                dpP2.Y = WaistRightDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                dpP2.X = WaistLeftDart.X
                                dpP2.Y = WaistLeftDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                            Case Else
                                DrawDartLeg(FLDartPoint, WaistRightDart)
                                DrawDartLeg(FLDartPoint, WaistLeftDart)
                        End Select
                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y

                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If


        End Select

        ' Shortens again before the third dart, adding to the step taken before the second.
        FUDartPoint.Y = FUDartPoint.Y - LDropB
        If Not gbFDartHemInt Then FLDartPoint.Y = FLDartPoint.Y + LDropB

        ' The third dart, only for 5 or 6, is shifted another LegDrop from the second and starts
        ' from the points the second left behind, so this block must follow that one.
        Select Case udtStyle.NumFTorsoDarts
            Case gc5FTDarts, gc6FTDarts

                Select Case giFBodySide
                    Case gcRightSide
                        WaistLeftDart.X = WaistLeftDart.X - LegDrop
                        WaistRightDart.X = WaistRightDart.X - LegDrop
                        ' Both sides take X from FLDartPoint, which equals FUDartPoint.X once the
                        ' second dart is placed, so the move is exactly one LegDrop.
                        FUDartPoint.X = FLDartPoint.X - LegDrop
                        FLDartPoint.X = FUDartPoint.X

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case gcLeftSide
                        WaistLeftDart.X = WaistLeftDart.X + LegDrop
                        WaistRightDart.X = WaistRightDart.X + LegDrop
                        FUDartPoint.X = FLDartPoint.X + LegDrop
                        FLDartPoint.X = FLDartPoint.X + LegDrop

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                End Select

                Select Case udtStyle.FDartShape
                    Case gcCurveDart
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        DrawDartLeg(FUDartPoint, WaistRightDart)
                        DrawDartLeg(FUDartPoint, WaistLeftDart)
                End Select

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                ' The lower legs repeat the three cases used for the second dart, with the Int2
                ' points refilled for this dart's position.
                If HemHalf Then
                    If gbFDartHemInt Then
                        If (giGarmentType = gcPants) And (udtStyle.ULength = gcFoot) Then

                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, FLDartPoint)
                                    DrawDartLeg(WaistLeftDart, FLDartPoint)
                            End Select

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y

                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else

                        Select Case udtStyle.FDartShape
                            Case gcCurveDart
                                dpP2.X = WaistRightDart.X
                                dpP2.Y = WaistRightDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                dpP2.X = WaistLeftDart.X
                                dpP2.Y = WaistLeftDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                            Case Else
                                DrawDartLeg(FLDartPoint, WaistRightDart)
                                DrawDartLeg(FLDartPoint, WaistLeftDart)
                        End Select

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y

                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If


        End Select

        ' The last shortening, before the fourth dart; with 6 darts the points have now moved 1
        ' 1/2 in total from the first dart's.
        FUDartPoint.Y = FUDartPoint.Y - LDropB
        If Not gbFDartHemInt Then FLDartPoint.Y = FLDartPoint.Y + LDropB

        ' The fourth dart, only for 6, is shifted three LegDrop steps from the first, 3 3/4 in
        ' total.
        Select Case udtStyle.NumFTorsoDarts
            Case gc6FTDarts

                Select Case giFBodySide
                    Case gcRightSide
                        WaistLeftDart.X = WaistLeftDart.X - LegDrop
                        WaistRightDart.X = WaistRightDart.X - LegDrop
                        FUDartPoint.X = FLDartPoint.X - LegDrop
                        FLDartPoint.X = FUDartPoint.X

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                    Case gcLeftSide
                        WaistLeftDart.X = WaistLeftDart.X + LegDrop
                        WaistRightDart.X = WaistRightDart.X + LegDrop
                        FUDartPoint.X = FLDartPoint.X + LegDrop
                        FLDartPoint.X = FLDartPoint.X + LegDrop

                        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X - 1 / 4
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 1 / 4
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y
                End Select


                Select Case udtStyle.FDartShape
                    Case gcCurveDart
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 1 / 4
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        DrawDartLeg(FUDartPoint, WaistRightDart)
                        DrawDartLeg(FUDartPoint, WaistLeftDart)
                End Select

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y


                DrawDartLeg(FUDartPoint, dpP1)

                If HemHalf Then
                    If gbFDartHemInt Then
                        If (giGarmentType = gcPants) And (udtStyle.ULength = gcFoot) Then

                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, FLDartPoint)
                                    DrawDartLeg(WaistLeftDart, FLDartPoint)
                            End Select
                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y
                            DrawDartLeg(dpP0, dpP1)
                        Else
                            Select Case udtStyle.FDartShape
                                Case gcCurveDart
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 1 / 4
                                    DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y
                            ' As with the earlier extra darts, the centre mark runs from the waist
                            ' to the hem-height WaistDartCenter.
                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else

                        Select Case udtStyle.FDartShape
                            Case gcCurveDart
                                dpP2.X = WaistRightDart.X
                                dpP2.Y = WaistRightDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistRightDart)
                                dpP2.X = WaistLeftDart.X
                                dpP2.Y = WaistLeftDart.Y - 1 / 4
                                DrawCurvedUpperDartLeg(FLDartPoint, dpP2, WaistLeftDart)
                            Case Else
                                DrawDartLeg(FLDartPoint, WaistRightDart)
                                DrawDartLeg(FLDartPoint, WaistLeftDart)
                        End Select

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y

                        DrawDartCenter(dpP1, FLDartPoint)
                    End If
                End If

        End Select

        ' Restores the front layer and colour after any switch to LegLayer above, so later drawing
        ' lands on the front piece; every path reaches this except the pleat exit.
        gActiveCAD.SetLayer(-1, FrontLayer)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

#End Region

End Module
