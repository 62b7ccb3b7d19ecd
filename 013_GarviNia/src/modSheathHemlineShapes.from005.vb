' Members of 005's modSheathHemlineShapes that the code compiled into 013 calls and 013's own modules lack
' (013 leaves 005's modSheathHemlineShapes out: its other routines are other versions of 013's): copied as they stand.
Partial Module modSheathHemlineShapes

    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private LDartPoint As Point2d
    Private HemAllowance As Double
    Private LegLength As Double
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FArmDepth As Point2d
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private P5 As Point2d

    ''' <summary>
    ''' Sets where the bodice waist seam sits: 0 is the natural waist and positive values lie above
    ''' it. For garment type 14, styles not listed leave both values unchanged. Garment type 14 also
    ''' skips the armhole clamp.
    ''' </summary>
    Friend Sub GetDressWaistLength(ByRef FrontFinLength As Double, _
                                    ByRef BackFinLength As Double)
        Select Case giGarmentType

            Case 14
                Select Case udtStyleText.UStyle
                    Case "Two Piece Dress"
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case "Empire Waist Dress"
                        ' The empire waist sits a quarter of Cf above the waist, so Cf 16 gives 4.
                        FrontFinLength = udtMeas.Cf / 4
                        BackFinLength = udtMeas.Cf / 4
                    Case "Drop Waist Dress"
                        FrontFinLength = -udtSetting.HipDepth
                        BackFinLength = -udtSetting.HipDepth
                End Select

            Case 3, 5
                Select Case udtStyle.ULength
                    Case 1
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case 2, 3
                        FrontFinLength = udtSetting.RaiseWaist
                        BackFinLength = udtSetting.RaiseWaist
                End Select
                FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
                If FrontFinLength > FArmDepth.Y Then
                    FrontFinLength = FArmDepth.Y - 0.5
                End If
                If BackFinLength > FArmDepth.Y Then
                    BackFinLength = FArmDepth.Y - 0.5
                End If

            Case Else
                ' A belted edge is raised by the belt width and ignores the style's raise.
                If udtStyle.BeltedFront Then
                    FrontFinLength = udtSetting.BeltWidth
                Else
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Peplum"
                            FrontFinLength = 0
                        Case Else
                            FrontFinLength = udtSetting.RaiseWaist
                    End Select
                End If
                If udtStyle.BeltedBack Then
                    BackFinLength = udtSetting.BeltWidth
                Else
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Peplum"
                            BackFinLength = 0
                        Case Else
                            BackFinLength = udtSetting.RaiseWaist
                    End Select
                End If
                FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
                If FrontFinLength > FArmDepth.Y Then
                    FrontFinLength = FArmDepth.Y - 0.5
                End If
                If BackFinLength > FArmDepth.Y Then
                    BackFinLength = FArmDepth.Y - 0.5
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Sets the centre front and side hem points of a dropped skirt. It refills the module lengths
    ''' first, so they are current for this call. Garment types other than 3, 8, 13 and 14 leave
    ''' CfHem and FSideHem unchanged.
    ''' </summary>
    Friend Sub CalcFrontDropSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Select Case giGarmentType
            Case 3, 13, 14
                Select Case udtStyle.ULength
                    Case 0, 1, 2
                        Select Case udtStyle.HemShape
                            Case 3
                                CfHem.X = 0
                                CfHem.Y = -udtSetting.FrontHemDepth
                            Case Else
                                CfHem.X = 0
                                CfHem.Y = -udtSetting.CfExtension
                        End Select
                        ' Sweep 3 flares the side hem 1 outward: +1 for giFBodySide 0 and -1 for
                        ' side 1. Any other side value leaves FSideHem unchanged.
                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giFBodySide
                                Case 0
                                    FSideHem.X = FSideHip.X + 1
                                    FSideHem.Y = 0
                                Case 1
                                    FSideHem.X = FSideHip.X - 1
                                    FSideHem.Y = 0
                            End Select
                        Else
                            FSideHem.X = FSideHip.X
                            FSideHem.Y = 0
                        End If
                    ' Longer lengths take the side hem from SideFrontFinLength instead of 0, and
                    ' drop centre front by FrontFinLength plus CfExtension.
                    Case 3, 4
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength - udtSetting.CfExtension
                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giFBodySide
                                Case 0
                                    FSideHem.X = FSideHip.X + 1
                                    FSideHem.Y = SideFrontFinLength
                                Case 1
                                    FSideHem.X = FSideHip.X - 1
                                    FSideHem.Y = SideFrontFinLength
                            End Select
                        Else
                            FSideHem.X = FSideHip.X
                            FSideHem.Y = SideFrontFinLength
                        End If
                End Select
            Case 8
                CfHem.X = 0
                CfHem.Y = FrontFinLength - udtSetting.CfExtension
                If udtStyle.HemlineSweep = 3 Then
                    Select Case giFBodySide
                        Case 0
                            FSideHem.X = FSideHip.X + 1
                            FSideHem.Y = 0
                        Case 1
                            FSideHem.X = FSideHip.X - 1
                            FSideHem.Y = 0
                    End Select
                Else
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = 0
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Shirt-tail front hem. It runs straight from centre front for a third of FHip, then curves up
    ''' to 1.5 above the hem at 0.67 FHip and to 3 above at the side. With FinLength 10, CfExtension
    ''' 1 and FHip 9, centre front is at -11, the curve passes (-6.03, -8.5), and it ends at (-9.5,
    ''' -7) with the 0.5 chest adjustment.
    ''' </summary>
    Friend Sub ShirtTailHemFront(ByRef FSideWaist As Point2d, _
                                 ByVal FHip As Double)

        FrontFinLength = -udtSetting.FinLength
        Dim ChestAdjust As Double
        ' The side hem is widened by 0.5 except for fitted styles (WaistFit 3).
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        dpP0.X = 0
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -(FHip / 3)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(FHip / 3)
        dpP0.Y = FrontFinLength - udtSetting.CfExtension
        dpP1.X = -((FHip / 3) + 0.25)
        dpP1.Y = FrontFinLength - udtSetting.CfExtension
        dpP2.X = -(FHip * 0.67)
        dpP2.Y = FrontFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(FHip * 0.67)
        dpP0.Y = FrontFinLength + 1.5
        dpP1.X = -(FHip * 0.75)
        dpP1.Y = FrontFinLength + 2
        dpP2.X = -(FHip + ChestAdjust)
        dpP2.Y = FrontFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength + 3
        AddLineBP(FSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' This mirrors ShirtTailHemFront for the back, with X measured from centre back at
    ''' -gdBodyWidth toward the side.
    ''' </summary>
    Friend Sub ShirtTailHemBack(ByRef BSideWaist As Point2d, _
                                ByRef BHip As Double)

        BackFinLength = -(udtSetting.FinLength + udtSetting.CbExtension)
        Dim ChestAdjust As Double
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - BHip / 3)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - BHip / 3)
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth - (BHip / 3) - 0.25)
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        dpP2.X = -(gdBodyWidth - (BHip * 0.67))
        dpP2.Y = BackFinLength + 1.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth - (BHip * 0.67))
        dpP0.Y = BackFinLength + 1.5
        dpP1.X = -(gdBodyWidth - BHip * 0.75)
        dpP1.Y = BackFinLength + 2
        dpP2.X = -(gdBodyWidth - (BHip + ChestAdjust))
        dpP2.Y = BackFinLength + 3
        AddArcBP(dpP0, dpP1, dpP2)
        dpP1.X = -(gdBodyWidth - (BHip + ChestAdjust))
        dpP1.Y = BackFinLength + 3
        AddLineBP(BSideWaist, dpP1)
    End Sub

    ''' <summary>
    ''' This mirrors CalcFrontDropSkirtHemline for the back, with the flare reversed: -1 for
    ''' giBBodySide 0 and +1 for side 1. ULength values other than 1, 2, 13, 3 and 4 leave the
    ''' outputs unchanged. Garment type 14 takes the fixed-hem path with type 8 here, not the
    ''' length-based path used on the front.
    ''' </summary>
    Friend Sub CalcBackDropSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Select Case giGarmentType
            Case 3, 13
                Select Case udtStyle.ULength
                    Case 1, 2, 13
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = -udtSetting.CbExtension
                        Select Case udtStyle.HemShape
                            ' Hem shape 7 drops centre back by FrontHemDepth, to match the back
                            ' drop set for shapes 7 and 9 in GetSkirtFinLength.
                            Case 7
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = -udtSetting.FrontHemDepth

                            Case Else
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = -udtSetting.CbExtension

                        End Select
                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giBBodySide
                                Case 0
                                    BSideHem.X = BSideHip.X - 1
                                    BSideHem.Y = 0
                                Case 1
                                    BSideHem.X = BSideHip.X + 1
                                    BSideHem.Y = 0
                            End Select
                        Else
                            BSideHem.X = BSideHip.X
                            BSideHem.Y = 0
                        End If
                    Case 3, 4
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength - udtSetting.CbExtension
                        If udtStyle.HemlineSweep = 3 Then
                            Select Case giBBodySide
                                Case 0
                                    BSideHem.X = BSideHip.X - 1
                                    BSideHem.Y = SideBackFinLength
                                Case 1
                                    BSideHem.X = BSideHip.X + 1
                                    BSideHem.Y = SideBackFinLength
                            End Select
                        Else
                            BSideHem.X = BSideHip.X
                            BSideHem.Y = SideBackFinLength
                        End If
                End Select

            Case 8, 14
                Select Case udtStyle.HemShape
                    Case 7
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = -udtSetting.FrontHemDepth
                    Case Else
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = -udtSetting.CbExtension
                End Select
                If udtStyle.HemlineSweep = 3 Then
                    Select Case giBBodySide
                        Case 0
                            BSideHem.X = BSideHip.X - 1
                            BSideHem.Y = 0
                        Case 1
                            BSideHem.X = BSideHip.X + 1
                            BSideHem.Y = 0
                    End Select
                Else
                    BSideHem.X = BSideHip.X
                    BSideHem.Y = 0
                End If
        End Select

    End Sub

    Friend Sub DrawFrontWaistCasing(ByVal FChest As Double)

        dpP0.X = 0
        ' The casing band is centred 2 below the waist, which matches the 2 taken off the lengths
        ' in GetSkirtFinLength when Casing is set. The two marking lines sit (WaistbandWidth +
        ' 0.25) / 2 either side of that centre. With WaistbandWidth 1 they fall at Y -2.625 and
        ' -1.375.
        dpP0.Y = -2 - (udtSetting.WaistbandWidth + 0.25) / 2
        dpP1.X = -FChest
        dpP1.Y = -2 - (udtSetting.WaistbandWidth + 0.25) / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -2 + (udtSetting.WaistbandWidth + 0.25) / 2
        dpP1.X = -FChest
        dpP1.Y = -2 + (udtSetting.WaistbandWidth + 0.25) / 2

        DrawMarkings(dpP0, dpP1)
    End Sub

    Friend Sub DrawBackWaistCasing(ByVal BChest As Double)

        dpP0.X = -gdBodyWidth
        dpP0.Y = -2 - (udtSetting.WaistbandWidth + 0.25) / 2
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = -2 - (udtSetting.WaistbandWidth + 0.25) / 2

        DrawMarkings(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = -2 + (udtSetting.WaistbandWidth + 0.25) / 2
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = -2 + (udtSetting.WaistbandWidth + 0.25) / 2

        DrawMarkings(dpP0, dpP1)
    End Sub


    ''' <summary>
    ''' Fills the front, back and side finished lengths and the hem allowance for the current
    ''' garment type, length and hem shape. Y is measured from the waist: negative values lie below
    ''' it and positive values, such as RaiseWaist, lie above it. Any output that a branch does not
    ''' assign keeps the value passed in, because all outputs are ByRef.
    ''' </summary>
    Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, _
                                    ByRef BackFinLength As Double, _
                                    ByRef SideFrontFinLength As Double, _
                                    ByRef SideBackFinLength As Double, _
                                    ByRef HemAllowance As Double)
        Select Case giGarmentType

            Case 14
                Select Case udtStyleText.UStyle
                    Case "Jumpsuit"
                        ' Jumpsuit sets only the front and back lengths, so the side lengths keep
                        ' their incoming values.
                        FrontFinLength = -udtSetting.HipDepth
                        BackFinLength = -udtSetting.HipDepth
                        HemAllowance = udtSetting.SeamAll
                    Case "Skirt"
                        FrontFinLength = 0
                        SideFrontFinLength = 0
                        BackFinLength = 0
                        SideBackFinLength = 0
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        FrontFinLength = -udtSetting.FinLength
                        SideFrontFinLength = -udtSetting.FinLength
                        BackFinLength = -udtSetting.FinLength
                        SideBackFinLength = -udtSetting.FinLength
                        Select Case udtStyleText.UStyle
                            Case "Sweatshirt"
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                ' A hemline treatment finishes the edge itself, so only the seam
                                ' allowance is added instead of a turned hem width.
                                If udtStyle.HemlineTreatment > 0 Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If
                        End Select
                End Select

            Case 3
                Select Case udtStyle.ULength
                    Case 0
                        Select Case udtStyle.HemShape
                            Case 8
                                ' Hem shape 8 drops the front by FrontHemDepth and copies it to
                                ' the back, while the sides stay at FinLength. With FinLength 20
                                ' and FrontHemDepth 3, front and back are -23 and the sides are
                                ' -20. Shaped hems use SeamAll; only the plain Else branches use
                                ' HemWidth.
                                FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                                SideFrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.SeamAll     'Box Pleat Hem  Added 28/05/03
                                BackFinLength = FrontFinLength
                                SideBackFinLength = -udtSetting.FinLength
                            ' Hem shape 3 drops only the front.
                            Case 3
                                FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                                SideFrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.SeamAll     'Flared Skirt/Asymmetric Hem  Added 28/05/03
                                BackFinLength = -udtSetting.FinLength
                                SideBackFinLength = -udtSetting.FinLength
                            Case 4, 5
                                FrontFinLength = -udtSetting.FinLength
                                SideFrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.SeamAll
                                BackFinLength = -udtSetting.FinLength
                                SideBackFinLength = -udtSetting.FinLength
                            ' Hem shapes 7 and 9 drop only the back, but still by FrontHemDepth.
                            Case 7, 9
                                FrontFinLength = -udtSetting.FinLength
                                SideFrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.SeamAll
                                BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                                SideBackFinLength = -udtSetting.FinLength
                            Case Else
                                FrontFinLength = -udtSetting.FinLength
                                SideFrontFinLength = -udtSetting.FinLength
                                BackFinLength = -udtSetting.FinLength
                                SideBackFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.HemWidth
                        End Select

                    Case 1
                        Select Case udtStyle.HemShape

                            Case 8
                                FrontFinLength = -udtSetting.FrontHemDepth
                                SideFrontFinLength = 0
                                HemAllowance = udtSetting.SeamAll   'Box Pleat Hem Check Again ?
                                BackFinLength = FrontFinLength
                                SideBackFinLength = 0
                            Case 3
                                FrontFinLength = -udtSetting.FrontHemDepth
                                SideFrontFinLength = 0
                                HemAllowance = udtSetting.SeamAll   'Flared Skirt Hem (Asymmetric Hem) Check Again ?
                                BackFinLength = 0
                                SideBackFinLength = 0
                            Case 4, 5
                                FrontFinLength = 0
                                SideFrontFinLength = 0
                                HemAllowance = udtSetting.SeamAll
                                BackFinLength = 0
                                SideBackFinLength = 0
                            Case Else
                                ' Component flags other than 1, 2, 3 and 5 leave every output
                                ' unchanged.
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        FrontFinLength = -udtSetting.Blousing
                                        SideFrontFinLength = -udtSetting.Blousing
                                        BackFinLength = -udtSetting.Blousing
                                        SideBackFinLength = -udtSetting.Blousing
                                        HemAllowance = udtSetting.SeamAll
                                    Case 5
                                        FrontFinLength = 0
                                        SideFrontFinLength = 0
                                        BackFinLength = 0
                                        SideBackFinLength = 0
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                        End Select

                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                ' Positive lengths put this edge above the waist. HemAllowance is
                                ' not assigned on this path, so it keeps its incoming value.
                                FrontFinLength = udtSetting.RaiseWaist
                                SideFrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                                SideBackFinLength = udtSetting.RaiseWaist

                            Case Else
                                Select Case udtStyle.HemShape
                                    Case 8
                                        FrontFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = FrontFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 3
                                        FrontFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 5
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 7, 9
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        'FrontHemDepth = AllowanceFor1/2InvertedPleat
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case Else
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        'FrontHemDepth is Foldover service allowance
                                        HemAllowance = udtSetting.HemWidth
                                        'BackHemDepth = ServiceAllowance
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                End Select
                        End Select

                    Case 4
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                Select Case udtStyle.FWaistStyle
                                    ' 21 November 2013 FrontHem change
                                    ' changed this back to hip depth rather than skirt fin length so that the length is 
                                    ' related to the straight part of the frills on the skirt if any otherwise it is too long
                                    Case 1
                                        ' This length is measured from the raised waist down to
                                        ' hip depth. With HipDepth 8, RaiseWaist 1 and
                                        ' CfWaistDepth 0.5, waist styles 1, 2 and 3 give -7, -6.5
                                        ' and -7.5. A waist style outside 1 to 3 leaves the front
                                        ' unchanged.
                                        FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                        SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 2
                                        FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CfWaistDepth)
                                        SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 3
                                        FrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CfWaistDepth)
                                        SideFrontFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                End Select
                                Select Case udtStyle.BWaistStyle
                                    Case 1
                                        BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                        SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 2
                                        BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
                                        SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                    Case 3
                                        BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
                                        SideBackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                End Select

                                ' The edge is never allowed at or above the waist. A result of 0
                                ' or more, for example when RaiseWaist is at least HipDepth,
                                ' becomes 0.5 below the waist.
                                If FrontFinLength >= 0 Then
                                    FrontFinLength = -0.5
                                End If
                                If BackFinLength >= 0 Then
                                    BackFinLength = -0.5
                                End If

                                HemAllowance = udtSetting.SeamAll

                            Case 5
                                Select Case udtStyle.HemShape
                                    Case 8
                                        FrontFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = FrontFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 3
                                        FrontFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 4, 5
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.SeamAll
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                    Case 7, 9
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        BackFinLength = -(udtSetting.SkirtFinLength + udtSetting.FrontHemDepth)
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                        'FrontHemDepth = AllowanceFor1/2ReversedPleat
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        FrontFinLength = -udtSetting.SkirtFinLength
                                        SideFrontFinLength = -udtSetting.SkirtFinLength
                                        BackFinLength = -udtSetting.SkirtFinLength
                                        SideBackFinLength = -udtSetting.SkirtFinLength
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                        End Select

                End Select

            Case 8
                Select Case udtStyle.HemShape
                    Case 8
                        FrontFinLength = -udtSetting.FrontHemDepth
                        SideFrontFinLength = 0
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = FrontFinLength
                        SideBackFinLength = 0
                    Case 3
                        FrontFinLength = -udtSetting.FrontHemDepth
                        SideFrontFinLength = 0
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = 0
                        SideBackFinLength = 0
                    Case 4, 5
                        FrontFinLength = 0
                        SideFrontFinLength = 0
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = 0
                        SideBackFinLength = 0
                    Case 7, 9
                        FrontFinLength = 0
                        SideFrontFinLength = 0
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = -udtSetting.FrontHemDepth
                        SideBackFinLength = 0
                    Case Else
                        FrontFinLength = 0
                        SideFrontFinLength = 0
                        BackFinLength = 0
                        SideBackFinLength = 0
                        HemAllowance = udtSetting.HemWidth
                End Select

            ' For garment type 5, HemAllowance is always SeamAll, whatever the length.
            Case 5
                Select Case udtStyle.ULength
                    Case 1
                        FrontFinLength = -udtSetting.Blousing
                        SideFrontFinLength = -udtSetting.Blousing
                        BackFinLength = -udtSetting.Blousing
                        SideBackFinLength = -udtSetting.Blousing
                    Case 2, 3
                        FrontFinLength = udtSetting.RaiseWaist
                        SideFrontFinLength = udtSetting.RaiseWaist
                        BackFinLength = udtSetting.RaiseWaist
                        SideBackFinLength = udtSetting.RaiseWaist
                    Case Else
                        ' Length 0 ends halfway down to the hip, so HipDepth 8 gives -4. The side
                        ' lengths are not assigned here and keep their incoming values.
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                        BackFinLength = -(udtSetting.HipDepth / 2)
                End Select
                HemAllowance = udtSetting.SeamAll

            Case Else
                Select Case udtStyle.HemShape

                    Case 2
                        FrontFinLength = -udtSetting.FinLength
                        SideFrontFinLength = -udtSetting.FinLength
                        HemAllowance = udtSetting.SeamAll 'fixed Hem allowance
                        BackFinLength = -udtSetting.FinLength
                        SideBackFinLength = -udtSetting.FinLength
                    Case 8
                        FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                        SideFrontFinLength = -udtSetting.FinLength
                        HemAllowance = udtSetting.SeamAll 'Box Pleat Hem Check Again ?
                        BackFinLength = FrontFinLength
                        SideBackFinLength = -udtSetting.FinLength
                    Case 3
                        FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                        SideFrontFinLength = -udtSetting.FinLength
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = -udtSetting.FinLength
                        SideBackFinLength = -udtSetting.FinLength
                    Case 4, 5
                        FrontFinLength = -udtSetting.FinLength
                        SideFrontFinLength = -udtSetting.FinLength
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = -udtSetting.FinLength
                        SideBackFinLength = -udtSetting.FinLength
                    Case 7, 9
                        FrontFinLength = -udtSetting.FinLength
                        SideFrontFinLength = -udtSetting.FinLength
                        HemAllowance = udtSetting.SeamAll
                        BackFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                        SideBackFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = -udtSetting.FinLength
                        SideFrontFinLength = -udtSetting.FinLength
                        BackFinLength = -udtSetting.FinLength
                        SideBackFinLength = -udtSetting.FinLength
                        Select Case udtStyleText.UStyle
                            Case "Sweatshirt"
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                If udtStyle.HemlineTreatment > 0 Then
                                    HemAllowance = udtSetting.SeamAll
                                Else
                                    HemAllowance = udtSetting.HemWidth
                                End If
                        End Select
                End Select

        End Select

        ' 6 May 2014 Weskit changes
        If udtStyleText.UStyle = "Weskit" Then
            HemAllowance = udtSetting.SeamAll
        End If

        ' A casing lowers all four lengths by 2 plus the waistband width, so WaistbandWidth 1
        ' moves each one down 3. It must come after the garment switch because it adjusts whatever
        ' that switch set, and before the armhole clamp.
        If udtStyle.Casing Then
            FrontFinLength -= (2 + udtSetting.WaistbandWidth)
            BackFinLength -= (2 + udtSetting.WaistbandWidth)
            SideFrontFinLength -= (2 + udtSetting.WaistbandWidth)
            SideBackFinLength -= (2 + udtSetting.WaistbandWidth)
        End If

        ' The hem is kept below the armhole. FArmDepth.Y is the armhole depth above the waist: Cf
        ' less 44% of Cb, less Armdrop. With Cf 16, Cb 16 and Armdrop 1 it is 16 - 7.04 - 1 =
        ' 7.96, so a front or back length above 7.96 becomes 7.46. Side lengths are never clamped.
        ' This runs last, so it also limits lengths after the Weskit and casing steps.
        FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
        If FrontFinLength > FArmDepth.Y Then
            FrontFinLength = FArmDepth.Y - 0.5
        End If
        If BackFinLength > FArmDepth.Y Then
            BackFinLength = FArmDepth.Y - 0.5
        End If

    End Sub

End Module
