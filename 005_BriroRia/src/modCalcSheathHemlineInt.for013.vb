' modCalcSheathHemlineInt routines of modCalcSheathHemlineInt.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modCalcSheathHemlineInt

    ''' <summary>
    ''' HemAllowance is ByRef and only assigned in some branches, so any combination that no case
    ''' covers keeps the caller's value. The steps run in order, and each later block overwrites the
    ''' result of the one before it.
    ''' </summary>
    Friend Sub GetHemAllowance(ByRef HemAllowance As Double)

        ' Garment type 3 splits first on ULength. A ULength outside 0 to 4 assigns nothing.
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 0
                        Select Case udtStyleText.UStyle
                            Case "Oversized Kimono"
                                ' For the "Oversized Kimono" upper style, only component 5 gets
                                ' the hem width and every other component gets the seam allowance,
                                ' whatever the hem shape.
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
                        ' For HemShape 1 or 6, a component other than 1, 2, 3 or 5 matches no case
                        ' and keeps its incoming value.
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
                        ' Components 1, 2 and 3 fall into an empty case here, so for ULength 2
                        ' they are left unchanged.
                        Select Case giComponentFlag
                            Case 1, 2, 3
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
                        ' With ULength 4, only components 1 to 3 and 5 assign. Any other component
                        ' keeps the incoming value.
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
                        ' For types 8 and 18 with HemShape 1 or 6, any hemline treatment forces
                        ' the seam allowance. A "Scarf Hem" with FlareDepth 0 does the same.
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
            ' Type 5 always gets the seam allowance at this step, before the later overrides.
            Case 5
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Victorian"
                        HemAllowance = udtSetting.SeamAll
                    ' These named upper styles take the seam allowance regardless of hem shape.
                    ' "Tie Front" below is the only branch that sets zero.
                    Case "Hooded Wrap", "Hoodie", "Evening Cloak", "Poncho", "Peplum", "Weskit", "Waistband",
                            "Caftan", "Oversized", "Oversized Shirt", "Classic Vest", "Crop Top", "Cropped", "Dress Shirt",
                            "Bolero Vest", "Jeans", "Bolero"
                        HemAllowance = udtSetting.SeamAll
                    Case "Tie Front"
                        HemAllowance = 0
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 1, 3, 4, 6, 7
                                ' For these hem shapes, components 2 and 3 get the seam allowance
                                ' and 1 and 5 get the hem width. Other components keep the
                                ' incoming value.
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
        ' The lower style overrides the garment-type table for every garment type. For example,
        ' type 8 with HemShape 1, no treatment and LStyle "Wrap" first gets HemWidth, then SeamAll
        ' if SkirtWrapShape is 0.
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
            ' For types 2, 4 and 7, an FDarts value of 100 replaces whatever the earlier steps
            ' chose with the seam allowance.
            Case 2, 4, 7
                Select Case udtStyle.FDarts
                    Case 100
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select
        If udtStyleText.UStyle = "Wrap Dress" And udtStyle.HemShape = 6 Then
            HemAllowance = udtSetting.SeamAll
        End If
        ' HemShape 6 is exempt from the treatment override. For example, type 3, ULength 1,
        ' HemShape 6, component 5 with treatment 1 keeps HemWidth, while HemShape 1 in the same
        ' case becomes SeamAll.
        If udtStyle.HemlineTreatment > 0 And udtStyle.HemShape <> 6 Then _
        HemAllowance = udtSetting.SeamAll
        ' Component 7 is checked last, so it always ends with the seam allowance whatever the
        ' earlier steps set.
        If giComponentFlag = 7 Then HemAllowance = udtSetting.SeamAll
    End Sub

End Module
