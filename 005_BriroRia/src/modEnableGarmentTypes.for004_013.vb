' modEnableGarmentTypes routines of modEnableGarmentTypes.vb that 004, 013 also compile each (linked).
Option Explicit On

Partial Module modEnableGarmentTypes

    ''' <summary>
    ''' Sets a swimwear baseline of style line, waist ease, combo boxes and neck shape for every
    ''' style, then applies per-style defaults keyed on the style text for "Maillot", "Tankini" and
    ''' "Bikini". Any other name gets only the baseline. An exception is caught, so the caller
    ''' carries on with whatever was assigned before the failure.
    ''' </summary>
    Friend Sub EnableSwimwearStyles()
        ' ******************************************************************************************
        ' Sub EnableSwimWearStyles - enables/disables waist fit, darts, armholes and closures
        '       based on style chosen
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        Try
            ' The style name is reset only when no saved style is being loaded (gbLoadStyle
            ' False), so a loaded name is kept.
            If Not gbLoadStyle Then
                ResetStyleName(True)
            End If
            ' Any upper style other than code 1 forces the style line to 1 "None" and checks that
            ' button.
            If udtStyle.UStyle <> 1 Then
                udtStyle.Styleline = 1
                udtStyleText.Styleline = "None"
                UFDartBtns(udtStyle.Styleline).Checked = True
            End If
            ' These enables and resets run for every swimwear style, so each per-style branch
            ' starts from the same combo-box and neck-shape state.
            udtSetting.WaistEase = 0
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbStrapWidth.Enabled = True
            cmbCrotchWidth.Enabled = True
            AllFormSettings.EnableNeckShape() 'BALCO BRA TOP MAILLOT TANKINI BIKINI
            AllFormSettings.ResetNeckShape() 'BALCO BRA TOP MAILLOT TANKINI BIKINI
            Select Case udtStyleText.UStyle
                ' Maillot is the only style here that disables panty styles and enables upper dart
                ' buttons 1 to 3. It also enables bodice buttons 3 and 4 and leg cut 5, which the
                ' Tankini and Bikini branches disable.
                Case "Maillot"
                    AllFormSettings.EnablePantyStyles(False)
                    BodiceStyleBtns(3).Enabled = True
                    BodiceStyleBtns(4).Enabled = True
                    LeotardLegCutBtns(5).Enabled = True
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(3).Enabled = True
                ' Tankini and Bikini differ only in bodice button 3: Bikini disables it, while
                ' Tankini leaves it as it was. Both force bodice 1 "Tank" and leg style 1 "Hip
                ' Cut" and check those buttons.
                Case "Tankini"
                    AllFormSettings.EnablePantyStyles(True)
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = False
                    UFDartBtns(2).Enabled = False
                    UFDartBtns(3).Enabled = False
                    BodiceStyleBtns(4).Enabled = False
                    LeotardLegCutBtns(5).Enabled = False
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                Case "Bikini"
                    AllFormSettings.EnablePantyStyles(True)
                    udtStyle.BodiceStyle = 1
                    udtStyleText.BodiceStyle = "Tank"
                    BodiceStyleBtns(udtStyle.BodiceStyle).Checked = True
                    UFDartBtns(1).Enabled = False
                    UFDartBtns(2).Enabled = False
                    UFDartBtns(3).Enabled = False
                    BodiceStyleBtns(3).Enabled = False
                    BodiceStyleBtns(4).Enabled = False
                    LeotardLegCutBtns(5).Enabled = False
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            End Select
        Catch Ex As Exception
            ' The method name is passed along with the exception for reporting, and the error is
            ' not rethrown.
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(s, Ex)
        End Try
    End Sub

End Module
