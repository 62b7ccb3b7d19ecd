' modSetComponentOptions routines of modSetComponentOptions.vb that 007, 013 also compile each (linked).
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Module modSetComponentOptions

    Friend Sub SetWaistlineCasingOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If udtStyle.Casing = True Then

            EnableWaistFit(False, 3)

            ' HemShapeBtns is indexed by hem shape value. The button for shape 2 is disabled
            ' first. If shape 2 was the current choice, the numeric style, its display text and
            ' the checked button all move to the straight shape together, so the model and the
            ' screen agree.
            HemShapeBtns(2).Enabled = False
            If udtStyle.HemShape = 2 Then
                udtStyle.HemShape = STRAIGHT_HEM_SHAPE
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If

        Else

            ' gbSetHemShape is True while SetHemShapeStyles is running, so this guard stops hem
            ' shape buttons from being re-enabled in the middle of that pass. Garment type 5 is
            ' skipped, which matches the empty type 5 branch in SetHemShapeStyles.
            If gbSetHemShape = False Then
                If giGarmentType <> 5 Then
                    EnableHemShapeByStyle()
                End If
            End If

            ' With no casing, waist fit availability is rebuilt from the style, undoing the
            ' blanket disable applied in the casing branch.
            EnableWaistFitByStyle()

        End If

    End Sub

    ''' <summary>
    ''' Runs in four stages. First, wrap shape availability for garment type 3. Second, pleat
    ''' options by garment type. Third, hem shape and flare controls by hemline sweep. Last, dart
    ''' recalculation for type 3 styles with ULength 1 or 2.
    ''' </summary>
    Friend Sub SetDressHemSweepOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        If giGarmentType = 3 Then

            If udtStyle.UClosure = CF_SKIRT_OPENING Then
                EnableSkirtWrapShape(True)
            Else
                EnableSkirtWrapShape(False)
            End If
        End If

        ' This is the same garment-type dispatch that ends SetHemShapeStyles, so pleat options are
        ' refreshed whichever of the two routines ran last.
        Select Case giGarmentType

            Case 3

                EnableDressSkirtPleatsByStyle()

            Case 8

                EnableSkirtPleatsByStyle()

            Case Else

                EnablePleatsByStyle()

        End Select

        Select Case udtStyle.HemlineSweep

            ' Sweeps 1 and 3 give hem shape choice back to the style and switch off both flare
            ' combos. Flare is only offered for sweep 2.
            Case 1, 3

                If gbSetHemShape = False Then
                    If giGarmentType <> 5 Then
                        EnableHemShapeByStyle()
                    End If
                End If

                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False

            Case 2

                EnableHemShape(False)

                If gbSetHemTreatment = False Then
                    EnableHemlineTreatmentByStyle()
                End If

                cmbFlare.Enabled = True
                ' Flare depth is offered only when the finished length exceeds hip depth by more
                ' than 1. A stored depth deeper than FinLength - 3 is pulled back. With FinLength
                ' 20 and HipDepth 8 the combo is enabled, and a FlareDepth of 19 becomes 17,
                ' displayed as CInt(17 * dUnits).
                If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
                    cmbFlareDepth.Enabled = True
                    If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                        udtSetting.FlareDepth = udtSetting.FinLength - 3
                        cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString()
                    End If
                Else
                    cmbFlareDepth.Enabled = False
                End If

                ' A zero flare gets a default of 5. It is displayed after the same dUnits scaling
                ' used for flare depth.
                If udtSetting.HemFlare = 0 Then
                    udtSetting.HemFlare = 5
                    cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString()
                End If

                Select Case giGarmentType

                    Case 3

                        ' For garment type 3 with a CF_SKIRT_OPENING closure, the straight wrap
                        ' button is disabled and the wrap shape is set to BENT_SKIRT_WRAP,
                        ' whatever it was before.
                        If udtStyle.UClosure = CF_SKIRT_OPENING Then

                            WrapShapeBtns(STRAIGHT_SKIRT_WRAP_SHAPE).Enabled = False
                            udtStyle.SkirtWrapShape = BENT_SKIRT_WRAP
                            udtStyleText.SkirtWrapShape = "Straight"
                            WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
                        End If
                End Select

        End Select

        ' The darts are recalculated after the sweep, pleat and wrap settings above have been
        ' updated.
        If giGarmentType = 3 Then

            Select Case udtStyle.ULength

                Case 1, 2

                    SetDressWaistSkirtDarts()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Acts only for garment type 3 with ULength 1 or 2. The dress skirts list is reloaded before
    ''' the skirt style controls are enabled. Every other combination leaves the controls untouched.
    ''' </summary>
    Friend Sub SetDressWaistFitOptions()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Select Case udtStyle.ULength

            Case 1, 2

                If giGarmentType = 3 Then
                    LoadDressSkirtsListBox()
                    EnableDressSkirtStyles()
                End If

        End Select

    End Sub

End Module
