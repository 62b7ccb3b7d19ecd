' modSheathWaistDarts routines of modSheathWaistDarts.vb that 004, 010 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Builds the front waist shaping as darts and draws them through DrawDartLeg and
    ''' DrawDartCenter. The first dart is drawn when FDarts is below 1 or above 2. Further darts
    ''' follow when NumFTorsoDarts is 2, 3 or 4, each one stepped sideways from the last. The
    ''' routine reads and rewrites shared points in place: FUDartPoint, FLDartPoint, WaistLeftDart,
    ''' WaistRightDart, WaistDartCenter and the gdp*DartInt points. After it returns, those points
    ''' describe the last dart handled, not the first.
    ''' </summary>
    Friend Sub SheathFrontWaistDarts()

        Dim dDartHem As Double
        Dim bFDartHem As Boolean
        Dim dFCVWOffset As Double
        Dim dBCVWOffset As Double
        ' Garment types 13 and 14 leave at once. Nothing is drawn, gbFDartHemInt is not reset, and
        ' the layer and colour stay as they were on entry.
        Select Case giGarmentType
            Case 13, 14 : Exit Sub
        End Select
        ' When the style asks for front waist pleats, the pleat routine does all of the work,
        ' including its own hem flags and geometry. Nothing below runs, so the closing layer
        ' switch to 100 is not applied on that path.
        If udtStyle.FWaistPleats = True Then
            SheathFrontWaistPleats()
            Exit Sub
        End If
        ' The shared hem-intersection flag is cleared before any branch can set it. This keeps a
        ' value left over from an earlier call or garment from reaching the drawing decisions
        ' below.
        gbFDartHemInt = False
        ' This picks two values: bFDartHem, which says whether the dart may reach the hem, and
        ' dDartHem, the Y of the waist ends of the dart. Garment types not listed keep the
        ' defaults, False and 0, so only the upper dart half is drawn for them. For type 2, the
        ' "Wrap" style is the one case that turns the hem reach off.
        Select Case giGarmentType
            Case 2 : If udtStyleText.UStyle = "Wrap" Then bFDartHem = False : dDartHem = 0.0 Else bFDartHem = True : dDartHem = 0.0
            Case 1, 4 : bFDartHem = True : dDartHem = 0.0
            Case 3
                ' For type 3, only ULength 4 or 0 lets the dart reach the hem. ULength 1 and 2
                ' drop the waist ends by the blousing or raise-waist setting. For example, with
                ' Blousing 1.5 the waist ends sit at Y -1.5. Any other ULength leaves dDartHem at
                ' 0.
                If udtStyle.ULength = 4 Or udtStyle.ULength = 0 Then bFDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case 4 : dDartHem = 0.0 'change 6/18/04
                End Select
            Case 5
                ' Type 5 differs from type 3 in one way: only ULength 0 lets the dart reach the
                ' hem. Every ULength except 1 and 2 falls through to a waist-end Y of 0.
                If udtStyle.ULength = 0 Then bFDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case Else : dDartHem = 0
                End Select
        End Select

        ' FrontFinLength and SideFrontFinLength are read after this call as the Y values of the
        ' hem at centre front and at the side. GetFrontDartPoint then supplies the upper and lower
        ' dart tips, around which everything below is built.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' FWaist and FHip are used twice: once for the dart width, and once as the horizontal
        ' extent of the front hem line through FSideHem.X = -FHip.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Get front waist dart width
        FWDart = GetFrontDartWidth(FWaist, FHip)

        ' A width under 1/8 is replaced by 1/4. This also catches zero and negative widths. For
        ' example, 0.1 becomes 0.25, while exactly 0.125 fails the test and is kept.
        If FWDart < 1 / 8 Then
            FWDart = 1 / 4
        End If
        ' The hem is the segment from CfHem at X 0 to FSideHem at X -FHip. For example, with FHip
        ' 10 it runs from X 0 to X -10. FindInt clips the lower dart legs against this segment.
        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        ' On both body sides the waist ends sit half the dart width either side of FUDartPoint.X.
        ' The sides differ only in which way the default ±0.25 hem points lean. For example,
        ' FUDartPoint.X -3 and FWDart 1 give ends at -3.5 and -2.5 and a centre at -3. On side 0
        ' the right default point is -2.75 and the left is -3.25. Any other side value keeps the X
        ' values from before.
        Select Case giFBodySide

            Case 0
                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25

            Case 1
                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2
                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25

        End Select

        ' Both waist ends share the Y chosen above. The default hem points and the dart centre
        ' start on the centre-front hem Y. Later branches may replace them, through FindInt or
        ' through the fixed offsets used for the extra darts.
        WaistLeftDart.Y = dDartHem
        WaistRightDart.Y = dDartHem
        gdpRightDartInt1.Y = CfHem.Y
        gdpLeftDartInt1.Y = CfHem.Y
        WaistDartCenter.Y = CfHem.Y

        ' Type 3 with ULength 4 chooses hem contact from the front waist style. All other cases
        ' decide it only from bFDartHem and the dart length. The same combined test is checked
        ' again inside each drawing block to choose the closed-tip shape.
        If (giGarmentType = 3 And udtStyle.ULength = 4) Then

            Select Case udtStyle.FWaistStyle
                Case 0 'No Shaping
                Case 1 'Dart
                    ' For the 'Dart' style, the hem counts as crossing the dart when its Y is
                    ' above -LFDartLength. The lower tip is then pulled to 0.5 above the hem. For
                    ' example, a hem Y of -6 with LFDartLength 7 gives -6 > -7, so the tip moves
                    ' to -5.5 and the flag is set.
                    If (CfHem.Y > -udtSetting.LFDartLength) Then

                        FLDartPoint.Y = CfHem.Y + 0.5
                        gbFDartHemInt = True

                    End If

                Case 2, 3 'Slashed with Inlay, Slashed with contrasting color

                    ' For the two slashed styles, the helper supplies FDartPt. The shared flag was
                    ' cleared at the top and nothing else in this branch sets it, so a True value
                    ' read here comes from the helper. In that case the lower tip is moved to 0.5
                    ' above FDartPt.
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
                    If (gbFDartHemInt = True) Then
                        FLDartPoint.Y = FDartPt.Y + 0.5
                    End If

            End Select

        Else
            ' Garment type 5 never reports a hem intersection, even when bFDartHem is set. The
            ' other types use the same Y comparison as the 'Dart' style, but without moving
            ' FLDartPoint. FindInt later finds the actual crossing points.
            If bFDartHem = True Then

                If giGarmentType = 5 Then

                    gbFDartHemInt = False

                Else

                    If CfHem.Y > -udtSetting.LFDartLength Then
                        gbFDartHemInt = True
                    Else
                        gbFDartHemInt = False
                    End If

                End If

            End If

        End If

        ' The first dart is drawn only when FDarts is below 1 or above 2. FDarts 1 and 2 skip it,
        ' and those same values move the extra darts onto layer 102 below.
        Select Case udtStyle.FDarts

            Case Is < 1, Is > 2

                ' The two upper legs run from the upper tip to the waist ends. A third line drops
                ' straight from the upper tip to waist height to mark the fold line.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                ' The lower half comes in three shapes. First, legs that close at a tip raised
                ' above the hem (type 3, ULength 4). Second, legs clipped where they meet the hem.
                ' Third, a full dart closing at FLDartPoint when the hem is not reached. When
                ' bFDartHem is False, no lower half is drawn.
                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            ' Here FLDartPoint was already lifted 0.5 above the hem, so both legs
                            ' close on it. The centre line is drawn as a plain leg down to that
                            ' tip.
                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' Each lower leg is cut where it crosses the hem segment. The left
                            ' crossing then takes the right one's Y, so both cut ends lie level.
                            ' The centre line ends at that same Y.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y

                            DrawDartLeg(dpP0, dpP1)

                        End If

                    Else

                        ' Without hem contact, the legs close at FLDartPoint. DrawDartCenter marks
                        ' the fold from waist height down to that tip.
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y

                        DrawDartCenter(dpP0, FLDartPoint)

                    End If

                End If


        End Select


        '''Change Layer & Color

        Select Case giGarmentType
            ' For types 3 and 5, unless ULength is 4, FDarts 1 or 2 moves the drawing to layer 102
            ' with colUSFront. This applies to the extra darts only, since the first dart was
            ' skipped for those FDarts values.
            Case 3, 5
                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.FDarts
                        Case 1, 2
                            gActiveCAD.SetLayer(-1&, 102&)
                            gActiveCAD.SetColor(-1&, colUSFront)
                    End Select
                End If

        End Select


        ' Both offsets start at 0, so a NumFTorsoDarts outside 2 to 4 leaves every tip shift below
        ' at zero, and no extra dart is drawn.
        dFCVWOffset = 0
        dBCVWOffset = 0

        ' The sideways step (dFCVWOffset) and the tip shortening (dBCVWOffset) both get smaller as
        ' the dart count rises. For example, 2 darts give 2.25 and 1, while 4 darts give 1.25 and
        ' 0.5.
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

        'Front side fin waist

        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
        ' Before each further dart, the upper tip drops by dBCVWOffset. The lower tip rises by the
        ' same amount unless it is pinned to the hem, so each dart is shorter than the one before.
        ' For example, with 3 darts the upper tip drops 0.75 for dart 2 and 1.5 in total for dart
        ' 3. The shift runs even when no further dart follows, so the shared tips keep it after
        ' return.
        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            ' Dart 2 is the first dart moved sideways by dFCVWOffset, toward negative X on side 0
            ' and positive X on side 1. For example, with 2 darts on side 0, a first dart centred
            ' at -3 gives a second dart centred at -5.25. The dart keeps the width of the first
            ' one.
            Case 2, 3, 4
                'FRONT DART 2
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FUDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        ' Extra darts do not call FindInt. Their hem ends are set 0.25 either side
                        ' of the new centre on the centre-front hem Y. These points are used only
                        ' when the dart meets the hem outside the type-3, ULength-4 case.
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                End Select

                ' Dart 2 uses the same upper-half drawing as the first dart: two legs from the
                ' shifted upper tip, plus a vertical line down to waist height.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' When the hem is met, the legs run to the fixed hem points. The fold
                            ' line runs from waist height to WaistDartCenter, which was set on the
                            ' hem Y above.
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y

                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        ' Without hem contact, the legs close at the lower tip, which was raised
                        ' by dBCVWOffset before this dart.
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If

                End If

        End Select

        ' This second shortening applies before dart 3. The tips now sit two steps from their
        ' first positions, whether or not a third dart is drawn.
        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            ' Dart 3 steps again from dart 2, so its offsets add up. For example, with 3 darts on
            ' side 0 and the first dart at -3, the centres fall at -3, -4.75 and -6.5.
            Case 3, 4
                'FRONT DART 3
                'Get left dart point
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        ' On side 1 the fixed hem points lean the opposite way from side 0. The
                        ' right point lies 0.25 toward negative X from the centre, matching the
                        ' first dart's side-1 layout.
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                End Select

                ' This is the same three-way drawing as dart 2. It reuses the lower-tip and
                ' hem-point rules with the positions shifted twice.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y

                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If

                End If

        End Select

        ' This third shortening applies before dart 4. With 4 darts, the upper tip is now 1.5
        ' below its start (three steps of 0.5).
        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset
        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            ' Dart 4 is drawn only when NumFTorsoDarts is 4, stepping 1.25 each time. For example,
            ' a first dart at -3 on side 0 gives centres at -3, -4.25, -5.5 and -6.75.
            Case 4
                'FRONT DART 4
                'Get left dart point

                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset
                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CfHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CfHem.Y
                        WaistDartCenter.Y = CfHem.Y

                End Select

                ' The upper half is drawn as for the earlier darts. The lower half follows the
                ' same flags, which were fixed once before the first dart and are not recomputed
                ' for the shorter darts.
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, FLDartPoint)
                            DrawDartLeg(WaistLeftDart, FLDartPoint)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = FLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = WaistRightDart.Y

                            DrawDartCenter(dpP1, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(FLDartPoint, WaistRightDart)
                        DrawDartLeg(FLDartPoint, WaistLeftDart)

                        dpP1.X = FUDartPoint.X
                        dpP1.Y = WaistRightDart.Y
                        DrawDartCenter(dpP1, FLDartPoint)
                    End If

                End If

        End Select

        ' The front layer 100 and colUFront are restored. This undoes the possible switch to 102
        ' for the rest of the front drawing. Only the early exits at the top skip this step.
        gActiveCAD.SetLayer(-1&, 100&)
        gActiveCAD.SetColor(-1&, colUFront)

    End Sub

    ''' <summary>
    ''' Builds the back waist shaping as darts, the counterpart of SheathFrontWaistDarts, measured
    ''' from the centre back at X -gdBodyWidth. It follows the same steps: choose hem flags, find
    ''' the dart width and tips, draw the first dart when BDarts is below 1 or above 2, then draw up
    ''' to three more darts from NumBTorsoDarts. Extra back darts are placed from the previous
    ''' dart's edge rather than by shifting both ends. The routine finishes on layer 104 with
    ''' colUBack.
    ''' </summary>
    Friend Sub SheathBackWaistDarts()

        Dim dFCVWOffset As Double
        Dim dBCVWOffset As Double
        Dim bBDartHem As Boolean
        Dim dDartHem As Double
        Dim dBBlouse As Double

        ' Types 13 and 14 leave before anything is drawn or reset. The back pleat routine is
        ' reached only when the style sets BWaistPleats.
        Select Case giGarmentType
            Case 13, 14 : Exit Sub
        End Select

        If udtStyle.BWaistPleats = True Then
            SheathBackWaistPleats()
            Exit Sub
        End If

        ' The back hem-intersection flag is cleared so that only the decisions made below can set
        ' it.
        gbBDartHemInt = False

        ' The same table as the front decides hem reach and the Y of the waist ends. Here, though,
        ' type 2 always reaches the hem, since the back routine does no "Wrap" check. Types not
        ' listed keep False and 0.
        Select Case giGarmentType

            Case 1, 2, 4, 14
                bBDartHem = True
                dDartHem = 0

            Case 3
                If udtStyle.ULength = 4 Or udtStyle.ULength = 0 Then bBDartHem = True

                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case 4 : dDartHem = 0.0
                End Select

            Case 5
                If udtStyle.ULength = 0 Then bBDartHem = True

                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case Else : dDartHem = 0
                End Select

        End Select

        dBBlouse = udtMeas.Cb * 0.44

        ' BackFinLength and SideBackFinLength are read later as the Y values of the hem at centre
        ' back and at the back side.
        GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        GetEmpireFinLength(0, CbWaistPt.Y)

        'Get back waist dart width
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' A "Shaped" centre back adds 1 to BWaist before the width is computed. Only the value
        ' handed to GetBackDartWidth changes; BHip does not.
        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1

        Select Case udtStyleText.UStyle

            ' The "Dress Shirt" style uses a fixed 1/2 width. This passes the 1/8 floor below
            ' unchanged.
            Case "Dress Shirt"
                BWDart = 1 / 2

            Case Else
                BWDart = GetBackDartWidth(BWaist, BHip)

        End Select

        ' Back widths below 1/8, including zero or negative ones, become 1/4, as on the front.
        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        ' The back hem runs from CbHem at X -gdBodyWidth to BSideHem at -(gdBodyWidth - BHip). For
        ' example, gdBodyWidth 20 and BHip 10 give a hem from -20 to -10, which is BHip wide.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' On side 0, WaistLeftDart is the lower-X end. On side 1 the two ends swap places, so the
        ' names mark roles rather than positions. For example, BUDartPoint.X -15 with width 1
        ' gives a left end at -14.5 and a right end at -15.5 on side 1.
        Select Case giBBodySide

            Case 0

                WaistLeftDart.X = BUDartPoint.X - BWDart / 2
                WaistLeftDart.Y = dDartHem

                WaistRightDart.X = BUDartPoint.X + BWDart / 2
                WaistRightDart.Y = dDartHem

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y

            Case 1

                WaistLeftDart.X = BUDartPoint.X + BWDart / 2
                WaistLeftDart.Y = dDartHem

                WaistRightDart.X = BUDartPoint.X - BWDart / 2
                WaistRightDart.Y = dDartHem

                LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y

        End Select

        ' The rules match the front. For the 'Dart' style the lower tip is pulled to 0.5 above the
        ' hem when the hem Y is above -LBDartLength. For example, a hem at -8 with length 7 fails
        ' the test, so the flag stays False.
        If (giGarmentType = 3 And udtStyle.ULength = 4) Then

            Select Case udtStyle.BWaistStyle
                Case 0 'No Shaping
                Case 1 'Dart
                    If (CbHem.Y > -udtSetting.LBDartLength) Then

                        BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True

                    End If

                Case 2, 3 'Slashed with Inlay, Slashed with contrasting color

                    ' The back helper gets WaistLeftDart as its leg start, while the front helper
                    ' gets WaistRightDart. A True flag afterwards lifts the lower tip to 0.5 above
                    ' BDartPt.
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)

                    If (gbBDartHemInt = True) Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If

            End Select

        Else

            ' Type 5 never reports a back hem intersection. Other types with bBDartHem set compare
            ' the hem Y with -LBDartLength.
            If bBDartHem = True Then

                If giGarmentType = 5 Then

                    gbBDartHemInt = False

                Else

                    If (CbHem.Y > -udtSetting.LBDartLength) Then
                        gbBDartHemInt = True
                    Else
                        gbBDartHemInt = False
                    End If

                End If

            End If

        End If

        ' The first back dart is drawn only when BDarts is below 1 or above 2. Its fold line is
        ' drawn with DrawDartCenter from the upper tip to waist height, while the front draws that
        ' line as a leg.
        Select Case udtStyle.BDarts

            Case Is < 1, Is > 2

                DrawDartLeg(BUDartPoint, WaistRightDart)
                DrawDartLeg(BUDartPoint, WaistLeftDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y

                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then
                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' The lower legs are clipped at the back hem segment, and both
                            ' crossings are levelled to the right leg's Y. The fold line stops at
                            ' that Y.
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

                        End If

                    Else
                        ' Without hem contact, both legs close at BLDartPoint. The fold line is
                        ' drawn between them, from waist height to that tip.
                        DrawDartLeg(BLDartPoint, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y

                        DrawDartCenter(dpP0, BLDartPoint)
                        DrawDartLeg(BLDartPoint, WaistLeftDart)

                    End If

                End If

        End Select

        ' For types 3 and 5, unless ULength is 4, BDarts 1 or 2 sends the extra back darts to
        ' layer 105 with colUSBack.
        Select Case giGarmentType

            Case 3, 5
                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.BDarts
                        Case 1, 2

                            gActiveCAD.SetLayer(-1&, 105&)
                            gActiveCAD.SetColor(-1&, colUSBack)

                    End Select
                End If
        End Select

        ' Back steps are 0.25 narrower than the front's, while the shortening amounts match. Any
        ' other dart count leaves both at zero, so no extra back dart is drawn.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                dFCVWOffset = 2
                dBCVWOffset = 1
            Case 3
                dFCVWOffset = 1.5
                dBCVWOffset = 0.75
            Case 4
                dFCVWOffset = 1
                dBCVWOffset = 0.5
        End Select

        'Side fin
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset
        ' Each extra back dart is shorter: the upper tip drops by dBCVWOffset, and the lower tip
        ' rises by the same amount unless it is pinned to the hem.
        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                ' A new dart is placed from the previous dart's right end. On side 0 its left end
                ' is dFCVWOffset past that end, and the tips sit in its middle. For example, a
                ' first dart from -15.5 to -14.5 with a step of 2 gives a dart from -12.5 to -11.5
                ' centred at -12. Centres are BWDart + dFCVWOffset apart.
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                    Case 1
                        ' On side 1 the new dart lies toward negative X. After this step
                        ' WaistLeftDart is the lower-X end. For example, a first dart with its
                        ' right end at -15.5, width 1 and step 2 gives a dart from -18.5 to -17.5
                        ' centred at -18, again 3 from the first centre.
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                End Select

                ' Both upper legs start at the new upper tip. The fold line runs down to the
                ' height of the left waist end, which is equal to the right's, both being
                ' dDartHem.
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then
                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' The legs run to the fixed hem points, and the fold line is drawn to
                            ' the midpoint of those two points. Both points sit on the centre-back
                            ' hem Y.
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y

                            DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If

                End If

        End Select

        ' This second shortening applies before back dart 3. It stays in the shared tips even when
        ' only two darts are drawn.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset
        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            ' Dart 3 applies the same edge-based step to dart 2's ends, so the centres keep an
            ' even spacing. For example, with a step of 1.5 and width 1 on side 0, the centres
            ' fall at -15, -12.5 and -10.
            Case 3, 4
                'Get left dart point

                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                End Select

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then
                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' Unlike dart 2, the midpoint is not recomputed here. The fold line
                            ' goes to the WaistDartCenter set on the hem Y when this dart was
                            ' placed.
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            DrawDartCenter(dpP0, WaistDartCenter)

                        End If
                    Else

                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)

                    End If
                End If

        End Select

        ' This third shortening applies before back dart 4. With 4 darts the upper tip has dropped
        ' 1.5 in total, in three steps of 0.5.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset
        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            ' Dart 4 is drawn only when NumBTorsoDarts is 4. It uses the same placement and
            ' drawing rules as darts 2 and 3.
            Case 4
                'BACK DART 4
                'Get left dart point

                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)

                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        WaistDartCenter.Y = CbHem.Y

                End Select

                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartLeg(BUDartPoint, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then
                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            DrawDartLeg(WaistRightDart, BLDartPoint)
                            DrawDartLeg(WaistLeftDart, BLDartPoint)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y

                            DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        DrawDartLeg(BLDartPoint, WaistLeftDart)
                        DrawDartLeg(BLDartPoint, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If

        End Select

        ' The back layer 104 and colUBack are restored. This undoes a possible switch to layer
        ' 105. Only the early exits at the top skip this step.
        gActiveCAD.SetLayer(-1&, 104&)
        gActiveCAD.SetColor(-1&, colUBack)

    End Sub

    ''' <summary>
    ''' Draws the front waist shaping as pleats, reached from SheathFrontWaistDarts when
    ''' FWaistPleats is set. It uses the same hem flags, tip positions, offsets and extra-dart steps
    ''' as the dart routine. The upper legs, however, start half a pleat width either side of the
    ''' upper tip instead of meeting at it. The lower legs usually end at matching offsets from the
    ''' lower tip. The shared dart points are moved in place, exactly as in the dart routine.
    ''' </summary>
    Friend Sub SheathFrontWaistPleats()

        Dim dBCVWOffset As Double
        Dim dFCVWOffset As Double
        Dim bFDartHem As Boolean
        Dim dDartHem As Double
        Dim dpPleat As modStructures.Point2d
        Dim dPleatWidth As Double

        gbFDartHemInt = False

        ' Only types 2, 4, 3 and 5 can reach the hem here. Type 1 and type 2 "Wrap", which the
        ' dart routine treats differently, fall to the default: False, with the waist ends at 0.
        Select Case giGarmentType

            Case 2, 4 : bFDartHem = True : dDartHem = 0.0

            Case 3
                If udtStyle.ULength = 4 Or udtStyle.ULength = 0 Then bFDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case 4 : dDartHem = 0.0 'change 6/18/04
                End Select
            Case 5
                If udtStyle.ULength = 0 Then bFDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case Else : dDartHem = 0
                End Select
        End Select

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The side waist and side hip points are mirrored by body side. For example, FHip 10 on
        ' side 0 gives a side waist X of -9.25 and a side hip X of -10, with the hip at Y
        ' -HipDepth.
        Select Case giFBodySide

            Case 0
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

        ' The pleat routine chooses its own width. "Dress Shirt" gets a fixed 1/2 with no floor
        ' applied, and every other style takes the computed front width with the 1/8-to-1/4 floor.
        Select Case udtStyleText.UStyle

            Case "Dress Shirt"
                FWDart = 1 / 2

            Case Else
                FWDart = GetFrontDartWidth(FWaist, FHip)
                If FWDart < 1 / 8 Then
                    FWDart = 1 / 4
                End If

        End Select

        FSideHem.X = -FHip

        FSideHem.Y = SideFrontFinLength

        CfHem.X = 0
        CfHem.Y = FrontFinLength

        WaistLeftDart.Y = dDartHem

        WaistRightDart.Y = dDartHem

        ' Both body sides place the waist ends the same way, half the width either side of
        ' FUDartPoint.X. The pleat code does not set the default hem points the way the dart
        ' routine does.
        Select Case giFBodySide

            Case 0
                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2

            Case 1
                WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                WaistRightDart.X = FUDartPoint.X + FWDart / 2

        End Select


        If (giGarmentType = 3 And udtStyle.ULength = 4) Then

            Select Case udtStyle.FWaistStyle
                Case 0 'No Shaping
                Case 1 'Dart

                    If (CfHem.Y > -udtSetting.LFDartLength) Then

                        FLDartPoint.Y = CfHem.Y + 0.5
                        gbFDartHemInt = True

                    End If

                Case 2, 3 'Slashed with Inlay, Slashed with contrasting color

                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)

                    If (gbFDartHemInt = True) Then
                        FLDartPoint.Y = FDartPt.Y + 0.5
                    End If

            End Select


        Else

            ' Unlike the dart routine, type 5 is not excluded here. Type 5 with ULength 0 can
            ' therefore report a hem intersection, by the same Y comparison.
            If bFDartHem = True Then

                If CfHem.Y > -udtSetting.LFDartLength Then
                    gbFDartHemInt = True
                Else
                    gbFDartHemInt = False
                End If

            End If

        End If

        ' The pleat width equals FWDart and is taken once. Every extra pleat reuses it. For
        ' example, FWDart 0.75 gives a pleat width of 0.75.
        dPleatWidth = System.Math.Abs(WaistLeftDart.X - WaistRightDart.X)

        Select Case udtStyle.FDarts

            Case Is < 1, Is > 2
                ' Each pleat top sits half the pleat width from the upper tip. Because the waist
                ' ends are at the same X offsets, the two upper lines are vertical. For example, a
                ' tip at -3 with width 0.75 gives lines at -2.625 and -3.375.
                dpPleat.X = FUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = FUDartPoint.X - dPleatWidth / 2
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y

                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            ' In the type-3, ULength-4 case the lower pleat lines drop straight
                            ' down from each waist end to the lifted tip's Y. The centre line ends
                            ' at the same height.
                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = FLDartPoint.Y

                            DrawDartLeg(WaistRightDart, dpPleat)

                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' FindInt is used here only to get the hem Y. Each lower line then
                            ' ends at the lower tip's X shifted by half the pleat width, with both
                            ' ends levelled to the right crossing's Y.
                            FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y

                            dpPleat.X = FLDartPoint.X + dPleatWidth / 2
                            dpPleat.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, dpPleat)

                            dpPleat.X = FLDartPoint.X - dPleatWidth / 2
                            dpPleat.Y = gdpLeftDartInt1.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = FUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y

                            DrawDartLeg(dpP0, dpP1)

                        End If

                    Else
                        ' Without hem contact, the lower lines end at the lower tip's height, half
                        ' a pleat width either side of it. The fold line then runs from waist
                        ' height to FLDartPoint.
                        dpPleat.X = FLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpPleat.X = FLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)

                        dpP0.X = FUDartPoint.X
                        dpP0.Y = WaistRightDart.Y

                        DrawDartCenter(dpP0, FLDartPoint)

                    End If

                End If

        End Select

        'Change Layer & Color

        Select Case giGarmentType

            ' Layer 102 with colUSFront applies for types 3 and 5 when ULength is not 4 and FDarts
            ' is 1 or 2. This routine does not switch back to layer 100 at the end.
            Case 3, 5

                If udtStyle.ULength <> 4 Then
                    Select Case udtStyle.FDarts

                        Case 1, 2
                            gActiveCAD.SetLayer(-1&, 102&)
                            gActiveCAD.SetColor(-1&, colUSFront)

                    End Select
                End If

        End Select

        ' These are the same step and shortening values as the front dart routine, so pleats and
        ' darts for the same count are spaced alike.
        Select Case udtStyle.NumFTorsoDarts

            Case 2
                dFCVWOffset = 2.25
                dBCVWOffset = 1

            Case 3
                dFCVWOffset = 1.75
                dBCVWOffset = 0.75

            Case 4
                dFCVWOffset = 1.25
                dBCVWOffset = 0.5

        End Select

        ' Before each extra pleat, the upper tip drops by dBCVWOffset. The lower tip rises by the
        ' same amount unless the hem pins it.
        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset

        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            Case 2, 3, 4

                ' On side 0 the pleat moves toward negative X, with both tips taking the new X. On
                ' side 1 the hem points for the extra pleats are the first pleat's gdp*DartInt1
                ' points moved by the same step.
                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset

                        gdpLeftDartInt2.X = gdpLeftDartInt1.X + dFCVWOffset
                        gdpRightDartInt2.X = gdpRightDartInt1.X + dFCVWOffset

                End Select

                ' The upper pleat lines are built around the shifted tip with the fixed pleat
                ' width. For side 0 they stay vertical, since the waist ends moved by the same
                ' amount.
                dpPleat.X = FUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = FUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)


                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then
                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)
                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)

                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else
                            ' When the hem is met outside the special case, the lower lines go to
                            ' the hem points. The fold line runs from the upper tip itself to
                            ' their midpoint, found by LocateMid.
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)

                        End If

                    Else

                        dpPleat.X = FLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpPleat.X = FLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)

                        DrawDartCenter(FUDartPoint, FLDartPoint)

                    End If
                End If

        End Select

        ' This shortening applies before the third pleat and adds to the previous one.
        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset

        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            ' The third pleat repeats the step from the second pleat's positions. On side 1 the
            ' hem points are rebuilt from the first pleat's points plus a single step, not from
            ' the second pleat's.
            Case 3, 4

                'Get left dart point

                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset
                        gdpLeftDartInt2.X = gdpLeftDartInt1.X + dFCVWOffset
                        gdpRightDartInt2.X = gdpRightDartInt1.X + dFCVWOffset
                End Select

                dpPleat.X = FUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = FUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)


                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then

                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)
                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)
                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)

                        End If

                    Else

                        dpPleat.X = FLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpPleat.X = FLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)

                        DrawDartCenter(FUDartPoint, FLDartPoint)

                    End If
                End If

        End Select

        ' This shortening applies before the fourth pleat. After return the shared tips keep all
        ' three steps, even if fewer pleats were drawn.
        FUDartPoint.Y = FUDartPoint.Y - dBCVWOffset

        If gbFDartHemInt = False Then
            FLDartPoint.Y = FLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumFTorsoDarts

            ' The fourth pleat is drawn only when NumFTorsoDarts is 4, stepping 1.25 at a time.
            ' For example, tips at -3 on side 0 reach -6.75 for this pleat.
            Case 4

                Select Case giFBodySide
                    Case 0
                        WaistLeftDart.X = WaistLeftDart.X - dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X - dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X - dFCVWOffset
                        FLDartPoint.X = FUDartPoint.X

                    Case 1
                        WaistLeftDart.X = WaistLeftDart.X + dFCVWOffset
                        WaistRightDart.X = WaistRightDart.X + dFCVWOffset
                        FUDartPoint.X = FLDartPoint.X + dFCVWOffset
                        FLDartPoint.X = FLDartPoint.X + dFCVWOffset

                        gdpLeftDartInt2.X = gdpLeftDartInt1.X + dFCVWOffset
                        gdpRightDartInt2.X = gdpRightDartInt1.X + dFCVWOffset

                End Select

                dpPleat.X = FUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = FUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = FUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)


                dpP1.X = FUDartPoint.X
                dpP1.Y = WaistRightDart.Y
                DrawDartLeg(FUDartPoint, dpP1)

                If bFDartHem = True Then

                    If gbFDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)
                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = FLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)
                            dpP0.X = FUDartPoint.X
                            dpP0.Y = WaistRightDart.Y

                            dpP1.X = FUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)

                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(FUDartPoint, WaistDartCenter)
                        End If

                    Else

                        dpPleat.X = FLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y

                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpPleat.X = FLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = FLDartPoint.Y

                        DrawDartLeg(dpPleat, WaistLeftDart)

                        DrawDartCenter(FUDartPoint, FLDartPoint)

                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Draws the back waist shaping as pleats, reached from SheathBackWaistDarts when BWaistPleats
    ''' is set. It uses the same hem-flag table, centre-back hem segment and edge-based spacing for
    ''' extra pleats as the back dart routine. Its drawing follows the front pleat routine: upper
    ''' lines start half the pleat width either side of the upper tip. Shared dart points are left
    ''' at the last pleat's positions.
    ''' </summary>
    Friend Sub SheathBackWaistPleats()

        Dim dBCVWOffset As Double
        Dim dFCVWOffset As Double
        Dim bBDartHem As Boolean
        Dim dDartHem As Double
        Dim dBBlouse As Double
        Dim dpPleat As modStructures.Point2d
        Dim dPleatWidth As Double

        gbBDartHemInt = False

        ' Type 1 and type 14 are not listed, so for them the pleats never reach the hem. Types 3
        ' and 5 follow the same ULength rules as the darts.
        Select Case giGarmentType

            Case 2, 4
                bBDartHem = True
                dDartHem = 0

            Case 3
                If udtStyle.ULength = 4 Or udtStyle.ULength = 0 Then bBDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case 4 : dDartHem = 0.0 'change 6/18/04
                End Select
            Case 5
                If udtStyle.ULength = 0 Then bBDartHem = True
                Select Case udtStyle.ULength
                    Case 1 : dDartHem = -udtSetting.Blousing
                    Case 2 : dDartHem = -udtSetting.RaiseWaist
                    Case Else : dDartHem = 0
                End Select
        End Select

        dBBlouse = udtMeas.Cb * 0.44

        GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, 0)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' As in the back dart routine, a "Shaped" centre back adds 1 to BWaist before the width is
        ' computed. There is no "Dress Shirt" case here.
        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1

        BWDart = GetBackDartWidth(BWaist, BHip)

        If BWDart < 1 / 8 Then
            BWDart = 1 / 4
        End If

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        WaistLeftDart.Y = dDartHem
        WaistRightDart.Y = dDartHem

        ' Side 1 swaps the waist ends, so WaistLeftDart lies at the higher X. For example,
        ' BUDartPoint.X -15 with width 1 gives a left end at -14.5 and a right end at -15.5.
        Select Case giBBodySide

            Case 0
                WaistLeftDart.X = BUDartPoint.X - BWDart / 2
                WaistRightDart.X = BUDartPoint.X + BWDart / 2


            Case 1

                WaistLeftDart.X = BUDartPoint.X + BWDart / 2
                WaistRightDart.X = BUDartPoint.X - BWDart / 2

        End Select

        If (giGarmentType = 3 And udtStyle.ULength = 4) Then

            Select Case udtStyle.BWaistStyle
                Case 0 'No Shaping
                Case 1 'Dart
                    If (CbHem.Y > -udtSetting.LBDartLength) Then

                        BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True

                    End If

                Case 2, 3 'Slashed with Inlay, Slashed with contrasting color

                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)

                    If (gbBDartHemInt = True) Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If

            End Select

        Else

            If bBDartHem = True Then

                If CbHem.Y > -udtSetting.LBDartLength Then
                    gbBDartHemInt = True
                Else
                    gbBDartHemInt = False
                End If

            End If

        End If

        ' The pleat width is the distance between the waist ends, so it equals BWDart on both
        ' sides whatever the order of the ends.
        dPleatWidth = System.Math.Abs(WaistRightDart.X - WaistLeftDart.X)

        Select Case udtStyle.BDarts

            Case Is < 1, Is > 2

                ' On side 0 the pleat tops sit directly above the waist ends, so the upper lines
                ' are vertical. The fold line is drawn from the upper tip down to waist height.
                dpPleat.X = BUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpPleat.X = BUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y

                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then

                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            ' In the type-3, ULength-4 case each lower line drops straight from
                            ' its waist end to the lifted tip's height. The centre line is drawn
                            ' as a leg over the same span.
                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)

                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' The lower lines are cut at the back hem and levelled to the right
                            ' crossing's Y. The fold line runs from the upper tip to the midpoint
                            ' of the two crossings.
                            FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                            FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)
                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)

                        End If

                    Else

                        ' Without hem contact, the lower lines end half a pleat width either side
                        ' of the lower tip, at its height. The fold line runs from waist height to
                        ' that tip.
                        dpPleat.X = BLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpPleat.X = BLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)


                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y

                        DrawDartCenter(dpP0, BLDartPoint)

                    End If

                End If

        End Select

        'Change Layer & Color

        Select Case giGarmentType

            ' For types 3 and 5, unless ULength is 4, BDarts 1 or 2 moves the extra pleats to
            ' layer 105 with colUSBack. No switch back to 104 follows.
            Case 3, 5

                If udtStyle.ULength <> 4 Then

                    Select Case udtStyle.BDarts

                        Case 1, 2

                            gActiveCAD.SetLayer(-1&, 105&)
                            gActiveCAD.SetColor(-1&, colUSBack)

                    End Select
                End If

        End Select

        ' These are the back step and shortening values, the same as in the back dart routine.
        Select Case udtStyle.NumBTorsoDarts

            Case 2
                dFCVWOffset = 2
                dBCVWOffset = 1

            Case 3
                dFCVWOffset = 1.5
                dBCVWOffset = 0.75

            Case 4
                dFCVWOffset = 1
                dBCVWOffset = 0.5

        End Select

        ' Each extra pleat is shortened at the upper tip and, unless the hem pins it, at the lower
        ' tip as well.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset

        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            Case 2, 3, 4
                Select Case giBBodySide

                    ' The placement rule is the same as for the back darts. The new left end is
                    ' one step past the previous right end, and the tips sit in the middle. For
                    ' example, a first pleat ending at -14.5 with a step of 2 and width 1 gives
                    ' ends at -12.5 and -11.5.
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        ' On side 1 the hem points for the extra pleats are taken from the first
                        ' pleat's crossings. Each is moved by one step plus one width, with left
                        ' and right swapped to match the relabelled ends.
                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dFCVWOffset - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dFCVWOffset - BWDart

                End Select

                ' The upper lines hang from points half the pleat width either side of the moved
                ' tip. The fold line is drawn from the tip down to waist height.
                dpPleat.X = BUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpPleat.X = BUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y

                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then
                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)

                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)

                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            ' The lower lines run to the hem points. The fold line runs from the
                            ' upper tip to their midpoint.
                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                            DrawDartCenter(BUDartPoint, WaistDartCenter)

                        End If

                    Else
                        dpPleat.X = BLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y

                        DrawDartLeg(dpPleat, WaistLeftDart)

                        dpPleat.X = BLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y

                        DrawDartCenter(dpP0, BLDartPoint)
                    End If

                End If

        End Select

        ' This shortening applies before the third back pleat and adds to the earlier one.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset

        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            ' The third pleat steps from the second pleat's ends. On side 1 its hem points are
            ' still derived from the first pleat's crossings with a single step.
            Case 3, 4
                'Get left dart point

                Select Case giBBodySide

                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dFCVWOffset - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dFCVWOffset - BWDart

                End Select

                dpPleat.X = BUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpPleat.X = BUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y

                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then

                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)
                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)
                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(BUDartPoint, WaistDartCenter)

                        End If
                    Else

                        dpPleat.X = BLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)
                        dpPleat.X = BLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y

                        DrawDartCenter(dpP0, BLDartPoint)

                    End If
                End If

        End Select

        ' This shortening applies before the fourth back pleat. With 4 pleats, the total drop of
        ' the upper tip is 1.5.
        BUDartPoint.Y = BUDartPoint.Y - dBCVWOffset

        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dBCVWOffset
        End If

        Select Case udtStyle.NumBTorsoDarts
            ' The fourth back pleat is drawn only when NumBTorsoDarts is 4, using the same
            ' placement and drawing rules as the second and third.
            Case 4

                Select Case giBBodySide

                    Case 0

                        WaistLeftDart.X = WaistRightDart.X + dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = WaistLeftDart.X + BWDart / 2

                    Case 1

                        WaistLeftDart.X = WaistRightDart.X - BWDart - dFCVWOffset
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                        BLDartPoint.X = BUDartPoint.X

                        gdpLeftDartInt2.X = gdpRightDartInt1.X - dFCVWOffset - BWDart
                        gdpRightDartInt2.X = gdpLeftDartInt1.X - dFCVWOffset - BWDart

                End Select

                dpPleat.X = BUDartPoint.X - dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistLeftDart)

                dpPleat.X = BUDartPoint.X + dPleatWidth / 2
                dpPleat.Y = BUDartPoint.Y
                DrawDartLeg(dpPleat, WaistRightDart)

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                DrawDartCenter(BUDartPoint, dpP0)

                If bBDartHem = True Then

                    If gbBDartHemInt = True Then

                        If giGarmentType = 3 And udtStyle.ULength = 4 Then

                            dpPleat.X = WaistRightDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistRightDart, dpPleat)
                            dpPleat.X = WaistLeftDart.X
                            dpPleat.Y = BLDartPoint.Y
                            DrawDartLeg(WaistLeftDart, dpPleat)
                            LocateMid(gdpRightDartInt1, gdpLeftDartInt1, WaistDartCenter)

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = dpPleat.Y

                            DrawDartLeg(dpP0, dpP1)

                        Else

                            DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                            LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)

                            DrawDartCenter(BUDartPoint, WaistDartCenter)

                        End If

                    Else

                        dpPleat.X = BLDartPoint.X - dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistLeftDart)
                        dpPleat.X = BLDartPoint.X + dPleatWidth / 2
                        dpPleat.Y = BLDartPoint.Y
                        DrawDartLeg(dpPleat, WaistRightDart)
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y

                        DrawDartCenter(dpP0, BLDartPoint)

                    End If
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Splits the front hip-to-waist difference, less a fixed 3/4, evenly over NumFWaistDarts
    ''' darts. The result is stored in the shared FWDart and also returned; the arguments are only
    ''' read. For example, FHip 10, FWaist 7 and 2 darts give (10 - 0.75 - 7) / 2 = 1.125. A dart
    ''' count outside 0 to 4 leaves FWDart at its previous value.
    ''' </summary>
    Friend Function GetFrontWaistDartWidth(ByRef FWaist As Double, ByRef FHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements

        Select Case udtStyle.NumFWaistDarts

            Case 0
                FWDart = 0

            Case 1
                FWDart = FHip - 3 / 4 - FWaist


            Case 2
                FWDart = (FHip - 3 / 4 - FWaist) / 2


            Case 3
                FWDart = (FHip - 3 / 4 - FWaist) / 3


            Case 4
                FWDart = (FHip - 3 / 4 - FWaist) / 4

        End Select

        ' A negative result becomes 1/4. Zero is kept, so 0 darts return 0. For example, FHip 9
        ' with FWaist 8.5 and 1 dart gives -0.25, which becomes 0.25.
        If FWDart < 0 Then FWDart = 1 / 4

        Return FWDart

    End Function

    ''' <summary>
    ''' This is the back counterpart. The shared BWDart is set to (BHip - 3/4 - BWaist) divided by
    ''' NumBWaistDarts and then returned. For example, BHip 10, BWaist 6 and 2 darts give (10 - 0.75
    ''' - 6) / 2 = 1.625. A count outside 0 to 4 returns the previous BWDart unchanged.
    ''' </summary>
    Friend Function GetBackWaistDartWidth(ByRef BWaist As Double, ByRef BHip As Double) As Double

        'Use original measuremens with ease added rather than adjusted measurements

        Select Case udtStyle.NumBWaistDarts

            Case 0

                BWDart = 0


            Case 1

                BWDart = BHip - 3 / 4 - BWaist

            Case 2

                BWDart = (BHip - 3 / 4 - BWaist) / 2

            Case 3

                BWDart = (BHip - 3 / 4 - BWaist) / 3

            Case 4

                BWDart = (BHip - 3 / 4 - BWaist) / 4

        End Select

        ' Only negative widths are floored to 1/4. Small positive ones, such as 0.05, pass through
        ' unchanged here.
        If BWDart < 0 Then BWDart = 1 / 4

        Return BWDart

    End Function

End Module
