''' <summary>
''' ResetPMB07Styles is the entry point: it sets the garment type, resets options, settings and
''' controls, then calls each per-style routine in turn. Each routine enables or disables form
''' controls and overwrites stored choices based on the style name in udtStyleText.UStyle or the
''' silhouette code. Codes in udtStyle, display text in udtStyleText and the matching radio button
''' are set together so they agree. Any exception in a routine goes to GeneralError with that
''' routine's name, and the rest of that routine is skipped.
''' </summary>
Module modPMB07Navigation
    Friend Sub ResetPMB07Styles()
        ' This is set before the Try, so the garment type changes even if a later reset step
        ' fails.
        giGarmentType = 19
        Try
            ResetPMB07Options()
            ResetPMB07Settings()
            ResetCollectionsControls()
            EnablePMB07ArmShapeByStyle()
            EnablePMB07WaistFitByStyle()
            EnablePMB05HemTreatmentsByStyle()
            modCollectionsComboSettings.SetCollectionsComboShoulderLength()
            modClosuresNavigation.EnableFrontClosures(False)
            ' When a gbSet flag is True, that area's per-style routine is skipped and its current
            ' values stay as they are.
            If gbSetFrontDarts = False Then EnableCollectionsFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableCollectionsBackDartsByStyle()
            If gbSetFrontNeck = False Then EnablePMB07FrontNecklinesByStyle()
            If gbSetBackNeck = False Then EnablePMB07BackNecklinesByStyle()
            If gbSetBackClosure = False Then EnablePMB07BackClosuresByStyle()
            EnablePMB05BodiceStyleOptions()
            EnablePMB07HemSweepByStyle()

            ' The initial per-style defaults are applied only for a fresh style choice, so a style
            ' being loaded keeps its stored settings. Darts are set after the enable routines so
            ' they pick up changes made above, such as silhouette 2 clearing the back darts.
            If gbLoadStyle = False Then InitialPMB07SettingsByStyle()
            SetCollectionsFrontDarts()
            SetCollectionsBackDarts()
            EnableCollectionsLengthOptions(True)
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub InitialPMB07SettingsByStyle()
        Try
            udtSetting.UFDartLength = udtDefault.UFDartLength
            ' Hem width is re-enabled only when SeamAll is above 0. Otherwise it keeps its
            ' previous state, unless a style case below turns it off.
            If udtSetting.SeamAll > 0.0 Then cmbHemWidth.Enabled = True
            cmbLength.Enabled = True
            cmbPleatWidth.Enabled = False
            cmbFYokeDepth.Enabled = False
            ' Pleat width and front yoke depth are disabled for every style. The listed styles
            ' also lock hem width, and "Asymmetry 3" additionally locks the hip, length and side
            ' point combos.
            Select Case udtStyleText.UStyle
                Case "Asymmetry 1", "Circles 1", "Crossover 1", "Crossover 2", "Mondrian 1", "Mondrian 2", "Rectangles 1", "Squared Away"
                    cmbHemWidth.Enabled = False
                Case "Asymmetry 3"
                    cmbHemWidth.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbHipEase.Enabled = False
                    cmbLength.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False
                Case "Stepped Inset Panel"
                    cmbHipDepth.Enabled = False
                    cmbSideWaistPoint.Enabled = False
                    cmbSideHipPoint.Enabled = False

                    ' "Stepped Inset Panel" also forces a double-breasted closure, setting the
                    ' code, the text and the checked button together.
                    udtStyle.UClosure = Closure.DoubleBreast
                    udtStyleText.UClosure = "Double Breasted"
                    UClosureBtns(udtStyle.UClosure).Checked = True
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub EnablePMB07ArmShapeByStyle()
        Try
            cmbShoulderLength.Enabled = True
            cmbShoulderHeight.Enabled = True
            cmbShoulderPoint.Enabled = True
            cmbArmhole.Enabled = True
            ' All four shoulder and armhole combos are re-enabled first, so each case only needs
            ' to disable what it locks.
            Select Case udtStyle.Silhouette
                Case 2
                    ' no sleeves = Dolman
                    udtStyle.ArmholeType = 7
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0.0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0.0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0.0
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0.0
                    cmbSideWaistPoint.Enabled = False
                    cmbSideWaistPoint.Text = "0"
                    udtSetting.SideWaistPoint = 0.0

                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                    lstBackDarts.SelectedItem = udtStyleText.BDarts

                Case 3
                    ' Cases 3 and 4 differ only in the armhole type code, 11 versus 10; both set
                    ' no sleeve.
                    AllFormSettings.EnableArmShape(True)
                    udtStyle.ArmholeType = 11
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    cmbArmhole.Enabled = True

                Case 4
                    AllFormSettings.EnableArmShape(True)
                    cmbArmhole.Enabled = True
                    udtStyle.ArmholeType = 10
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                Case Else
                    udtStyle.ArmholeType = 1
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    AllFormSettings.EnableArmShape(True)
                    ' Shoulder length goes back to the default only for a fresh style when
                    ' gbResetShoulderLength is set. The combo shows the default times dUnits,
                    ' rounded.
                    If gbLoadStyle = False And gbResetShoulderLength = True Then
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    End If
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub EnablePMB07BackClosuresByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Arcs 1", "Asymmetry 1", "Mondrian 1", "Mondrian 2", "Rectangles 1"
                    ' Only these five styles disable the back closures.
                    EnableBackClosures(False)
                Case Else
                    EnableBackClosures(True)
            End Select
            ' Back zipper is selected and zipper type enabled for every style, including those
            ' whose back closures were just disabled.
            udtStyle.BClosure = BackClosure.BackZipper
            udtStyleText.BClosure = "Back Zipper"
            BClosureBtns(udtStyle.BClosure).Checked = True
            cmbZipperType.Enabled = True
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub EnablePMB07HemSweepByStyle()
        Try
            HemSweepBtns(HemlineSweep.Straight).Enabled = True
            HemSweepBtns(HemlineSweep.Flared).Enabled = True
            ' Both sweep buttons are enabled first. Styles not listed below keep both buttons
            ' usable and the current sweep unchanged.
            Select Case udtStyleText.UStyle
                Case ""
                    HemSweepBtns(HemlineSweep.Straight).Enabled = False
                    HemSweepBtns(HemlineSweep.Flared).Enabled = False
                    ' This case forces Flared, disables both buttons, turns the hip controls off
                    ' and enables flare.
                    udtStyle.HemlineSweep = HemlineSweep.Flared
                    udtStyleText.HemlineSweep = "Flared"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True

                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = True

                Case "Arcs 1", "Asymmetry 2", "Asymmetry 3", "Crossover 1", "Diamonds 1", "Rectangles 1", "Stepped Inset Panel", "Triangles 1"
                    HemSweepBtns(HemlineSweep.Straight).Enabled = False
                    HemSweepBtns(HemlineSweep.Flared).Enabled = False
                    cmbHipEase.Enabled = True
                    cmbHipDepth.Enabled = True

                    ' For the listed styles the sweep buttons are locked. A Flared sweep is
                    ' switched to Straight, and a sweep that is already Straight is left alone.
                    If udtStyle.HemlineSweep = HemlineSweep.Flared Then
                        udtStyle.HemlineSweep = HemlineSweep.Straight
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub EnablePMB07WaistFitByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Asymmetry 3", "Stepped Inset Panel"
                    ' Locked styles pass a fixed waist fit, 2 or 1, instead of udtStyle.WaistFit.
                    ' "Triangles 1" leaves cmbWaistEase in whatever state it already had.
                    EnableCollectionsWaistFit(False, 2)
                    cmbWaistEase.Enabled = False
                Case "Triangles 1"
                    EnableCollectionsWaistFit(False, 1)
                Case Else
                    EnableCollectionsWaistFit(True, udtStyle.WaistFit)
                    cmbWaistEase.Enabled = True
            End Select
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
