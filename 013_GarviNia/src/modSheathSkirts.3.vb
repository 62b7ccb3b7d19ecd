' Drafts the side seam, dart ends and hem of the front and back skirt pieces of a sheath princess
' pattern, drawing through AddLineBP, AddArcBP and other drawing helpers onto layers chosen by
' GetLayer. Each routine first places the side hip point, then has a hemline routine fill a local
' HemShape and the side hem point. From that hemline it derives the center hem and the lowered
' dart end, and draws the side seam by comparing the hem's height with the dart length and hip
' depth. It then passes everything to the princess hem-shape routine. Points such as FSideHip,
' FSideHem, FLDartPoint and FCenterHem, and their back counterparts, are module-level state shared
' with the called helpers, so their values depend on this order of calls. Lower points have more
' negative Y: the hip line sits at minus the hip depth and dart ends at minus the dart length.
Option Strict Off
Option Explicit On

Imports System.Math

Partial Module modSheathSkirts

    ''' <summary>
    ''' For the front piece, FHip is a width to the left of X zero, because the side hip is placed
    ''' at -FHip unless the waist fit is 2.
    ''' </summary>
    Friend Sub SheathPrincessStraightSkirtFront(ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal DartPoint As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Dim HemShape As Point2d

        ' A side placket style is drafted entirely by the placket routine, so nothing below runs
        ' for it.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtFrontForSidePlacket(FSideWaist, 102, colUSFront)
            Exit Sub
        End If
        ' With waist fit 2 the side seam drops vertically: hip and hem share the waist's X, and
        ' the hem starts at the front finished length. Otherwise only the hip is set here, and
        ' FSideHem is not assigned before the hemline call.
        If udtStyle.WaistFit = 2 Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = SideFrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If
        ' For garment type 3 the hem depends on the component flag. Flags 1 to 3 use the plain
        ' hemline calculation, flag 5 honours the chosen hem shape, and any other flag leaves
        ' HemShape as declared. Other garment types go straight to the hem-shape choice.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcFrontSkirtHemline(HemShape, FSideHip, FSideHem)
                    Case 5
                        'Hem Shape Set By Marquee In Create Pattern Form
                        Select Case udtStyle.HemShape
                            Case 8 'Fish Tail Hem
                                GetFrontFishTailHem(HemShape, FSideHem)
                            Case Else
                                CalcFrontSkirtHemline(HemShape, FSideHip, FSideHem)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8 'Fish Tail Hem
                        GetFrontFishTailHem(HemShape, FSideHem)
                    Case Else
                        CalcFrontSkirtHemline(HemShape, FSideHip, FSideHem)
                End Select
        End Select
        ' The dart end starts at the full dart length below the waist and is raised when the
        ' hemline is shorter, so that it stops half a unit above the hem. For example, with dart
        ' length 4 and HemShape.Y at -3, -3 is greater than -4, so the dart end moves to -2.5.
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength
        ' At three-quarter length, only garment type 3 with front waist style 1, 2 or 3 sets the
        ' center hem here. In every other case FCenterHem keeps whatever value it already held.
        If udtStyle.ULength = 4 Then   'Three Quarter Length
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.FWaistStyle
                        Case 1      'Place Pleat At Center Hem
                            FCenterHem.X = FLDartPoint.X
                            FCenterHem.Y = HemShape.Y
                            If HemShape.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = HemShape.Y + 0.5
                        Case 2, 3       'Dart Point Follows Hemline
                            ' Styles 2 and 3 intersect the dart line with the hemline into
                            ' FDartPt. The center hem takes that height, and gbFDartHemInt decides
                            ' whether the dart end is lifted half a unit above it.
                            GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, HemShape, FSideHem, FDartPt)
                            FCenterHem.X = FLDartPoint.X
                            FCenterHem.Y = FDartPt.Y 'Dart Point Follows Hemline When Ending In Center
                            If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5
                    End Select
            End Select
        Else
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = HemShape.Y
            If HemShape.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = HemShape.Y + 0.5
        End If
        ' The front side seam goes on layer 7. The branches test the hem height in this order: at
        ' or above the dart end, exactly at hip depth, above hip depth, and below it. With dart
        ' length 4 and hip depth 8, a hem at -3 takes the first branch, -8 the second, -6 the
        ' third and -24 the last.
        GetLayer(iLayerNum, colLayerColor, 7)
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' The hem lies above the hip line, so the side hem point is recalculated from the
            ' waist and hip points before the seam from the waist is drawn.
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' For waist fit 1 or 3, a straight line is drawn when the hem sits right of the waist
            ' or within 0.1 of it horizontally. Otherwise the seam is an arc whose middle point
            ' sits at the hem's X, raised 0.25. Each line here is skipped when waist and hem share
            ' the same Y.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else 'WaistFit = 0 Or 2
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else 'WaistFit = 0 Or 2
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else 'WaistFit = 0 Or 2
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        Else 'FSideHem.Y < -HipDepth
            ' When the hem lies below the hip, the seam is drawn in two parts. Waist to hip is a
            ' line or an arc as above, with the arc's middle point 0.25 above the hip. Hip to hem
            ' is a line, or a box pleat when SsBoxPleat is set.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            Else 'WaistFit = 0 Or 2
                AddLineBP(FSideWaist, FSideHip)
            End If
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
        End If
        ' The seated-figure adjustment applies only when the length is not three-quarter and the
        ' finished length exceeds hip depth by more than four. For example, hip depth 8 needs a
        ' finished length above 12. It draws a center line across the hip from X 0 to the dart
        ' end's X on layer 1, plus marking lines half a unit above and below it, then the crotch
        ' tuck back on layer 7.
        If udtMeas.SeatedFigure Then
            If udtStyle.ULength <> 4 Then  'Not Three Quarter Length
                If udtSetting.FinLength > udtSetting.HipDepth + 4 Then
                    GetLayer(iLayerNum, colLayerColor, 1)
                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    dpP1.X = FLDartPoint.X
                    dpP1.Y = FSideHip.Y
                    DrawDartCenter(dpP0, dpP1)
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y + 0.5
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y + 0.5
                    DrawMarkings(dpP0, dpP1)
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y - 0.5
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y - 0.5
                    DrawMarkings(dpP0, dpP1)
                    GetLayer(iLayerNum, colLayerColor, 7)
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y
                    DrawSkirtCrotchTuck(dpP0, FSideHip)
                End If
            End If
        End If
        ' For garment type 3, a cut-on train is added only when the length style is 3. A train
        ' style of 1 with any length other than 3 or three-quarter draws no hem shape at all.
        ' Other garment types add the train whenever TrainStyle is 1. The train routine always
        ' runs before SkirtFrontPrincessHemShapes, which then receives the same hem points.
        Select Case giGarmentType
            Case 3
                If udtStyle.ULength = 4 Then
                    Call SkirtFrontPrincessHemShapes(HemShape, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case 1
                            If udtStyle.ULength = 3 Then
                                Select Case giGarmentType
                                    Case 3
                                        CutOnTrainPrincessFront(HemShape, FCenterHem, FSideHem)
                                        SkirtFrontPrincessHemShapes(HemShape, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                                End Select
                            End If
                        Case Else
                            SkirtFrontPrincessHemShapes(HemShape, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        CutOnTrainPrincessFront(HemShape, FCenterHem, FSideHem)
                        SkirtFrontPrincessHemShapes(HemShape, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    Case Else
                        SkirtFrontPrincessHemShapes(HemShape, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' The back piece places its side hip at -(gdBodyWidth - BHip), so BHip is measured against the
    ''' body width rather than from zero. For example, body width 20 and BHip 9 put the side hip at
    ''' X -11.
    ''' </summary>
    Friend Sub SheathPrincessStraightSkirtBack(ByVal BLDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Dim HemShape As Point2d

        ' A side placket style is drafted entirely by the back placket routine, and the rest of
        ' this routine is skipped.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtBackForSidePlacket(BSideWaist, 105, colUSBack)
            Exit Sub
        End If
        ' With waist fit 2 the back seam is vertical below the waist, and the hem point is set to
        ' Y 0 before the hemline routine runs.
        If udtStyle.WaistFit = 2 Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = 0
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If
        ' The back hem follows the same garment-type and component choice as the front, with a
        ' kick pleat added. For type 3 with flag 5 the pleat is drawn only for non-yoked styles.
        ' For other garment types it goes on layer 2 whenever BKickPleat is set. In both cases it
        ' receives BSideHem.Y, so it has to follow the hemline call.
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcBackSkirtHemline(HemShape, BSideHip, BSideHem)
                    Case 5
                        'HemShape Passed By Marquee Selection
                        Select Case udtStyle.HemShape
                            Case 8 'Fish Tail Hem
                                GetBackFishTailHem(HemShape, BSideHem)
                            Case Else
                                CalcBackSkirtHemline(HemShape, BSideHip, BSideHem)
                                If udtStyleText.LStyle <> "Yoked" Then 'Back Kick Pleat
                                    If udtStyle.BKickPleat = True Then
                                        DrawBackKickPleat(BSideHem.Y)
                                    End If
                                End If
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case 8 'Fish Tail Hem
                        GetBackFishTailHem(HemShape, BSideHem)
                    Case Else
                        CalcBackSkirtHemline(HemShape, BSideHip, BSideHem)
                        GetLayer(iLayerNum, colLayerColor, 2)
                        If udtStyle.BKickPleat = True Then
                            DrawBackKickPleat(BSideHem.Y)
                        End If
                End Select
        End Select
        ' Only the Y of the dart end is derived here; X keeps the value the caller passed in.
        BLDartPoint.X = BLDartPoint.X
        BLDartPoint.Y = -udtSetting.LBDartLength
        ' The same three-quarter rule as the front applies, but using the back waist style and the
        ' left waist dart for the hem intersection. Any other case keeps BCenterHem's previous
        ' value.
        If udtStyle.ULength = 4 Then       'Three Quarter
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.BWaistStyle
                        Case 1 'Place Pleat At Side Seam Hem
                            BCenterHem.X = BLDartPoint.X
                            BCenterHem.Y = HemShape.Y
                            If HemShape.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = HemShape.Y + 0.5
                        Case 2, 3 'Dart Point Follows Hemline
                            GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, HemShape, BSideHem, BDartPt)
                            BCenterHem.X = BLDartPoint.X
                            BCenterHem.Y = BDartPt.Y
                            If gbBDartHemInt Then BLDartPoint.Y = BDartPt.Y + 0.5
                    End Select
            End Select
        Else
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = HemShape.Y
            If HemShape.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = HemShape.Y + 0.5
        End If
        ' The back side seam goes on layer 8, with the same four height tests against the back
        ' dart length and hip depth. Unlike the front, the straight-line test is that the waist
        ' lies right of the hem. In the first and third branches, waist fit 1 or 3 draws that line
        ' even when waist and hem share a Y.
        GetLayer(iLayerNum, colLayerColor, 8)
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else   'WaistFit = 0 Or 2
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else   'WaistFit = 0 Or 2
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else    'WaistFit = 0 Or 2
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            ' When the hem lies below the hip, waist to hip is a straight line if the waist lies
            ' right of the hip point or the waist fit is 2. Otherwise it is an arc through a point
            ' 0.25 above the hip. A notch 0.25 long then marks the hip toward negative X, before
            ' the hip-to-hem line or box pleat is drawn.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            If BSideWaist.X > dpP1.X Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = 2 Then  'Fitted
                    AddLineBP(BSideWaist, BSideHip)
                Else 'Straight
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If
            dpP1.X = BSideHip.X - 0.25
            dpP1.Y = BSideHip.Y
            DrawNotch(BSideHip, dpP1)
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If
        ' The same train rules as the front apply, with one more case: for garment type 3, a yoked
        ' style at length 3 without a train gets no hem shape here. The back call passes the left
        ' dart before the right, reversed from the front call.
        Select Case giGarmentType
            Case 3
                If udtStyle.ULength = 4 Then
                    SkirtBackPrincessHemShapes(HemShape, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case 1
                            If udtStyle.ULength = 3 Then '30 Inches From Hip
                                Select Case giGarmentType
                                    Case 3
                                        CutOnTrainPrincessBack(HemShape, BCenterHem, BSideHem)
                                        SkirtBackPrincessHemShapes(HemShape, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                                End Select
                            End If
                        Case Else
                            Select Case giGarmentType
                                Case 3
                                    If udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                                    Else
                                        SkirtBackPrincessHemShapes(HemShape, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                                    End If
                            End Select
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case 1
                        CutOnTrainPrincessBack(HemShape, BCenterHem, BSideHem)
                        SkirtBackPrincessHemShapes(HemShape, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                    Case Else
                        SkirtBackPrincessHemShapes(HemShape, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                End Select
        End Select

    End Sub

End Module
