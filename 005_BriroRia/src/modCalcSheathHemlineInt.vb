Option Strict Off
Option Explicit On

Module modCalcSheathHemlineInt
    '***************************************************************************************************************
    '   Module: modCalcSheathHemlineInt - Calculation of Basic Straight and Flare Sheath Skirt
    '***************************************************************************************************************
    Friend Sub GetFrontDartPointHemInt(ByVal WaistRightDart As Point2d, ByVal FLDartPoint As _
    Point2d, ByVal CfHem As Point2d, ByVal FSideHem As _
    Point2d, ByRef FDartPtInt As Point2d)
        ' Cleared first so a result from an earlier call can't carry over to this piece.
        gbFDartHemInt = False
        Select Case udtStyle.FWaistStyle
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPtInt)
                ' The intersection counts only when its Y lies above minus the dart length, e.g.
                ' LFDartLength 4 sets the flag for Y greater than -4.
                If FDartPtInt.Y > -udtSetting.LFDartLength Then gbFDartHemInt = True
            Case Else      'Classic Dart.
                ' Classic darts need no intersection; only the dart point's Y is compared with the
                ' centre-front hem's Y.
                If FLDartPoint.Y < CfHem.Y Then gbFDartHemInt = True        'Dart is shorter than Skirt.
        End Select
    End Sub
    Friend Sub GetBackDartPointHemInt(ByVal WaistLeftDart As Point2d, ByVal BLDartPoint As _
    Point2d, ByVal CbHem As Point2d, ByVal BSideHem As _
    Point2d, ByRef BDartPtInt As Point2d)

        Select Case udtStyle.BWaistStyle
            Case 2, 3
                FindInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPtInt)
                If BDartPtInt.Y > -udtSetting.LBDartLength Then gbBDartHemInt = True
            Case Else     'Classic Dart
                ' Same test as the front, against the centre-back hem.
                If BLDartPoint.Y < CbHem.Y Then gbBDartHemInt = True           'Dart is shorter than Cb Hemline.
        End Select
    End Sub
    Friend Sub CalcFrontDartHemInt(ByVal CfHem As Point2d, ByVal FSideWaist As Point2d, _
    ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal WaistRightDart As _
    Point2d, ByVal WaistLeftDart As Point2d, ByVal FLDartPoint As Point2d)

        ' The side hem is worked out before the dart legs are intersected with the CfHem-FSideHem
        ' line.
        CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
        Select Case udtStyle.FWaistStyle
            Case 2, 3
                FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                ' Both dart legs end at the same level as the right leg's intersection.
                gdpLeftDartInt1.Y = gdpRightDartInt1.Y
            Case Else
                ' Classic darts get hem points only when the flag from GetFrontDartPointHemInt is
                ' set, so that must run first.
                If gbFDartHemInt Then
                    FindInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, gdpRightDartInt1)
                    FindInt(WaistLeftDart, FLDartPoint, CfHem, FSideHem, gdpLeftDartInt1)
                    ' Both legs are snapped to the centre-front hem level so the dart closes on
                    ' the hemline.
                    gdpRightDartInt1.Y = CfHem.Y
                    gdpLeftDartInt1.Y = CfHem.Y
                End If
        End Select
    End Sub
    Friend Sub CalcFrontSideHemInt(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, _
    ByVal FSideHem As Point2d)

        Dim SkirtFin As Double
        ' Garment 3, and garment 13 with ULength 3 and the Yoked lower style, measure the side
        ' length by the yoke depth rather than the finished skirt length.
        If (giGarmentType = 3 Or (giGarmentType = 13 And
            udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked")) Then
            SkirtFin = udtSetting.FYokeDepth
        Else
            ' The front length is returned in the third argument; the back version reads the
            ' fourth.
            GetSkirtFinLength(0, 0, SkirtFin, 0, 0)
        End If
        Dim FYoke As Point2d
        FYoke.X = FSideHip.X
        ' A helper point 0.25 from the hip at the same X gives LocatePtArc the curve direction
        ' through the hip.
        FYoke.Y = FSideHip.Y + 0.25
        ' The length is taken as a plain distance, so a negative value measures the same as a
        ' positive one.
        LocatePtArc(FSideWaist, FYoke, FSideHip, System.Math.Abs(SkirtFin), FSideHem)
    End Sub
    Friend Sub CalcBackSideHemInt(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d,
                             ByVal BSideHem As Point2d)
        Dim SkirtFin As Double
        If (giGarmentType = 3 Or (giGarmentType = 13 And
                udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked")) Then
            SkirtFin = udtSetting.FYokeDepth
        Else
            GetSkirtFinLength(0, 0, 0, SkirtFin, 0)
        End If
        Dim BYoke As Point2d
        BYoke.X = BSideHip.X
        BYoke.Y = BSideHip.Y + 0.25
        ' Same construction as the front, with the back length.
        LocatePtArc(BSideWaist, BYoke, BSideHip, System.Math.Abs(SkirtFin), BSideHem)
    End Sub
    ''' <summary>
    ''' Returns the allowance through HemAllowance. The garment-type choice comes first, then the
    ''' lower-style, dart, wrap-dress, hemline-treatment and component-7 checks, each overriding
    ''' what came before. Where no branch matches, the value passed in is kept.
    ''' </summary>
    Friend Sub GetHemAllowance(ByRef HemAllowance As Double)

        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 0
                        Select Case udtStyleText.UStyle
                            Case "Oversized Kimono"
                                Select Case giComponentFlag
                                    Case 5
                                        HemAllowance = udtSetting.HemWidth
                                    Case Else
                                        HemAllowance = udtSetting.SeamAll
                                End Select
                            Case Else
                                Select Case udtStyle.HemShape
                                    Case 1, 6
                                        HemAllowance = udtSetting.HemWidth
                                    Case Else
                                        HemAllowance = udtSetting.SeamAll
                                End Select
                        End Select
                    Case 1
                        Select Case udtStyle.HemShape
                            Case 1, 6
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        HemAllowance = udtSetting.SeamAll
                                    Case 5
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                    Case 2
                        Select Case giComponentFlag
                            Case 1, 2, 3
                            ' Components 1, 2 and 3 are left with the value the caller passed in.
                            Case Else
                                Select Case udtStyle.HemShape
                                    Case 1, 6
                                        HemAllowance = udtSetting.HemWidth
                                    Case Else
                                        HemAllowance = udtSetting.SeamAll
                                End Select
                        End Select
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                Select Case udtStyle.HemShape
                                    Case 1, 6
                                        HemAllowance = udtSetting.HemWidth
                                    Case Else
                                        HemAllowance = udtSetting.SeamAll
                                End Select
                        End Select
                    Case 4
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                HemAllowance = udtSetting.SeamAll
                            Case 5
                                Select Case udtStyle.HemShape
                                    Case 1, 6
                                        HemAllowance = udtSetting.HemWidth
                                    Case Else
                                        HemAllowance = udtSetting.SeamAll
                                End Select
                        End Select
                End Select
            Case 8, 18
                Select Case udtStyle.HemShape
                    Case 1, 6
                        If udtStyle.HemlineTreatment > 0 Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            Select Case udtStyleText.LStyle
                                Case "Scarf Hem"
                                    If udtSetting.FlareDepth = 0 Then
                                        HemAllowance = udtSetting.SeamAll
                                    Else
                                        HemAllowance = udtSetting.HemWidth
                                    End If
                                Case Else
                                    HemAllowance = udtSetting.HemWidth
                            End Select
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Victorian"
                        HemAllowance = udtSetting.SeamAll
                    Case "Hooded Wrap", "Hoodie", "Evening Cloak", "Poncho", "Peplum", "Weskit", "Waistband",
                            "Caftan", "Oversized", "Oversized Shirt", "Classic Vest", "Crop Top", "Cropped", "Dress Shirt",
                            "Bolero Vest", "Jeans", "Bolero"
                        HemAllowance = udtSetting.SeamAll
                    Case "Tie Front"
                        ' Zero allowance, though the later overrides can still replace it.
                        HemAllowance = 0
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 1, 3, 4, 6, 7
                                Select Case giComponentFlag
                                    Case 2, 3
                                        HemAllowance = udtSetting.SeamAll
                                    Case 1, 5
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                            Case Else
                                HemAllowance = udtSetting.SeamAll
                        End Select
                End Select
        End Select
        ' These lower styles override the garment-type choice above.
        Select Case udtStyleText.LStyle
            Case "Wrap"
                Select Case udtStyle.SkirtWrapShape
                    Case 1
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
            Case "Scarf Hem", "Petticoat", "Side Drape"
                HemAllowance = udtSetting.SeamAll
        End Select
        '-------------------------------------------------------------------------------------------------
        Select Case giGarmentType
            Case 2, 4, 7
                Select Case udtStyle.FDarts
                    Case 100
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select
        If udtStyleText.UStyle = "Wrap Dress" And udtStyle.HemShape = 6 Then
            HemAllowance = udtSetting.SeamAll
        End If
        ' A hemline treatment forces SeamAll on every hem shape except 6.
        If udtStyle.HemlineTreatment > 0 And udtStyle.HemShape <> 6 Then _
        HemAllowance = udtSetting.SeamAll
        ' Checked last, so component 7 always gets SeamAll whatever was chosen above.
        If giComponentFlag = 7 Then HemAllowance = udtSetting.SeamAll
    End Sub
End Module
