' modSkirtNavigation routines of modSkirtNavigation.vb that 007 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Module modSkirtNavigation

    ''' <summary>
    ''' Refreshes the closure-dependent controls after the closure or style changes. Each of these
    ''' controls is first switched off, then re-enabled only when udtStyle.LClosure and the style
    ''' text allow it, so enables from an earlier closure do not carry over.
    ''' </summary>
    Friend Sub SetSkirtClosureOptions()
        Try
            cmbButton.Enabled = False

            ' EnableSkirtPleatsByStyle reads udtStyle.LClosure, so the closure must already be
            ' stored before this routine runs.
            AllFormSettings.EnableSkirtWrapShape(False)
            EnableSkirtPleatsByStyle()
            If udtStyle.HemShape = Constants.STRAIGHT Then
                ' Hemline treatment options are recalculated only for a STRAIGHT hem and only
                ' while gbSetHemTreatment is False.
                If Not gbSetHemTreatment Then
                    EnableHemlineTreatmentByStyle()
                End If
            End If
            Select Case udtStyle.LClosure
                Case 1, Constants.WRAP_CLOSURE
                    cmbButton.Enabled = True
            End Select

            ' Wrap shape is offered only for WRAP_CLOSURE on a non-yoked style. Closure 1 enables
            ' cmbButton but not the wrap shape.
            If udtStyle.LClosure = Constants.WRAP_CLOSURE Then
                If udtStyleText.LStyle <> STR_YOKED Then
                    AllFormSettings.EnableSkirtWrapShape(True)
                End If
            End If


            ' cmbZipperType is enabled only for the three zipper closures and disabled for every
            ' other closure value.
            Select Case udtStyle.LClosure
                Case Constants.SIDE_ZIPPER, Constants.FRONT_ZIPPER, Constants.BACK_ZIPPER
                    cmbZipperType.Enabled = True

                Case Else
                    cmbZipperType.Enabled = False
            End Select


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Applies the udtStyle.InsetPleats choice to the waist dart controls, and for SKORTS also
    ''' limits the waistline buttons. InsetPleats values other than 1 and 2 change nothing.
    ''' </summary>
    Friend Sub SetSkirtInsetPleatsOptions()
        Try

            Select Case giGarmentType
                Case Constants.SKORTS
                    Select Case udtStyle.InsetPleats
                        Case 1  'Inset pleats
                            EnableSkirtFrontWaistDarts(True)
                            EnableSkirtBackWaistDarts(True)
                            ' With inset pleats on a skort, waist button 9 is unavailable. A waist
                            ' already set to 9 is moved to WAISTBAND, with its text and button
                            ' kept in step.
                            WaistBtns(9).Enabled = False
                            WaistBtns(Constants.SLACK).Enabled = True
                            WaistBtns(11).Enabled = True
                            Select Case udtStyle.LWaist
                                Case 9
                                    udtStyle.LWaist = Constants.WAISTBAND
                                    udtStyleText.LWaistline = STR_WAISTBAND
                                    WaistBtns(udtStyle.LWaist).Checked = True
                            End Select
                        Case 2  'no inset pleats
                            EnableSkirtFrontWaistDarts(False)
                            EnableSkirtBackWaistDarts(False)
                            ' Without inset pleats, the SLACK, 9 and 11 waists are all
                            ' unavailable. For example, LWaist = SLACK becomes WAISTBAND,
                            ' LWaistline becomes STR_WAISTBAND and the WAISTBAND button is
                            ' checked.
                            WaistBtns(Constants.SLACK).Enabled = False
                            WaistBtns(9).Enabled = False
                            WaistBtns(11).Enabled = False

                            Select Case udtStyle.LWaist
                                Case Constants.SLACK, 9, 11
                                    udtStyle.LWaist = Constants.WAISTBAND
                                    udtStyleText.LWaistline = STR_WAISTBAND
                                    WaistBtns(udtStyle.LWaist).Checked = True
                            End Select

                            ' Both dart counts return to ONE_DART with their buttons checked, even
                            ' during a style load, unlike the reset inside
                            ' EnableSkirtFrontWaistDarts.
                            udtStyle.NumFWaistDarts = Constants.ONE_DART
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            udtStyle.NumBWaistDarts = Constants.ONE_DART
                            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    End Select
                Case Else
                    Select Case udtStyle.InsetPleats
                        Case 1  'Inset pleats
                            EnableSkirtFrontWaistDarts(True)
                            EnableSkirtBackWaistDarts(True)
                        Case 2  'no inset pleats
                            EnableSkirtFrontWaistDarts(False)
                            EnableSkirtBackWaistDarts(False)
                            udtStyle.NumFWaistDarts = Constants.ONE_DART
                            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                            udtStyle.NumBWaistDarts = Constants.ONE_DART
                            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Acts only when udtStyle.WaistFit is 3. If there are no front torso darts, the front waist
    ''' darts are forced to none, and the button for the resulting count is checked either way.
    ''' There is no Try here, so a failure reaches the caller.
    ''' </summary>
    Friend Sub SetSkirtNumFWaistDarts()
        If udtStyle.WaistFit = 3 Then
            If udtStyle.NumFTorsoDarts = Constants.NO_DART Then
                udtStyle.NumFWaistDarts = Constants.NO_DART
            End If
            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Back counterpart of SetSkirtNumFWaistDarts, driven by NumBTorsoDarts.
    ''' </summary>
    Friend Sub SetSkirtNumBWaistDarts()
        If udtStyle.WaistFit = 3 Then
            If udtStyle.NumBTorsoDarts = Constants.NO_DART Then
                udtStyle.NumBWaistDarts = Constants.NO_DART
            End If
            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the enabled state of the front dart buttons and combos, skipping any that are Nothing,
    ''' and also normalises the front and back dart counts.
    ''' </summary>
    Friend Sub EnableSkirtFrontWaistDarts(ByVal bEnabled As Boolean)
        Try
            If FWaistDartBtns(Constants.ONE_DART) IsNot Nothing Then
                FWaistDartBtns(Constants.ONE_DART).Enabled = bEnabled
            End If
            If FWaistDartBtns(Constants.TWO_DARTS) IsNot Nothing Then
                FWaistDartBtns(Constants.TWO_DARTS).Enabled = bEnabled
            End If
            If FWaistDartBtns(Constants.KICK_PLEAT) IsNot Nothing Then
                FWaistDartBtns(Constants.KICK_PLEAT).Enabled = bEnabled
            End If
            If cmbFLDartLength IsNot Nothing Then
                cmbFLDartLength.Enabled = bEnabled
            End If
            If cmbFDartPosition IsNot Nothing Then
                cmbFDartPosition.Enabled = bEnabled
            End If
            ' A NO_DART front count is raised to ONE_DART whether the controls are being enabled
            ' or disabled, though its button is not checked here.
            If udtStyle.NumFWaistDarts = Constants.NO_DART Then
                udtStyle.NumFWaistDarts = Constants.ONE_DART
            End If
            ' Disabling outside a style load resets both the front and back counts to ONE_DART.
            ' EnableSkirtBackWaistDarts changes only enabled states, so the back count is reset
            ' here.
            If Not bEnabled And Not gbLoadStyle Then
                udtStyle.NumFWaistDarts = Constants.ONE_DART
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = Constants.ONE_DART
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here go to GeneralErrorNoDialog rather than GeneralError.
            GeneralErrorNoDialog(sProcName, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Sets only the enabled state of the back dart buttons and combos, skipping any that are
    ''' Nothing. It never changes udtStyle.NumBWaistDarts.
    ''' </summary>
    Friend Sub EnableSkirtBackWaistDarts(ByVal bEnabled As Boolean)
        Try
            If BWaistDartBtns(Constants.ONE_DART) IsNot Nothing Then
                BWaistDartBtns(Constants.ONE_DART).Enabled = bEnabled
            End If
            If BWaistDartBtns(Constants.TWO_DARTS) IsNot Nothing Then
                BWaistDartBtns(Constants.TWO_DARTS).Enabled = bEnabled
            End If
            If BWaistDartBtns(Constants.KICK_PLEAT) IsNot Nothing Then
                BWaistDartBtns(Constants.KICK_PLEAT).Enabled = bEnabled
            End If
            If cmbBLDartLength IsNot Nothing Then
                cmbBLDartLength.Enabled = bEnabled
            End If
            If cmbBDartPosition IsNot Nothing Then
                cmbBDartPosition.Enabled = bEnabled
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        Finally

        End Try
    End Sub

End Module
