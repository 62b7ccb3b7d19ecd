' modSheathHemlineShapes routines of modSheathHemlineShapes.vb that 013 also compile (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSheathHemlineShapes

    ''' <summary>
    ''' Fills CfHem and FSideHem in place for a drop-waist front skirt, and only reads FSideHip. The
    ''' result depends on giGarmentType, ULength, HemShape, HemlineSweep and giFBodySide. A
    ''' combination not listed below, such as garment type 1 or ULength 5 under type 3, leaves both
    ''' points as they were passed in.
    ''' </summary>
    Friend Sub CalcFrontDropSkirtHemline(ByRef CfHem As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        ' Called first so that the ULength 3/4 branch and the type 8 branch read the shared
        ' FrontFinLength and SideFrontFinLength from this call, not values left by an earlier
        ' piece.
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Select Case giGarmentType
            Case 3, 13, 14
                Select Case udtStyle.ULength
                    Case 0, 1, 2
                        Select Case udtStyle.HemShape
                            ' For the shorter lengths the centre front drops just below the Y = 0
                            ' line. HemShape 3 drops it by FrontHemDepth and any other shape by
                            ' CfExtension, while the side hem stays at Y = 0.
                            Case 3
                                CfHem.X = 0
                                CfHem.Y = -udtSetting.FrontHemDepth
                            Case Else
                                CfHem.X = 0
                                CfHem.Y = -udtSetting.CfExtension
                        End Select
                        ' Sweep 3 moves the side hem one unit off the hip X, in a direction set by
                        ' the body side. With FSideHip.X = -10, side 0 gives -9 and side 1 gives
                        ' -11. A giFBodySide other than 0 or 1 leaves FSideHem unchanged.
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
                    ' Longer lengths take their Y from the fin lengths. With FrontFinLength = -20
                    ' and CfExtension = 1, CfHem.Y = -21, and the side hem drops to
                    ' SideFrontFinLength instead of 0.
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
            ' Garment type 8 ignores ULength. The centre front uses the fin length as in the long
            ' case, while the side hem stays at Y = 0.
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
    ''' Back counterpart of the front routine; it fills CbHem and BSideHem, and wherever CbHem is
    ''' set its X is -gdBodyWidth. The groupings differ from the front: type 14 falls in the type 8
    ''' branch, and ULength 0 is not handled under types 3 and 13. HemShape 7 rather than 3 selects
    ''' FrontHemDepth, and the sweep shift runs the other way (side 0 subtracts 1, side 1 adds 1).
    ''' </summary>
    Friend Sub CalcBackDropSkirtHemline(ByRef CbHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        Select Case giGarmentType
            Case 3, 13
                Select Case udtStyle.ULength
                    Case 1, 2, 13
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = -udtSetting.CbExtension
                        ' HemShape 7 drops the centre back by FrontHemDepth; every other shape
                        ' keeps the CbExtension drop set just above.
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

            ' Types 8 and 14 skip the ULength check, so here the side hem stays at Y = 0 whatever
            ' the length.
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

    ''' <summary>
    ''' Draws two marking lines across the front, from X = 0 to X = -FChest, centred on Y = -2 and
    ''' spaced WaistbandWidth + 0.25 apart. A WaistbandWidth of 1 gives lines at Y = -2.625 and
    ''' -1.375. The shared dpP0 and dpP1 are overwritten.
    ''' </summary>
    Friend Sub DrawFrontWaistCasing(ByVal FChest As Double)

        dpP0.X = 0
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

    ''' <summary>
    ''' Draws the same pair of casing lines on the back, from the centre back at X = -gdBodyWidth
    ''' toward the side by BChest. With gdBodyWidth 30 and BChest 9 they span X = -30 to -21.
    ''' </summary>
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

End Module
