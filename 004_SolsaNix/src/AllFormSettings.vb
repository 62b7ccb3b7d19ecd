Module AllFormSettings
    ' ******************************************************************************************
    ' Procedure: EnableWaistFit
    ' Created: [4/24/2020]
    ' ******************************************************************************************
    Friend Sub EnableWaistFit(ByVal bEnabled As Boolean, ByVal iSelect As Integer)
        ' Buttons 1 to 3 correspond to WaistFit values 1 to 3.
        WaistFitBtns(1).Enabled = bEnabled
        WaistFitBtns(3).Enabled = bEnabled
        WaistFitBtns(2).Enabled = bEnabled
        ' The ease combo may not exist, so it is only switched when present.
        If Not cmbWaistEase Is Nothing Then cmbWaistEase.Enabled = bEnabled

        'check to see if a style is being loaded,
        'if not then set these settings to "clean" up the interface and structures
        If gbLoadStyle = False Then
            Select Case iSelect
                Case 1
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                Case 2
                    udtStyle.WaistFit = 2
                    udtStyleText.WaistFit = "Semi-Fitted"
                Case 3
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
            End Select

        End If

        ' This checks the button for whatever udtStyle.WaistFit now holds. That is the value
        ' set above, or the loaded style's value when gbLoadStyle is True. An iSelect outside
        ' 1 to 3 leaves WaistFit unchanged, and the stored value must still be a valid index
        ' into WaistFitBtns.
        If Not WaistFitBtns(udtStyle.WaistFit) Is Nothing Then WaistFitBtns(udtStyle.WaistFit).Checked = True

        ' This runs after the check above. For Fitting Skirt and Fitting Pants the semi-fitted
        ' button ends up disabled, overriding the earlier enable, even if it was just checked.
        If giGarmentType = 1 Then
            Select Case udtStyleText.UStyle
                Case "Fitting Skirt", "Fitting Pants"
                    WaistFitBtns(2).Enabled = False
                Case Else
                    WaistFitBtns(2).Enabled = bEnabled
            End Select
        End If
    End Sub
    Friend Sub EnableSkirtWrapShape(ByVal bEnabled As Boolean)
        Try
            'turn off the controls for the skirt style
            WrapShapeBtns(1).Enabled = bEnabled
            WrapShapeBtns(2).Enabled = bEnabled
            WrapShapeBtns(3).Enabled = bEnabled
            WrapShapeBtns(4).Enabled = bEnabled
            WrapShapeBtns(5).Enabled = bEnabled
            WrapShapeBtns(6).Enabled = bEnabled
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' The button array is indexed by the stored value, so index 1 must be the
                ' Straight button.
                udtStyle.SkirtWrapShape = 1
                udtStyleText.SkirtWrapShape = "Straight"
                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableCbShape(ByVal bEnabled As Boolean)
        'turn off the controls for the skirt style
        CbStyleBtns(1).Enabled = bEnabled
        CbStyleBtns(2).Enabled = bEnabled
        'check to see if the controls are being turned off so the settings can be reset
        If bEnabled = False And gbLoadStyle = False Then
            ' Value 1 is Straight, and the button at index 1 must match it.
            udtStyle.CbBackStyle = 1
            udtStyleText.CbBackStyle = "Straight"
            CbStyleBtns(udtStyle.CbBackStyle).Checked = True
        End If
    End Sub
    Friend Sub EnableHemShape(ByVal bEnabled As Boolean)
        Try
            'turn off the controls for the skirt style
            HemShapeBtns(1).Enabled = bEnabled
            HemShapeBtns(2).Enabled = bEnabled
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' The stored hem shape doubles as the button index, so 1 must stay the
                ' Straight button.
                udtStyle.HemShape = 1
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableHemlineSweep(ByVal bEnabled As Boolean)
        Try
            ' Either sweep button may be missing, so each one is checked before use.
            If Not HemSweepBtns(1) Is Nothing Then HemSweepBtns(1).Enabled = bEnabled
            If Not HemSweepBtns(2) Is Nothing Then HemSweepBtns(2).Enabled = bEnabled
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' Value 1 is Straight, and the custom flare combo is turned off with it.
                udtStyle.HemlineSweep = 1
                udtStyleText.HemlineSweep = "Straight"
                If Not HemSweepBtns(udtStyle.HemlineSweep) Is Nothing Then HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                cmbFlare.Enabled = False
            End If

            'need to be outside the  "if" test in order for the Custom combobox to be enabled with loading a style
            If udtStyle.HemlineSweep = 2 Then cmbFlare.Enabled = True

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableFrontDarts
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableFrontDarts(ByVal bEnabled As Boolean)
        Try
            ' These dart buttons are indexed from 0 to 4.
            UFDartBtns(0).Enabled = bEnabled
            UFDartBtns(4).Enabled = bEnabled
            UFDartBtns(1).Enabled = bEnabled
            UFDartBtns(2).Enabled = bEnabled
            UFDartBtns(3).Enabled = bEnabled

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableBackDarts
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableBackDarts(ByVal bEnabled As Boolean)
        Try
            UBDartBtns(0).Enabled = bEnabled
            UBDartBtns(1).Enabled = bEnabled
            UBDartBtns(2).Enabled = bEnabled
            UBDartBtns(3).Enabled = bEnabled
            UBDartBtns(4).Enabled = bEnabled

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableLeotardStyle(ByVal bEnabled As Boolean)
        Try
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' The reset comes before the list update, so the list shows the default when
                ' the control is turned off.
                udtStyle.BodiceStyle = 1
                udtStyleText.BodiceStyle = "Classic"
            End If

            lstBodiceStyle.Enabled = bEnabled
            ' The selection is driven by the stored text, so a default must match a list
            ' item's text exactly.
            lstBodiceStyle.SelectedItem = udtStyleText.BodiceStyle
        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableLeotardLegStyle(ByVal bEnabled As Boolean)
        'turn off the controls for the skirt style
        LeotardLegCutBtns(1).Enabled = bEnabled
        LeotardLegCutBtns(2).Enabled = bEnabled
        LeotardLegCutBtns(3).Enabled = bEnabled
        LeotardLegCutBtns(4).Enabled = bEnabled
        LeotardLegCutBtns(5).Enabled = bEnabled
        LeotardLegCutBtns(6).Enabled = bEnabled
        'check to see if the controls are being turned off so the settings can be reset
        If bEnabled = False And gbLoadStyle = False Then
            ' Value 1 is Hip Cut, and it is also the button index checked below.
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
        End If
    End Sub
    Friend Sub EnableLeotardSkirt(ByVal bEnabled As Boolean)
        Try
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' LStyle 0 with "No Skirt" is the same fallback that
                ' EnableActivewearPantStyles uses for non-bodysuit styles.
                udtStyle.LStyle = 0
                udtStyleText.LStyle = "No Skirt"
            End If

            lstSkirtStyles.Enabled = bEnabled
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle
        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnablePantyStyle(ByVal bEnabled As Boolean)
        ' Leotard darts are offered only for ULength 1 or 2 with a leg style other than 5. The
        ' forced resets in the other branches do not look at gbLoadStyle, so they also replace
        ' the darts of a style being loaded.
        Select Case udtStyle.ULength
            Case 1, 2
                Select Case udtStyle.LeotardLegStyle
                    ' Leg style 5 disables the leotard darts and forces None, whatever
                    ' bEnabled is.
                    Case 5
                        LDartBtns(0).Enabled = False
                        LDartBtns(1).Enabled = False
                        LDartBtns(2).Enabled = False
                        udtStyle.LDarts = 0
                        udtStyleText.LDarts = "None"
                        ' LDartBtns is indexed from 0, and button 0 is the None choice, so the
                        ' index equals the LDarts value.
                        LDartBtns(udtStyle.LDarts).Checked = True
                    Case Else
                        'turn off the controls for the skirt style
                        LDartBtns(0).Enabled = bEnabled
                        LDartBtns(1).Enabled = bEnabled
                        LDartBtns(2).Enabled = bEnabled
                        'check to see if the controls are being turned off so the settings can be reset
                        If bEnabled = False And gbLoadStyle = False Then
                            udtStyle.LDarts = 0
                            udtStyleText.LDarts = "None"
                            LDartBtns(udtStyle.LDarts).Checked = True
                        End If
                End Select
            Case Else
                LDartBtns(0).Enabled = False
                LDartBtns(1).Enabled = False
                LDartBtns(2).Enabled = False
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                LDartBtns(udtStyle.LDarts).Checked = True

        End Select
    End Sub
    Friend Sub EnableActivewearPantStyles(ByVal bEnabled As Boolean)
        ' A Bodysuit falls back to the Classic leg style (LStyle 1). Every other style falls
        ' back to LStyle 0, "No Skirt".
        If gbLoadStyle = False And bEnabled = False Then
            Select Case udtStyleText.UStyle
                Case "Bodysuit"
                    ' Classic Leotard Legs
                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"
                Case Else
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"
            End Select

        End If

        ' The list is reloaded before the selection is set, so the selection is applied to the
        ' reloaded items.
        LoadPantStylesListBox()
        'turn off the controls for the skirt style
        lstPantStyle.Enabled = bEnabled
        ' The selection is looked up by udtStyleText.LStyle, so that text must match a list
        ' entry exactly.
        lstPantStyle.SelectedItem = udtStyleText.LStyle
    End Sub
    Friend Sub EnablePantyLegStyles(ByVal bEnabled As Boolean)
        'turn off the controls for the skirt style
        PantyLegBtns(1).Enabled = bEnabled
        PantyLegBtns(2).Enabled = bEnabled
        PantyLegBtns(3).Enabled = bEnabled
        PantyLegBtns(4).Enabled = bEnabled
        'check to see if the controls are being turned off so the settings can be reset
        If bEnabled = False And gbLoadStyle = False Then
            ' Panty legs store their choice in LeotardLegStyle, the same field the leotard leg
            ' buttons use, so either reset sets the other's value too.
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            PantyLegBtns(udtStyle.LeotardLegStyle).Checked = True
        End If
    End Sub
    Friend Sub EnableWaistLengths(ByVal bEnabled As Boolean)
        Try
            'turn off the controls for the skirt style
            ULengthBtns(0).Enabled = bEnabled
            ULengthBtns(1).Enabled = bEnabled
            ULengthBtns(2).Enabled = bEnabled
            'check to see if the controls are being turned off so the settings can be reset
            If bEnabled = False And gbLoadStyle = False Then
                ' ULengthBtns is indexed from 0, and value 0 is "No Waistline".
                udtStyle.ULength = 0
                udtStyleText.ULength = "No Waistline"
                ULengthBtns(udtStyle.ULength).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub EnableCfExtension(ByVal bEnabled As Boolean)
        cmbCfExtension.Enabled = bEnabled

        ' The Else branch runs whenever the control is enabled or a style is loading. In both
        ' cases the setting is overwritten with udtDefault.CfExtension. The text shows the
        ' default times dUnits without rounding, so 1.5 with dUnits 2 shows "3".
        If bEnabled = False And gbLoadStyle = False Then
            cmbCfExtension.Text = "0"
            udtSetting.CfExtension = 0

        Else
            cmbCfExtension.Text = (udtDefault.CfExtension * udtGlobal.dUnits).ToString
            udtSetting.CfExtension = udtDefault.CfExtension
        End If
    End Sub
    Friend Sub EnableCbExtension(ByVal bEnabled As Boolean)
        cmbCbExtension.Enabled = bEnabled

        ' As with the front extension, enabling or loading always restores
        ' udtDefault.CbExtension, and turning off outside a load sets it to 0.
        If bEnabled = False And gbLoadStyle = False Then
            cmbCbExtension.Text = "0"
            udtSetting.CbExtension = 0
        Else
            cmbCbExtension.Text = (udtDefault.CbExtension * udtGlobal.dUnits).ToString
            udtSetting.CbExtension = udtDefault.CbExtension

        End If
    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableArmShape
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableArmShape(ByVal bEnabled As Boolean)
        btnFArmReset.Enabled = bEnabled
        btnBArmReset.Enabled = bEnabled
        seFArmLeftRight.Enabled = bEnabled
        seBArmLeftRight.Enabled = bEnabled
        seFArmUpDown.Enabled = bEnabled
        seBArmUpDown.Enabled = bEnabled

        'check to see if the controls are being turned off so the settings can be reset
        If bEnabled = False And gbLoadStyle = False Then
            ' The arm shape is reset only when the controls are being turned off and no style
            ' is loading.
            Call ResetArmShape()
        End If
    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableCrotchShape
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableCrotchShape(ByVal bEnabled As Boolean)
        btnFPantReset.Enabled = bEnabled
        btnBPantReset.Enabled = bEnabled
        seFPantLeftRight.Enabled = bEnabled
        seBPantLeftRight.Enabled = bEnabled
        seFPantUpDown.Enabled = bEnabled
        seBPantUpDown.Enabled = bEnabled

        'check to see if the controls are being turned off so the settings can be reset
        If bEnabled = False And gbLoadStyle = False Then
            ' The crotch shape is reset only when turning off outside a style load, so loaded
            ' values survive.
            Call ResetCrotchShape()
        End If
    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableNeckShape
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableNeckShape()
        ' bOn starts False. Only the listed front necklines, or back neckline 7, turn it on.
        ' Codes 4, 6, 10, 11, 12 and any unlisted code leave it False.
        Dim bOn As Boolean
        ' Enable front neckline shape
        Select Case udtStyle.FNeckline
            Case 2, 3, 5, 7, 8, 9, 13, 24
                bOn = True
            Case 4, 6, 10, 11
            Case 12
        End Select
        'Enable back neckline shape
        Select Case udtStyle.BNeckline
            Case 7
                bOn = True
        End Select
        btnFNeckReset.Enabled = bOn
        btnBNeckReset.Enabled = bOn
        seFNeckLeftRight.Enabled = bOn
        ' Front neckline 7 turns the back neck controls off even when bOn is True.
        Select Case udtStyle.FNeckline
            Case 7
                seFNeckUpDown.Enabled = bOn
                btnBNeckReset.Enabled = False
                seBNeckLeftRight.Enabled = False
                seBNeckUpDown.Enabled = False
            Case Else
                seBNeckLeftRight.Enabled = bOn
                seFNeckUpDown.Enabled = bOn
                seBNeckUpDown.Enabled = bOn
        End Select

        'check to see if the controls are being turned off so the settings can be reset
        If bOn = False And gbLoadStyle = False Then
            Call ResetNeckShape()
        End If

    End Sub
    ' ******************************************************************************************
    ' Procedure: EnableHemTreatment
    ' Created: [4/25/2020]
    ' ******************************************************************************************
    Friend Sub EnableHemTreatment(ByVal bEnabled As Boolean)
        Try
            'if seated figure
            If udtMeas.SeatedFigure = True Then
                bEnabled = False
            End If
            'turn controlls on/off
            'garment queried
            Select Case giGarmentType
                Case 6 'pants

                    HemBtns(0).Enabled = bEnabled
                    HemBtns(2).Enabled = bEnabled
                    HemBtns(3).Enabled = bEnabled
                    HemBtns(4).Enabled = bEnabled
                    HemBtns(6).Enabled = bEnabled
                    HemBtns(7).Enabled = bEnabled
                    HemBtns(8).Enabled = bEnabled
                    HemBtns(9).Enabled = bEnabled
                    Select Case udtStyleText.LStyle
                        ' These styles turn on buttons 1 and 5 regardless of bEnabled, so they
                        ' stay available even for a seated figure.
                        Case "Classic", "Bike Pants", "Stretch Yoke"
                            'choose cuff
                            HemBtns(1).Enabled = True
                            HemBtns(5).Enabled = True
                        ' Sweat Pants forces its own set on and off regardless of bEnabled,
                        ' replacing the common settings above.
                        Case "Sweat Pants"
                            'choose cuff
                            HemBtns(0).Enabled = True
                            HemBtns(2).Enabled = True
                            HemBtns(8).Enabled = True
                            HemBtns(9).Enabled = True

                            'choose sweatpant hem treatment
                            HemBtns(6).Enabled = False
                            HemBtns(1).Enabled = False
                            HemBtns(4).Enabled = False
                            HemBtns(5).Enabled = False
                            HemBtns(7).Enabled = False
                            HemBtns(3).Enabled = False
                        Case "Boyfriend", "No Ss Boyfriend"
                            'choose hollow
                            HemBtns(1).Enabled = False
                            'choose frayed
                            HemBtns(5).Enabled = True

                            'if the hem treatment is a cuff, make it no hem treatment
                            If udtStyle.HemlineTreatment = 1 Then
                                udtStyle.HemlineTreatment = 0
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                            End If
                        Case Else
                            'choose hollow
                            HemBtns(1).Enabled = False
                            'choose frayed
                            HemBtns(5).Enabled = False

                            'if the hem treatment is a cuff or frayed, change to no hem treatment
                            If udtStyle.HemlineTreatment = 1 Or udtStyle.HemlineTreatment = 5 Then
                                udtStyle.HemlineTreatment = 0
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                            End If
                    End Select
                    'need to also disable any Princess skirts
                    If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = 100 Then
                        HemBtns(1).Enabled = False
                        HemBtns(5).Enabled = False
                        HemBtns(9).Enabled = False

                        Select Case udtStyle.PantsHemline
                            Case 1, 5 'cuff or frayed
                                udtStyle.PantsHemline = 0
                                ' The text is copied from the button caption, so it follows
                                ' the label of HemBtns(0) rather than a fixed string.
                                udtStyleText.PantsHemline = HemBtns(udtStyle.PantsHemline).Text

                                HemBtns(udtStyle.PantsHemline).Checked = True

                        End Select
                    End If

                ' Buttons 1, 5 and 9 are not touched for this garment type. They keep their
                ' previous state unless the leg style step below turns off 1 and 5.
                Case 8
                    'if baby hem options are allowed then turn off hollow and frayed
                    HemBtns(0).Enabled = bEnabled
                    HemBtns(2).Enabled = bEnabled
                    HemBtns(3).Enabled = bEnabled
                    HemBtns(4).Enabled = bEnabled
                    HemBtns(6).Enabled = bEnabled
                    HemBtns(7).Enabled = bEnabled
                    HemBtns(8).Enabled = bEnabled
                Case 11 ' bodysuit and legging
                    HemBtns(0).Enabled = bEnabled
                    HemBtns(2).Enabled = bEnabled
                    HemBtns(3).Enabled = bEnabled
                    HemBtns(4).Enabled = bEnabled
                    HemBtns(6).Enabled = bEnabled
                    HemBtns(7).Enabled = bEnabled
                    HemBtns(8).Enabled = bEnabled
                    HemBtns(9).Enabled = bEnabled

                    Select Case udtStyleText.UStyle
                        Case "Bodysuit"
                            Select Case udtStyleText.LStyle
                                Case "Classic", "Bike Pants"
                                    'choose cuff
                                    HemBtns(1).Enabled = True
                                    HemBtns(5).Enabled = True
                                Case Else
                                    'choose cuff
                                    HemBtns(1).Enabled = False
                                    HemBtns(5).Enabled = False
                                    HemBtns(9).Enabled = False

                                    'if the hem treatment is a cuff or frayed, change to no hem treatment
                                    If udtStyle.HemlineTreatment = 1 Or udtStyle.HemlineTreatment = 5 Then
                                        udtStyle.HemlineTreatment = 0
                                        udtStyleText.HemlineTreatment = "None"
                                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                                    End If
                            End Select
                        Case Else
                            HemBtns(1).Enabled = False
                            HemBtns(5).Enabled = False

                            'if the hem treatment is a cuff or frayed, change to no hem treatment
                            If udtStyle.HemlineTreatment = 1 Or udtStyle.HemlineTreatment = 5 Then
                                udtStyle.HemlineTreatment = 0
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                            End If
                    End Select

            End Select
            'based on the applied darts and pant/panty legs, turn off the hollow and frayed option
            Select Case udtStyle.PantLegStyle
                Case 3, 5 'boy short, capri
                    'turn off hollow and frayed
                    HemBtns(1).Enabled = False
                    HemBtns(5).Enabled = False
                    'if the hem treatment is a cuff or frayed, change to no hem treatment
                    If udtStyle.HemlineTreatment = 1 Or udtStyle.HemlineTreatment = 5 Then
                        udtStyle.HemlineTreatment = 0
                        udtStyleText.HemlineTreatment = "None"
                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                    End If
            End Select

            ' This runs last among the resets, so it overrides any per-style choice made
            ' above. A seated figure reaches this branch too, because bEnabled was forced to
            ' False at the top.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
                'turn off these textboxes
                cmbRuffleWidth.Enabled = False
                If Not cmbCuffWidth Is Nothing Then cmbCuffWidth.Enabled = False
                cmbRuffleGathers.Enabled = False
                GodetStyleBtns(1).Enabled = False
                GodetStyleBtns(2).Enabled = False
                GodetStyleBtns(3).Enabled = False
                cmbGodetWidth.Enabled = False
                cmbGodetHeight.Enabled = False
            End If

            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If

            ' This runs even when bEnabled is False. Outside a load, the treatment was just
            ' set to 0, which matches no case. While a style loads, the loaded treatment's
            ' detail controls are switched on.
            Select Case udtStyle.HemlineTreatment
                Case 6 'godet
                    'enable Godet button and controls
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
                Case 3 'ruffle
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                Case 2, 4, 7, 8 'lacing, fold-over elastic, double lined, cording
                    'enable width
                    cmbRuffleWidth.Enabled = True

            End Select

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every detail control is disabled first, and then only those for the current treatment
    ''' are enabled. Reversing the order would leave controls from a previous treatment active.
    ''' </summary>
    Friend Sub EnableHemTreatmentSettings()
        Try
            'disable hem treatment options
            cmbGodetWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbRuffleGathers.Enabled = False
            cmbRuffleWidth.Enabled = False
            cmbCuffWidth.Enabled = False
            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False
            'enable pant length and hem circumference controls
            cmbPantLength.Enabled = True
            cmbHemCir.Enabled = True

            ' Treatment 1 disables the pant length options. Every other treatment enables
            ' them.
            If udtStyle.HemlineTreatment = 1 Then
                Call EnablePantLengthOptions(False)
            Else
                Call EnablePantLengthOptions(True)

            End If

            ' For garment type 11 the hem shape buttons start off. They come back only for
            ' treatment 0 with one of the listed UStyle values. Bodysuit matches an empty
            ' case, so its buttons stay off.
            Select Case giGarmentType
                Case 11
                    'for tights and bodysuits, hem shape is automatically straight.
                    HemShapeBtns(1).Enabled = False
                    HemShapeBtns(2).Enabled = False

                    Select Case udtStyle.HemlineTreatment
                        Case 0
                            Select Case udtStyleText.UStyle
                                Case "Bodysuit"
                                Case "Classic", "Tee Shirt", "Tank", "Dolman", "Warm Up"
                                    HemShapeBtns(1).Enabled = True
                                    HemShapeBtns(2).Enabled = True
                            End Select

                    End Select
            End Select

            Select Case udtStyle.HemlineTreatment
                Case 1 'cuff
                    ' Treatment 1 replaces leg styles 3, 4 and 5 with style 1. It then forces
                    ' length option 5 and disables the hem circumference, undoing the enable
                    ' set near the top of this procedure.
                    Select Case udtStyle.PantLegStyle
                        Case 3, 4, 5
                            udtStyle.PantLegStyle = 1
                            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                            udtStyleText.PantLegStyle = PantLegStyleBtns(udtStyle.PantLegStyle).Text
                    End Select
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    PantLengthBtns(udtStyle.PantLenOption).Checked = True
                    'turn off the circumference option
                    cmbHemCir.Enabled = False
                Case 6 'godet
                    'enable Godet button and controls
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetWidth.Enabled = True
                    cmbGodetHeight.Enabled = True

                    'set values to defaults
                    If udtSetting.GodetHeight = 0 Then
                        udtSetting.GodetHeight = 5
                        cmbGodetHeight.Text = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                    If udtSetting.GodetWidth = 0 Then
                        udtSetting.GodetWidth = 3
                        cmbGodetWidth.Text = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 4 'fold elastic
                    'enable circumference
                    cmbRuffleWidth.Enabled = True
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                ' Treatments 2, 5 and 9 share the cuff width control and its default of 1.
                Case 2, 5, 9
                    cmbCuffWidth.Enabled = True
                    If udtSetting.PantCuffWidth = 0 Then
                        udtSetting.PantCuffWidth = 1
                        cmbCuffWidth.Text = Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 3 'ruffle
                    'enable circumference and ruffle gather number
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True

                    'set values to defaults
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        ' This text is not passed through Math.Round, so it shows the full
                        ' product, unlike the other defaults.
                        cmbRuffleWidth.Text = (udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    End If

                Case 7, 8 'double/single self band
                    'enable width
                    cmbRuffleWidth.Enabled = True

            End Select


        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub EnableSkirtHemTreatmentSettings()
        Try
            'disable hem treatment options
            cmbGodetWidth.Enabled = False
            cmbGodetHeight.Enabled = False
            cmbRuffleGathers.Enabled = False
            cmbRuffleWidth.Enabled = False

            GodetStyleBtns(1).Enabled = False
            GodetStyleBtns(2).Enabled = False
            GodetStyleBtns(3).Enabled = False

            Select Case udtStyle.HemlineTreatment
                Case 6 'godet
                    'enable Godet button and controls
                    GodetStyleBtns(1).Enabled = True
                    GodetStyleBtns(2).Enabled = True
                    GodetStyleBtns(3).Enabled = True
                    cmbGodetWidth.Enabled = True
                    cmbGodetHeight.Enabled = True

                    'set values to defaults
                    If udtSetting.GodetHeight = 0 Then
                        udtSetting.GodetHeight = 5
                        cmbGodetHeight.Text = Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                    If udtSetting.GodetWidth = 0 Then
                        udtSetting.GodetWidth = 3
                        cmbGodetWidth.Text = Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 4 'fold elastic
                    'enable circumference
                    cmbRuffleWidth.Enabled = True
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
                Case 3 'ruffle
                    'enable circumference and ruffle gather number
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                    ' This default applies only when the stored width is zero, so a width
                    ' already entered is kept.
                    If udtSetting.RuffleWidth = 0 Then
                        udtSetting.RuffleWidth = 5
                        cmbRuffleWidth.Text = (udtSetting.RuffleWidth * udtGlobal.dUnits).ToString
                    End If

                ' Unlike the pant version, treatment 2 here only enables the width and has no
                ' cuff width or default.
                Case 2, 7, 8 'double/single self band
                    'enable width
                    cmbRuffleWidth.Enabled = True

            End Select
        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedures name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
End Module
