' 004's length routines per garment part (the Activewear form holds a bodysuit, a skirt and a pant
' length at once): each takes its part of 005's EnableLengthOptions / SetComboGarmentLength.
Partial Module modGarmentLengths

    Friend Sub EnablePantLengthOptions(bEnabled As Boolean)
        For i As Integer = 1 To 5
            PantLengthBtns(i).Enabled = bEnabled
        Next
        ' Disabled outside a style load: back to the full pant length, as EnableLengthOptions does.
        If Not bEnabled And Not gbLoadStyle Then
            udtStyle.PantLenOption = 5
            udtStyleText.PantLenOption = "Pant"
            PantLengthBtns(udtStyle.PantLenOption).Checked = True
            GetPantLength()
            cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
        End If
    End Sub

    Friend Sub EnableSkirtLengthOptions(bEnabled As Boolean)
        For i As Integer = 1 To 5
            SkirtLengthBtns(i).Enabled = bEnabled
        Next
    End Sub

    Friend Sub EnableSheathLengthOptions(bEnabled As Boolean)
        For i As Integer = 1 To 6
            SheathLengthBtns(i).Enabled = bEnabled
        Next
    End Sub

    Friend Sub SetSkirtComboLength()
        udtSetting.SkirtFinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
        If udtStyle.HemlineSweep = DartSweep.Flared Then
            If udtSetting.SkirtFinLength - 3 < udtSetting.FlareDepth Then
                udtSetting.SkirtFinLength = udtSetting.FlareDepth + 3
                cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
            End If
        End If
    End Sub

    Friend Sub SetPantsComboLength()
        udtSetting.PantsFinLength = CInt(CInt(cmbPantLength.Text) / udtGlobal.dUnits)
        SetPantLegStyleByInseam()
    End Sub

    Friend Sub SetSheathComboLength()
        ' cmbLength shows Cb plus FinLength (SetSheathLengthOptions); FinLength is kept without Cb.
        udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
        If udtStyle.HemlineSweep = DartSweep.Flared Then
            If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
                udtSetting.FinLength = udtSetting.FlareDepth + 3
                cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
            End If
        End If
    End Sub
End Module
