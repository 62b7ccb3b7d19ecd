' Draws the back waist dart or darts of a skirt or dress pattern on gActiveCAD, or passes the work
' to SheathBackWaistPleats when back waist pleats are chosen. Garment type and style first decide
' two things: whether each dart also gets legs on the lower side of the waist (bWaistLevel), and
' the Y at which the dart meets the waist line (dblWaistToUWaist). Dart points, waist, hip,
' finished lengths and dart width come from other modules, and a hem test sets the shared flag
' gbBDartHemInt. That flag decides whether lower legs end at BLDartPoint or at the hem line. The
' first dart is built around BUDartPoint, and up to three more torso darts are stepped sideways
' from the previous one, each with its end points shifted by a compensation amount.
Option Strict Off
Option Explicit On
Partial Module modSheathWaistDarts

    '**********************************************************************************************************************
    Friend Sub SheathBackWaistDarts()
        ' This module draws the skirt / dress back dart(s).
        Dim dblBHeight1 As Double
        ' dblBHeight1 is the sideways gap between neighbouring torso darts and dblBDartCompen is
        ' how far each extra dart's end points move. Both stay 0 unless NumBTorsoDarts is 2, 3 or
        ' 4, so for any other count the later shift steps change nothing.
        Dim dblBDartCompen As Double
        ' When False, only the upper half of each dart is drawn, from BUDartPoint to the waist;
        ' the lower legs and lower centreline are drawn only when True.
        Dim bWaistLevel As Boolean
        ' Y of the waist ends of every dart. It is 0 at the natural waist, or the negated Blousing
        ' or RaiseWaist setting for blouson and empire styles, so those styles move the dart's
        ' waist ends off Y = 0.
        Dim dblWaistToUWaist As Double

        ' Draw back waist pleats.
        If modStructures.udtStyle.BWaistPleats = True Then
            ' Pleats replace darts completely: nothing below runs, including the final layer and
            ' colour reset.
            SheathBackWaistPleats()
            Exit Sub
        End If

        ' Cleared on each call so a value from an earlier pattern can't carry over; only the hem
        ' tests further down set it True.
        gbBDartHemInt = False
        ' Routes by garment type. Types 1, 2, 4 and 7 are always waist level at Y = 0. Type 5 goes
        ' to skipsearch, and 3 and 16 go to chooseSkirtGarments. Any other type jumps straight to
        ' skipChoose with bWaistLevel False and the offset 0, so those types get only upper dart
        ' legs.
        Select Case giGarmentType
            Case 1, 2, 4, 7
                bWaistLevel = True

                dblWaistToUWaist = 0
                GoTo skipChoose
            Case 5
                GoTo skipsearch
            Case 3, 16
                GoTo chooseSkirtGarments
            ' Empty case: control falls out of the Select onto the next label, so types 19 and 20
            ' take the chooseSkirtGarments path just like 3 and 16.
            Case 19, 20
            Case Else
                GoTo skipChoose
        End Select

chooseSkirtGarments:
        ' ULength 0 or 4 makes the darts waist level; blouson (1) and empire (2) keep only the
        ' upper half.
        Select Case modStructures.udtStyle.ULength
            Case 0, 4
                bWaistLevel = True
            Case Else
        End Select
        ' Any ULength other than 1, 2 or 4 leaves dblWaistToUWaist at its initial 0.
        Select Case modStructures.udtStyle.ULength
            Case 1 ' Blouson
                dblWaistToUWaist = -(modStructures.udtSetting.Blousing)
            Case 2 ' Empire
                dblWaistToUWaist = -(modStructures.udtSetting.RaiseWaist)
            Case 4 ' None
                dblWaistToUWaist = 0.0#
            Case Else
        End Select
        GoTo skipChoose

skipsearch:
        ' For type 5 only ULength 0 is waist level; unlike the chooseSkirtGarments path, ULength 4
        ' here does not turn on the lower legs.
        If modStructures.udtStyle.ULength = 0 Then
            bWaistLevel = True
        End If
        Select Case modStructures.udtStyle.ULength
            Case 1 ' Blouson
                dblWaistToUWaist = -(modStructures.udtSetting.Blousing)
            Case 2 ' Empire
                dblWaistToUWaist = -(modStructures.udtSetting.RaiseWaist)
            Case Else
                dblWaistToUWaist = 0.0#
        End Select

