''' <summary>
''' Enables or disables the shared combo boxes in modGlobalControls, and adjusts a few style
''' settings, according to the chosen lower style name, hemline sweep and waist choice. Each of the
''' three procedures reads global state and only sets the Enabled flags it names, so any control not
''' named keeps whatever state it already had. EnablePMB06ControlsByStyle and
''' SetPMB06HemSweepOptions both write cmbFlare and cmbHipDepth, so whichever runs last decides
''' their final state. Every procedure reports an exception to GeneralError with its own method name
''' instead of passing it on.
''' </summary>
Module modPMB06EnableControls

    ''' <summary>
    ''' Runs two separate Select Case blocks on the same style name: the first always decides hem
    ''' width, and the second only toggles the controls specific to that style.
    ''' </summary>
    Friend Sub EnablePMB06ControlsByStyle()
        Try

            Select Case udtStyleText.LStyle

                Case "Zig Zag Yoke", "Steeple", "U Yoke with Pleat", "Stepped Yoke"

                    modGlobalControls.cmbHemWidth.Enabled = True
                    udtSetting.HemWidth = udtDefault.HemWidth

                Case Else

                    modGlobalControls.cmbHemWidth.Enabled = False
                    ' A hem width that cannot be edited is forced to the all-round seam value
                    ' rather than the default.
                    udtSetting.HemWidth = udtSetting.SeamAll

            End Select

            ' A style not listed here changes nothing in this block; for example "Steeple" and
            ' "Stepped Yoke" only get the hem width change from the block above.
            Select Case udtStyleText.LStyle

                Case "Double U Yoke"

                    'Enable Yoke Drop option & disable Hip Drop & set
                    modGlobalControls.cmbHipDepth.Enabled = False
                    modGlobalControls.cmbLYokeDepth.Enabled = True

                Case "Zig Zag Yoke", "Yoked with Side Pleats", "U Yoke with Pleat"

                    'Enable Yoke Drop option & disable Hip Drop & set
                    modGlobalControls.cmbHipDepth.Enabled = False
                    modGlobalControls.cmbLYokeDepth.Enabled = True
                    modGlobalControls.cmbPleatWidth.Enabled = True

                Case "Flared Hip Yoke", "X Yoke"

                    'Disable Hip Drop
                    modGlobalControls.cmbHipDepth.Enabled = False

                Case "Gathered Side"

                    'Disable SideSorz Drop
                    modGlobalControls.cmbSsDrop.Enabled = False

                Case "Godet Insert"

                    ' Overlock hemline only
                    modStructures.udtStyle.HemlineTreatment = 6

                Case "Inverted Yoke"

                    'Enable Yoke Drop option
                    modGlobalControls.cmbLYokeDepth.Enabled = True

                Case "Stained Glass One", "Stepped Panel"

                    'Disable Drops option
                    modGlobalControls.cmbCfDrop.Enabled = False
                    modGlobalControls.cmbCbDrop.Enabled = False
                    modGlobalControls.cmbSsDrop.Enabled = False
                    modGlobalControls.cmbSsMove.Enabled = False

                ' "Yoked Eight Panel" is not in the flare style list of SetPMB06HemSweepOptions,
                ' so if that procedure runs afterwards it disables cmbFlare again.
                Case "Yoked Eight Panel"

                    'Enable Flare option & disable Hip Drop & set
                    modGlobalControls.cmbFlare.Enabled = True
                    modGlobalControls.cmbHipDepth.Enabled = False
                    modGlobalControls.cmbLYokeDepth.Enabled = True

                Case "Yoked with Side Train"

                    'Enable Hip Drop & set
                    modGlobalControls.cmbHipDepth.Enabled = True
                    modGlobalControls.cmbLYokeDepth.Enabled = True
                    modGlobalControls.cmbTrainLength.Enabled = True

            End Select

        Catch ex As Exception
            Dim ExceptionString As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExceptionString, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the seven listed styles let the hemline sweep choose between flare and hip settings;
    ''' every other style always gets the non-flared settings.
    ''' </summary>
    Friend Sub SetPMB06HemSweepOptions()

        Try

            'Non Flared Options
            'Set default options
            Select Case udtStyleText.LStyle

                Case "Double U Yoke", "Flared Hip Yoke", "Godet Insert", "Stepped Panel", "Yoked with Side Pleats", "Yoked with Side Train", "X Yoke"

                    Select Case udtStyle.HemlineSweep

                        Case 2

                            'Normal sweep - flared

                            'Set Flare options
                            'Enable Flare options
                            'Disable Hip Drop
                            'Disable Hip Ease

                            modGlobalControls.cmbFlare.Enabled = True
                            modGlobalControls.cmbHipEase.Enabled = False
                            modGlobalControls.cmbHipDepth.Enabled = False

                        ' Any sweep value other than 2, including 0, counts as non-flared.
                        Case Else

                            'Non flared sweep

                            'Disable Flare options
                            'Enable Hip Drop
                            'Enable Hip Ease
                            modGlobalControls.cmbFlare.Enabled = False
                            modGlobalControls.cmbHipEase.Enabled = True
                            modGlobalControls.cmbHipDepth.Enabled = True

                    End Select

                ' For example, "Zig Zag Yoke" with a sweep of 2 still has Flare disabled here.
                Case Else

                    'Enable Hip Drop
                    modGlobalControls.cmbFlare.Enabled = False
                    modGlobalControls.cmbHipEase.Enabled = True
                    modGlobalControls.cmbHipDepth.Enabled = True

            End Select

        Catch ex As Exception
            Dim ExceptionString As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExceptionString, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when giGarmentType is 18. LWaist values 1, 4 and 6 select the waistband, and 2
    ''' selects facings. Any other value, for example 3, leaves both controls unchanged.
    ''' </summary>
    Friend Sub SetPMB06WaistlineOptions()

        Try

            'Only carry out when a waistline option needs to be set
            If giGarmentType = 18 Then

                'PMB06 does not have a waist - but uses the hem - sorry!!!
                Select Case udtStyle.LWaist

                    Case 1, 4, 6
                        modGlobalControls.cmbWaistband.Enabled = True
                        modGlobalControls.cmbFacings.Enabled = False

                    Case 2
                        modGlobalControls.cmbWaistband.Enabled = False
                        modGlobalControls.cmbFacings.Enabled = True

                End Select

            End If

        Catch ex As Exception
            Dim ExceptionString As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ExceptionString, ex)
        End Try
    End Sub

End Module
