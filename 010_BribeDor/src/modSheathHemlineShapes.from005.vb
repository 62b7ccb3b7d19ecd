' Verbatim from 005's modSheathHemlineShapes (005_BriroRia/src/modSheathHemlineShapes.vb): routines 010 calls
' that 005's module cannot be linked for (its other members clash with 010's); to become a link to the shared piece.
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
    ''' The arguments are ByVal, so reassigning FHip below does not reach the caller. FrontFinLength
    ''' already includes CfExtension here.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeFront(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d, _
                            ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, _
                                                    ByVal FHip As Double)
        FrontFinLength = -(udtSetting.FinLength + udtSetting.CfExtension)
        Dim ChestAdjust As Double
        If udtStyle.WaistFit <> 3 Then ChestAdjust = 0.5 'Adjustment for semi-fit and loose fit
        ' For a fitted waist the side hem uses the side waist X, so the side seam drops straight
        ' down.
        If udtStyle.WaistFit = 3 Then
            FHip = Math.Abs(FSideWaist.X)
        End If


        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = DartPoint.X
        LDartPoint.Y = -udtSetting.LFDartLength

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' This test uses >=, so a hem exactly at the dart point takes the intersection branch on
        ' the front.
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FrontFinLength
        DrawHemline(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            ' The allowance starts SeamAll beyond the dart line, toward the side, which means more
            ' negative X on the front.
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength
            dpP1.X = LDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = FSideWaist.X
        dpP0.Y = 0
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP1, dpP0, (LegLength / 3), P0)
        AddLineBP(dpP0, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, dpP0, (LegLength / 2), P5)
        Locate(P0, dpP0, 0.5, P1)
        LinePt(P0, P1, 0.5, -gdRAngle, P2)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(FHip + ChestAdjust)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)

        ' P3 is moved onto the dart line so the side curve ends at the panel seam. Two arcs then
        ' join P3, the peak dpP2 and P0.
        P3.X = LDartPoint.X
        dpP2.X = P4.X
        dpP2.Y = P5.Y
        dpP1.X = P3.X - 0.25
        dpP1.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, P3)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub

    ''' <summary>
    ''' Same panel and dart handling as SheathShirtTailCurvedHemShapeBack, but the side is finished
    ''' with two arcs.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeBack(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, _
                            ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, _
                                                    ByVal BHip As Double)
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength
            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        BSideWaist.X = BSideWaist.X

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(BSideWaist, dpP1)

        Locate(dpP1, BSideWaist, (LegLength / 3), P0)
        AddLineBP(BSideWaist, P0)
        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, BSideWaist, (LegLength / 2), P5)
        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, (LegLength / 3), P3)
        Locate(dpP0, dpP1, (LegLength / 3) * 2, P4)

        dpP2.X = P4.X
        dpP2.Y = P5.Y
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = BackFinLength
        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' This second arc joins P0 to the peak. The plain curved back shape uses a straight line
        ' here instead.
        dpP1.X = P0.X - 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)
    End Sub
End Module
