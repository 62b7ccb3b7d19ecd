' AllFormSettings routines of AllFormSettings.vb that 004 also compile (linked).

Partial Module AllFormSettings

    Friend Sub EnableFrontDressWaistStyles(ByVal bEnabled As Boolean)

        Try
            ' The front waist shape exists only for dresses. Other garment types leave these
            ' controls unchanged.
            If giGarmentType = GarmentTypes.Dress Then
                FWaistShapeBtns(WaishshapeStyles.Straight).Enabled = bEnabled
                FWaistShapeBtns(WaishshapeStyles.Angled).Enabled = bEnabled
                FWaistShapeBtns(WaishshapeStyles.Curved).Enabled = bEnabled
                cmbCfWaistDepth.Enabled = bEnabled
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.FWaistStyle = WaishshapeStyles.Straight
                    udtStyleText.FWaistStyle = "Straight"
                    FWaistShapeBtns(udtStyle.FWaistStyle).Checked = True
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Friend Sub EnableBackDressWaistStyles(ByVal bEnabled As Boolean)

        Try
            ' The back waist shape exists only for dresses, as for the front.
            If giGarmentType = GarmentTypes.Dress Then
                BWaistShapeBtns(WaishshapeStyles.Straight).Enabled = bEnabled
                BWaistShapeBtns(WaishshapeStyles.Angled).Enabled = bEnabled
                BWaistShapeBtns(WaishshapeStyles.Curved).Enabled = bEnabled
                cmbCbWaistDepth.Enabled = bEnabled
                If bEnabled = False And gbLoadStyle = False Then
                    udtStyle.BWaistStyle = WaishshapeStyles.Straight
                    udtStyleText.BWaistStyle = "Straight"
                    BWaistShapeBtns(udtStyle.BWaistStyle).Checked = True
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    Friend Sub EnableYokes(ByVal bEnabled As Boolean)
        'Purpose: To show if yokes are used and incorporate  any buttons enabling former yoke related buttons
        'Called by: rgFNecklines_EditValuePressed, btnApply_Click

        Try
            'Disable or enable yoke depth
            cmbFYokeDepth.Enabled = bEnabled
            cmbBYokeDepth.Enabled = bEnabled
            chkFYoke.Enabled = bEnabled
            chkBYoke.Enabled = bEnabled
            ' Both yoke flags follow bEnabled together. Enabling turns on and checks the front and
            ' back yokes at once.
            udtStyle.FYoke = bEnabled
            udtStyle.BYoke = bEnabled
            chkFYoke.Checked = bEnabled
            chkBYoke.Checked = bEnabled

            'Enable and reset defaults for yoke style buttons yoke
            YokeStyleBtns(YokeStyles.Straight).Enabled = bEnabled
            YokeStyleBtns(YokeStyles.Sloped).Enabled = bEnabled
            YokeStyleBtns(YokeStyles.Curved).Enabled = bEnabled
            YokeStyleBtns(YokeStyles.AngledStraight).Enabled = bEnabled

            'If True Then Called from Needing to change the style font color redline
            'If False Then Changes for closure option by style
            YokeSeamBtns(YokeTypes.Armscye).Enabled = bEnabled
            YokeSeamBtns(YokeTypes.Waistline).Enabled = bEnabled
            YokeSeamBtns(YokeTypes.Chest).Enabled = bEnabled
            YokeSeamBtns(YokeTypes.Princess).Enabled = bEnabled
            YokeSeamBtns(YokeTypes.Free).Enabled = bEnabled

            ' The yoke style and seam are reset on every call, with or without gbLoadStyle.
            ' Calling this while loading overwrites the saved yoke style and seam.
            udtStyle.YokeStyle = 1
            udtStyleText.YokeStyle = "Straight"
            YokeStyleBtns(udtStyle.YokeStyle).Checked = True

            udtStyle.YokeSeam = YokeTypes.Armscye
            udtStyleText.YokeSeam = "Armscye"
            YokeSeamBtns(udtStyle.YokeSeam).Checked = True

            Select Case udtStyleText.UStyle
                Case "Dress Shirt"
                    'Can be called once instead of twice or three times when changing any float bodice style to something else
                    cmbBYokeDepth.Enabled = True
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub EnableMidriffStyles(ByVal bEnabled As Boolean)
        'Purpose:  To enable or disable midriff styles
        'Called by:  EnableBodiceWaistLengthsByStyle, EnableDressWaistLengthsByStyle, btnApply_Click

        MidriffBtns(MidriffStyles.Straight).Enabled = bEnabled
        MidriffBtns(MidriffStyles.Curved).Enabled = bEnabled
        MidriffBtns(MidriffStyles.Front).Enabled = bEnabled
        MidriffBtns(MidriffStyles.Back).Enabled = bEnabled

        ' Midriff style falls back to straight only when disabling outside a style load.
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.MidriffStyle = MidriffStyles.Straight
            udtStyleText.MidriffStyle = "Straight"
            MidriffBtns(udtStyle.MidriffStyle).Checked = True
        End If

    End Sub

    Friend Sub ResetNeckShape()
        'Purpose:  Reset neck shape values
        'Called by:  AllFormSettings.EnableNeckShape()

        If gbLoadStyle = False Then
            ' The setting and the spin edit text both come from udtDefault, so they show the same
            ' value.
            udtSetting.FNeckHeight = udtDefault.FNeckHeight
            udtSetting.FNeckWidth = udtDefault.FNeckWidth
            seFNeckUpDown.Text = udtDefault.FNeckHeight.ToString()
            seFNeckLeftRight.Text = udtDefault.FNeckWidth.ToString()

            udtSetting.BNeckHeight = udtDefault.BNeckHeight
            udtSetting.BNeckWidth = udtDefault.BNeckWidth
            seBNeckUpDown.Text = udtDefault.BNeckHeight.ToString()
            seBNeckLeftRight.Text = udtDefault.BNeckWidth.ToString()


        End If
    End Sub

    Friend Sub ResetArmShape()
        'Purpose:  Resets arm shape values
        'Called by:  rgSleeves_EditValuePressed(), EnableArmShape()

        If gbLoadStyle = False Then
            udtSetting.FChestLevel = udtDefault.FChestLevel
            udtSetting.FChestWidth = udtDefault.FChestWidth
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString()
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString()
            udtSetting.BChestLevel = udtDefault.BChestLevel
            udtSetting.BChestWidth = udtDefault.BChestWidth
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString()
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString()
            'set back to false since options disabled
            gbArmholeFlag = False
        End If
    End Sub

    Friend Sub ResetCrotchShape()
        'Purpose:  Resets crotch shape values
        'Called by:  rgSleeves_EditValuePressed(), EnableCrotchShape()

        If gbLoadStyle = False Then
            udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
            udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString()
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString()

            udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
            udtSetting.BCrotchWidth = udtDefault.BCrotchWidth
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString()
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString()
            'set back to false since options disabled
            gbCrotchToolFlag = False
        End If
    End Sub

End Module
