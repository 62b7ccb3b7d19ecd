Module modDartCalculations
    Dim FWDart As Double, BWDart As Double, FChest As Double, BChest As Double, FHip As Double, BHip As Double
    Dim dpP0 As Point2d, dAngle As Double, LegLength As Double, Int1 As Point2d
    Dim WaistLeftDart, WaistRightDart As Point2d
    Dim P0, P4 As Point2d
    '...CALC FRONT DART VALUES, ADJUST SIDEWAIST FOR PROPER SWING ON SIDE DARTS;Note dartpoints are symetric
    Friend Sub CalcEmpireFrontDarts(ByVal FArmDepth As Point2d, ByVal FUDartPoint As Point2d, _
        ByVal FrontFinLength As Double, ByVal FWaist As Double, ByVal FHip As Double, _
        ByRef FSideWaist As Point2d)

        FWDart = GetFrontDartWidth(FWaist, FHip)

        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Dim SAPF As Point2d
            SAPF.X = 0
            SAPF.Y = FrontFinLength

            dpP0.X = -20
            dpP0.Y = FrontFinLength
            ' Both helper points sit at Y = FrontFinLength, so FindInt meets the
            ' arm-depth-to-side-waist line with a horizontal line. The -20 only has to differ from
            ' X = 0.
            FindInt(FArmDepth, FSideWaist, SAPF, dpP0, FSideWaist)
        End If

        If FWDart > 0 Then
            ' The dart legs split evenly about the dart point X. A width of 2 at X = -3 gives legs
            ' at -4 and -2.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If
        Else
            ' With no dart width, both legs collapse onto the dart point X, giving a zero-width
            ' dart. Their Y is set below.
            WaistLeftDart.X = FUDartPoint.X
            WaistRightDart.X = FUDartPoint.X
        End If

        ' All three points are forced onto Y = FrontFinLength here, so only the X results of
        ' FindInt and Locate above carry through to the empire line.
        FSideWaist.Y = FrontFinLength
        WaistRightDart.Y = FrontFinLength
        WaistLeftDart.Y = FrontFinLength

        ' Body side 1 mirrors the front about X = 0. Any other value leaves the globals unchanged.
        Select Case giFBodySide
            Case 0
                gdpFSideWaist.X = FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = WaistRightDart.X : gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = WaistLeftDart.X : gdpEmpireFLDart.Y = WaistLeftDart.Y

            Case 1
                gdpFSideWaist.X = -FSideWaist.X : gdpFSideWaist.Y = FSideWaist.Y
                gdpEmpireFRDart.X = -WaistRightDart.X : gdpEmpireFRDart.Y = WaistRightDart.Y
                gdpEmpireFLDart.X = -WaistLeftDart.X : gdpEmpireFLDart.Y = WaistLeftDart.Y
        End Select
    End Sub
    Friend Sub CalcEmpireBackDarts(ByVal BArmDepth As Point2d, ByVal BUDartPoint As Point2d, _
        ByVal BackFinLength As Double, ByVal BWaist As Double, ByVal BHip As Double, _
        ByRef BSideWaist As Point2d)

        BWDart = GetBackDartWidth(BWaist, BHip)

        If udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Dim SAPB As Point2d
            ' The back empire line starts at the back center, X = -gdBodyWidth.
            SAPB.X = -gdBodyWidth
            SAPB.Y = BackFinLength
            dpP0.X = -20
            dpP0.Y = BackFinLength
            FindInt(BArmDepth, BSideWaist, SAPB, dpP0, BSideWaist)
        End If

        If BWDart > 0 Then
            WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
            WaistRightDart.Y = 0

            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
                Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
            End If
        Else
            WaistLeftDart.X = BUDartPoint.X
            WaistRightDart.X = BUDartPoint.X
        End If

        BSideWaist.Y = BackFinLength
        WaistRightDart.Y = BackFinLength
        WaistLeftDart.Y = BackFinLength
        ' Unlike the front, the back points are published without mirroring for body side.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        gdpEmpireBRDart.X = WaistRightDart.X
        gdpEmpireBRDart.Y = WaistRightDart.Y
        gdpEmpireBLDart.X = WaistLeftDart.X
        gdpEmpireBLDart.Y = WaistLeftDart.Y
    End Sub
    Friend Sub GetChest(ByRef FChest As Double, ByRef BChest As Double)
        ' Each piece is a quarter of circumference plus ease, times the stretch factor. Chest 92,
        ' ease 8 and factor 0.9 give 100 / 4 * 0.9 = 22.5. Front and back are equal until the side
        ' shift.
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction

        ' WaistFit 3 raises chest and hip on both pieces to the larger of the two, so the side
        ' seam runs straight.
        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If
        End If

        ' The side seam shift moves width from back to front without changing the total. With 22.5
        ' each and SideArmPoint 1 the result is 23.5 and 21.5; with -1 it is 21.5 and 23.5. Both
        ' branches reduce to front + s and back - s.
        If udtSetting.SideArmPoint > 0 Then
            FChest = FChest + udtSetting.SideArmPoint
            BChest = BChest - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FChest = FChest + (udtSetting.SideArmPoint)
            BChest = BChest + Math.Abs(udtSetting.SideArmPoint)
        End If

        ' The published chest includes the side shift, but the published hip does not.
        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    ''' <summary>
    ''' Waist has no WaistFit 3 levelling, only the side shift.
    ''' </summary>
    Friend Sub GetWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction

        If udtSetting.SideArmPoint > 0 Then
            FWaist = FWaist + udtSetting.SideArmPoint
            BWaist = BWaist - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FWaist = FWaist + (udtSetting.SideArmPoint)
            BWaist = BWaist + Math.Abs(udtSetting.SideArmPoint)
        End If
    End Sub
    Friend Sub GetHip(ByRef FHip As Double, ByRef BHip As Double)
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 * udtSetting.StretchReduction

        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction

        If udtStyle.WaistFit = 3 Then
            If FHip > FChest Then
                FChest = FHip
                BChest = BHip
            ElseIf FChest > FHip Then
                FHip = FChest
                BHip = BChest
            Else
                FChest = FHip
                BChest = BHip
            End If

        End If

        ' Here the side shift goes onto the hip, not the chest. The chest values published below
        ' stay unshifted.
        If udtSetting.SideArmPoint > 0 Then
            FHip = FHip + udtSetting.SideArmPoint
            BHip = BHip - udtSetting.SideArmPoint
        ElseIf udtSetting.SideArmPoint < 0 Then
            FHip = FHip + (udtSetting.SideArmPoint)
            BHip = BHip + Math.Abs(udtSetting.SideArmPoint)
        End If

        gdFrontChest = FChest
        gdBackChest = BChest
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    ''' <summary>
    ''' Swimwear widths use no ease, only the stretch factor.
    ''' </summary>
    Friend Sub GetSwimwearChest(ByRef FChest As Double, ByRef BChest As Double)
        FChest = (udtMeas.ChestCir) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir) / 4 * udtSetting.StretchReduction
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    Friend Sub GetSwimwearWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        FWaist = (udtMeas.WaistCir) / 4 * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir) / 4 * udtSetting.StretchReduction
    End Sub
    Friend Sub GetSwimwearHip(ByRef FHip As Double, ByRef BHip As Double)
        FHip = (udtMeas.HipCir) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir) / 4 * udtSetting.StretchReduction
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub
    Friend Sub TrueSideDartEnd(ByRef SideDartCenter As Point2d, ByRef SideDartPt As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d)
        DrawDartCenter(SideDartCenter, SideDartPt)
        AddLineBP(SideTop, SideDartCenter)
        AddLineBP(SideBottom, SideDartCenter)
    End Sub
    Friend Sub TrueDartEnd(ByRef DartTop As Point2d, ByRef DartBottom As Point2d, ByRef IntPt As Point2d, ByRef DartPoint As Point2d, ByRef DartPt As Point2d)
        Dim DartCenter As Point2d
        LocateMid(DartTop, DartBottom, DartCenter)
        dAngle = CalcAngle(DartBottom, DartPoint, IntPt)
        LegLength = LINELENGTH(DartPoint, DartBottom)
        ' 3.14159265358979 is pi, so P4 is laid off at the supplement of dAngle. The midpoint only
        ' fixes the direction of the center line. Its final position is where that line meets
        ' DartBottom-P4.
        LinePt(DartBottom, DartPoint, LegLength, (3.14159265358979 - dAngle), P4)
        FindInt(DartPoint, DartCenter, DartBottom, P4, DartCenter)
        ' The drawn dart point is placed UFDartLength along the line from DartPoint through the
        ' trued center.
        Locate(DartPoint, DartCenter, udtSetting.UFDartLength, DartPt)
        DrawDartCenter(DartCenter, DartPt)
        AddLineBP(DartTop, DartCenter)
        AddLineBP(DartBottom, DartCenter)
    End Sub
    Friend Sub TrueWaistDartEnd(ByRef WaistDartPt As Point2d, ByRef WaistDartCenter As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)
        DrawDartCenter(WaistDartPt, WaistDartCenter)
        AddLineBP(WaistRightDart, WaistDartCenter)
        AddLineBP(WaistLeftDart, WaistDartCenter)
    End Sub
    Friend Sub MeasureFrontWaistline(ByRef CfNeck As Point2d, ByRef CfHem As Point2d, ByRef FArmDepth As Point2d, ByRef SideHem As Point2d)
        Locate(CfNeck, CfHem, CfNeck.Y, P0)
        ' The second point is only one unit off at the same Y, so FindInt meets a horizontal line
        ' through P0 with the side line. The result is the front waistline length.
        dpP0.X = P0.X - 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, FArmDepth, SideHem, Int1)
        gdFWaistLength = LINELENGTH(P0, Int1)
    End Sub
    Friend Sub MeasureBackWaistline(ByRef CbNeck As Point2d, ByRef CbHem As Point2d, ByRef gdpBArmDepth As Point2d, ByRef BSideHem As Point2d)
        Locate(CbNeck, CbHem, CbNeck.Y, P0)
        ' The back offsets to +X where the front uses -X. Only the direction matters, not the
        ' size.
        dpP0.X = P0.X + 1
        dpP0.Y = P0.Y
        FindInt(dpP0, P0, gdpBArmDepth, BSideHem, Int1)
        gdBWaistLength = LINELENGTH(P0, Int1)
    End Sub
    Friend Sub GetFrontDartPoint(ByRef FUDartPoint As Point2d, ByRef FLDartPoint As Point2d)
        'GET DART POINTS
        Select Case giFBodySide
            Case 0
                FUDartPoint.X = -udtSetting.FTorsoDartPosition
                ' The upper dart point sits 44% of Cb above the waist, less the upper dart length.
                ' Cb 40 and length 5 give 17.6 - 5 = 12.6. The lower point lies below the waist at
                ' Y = 0.
                FUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength

            Case 1
                FUDartPoint.X = udtSetting.FTorsoDartPosition
                FUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
        End Select
    End Sub
    Friend Sub GetBackDartPoint(ByRef BUDartPoint As Point2d, ByRef BLDartPoint As Point2d)
        Select Case giBBodySide
            Case 0
                ' Back dart X is measured from the back center. With gdBodyWidth 20 and position
                ' 4, side 0 gives -16 and side 1 gives -24.
                BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                BUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UBDartLength
                BLDartPoint.X = BUDartPoint.X
                BLDartPoint.Y = -udtSetting.LBDartLength

            Case 1
                BUDartPoint.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition)
                BUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UBDartLength
                BLDartPoint.X = BUDartPoint.X
                BLDartPoint.Y = -udtSetting.LBDartLength
        End Select
    End Sub
    ''' <summary>
    ''' Front side waist X is negative, with the waist at Y = 0. When WaistFit 1 has torso darts, or
    ''' the garment type is 5, the side sits at hip less 0.75. Otherwise it sits at the waist.
    ''' </summary>
    Friend Sub GetFrontSideWaist(ByVal FChest As Double, ByVal FWaist As Double, ByVal FHip As Double, ByRef FSideWaist As Point2d)
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumFTorsoDarts > 0 Then
                    FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
                Else
                    Select Case giGarmentType
                        Case 5
                            FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
                        Case Else
                            FSideWaist.X = (-FWaist) : gdFrontWaist = FWaist
                    End Select
                End If
            Case 2
                FSideWaist.X = (-(FHip - 0.75)) : gdFrontWaist = FHip - 0.75
            Case 3
                Select Case giGarmentType
                    Case 5
                        FSideWaist.X = (-FHip) : gdFrontWaist = FHip
                    Case 6, 8
                        FSideWaist.X = (-FHip) : gdFrontWaist = FHip
                    Case Else
                        FSideWaist.X = (-FChest) : gdFrontWaist = FChest
                End Select
        End Select
        FSideWaist.Y = 0
    End Sub
    ''' <summary>
    ''' Back side X is measured inward from the back center. Width 20 with BWaist 17 gives -3.
    ''' </summary>
    Friend Sub GetBackSideWaist(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumBTorsoDarts > 0 Then
                    BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75)))
                Else
                    Select Case giGarmentType
                        Case 5
                            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                        Case Else
                            BSideWaist.X = (-(gdBodyWidth - BWaist))
                    End Select
                End If
                ' For WaistFit 1, gdBackWaist is always BWaist, even when X was set from the hip.
                gdBackWaist = BWaist

            Case 2
                BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75))) : gdBackWaist = BHip - 0.75

            Case 3
                Select Case giGarmentType
                    ' Type 5 leaves gdBackWaist at its previous value.
                    Case 5
                        BSideWaist.X = (-(gdBodyWidth - BHip))
                    Case 6, 8
                        BSideWaist.X = (-(gdBodyWidth - BHip)) : gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = (-(gdBodyWidth - BChest)) : gdBackWaist = BChest
                End Select
        End Select
        BSideWaist.Y = 0
    End Sub
    ''' <summary>
    ''' This variant has no garment-type-5 branch. In WaistFit 3, only type 6 uses the hip.
    ''' </summary>
    Friend Sub GetBackSideWaist1(ByVal BChest As Double, ByVal BWaist As Double, ByVal BHip As Double, ByRef BSideWaist As Point2d)
        Dim BSide As Double

        Select Case udtStyle.WaistFit
            Case 1
                If udtStyle.NumBTorsoDarts > 0 Then
                    BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75)))
                Else
                    BSideWaist.X = -(gdBodyWidth - BWaist)
                End If
                gdBackWaist = BWaist

            Case 2
                BSideWaist.X = (-(gdBodyWidth - (BHip - 0.75))) : gdBackWaist = BHip - 0.75 - BSide

            Case 3
                Select Case giGarmentType
                    Case 6
                        BSideWaist.X = (-(gdBodyWidth - BHip)) : gdBackWaist = BHip
                    Case Else
                        BSideWaist.X = (-(gdBodyWidth - BChest)) : gdBackWaist = BChest - BSide
                End Select
        End Select
        BSideWaist.Y = 0
    End Sub
    Friend Sub GetLeotardLegStylesFrontWaistHip(ByRef FWaist As Double, ByRef FHip As Double)
        Select Case giGarmentType
            ' Type 6 uses the panty stretch factor and no ease.
            Case 6
                FWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
                FHip = (udtMeas.HipCir) / 4 * udtSetting.PantyStretchReduction

            Case 12
                ' Only the exact style names Bikini and Tankini use the panty stretch factor with
                ' ease. Every other style falls back to the normal factor.
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                End Select

            Case Else
                FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        End Select
    End Sub
    Friend Sub GetLeotardLegStylesBackWaistHip(ByRef BWaist As Double, ByRef BHip As Double)
        Select Case giGarmentType
            ' These rules mirror the front routine, so change both together.
            Case 6
                BWaist = (udtMeas.WaistCir) / 4 * udtSetting.PantyStretchReduction
                BHip = (udtMeas.HipCir) / 4 * udtSetting.PantyStretchReduction

            Case 12
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                End Select

            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
        End Select
    End Sub
End Module