skipChoose:
        ' Fills the finished lengths used just below: BackFinLength becomes the centre back hem Y
        ' and SideBackFinLength the side back hem Y.
        Call modCalcSkirtLengths.GetSkirtFinLength(BackFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' BUDartPoint and BLDartPoint are the upper and lower dart tips; BWaist and BHip feed the
        ' dart width and the side hem X below.
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        ' A shaped back adds 1 to BWaist before the width is worked out, so GetBackDartWidth
        ' receives the enlarged waist.
        If udtStyleText.CbBackStyle = "Shaped" Then BWaist = BWaist + 1
        Select Case udtStyleText.UStyle
            Case "Halter", "Sundress"
                ' Halter and sundress styles override the upper tip to 0.5 less than the back
                ' arm-depth Y; its X is left as GetBackDartPoint set it.
                BUDartPoint.Y = gdpBArmDepth.Y - 0.5
            Case Else
        End Select

        Select Case udtStyleText.UStyle
            Case "Dress Shirt"
                ' Dress shirts get a fixed 0.5 dart width whatever the measurements, which also
                ' always passes the 0.125 minimum check below.
                BWDart = 0.5
            Case Else
                BWDart = GetBackDartWidth(BWaist, BHip)
        End Select

        ' If dart width was < 1/8 then no dart was calculated (no need to draw it).
        If BWDart < 0.125 Then Exit Sub
        ' The hem line runs from CbHem to BSideHem. For example, gdBodyWidth 10 and BHip 9 give
        ' CbHem.X = -10 and BSideHem.X = -(10 - 9) = -1. Both points feed FindInt and
        ' GetBackDartPointHemInt as that line.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = SideBackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' Sets the waist ends half the dart width either side of BUDartPoint.X. For example, with
        ' X = -5 and BWDart = 1, side 0 gives left -5.5 and right -4.5, and side 1 swaps them. Any
        ' other giBBodySide leaves the waist points and hem points with whatever values they
        ' already held.
        Select Case giBBodySide
            Case 0
                WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
                WaistLeftDart.Y = dblWaistToUWaist
                WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
                WaistRightDart.Y = dblWaistToUWaist
                WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                ' Default hem points sit 0.25 either side of the dart centre on CbHem.Y, 0.5
                ' apart. The non-skirt hem branch below replaces them with FindInt results.
                gdpRightDartInt1.X = WaistDartCenter.X + 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X - 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                ' WaistDartCenter is first the midpoint that LocateMid1 returns, then moved to the
                ' hem Y so it can serve as a hem-level point.
                WaistDartCenter.Y = CbHem.Y
            Case 1
                WaistLeftDart.X = BUDartPoint.X + (BWDart / 2)
                WaistLeftDart.Y = dblWaistToUWaist
                WaistRightDart.X = BUDartPoint.X - (BWDart / 2)
                WaistRightDart.Y = dblWaistToUWaist
                WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                gdpRightDartInt1.X = WaistDartCenter.X - 0.25
                gdpRightDartInt1.Y = CbHem.Y
                gdpLeftDartInt1.X = WaistDartCenter.X + 0.25
                gdpLeftDartInt1.Y = CbHem.Y
                WaistDartCenter.Y = CbHem.Y
            Case Else
        End Select
        ' A type-3 skirt with ULength 4 takes its own hem test, chosen by BWaistStyle; a
        ' BWaistStyle outside 1 to 3 leaves the flag False.
        If giGarmentType = 3 And modStructures.udtStyle.ULength = 4 Then
            Select Case modStructures.udtStyle.BWaistStyle
                Case 1
                    ' When CbHem.Y is greater than the negated LBDartLength setting, the lower tip
                    ' is moved to 0.5 beyond the centre back hem Y and the flag is raised.
                    ' Otherwise BLDartPoint keeps the value GetBackDartPoint gave it.
                    If CbHem.Y > -modStructures.udtSetting.LBDartLength Then
                        BLDartPoint.Y = CbHem.Y + 0.5
                        gbBDartHemInt = True
                    End If
                Case 2, 3
                    ' GetBackDartPointHemInt works from the left waist end, the lower tip and the
                    ' hem line into BDartPt. The flag was cleared at the start, so it can only be
                    ' True here if that call set it. In that case the lower tip moves to 0.5
                    ' beyond BDartPt.Y.
                    modCalcSheathHemlineInt.GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)
                    If gbBDartHemInt Then
                        BLDartPoint.Y = BDartPt.Y + 0.5
                    End If
            End Select
        Else
            ' Other garments get the test only when waist level, and BLDartPoint is not moved
            ' here. Type 5 never gets a hem intersection, so its lower legs always end at
            ' BLDartPoint.
            If bWaistLevel Then
                If giGarmentType = 5 Then
                    gbBDartHemInt = False
                Else
                    If CbHem.Y > -modStructures.udtSetting.LBDartLength Then
                        gbBDartHemInt = True
                    Else
                        gbBDartHemInt = False
                    End If
                End If
            End If

        End If

        ' BDarts 5 to 8 skip the first dart entirely, yet the extra torso darts further down are
        ' still drawn when NumBTorsoDarts is 2 to 4.
        Select Case modStructures.udtStyle.BDarts
            Case 5 To 8
            Case Else
                ' Shape 1 draws curved upper legs through a control point 0.25 from the waist end
                ' in Y. For example, a waist end at Y 0 gives a control point at Y 0.25; other
                ' shapes get straight legs.
                Select Case modStructures.udtStyle.BDartShape
                    Case 1
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        modMarkings.DrawDartLeg(BUDartPoint, WaistRightDart)
                        modMarkings.DrawDartLeg(BUDartPoint, WaistLeftDart)
                End Select

                ' The centreline runs from the upper tip to the waist line straight in line with
                ' it, using the left waist end's Y.
                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                'draw the centerline
                modMarkings.DrawDartCenter(BUDartPoint, dpP0)

                ' The lower half is drawn only for waist-level darts; gbBDartHemInt then chooses
                ' where its legs stop.
                If bWaistLevel Then
                    If gbBDartHemInt Then
                        ' Skirt with ULength 4: legs end at the lower tip that was moved near the
                        ' hem, and the centreline is drawn with DrawDartLeg instead of
                        ' DrawDartCenter.
                        If giGarmentType = 3 And modStructures.udtStyle.ULength = 4 Then
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, BLDartPoint)
                                    modMarkings.DrawDartLeg(WaistLeftDart, BLDartPoint)
                            End Select

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            'draw the centerline
                            modMarkings.DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Each leg's line from waist end to lower tip is cut with the hem line
                            ' CbHem to BSideHem, and the results overwrite the default hem points
                            ' set earlier.
                            modCalc.FindInt(WaistRightDart, BLDartPoint, CbHem, BSideHem, gdpRightDartInt1)
                            modCalc.FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, gdpLeftDartInt1)
                            ' The left end is given the right end's Y so both legs and the
                            ' centreline stop on one level.
                            gdpLeftDartInt1.Y = gdpRightDartInt1.Y
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpRightDartInt1, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpLeftDartInt1, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, gdpRightDartInt1)
                                    modMarkings.DrawDartLeg(WaistLeftDart, gdpLeftDartInt1)
                            End Select

                            ' The centreline stays at BUDartPoint.X and runs from the waist to the
                            ' level of the right hem intersection.
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = gdpRightDartInt1.Y
                            'draw the centerline
                            modMarkings.DrawDartLeg(dpP0, dpP1)
                        End If
                    Else
                        ' no hidden dart leg
                        Select Case modStructures.udtStyle.BDartShape
                            Case 1
                                dpP2.X = WaistRightDart.X
                                dpP2.Y = WaistRightDart.Y - 0.25
                                modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistRightDart)
                                dpP2.X = WaistLeftDart.X
                                dpP2.Y = WaistLeftDart.Y - 0.25
                                modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistLeftDart)
                            Case Else
                                modMarkings.DrawDartLeg(WaistRightDart, BLDartPoint)
                                modMarkings.DrawDartLeg(WaistLeftDart, BLDartPoint)
                        End Select

                        ' Without a hem intersection, the lower centreline runs from the waist
                        ' line to the lower tip with DrawDartCenter.
                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        'draw the centerline
                        modMarkings.DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
        End Select

        ' Types 3 and 5 with ULength other than 4 and BDarts 5 to 7 switch to layer 105 and colour
        ' colUSBack. Everything drawn after this, the extra torso darts, lands there until the
        ' reset at the end; BDarts 8 is not included.
        Select Case giGarmentType
            Case 3, 5
                If modStructures.udtStyle.ULength <> 4 Then
                    Select Case modStructures.udtStyle.BDarts
                        Case 5 To 7
                            gActiveCAD.SetLayer(-1, 105)
                            gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
                        Case Else

                    End Select
                End If
        End Select

        ' Spacing and compensation by dart count: 2 gives 2 and 1, 3 gives 1.5 and 0.75, and 4
        ' gives 1 and 0.5. Other counts keep both at 0.
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case 2
                dblBHeight1 = 2#
                dblBDartCompen = 1#
            Case 3
                dblBHeight1 = 1.5
                dblBDartCompen = 0.75
            Case 4
                dblBHeight1 = 1#
                dblBDartCompen = 0.5
        End Select

        ' Before each extra dart, the upper tip Y is reduced by the compensation. The lower tip Y
        ' is increased only when there is no hem intersection, because in that case the lower ends
        ' sit at the hem. For example, with 3 darts and BUDartPoint.Y = -8, dart 2 uses -8.75 and
        ' dart 3 uses -9.5.
        BUDartPoint.Y = BUDartPoint.Y - dblBDartCompen
        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dblBDartCompen
        End If

        ' Second dart, for counts 2 to 4, positioned from the waist ends of the dart just handled.
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case 2 To 4
                Select Case giBBodySide
                    Case 0
                        ' Side 0 places the next left leg dblBHeight1 past the previous right leg
                        ' and keeps the same width. For example, previous right -4.5, width 1 and
                        ' gap 1.5 give left -3 and right -2, with both tips at -2.5 so the dart
                        ' stays vertical.
                        WaistLeftDart.X = WaistRightDart.X + dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        ' The hem points for extra darts go in the Int2 pair, 0.25 either side of
                        ' the new centre at CbHem.Y. Each later dart overwrites them.
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        ' Side 1 steps the other way. For example, previous right -5.5, width 1
                        ' and gap 1.5 give left -8 and right -7, with both tips at -7.5.
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                    Case Else
                End Select
                ' The upper legs and upper centreline of the extra darts follow the same shape
                ' rule as the first dart.
                Select Case modStructures.udtStyle.BDartShape
                    Case 1
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        modMarkings.DrawDartLeg(BUDartPoint, WaistRightDart)
                        modMarkings.DrawDartLeg(BUDartPoint, WaistLeftDart)
                End Select

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                'draw the centerline
                modMarkings.DrawDartCenter(BUDartPoint, dpP0)

                If bWaistLevel Then
                    If gbBDartHemInt Then
                        ' Same skirt-with-ULength-4 handling as the first dart: legs end at the
                        ' lower tip near the hem.
                        If giGarmentType = 3 And modStructures.udtStyle.ULength = 4 Then
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, BLDartPoint)
                                    modMarkings.DrawDartLeg(WaistLeftDart, BLDartPoint)
                            End Select

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            'draw the centerline
                            modMarkings.DrawDartLeg(dpP0, dpP1)
                        Else
                            ' Extra darts don't call FindInt, so with a hem intersection their
                            ' legs end at the fixed Int2 points 0.25 either side of the centre on
                            ' CbHem.Y.
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    modMarkings.DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select

                            ' The centreline end is the point LocateMid1 returns for the two Int2
                            ' hem points, which lies on CbHem.Y.
                            WaistDartCenter = modCalc.LocateMid1(gdpRightDartInt2, gdpLeftDartInt2)
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            'draw the centerline
                            modMarkings.DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        ' no hidden dart leg
                        Select Case modStructures.udtStyle.BDartShape
                            ' In this branch BDartShape is ignored: the lower legs of extra darts
                            ' are always straight, even for shape 1.
                            Case Else
                                modMarkings.DrawDartLeg(BLDartPoint, WaistLeftDart)
                                modMarkings.DrawDartLeg(BLDartPoint, WaistRightDart)
                        End Select

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        'draw the centerline
                        modMarkings.DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else
        End Select

        ' Second shift, applied after dart 2, so dart 3 carries twice the compensation.
        BUDartPoint.Y = BUDartPoint.Y - dblBDartCompen

        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dblBDartCompen
        End If

        ' Third dart, for counts 3 and 4, stepped from the second dart's waist ends by the same
        ' rule.
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case 3, 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                End Select
                Select Case modStructures.udtStyle.BDartShape
                    Case 1
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        modMarkings.DrawDartLeg(BUDartPoint, WaistRightDart)
                        modMarkings.DrawDartLeg(BUDartPoint, WaistLeftDart)
                End Select

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                'draw the centerline
                modMarkings.DrawDartCenter(BUDartPoint, dpP0)

                ' Lower half of the third dart, with the same three cases as the second dart.
                If bWaistLevel Then
                    If gbBDartHemInt Then
                        If giGarmentType = 3 And modStructures.udtStyle.ULength = 4 Then
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, BLDartPoint)
                                    modMarkings.DrawDartLeg(WaistLeftDart, BLDartPoint)
                            End Select

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            'draw the centerline
                            modMarkings.DrawDartLeg(dpP0, dpP1)
                        Else
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    modMarkings.DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select

                            ' The centreline goes to WaistDartCenter as set during positioning,
                            ' already on CbHem.Y, rather than to a midpoint recomputed from the
                            ' hem points as for dart 2.
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            'draw the centerline
                            modMarkings.DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        ' no hidden dart leg
                        Select Case modStructures.udtStyle.BDartShape
                            Case Else
                                modMarkings.DrawDartLeg(BLDartPoint, WaistLeftDart)
                                modMarkings.DrawDartLeg(BLDartPoint, WaistRightDart)
                        End Select

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        'draw the centerline
                        modMarkings.DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else
        End Select

        ' Third shift, applied after dart 3, so dart 4 carries three times the compensation: 1.5
        ' in total for a count of 4.
        BUDartPoint.Y = BUDartPoint.Y - dblBDartCompen
        If gbBDartHemInt = False Then
            BLDartPoint.Y = BLDartPoint.Y + dblBDartCompen
        End If

        ' Fourth dart, only when NumBTorsoDarts is 4, stepped from the third dart's waist ends.
        Select Case modStructures.udtStyle.NumBTorsoDarts
            Case 4
                Select Case giBBodySide
                    Case 0
                        WaistLeftDart.X = WaistRightDart.X + dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X + 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X - 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                    Case 1
                        WaistLeftDart.X = WaistRightDart.X - BWDart - dblBHeight1
                        WaistRightDart.X = WaistLeftDart.X + BWDart
                        BUDartPoint.X = WaistLeftDart.X + (BWDart / 2)
                        BLDartPoint.X = BUDartPoint.X
                        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)
                        gdpRightDartInt2.X = WaistDartCenter.X - 0.25
                        gdpRightDartInt2.Y = CbHem.Y
                        gdpLeftDartInt2.X = WaistDartCenter.X + 0.25
                        gdpLeftDartInt2.Y = CbHem.Y
                        'move the centerline
                        WaistDartCenter.Y = CbHem.Y
                End Select
                Select Case modStructures.udtStyle.BDartShape
                    Case 1
                        dpP2.X = WaistRightDart.X
                        dpP2.Y = WaistRightDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistRightDart)
                        dpP2.X = WaistLeftDart.X
                        dpP2.Y = WaistLeftDart.Y + 0.25
                        modMarkings.DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistLeftDart)
                    Case Else
                        modMarkings.DrawDartLeg(BUDartPoint, WaistRightDart)
                        modMarkings.DrawDartLeg(BUDartPoint, WaistLeftDart)
                End Select

                dpP0.X = BUDartPoint.X
                dpP0.Y = WaistLeftDart.Y
                'draw the centerline
                modMarkings.DrawDartCenter(BUDartPoint, dpP0)

                If bWaistLevel Then
                    If gbBDartHemInt Then
                        If giGarmentType = 3 And modStructures.udtStyle.ULength = 4 Then
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(BLDartPoint, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, BLDartPoint)
                                    modMarkings.DrawDartLeg(WaistLeftDart, BLDartPoint)
                            End Select

                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistRightDart.Y
                            dpP1.X = BUDartPoint.X
                            dpP1.Y = BLDartPoint.Y
                            'draw the centerline
                            modMarkings.DrawDartLeg(dpP0, dpP1)
                        Else
                            Select Case modStructures.udtStyle.BDartShape
                                Case 1
                                    dpP2.X = WaistRightDart.X
                                    dpP2.Y = WaistRightDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpRightDartInt2, dpP2, WaistRightDart)
                                    dpP2.X = WaistLeftDart.X
                                    dpP2.Y = WaistLeftDart.Y - 0.25
                                    modMarkings.DrawCurvedUpperDartLeg(gdpLeftDartInt2, dpP2, WaistLeftDart)
                                Case Else
                                    modMarkings.DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                                    modMarkings.DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                            End Select

                            ' The centreline ends at the hem-level WaistDartCenter from this
                            ' dart's positioning.
                            dpP0.X = BUDartPoint.X
                            dpP0.Y = WaistLeftDart.Y
                            'draw the centerline
                            modMarkings.DrawDartCenter(dpP0, WaistDartCenter)
                        End If
                    Else
                        ' no hidden dart leg
                        Select Case modStructures.udtStyle.BDartShape
                            Case Else
                                modMarkings.DrawDartLeg(BLDartPoint, WaistLeftDart)
                                modMarkings.DrawDartLeg(BLDartPoint, WaistRightDart)
                        End Select

                        dpP0.X = BUDartPoint.X
                        dpP0.Y = WaistLeftDart.Y
                        'draw the centerline
                        modMarkings.DrawDartCenter(dpP0, BLDartPoint)
                    End If
                End If
            Case Else
        End Select


        ' Restores layer 104 and colour colUBack, undoing any switch to layer 105. Every path that
        ' doesn't exit early reaches this.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
    End Sub

End Module
