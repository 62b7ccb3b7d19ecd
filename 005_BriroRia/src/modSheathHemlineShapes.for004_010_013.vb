' modSheathHemlineShapes routines of modSheathHemlineShapes.vb that 004, 010, 013 also compile each (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSheathHemlineShapes

    ''' <summary>
    ''' Fills five ByRef outputs: front, back, side front and side back finished lengths, plus the
    ''' hem allowance. Most lengths are negated setting values, and a few are positive RaiseWaist
    ''' values. Some branches leave some outputs unassigned, and those keep whatever the caller
    ''' passed in. The casing, Weskit and arm-depth adjustments at the end then apply to every
    ''' branch.
    ''' </summary>
    Friend Sub GetSkirtFinLength(ByRef FrontFinLength As Double, _
                                    ByRef BackFinLength As Double, _
                                    ByRef SideFrontFinLength As Double, _
                                    ByRef SideBackFinLength As Double, _
                                    ByRef HemAllowance As Double)
        Select Case giGarmentType

            ' Garment type 14 is split by the style text, not by hem shape.
            Case 14
                Select Case udtStyleText.UStyle
                    ' A jumpsuit uses hip depth for front and back only. Both side lengths are
                    ' left as passed.
                    Case "Jumpsuit"
                        FrontFinLength = -udtSetting.HipDepth
                        BackFinLength = -udtSetting.HipDepth
                        HemAllowance = udtSetting.SeamAll
                    ' A skirt style here puts all four lengths at zero and uses the full hem
                    ' width.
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
                        ' Sweatshirts, and any style with a hemline treatment above 0, get the
                        ' seam allowance. Otherwise the hem width is used.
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

            Case 3
                ' Only ULength 0, 1, 3 and 4 are handled for garment type 3. Any other value,
                ' including 2, leaves all five outputs as passed before the closing adjustments.
                Select Case udtStyle.ULength
                    ' Hem shape 8 lengthens both front and back by FrontHemDepth. Shape 3
                    ' lengthens the front only, and shapes 7 and 9 lengthen the back only, still
                    ' by FrontHemDepth. Side lengths stay at -FinLength. With FinLength 30 and
                    ' FrontHemDepth 4, shape 3 gives Front -34, Back -30 and sides -30.
                    Case 0
                        Select Case udtStyle.HemShape
                            Case 8
                                FrontFinLength = -(udtSetting.FinLength + udtSetting.FrontHemDepth)
                                SideFrontFinLength = -udtSetting.FinLength
                                HemAllowance = udtSetting.SeamAll     'Box Pleat Hem  Added 28/05/03
                                BackFinLength = FrontFinLength
                                SideBackFinLength = -udtSetting.FinLength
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

                    ' ULength 1 measures from zero instead of FinLength, so the hem depth alone
                    ' sets front and back for shapes 8 and 3.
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
                                ' Component flags 1 to 3 drop all four lengths by Blousing, and
                                ' flag 5 puts them at zero with the hem width. Any other flag
                                ' leaves every output unassigned.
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
                        ' Component flags 1 to 3 use the positive RaiseWaist, not negated, and do
                        ' not assign HemAllowance.
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                FrontFinLength = udtSetting.RaiseWaist
                                SideFrontFinLength = udtSetting.RaiseWaist
                                BackFinLength = udtSetting.RaiseWaist
                                SideBackFinLength = udtSetting.RaiseWaist

                            ' Other flags follow the ULength 0 hem-shape pattern but are based on
                            ' SkirtFinLength. Here only shape 5 takes the plain seam-allowance
                            ' branch, and shape 4 falls to the hem-width case.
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
                                ' Each length is hip depth less the raised waist, then adjusted by
                                ' the waist depth for that waist style. With HipDepth 20,
                                ' RaiseWaist 3 and CfWaistDepth 2, front style 1 gives -17, style
                                ' 2 gives -15 and style 3 gives -19. Side lengths stay at -17.
                                ' Waist styles other than 1, 2 and 3 leave that side's lengths
                                ' unassigned.
                                Select Case udtStyle.FWaistStyle
                                    ' 21 November 2013 FrontHem change
                                    ' changed this back to hip depth rather than skirt fin length so that the length is
                                    ' related to the straight part of the frills on the skirt if any otherwise it is too long
                                    Case 1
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

                                ' If the raised waist reaches or passes hip depth, the length
                                ' would be zero or positive. HipDepth 4 with RaiseWaist 5 gives 1,
                                ' which is replaced by -0.5. Only front and back are clamped this
                                ' way.
                                If FrontFinLength >= 0 Then
                                    FrontFinLength = -0.5
                                End If
                                If BackFinLength >= 0 Then
                                    BackFinLength = -0.5
                                End If

                                HemAllowance = udtSetting.SeamAll

                            ' Flag 5 repeats the SkirtFinLength pattern with shapes 4 and 5
                            ' together. Other flags under ULength 4 assign nothing.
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

            ' Garment types 8 and 18 measure from zero like dress ULength 1. Only the pleated
            ' shapes move the front or back down by FrontHemDepth.
            Case 8, 18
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
                    ' Shapes 7 and 9 lower the back only, by FrontHemDepth, and leave the front at
                    ' zero.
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

            Case 5
                ' Garment type 5 always gets the seam allowance, applied after this Select.
                Select Case udtStyle.ULength
                    Case 1
                        FrontFinLength = -udtSetting.Blousing
                        SideFrontFinLength = -udtSetting.Blousing
                        BackFinLength = -udtSetting.Blousing
                        SideBackFinLength = -udtSetting.Blousing
                    Case 2, 3
                        ' ULength 2 and 3 use the positive RaiseWaist for all four lengths.
                        FrontFinLength = udtSetting.RaiseWaist
                        SideFrontFinLength = udtSetting.RaiseWaist
                        BackFinLength = udtSetting.RaiseWaist
                        SideBackFinLength = udtSetting.RaiseWaist
                    Case Else
                        ' The fallback uses half the hip depth for front and back only, so
                        ' HipDepth 18 gives -9. The side lengths stay as passed.
                        FrontFinLength = -(udtSetting.HipDepth / 2)
                        BackFinLength = -(udtSetting.HipDepth / 2)
                End Select
                HemAllowance = udtSetting.SeamAll

            Case Else
                ' All other garment types follow the ULength 0 pattern based on FinLength. Shape 2
                ' has its own seam-allowance branch, and the fallback uses the same Sweatshirt and
                ' treatment rule as type 14.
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
            ' This runs after every branch, so a Weskit style always ends with the seam allowance,
            ' even where a branch chose the hem width.
            HemAllowance = udtSetting.SeamAll
        End If

        ' A casing lowers all four lengths by the waistband width plus 2. This includes values
        ' left as passed. FinLength 30 with WaistbandWidth 3 turns -30 into -35. It runs before
        ' the arm-depth limit, so the limit sees the lowered values.
        If udtStyle.Casing Then
            FrontFinLength -= (2 + udtSetting.WaistbandWidth)
            BackFinLength -= (2 + udtSetting.WaistbandWidth)
            SideFrontFinLength -= (2 + udtSetting.WaistbandWidth)
            SideBackFinLength -= (2 + udtSetting.WaistbandWidth)
        End If

        ' FArmDepth is shared, not local, and its Y is overwritten on every call. The value is Cf
        ' less 44% of Cb less Armdrop. Cf 40, Cb 50 and Armdrop 2 give 40 - 22 - 2 = 16.
        FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
        ' Front and back are kept half a unit below the arm depth, so a front of 17 against a Y of
        ' 16 becomes 15.5. Side lengths are not limited.
        If FrontFinLength > FArmDepth.Y Then
            FrontFinLength = FArmDepth.Y - 0.5
        End If
        If BackFinLength > FArmDepth.Y Then
            BackFinLength = FArmDepth.Y - 0.5
        End If

    End Sub

End Module
