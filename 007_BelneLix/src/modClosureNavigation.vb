''' <summary>
''' Keeps the front and back closure option buttons, the button picker and the zipper picker in line
''' with the current style, necklines and garment type held in the shared udtStyle and udtStyleText
''' records. EnableFrontClosuresByStyle and EnableBackClosuresByStyle are the entry points. Each
''' first runs its Set...ClosureStyles routine to refresh the dependent neckline, dart, hem and
''' pleat options, then decides which closure buttons stay enabled from the style name and neckline
''' codes. EnableFrontClosures and EnableBackClosures do the per-button work and call the reset
''' routines for closure codes they rule out. Every routine catches its own exceptions and passes
''' them to GeneralError with the method name taken by reflection.
''' </summary>
Module modClosureNavigation
    Friend Sub SetFrontClosureStyles()
        Try
            ' gbSetFrontClosure stays True for the whole body and is cleared only at the end. Each
            ' dependent refresh below is skipped while its own gbSet flag is already True.
            gbSetFrontClosure = True

            If Not gbSetFrontNeck Then
                EnableFrontNecklinesByStyle()
            End If

            If Not gbSetBackNeck Then
                EnableBackNecklinesByStyle()
            End If

            If Not gbSetFrontDarts Then
                EnableFrontDartsByStyle()
            End If

            If Not gbSetHemShape Then
                EnableHemShapeByStyle()
            End If

            ' Only garment types 3 and 2 get pleat or skirt refreshes; any other type skips this
            ' block.
            Select Case giGarmentType
                Case 3
                    EnableDressSkirtPleatsByStyle()
                    EnableDressSkirtStyles()

                Case 2
                    EnablePleatsByStyle()

            End Select

            ' Front closures 0, 2 and 6 turn the button picker off and 3, 4 and 5 turn it on. Any
            ' other code leaves it as it was.
            Select Case udtStyle.UClosure
                Case 0, 2, 6
                    cmbButton.Enabled = False

                Case 3, 4, 5
                    cmbButton.Enabled = True

            End Select

            ' This runs after the front closure check, so back closure 3 wins. Front closure 2
            ' with back closure 3 first disables the picker, then enables it again.
            Select Case udtStyle.BClosure
                Case 3
                    cmbButton.Enabled = True

            End Select

            gbSetFrontClosure = False

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

    Friend Sub SetBackClosureStyles()
        Try
            ' Set for the body of the routine and cleared at its end, as gbSetFrontClosure is in
            ' SetFrontClosureStyles.
            gbSetBackClosure = True

            If Not gbSetBackDarts Then
                EnableBackDartsByStyle()
            End If

            ' Back closures 2 and 4 switch off the back neckline options and reset the back
            ' neckline choice. Back closures 0, 1 and 3 instead refresh those options by style,
            ' unless gbSetBackNeck is set.
            Select Case udtStyle.BClosure
                Case 0
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If
                Case 2
                    EnableBackNecklines(False)
                    ResetBackNecklineOption()

                Case 4
                    EnableBackNecklines(False)
                    ResetBackNecklineOption()

                    ' Only back closure 4 also disables the hem shape and hem treatment options
                    ' through AllFormSettings.
                    AllFormSettings.EnableHemShape(False)
                    AllFormSettings.EnableHemTreatment(False)

                Case 3
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If

                    ' Back closure 3 turns the button picker on and 1 turns it off; 0, 2 and 4
                    ' leave it unchanged here.
                    cmbButton.Enabled = True

                Case 1
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If

                    cmbButton.Enabled = False

            End Select

            If Not gbSetHemShape Then
                EnableHemShapeByStyle()
            End If

            Select Case giGarmentType
                Case 3
                    EnableDressSkirtPleatsByStyle()

                Case 2
                    EnablePleatsByStyle()

            End Select

            ' The zipper picker is on only for front closure 2 or 6, or back closure 1. For
            ' example, front 3 with back 1 enables it, and front 3 with back 0 disables it.
            If udtStyle.UClosure = 2 Or udtStyle.UClosure = 6 Or udtStyle.BClosure = 1 Then
                cmbZipperType.Enabled = True

            Else
                cmbZipperType.Enabled = False

            End If

            gbSetBackClosure = False

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

    Friend Sub EnableFrontClosuresByStyle()
        ' Set when the current front closure does not fit the front neckline. The reset is then
        ' done once, after all the style checks.
        Dim bResetOption As Boolean
        Try
            ' Runs first so that the dependent options and the button picker reflect the current
            ' closures before the buttons are filtered by style.
            SetFrontClosureStyles()

            Select Case udtStyleText.UStyle
                ' For these styles every front closure button managed here is disabled and the
                ' front closure choice is reset.
                Case "Shoulder Drape", "Shoulder Cut Out", "Scarf Wrap", "Infinity", _
                        "Deco", "Puzzle", "Criss Cross", "Twist", "One Shoulder", _
                        "Mock Wrap", "Ribbing Inset", _
                        "Wrap Dress", "Ballerina", "Yoga Top"
                    EnableFrontClosures(False)
                    ResetFrontClosureOption()

                Case "Bandeau"
                    EnableFrontClosures(True)
                    ' Bandeau allows the front closures except index 17. A style already on 17 is
                    ' moved to code 3, with the text "Single Breasted", before the reset routine
                    ' runs.
                    UClosureBtns(17).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 17
                            udtStyle.UClosure = 3
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()
                    End Select

                Case "Ballet", "Sundress", "Strapped", "Halter"
                    EnableFrontClosures(True)
                    ' Works like Bandeau, but index 5 is blocked as well, so closures 5 and 17
                    ' both fall back to code 3.
                    UClosureBtns(5).Enabled = False
                    UClosureBtns(17).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 5, 17
                            'We will default to a different option for a UClosure
                            udtStyle.UClosure = 3
                            udtStyleText.UClosure = "Single Breasted"
                            ResetFrontClosureOption()

                    End Select

                Case Else
                    ' Front closures 10 to 13 are each tied to certain necklines: 13 with 14, 12
                    ' with 13, 10 with 29, and 11 with 30 or 43. On a matching neckline the
                    ' buttons are disabled and the closure is kept; on any other neckline the flag
                    ' asks for a reset below.
                    Select Case udtStyle.UClosure
                        Case 13
                            Select Case udtStyle.FNeckline
                                Case 14
                                    EnableFrontClosures(False)
                                Case Else
                                    bResetOption = True

                            End Select

                        Case 12
                            Select Case udtStyle.FNeckline
                                Case 13
                                    EnableFrontClosures(False)
                                Case Else
                                    bResetOption = True

                            End Select

                        Case 10
                            Select Case udtStyle.FNeckline
                                Case 29
                                    EnableFrontClosures(False)
                                Case Else
                                    bResetOption = True

                            End Select

                        Case 11
                            Select Case udtStyle.FNeckline
                                Case 30, 43
                                    EnableFrontClosures(False)
                                Case Else
                                    bResetOption = True

                            End Select

                        Case Else
                            ' Closures outside 10 to 13 just enable the buttons, and
                            ' EnableFrontClosures then narrows them by neckline.
                            EnableFrontClosures(True)

                    End Select

            End Select

            'If there is a reason in this Style procedure to reset the Option,
            ' do it near the end.....
            If bResetOption Then
                ' Because the reset comes first, EnableFrontClosures(True) sees the closure the
                ' reset leaves and filters the buttons against that.
                ResetFrontClosureOption()

                'Reset not done first since maybe other resets were made just
                ' prior to getting here.
                EnableFrontClosures(True)

            End If

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

    Friend Sub EnableBackClosuresByStyle()
        Try
            ' As on the front path, the back closure dependents are refreshed before the back
            ' closure buttons are filtered.
            SetBackClosureStyles()

            Select Case udtStyleText.UStyle
                Case "Deco", "Puzzle", "Criss Cross", "Twist"
                    EnableBackClosures(True)

                Case "Shoulder Drape", "Shoulder Cut Out", "Scarf Wrap", "Infinity", _
                        "One Shoulder", "Hoodie", "Asymmetrical", "Sports Top", "Hooded Wrap", _
                        "Ribbing Inset", "Ballerina", "Yoga Top"
                    EnableBackClosures(False)
                    ' EnableBackClosures(False) resets only when gbLoadStyle is False, so this
                    ' extra call resets the back closure even while a style is loading.
                    ResetBackClosureOption()

                Case "Bandeau", "Ballet", "Sundress", "Strapped", "Halter" _
                    , "Strapless", "Tank", "Raglan"
                    EnableBackClosures(True)
                    ' These styles allow back closures except indexes 2 and 4. A current 2 or 4 is
                    ' reset only outside style loading, so during loading it is left as it is.
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False

                    If Not gbLoadStyle Then
                        Select Case udtStyle.BClosure
                            Case 2, 4
                                ResetBackClosureOption()

                        End Select

                    End If

                Case Else
                    ' Other styles are filtered first by front neckline code, then by back
                    ' neckline.
                    Select Case udtStyle.FNeckline
                        Case 22, 23, 34, 35, 42
                            EnableBackClosures(True)
                            BClosureBtns(2).Enabled = False
                            BClosureBtns(4).Enabled = False

                            Select Case udtStyle.BClosure
                                Case 2, 4
                                    'We will default to a different option for a BClosure
                                    udtStyle.BClosure = 0
                                    udtStyleText.BClosure = "No Closure"
                                    BClosureBtns(udtStyle.BClosure).Checked = True

                            End Select

                        ' This list includes necklines 13, 14, 29, 30 and 43, which
                        ' EnableFrontClosuresByStyle pairs with front closures 12, 13, 10 and 11.
                        ' All of these necklines disable every back closure button.
                        Case 11, 12, 13, 14, 29, 30, 43
                            EnableBackClosures(False)

                        Case Else
                            ' Back neckline 1 enables the back closures; any other back neckline
                            ' leaves the buttons in their current state.
                            Select Case udtStyle.BNeckline
                                Case 1
                                    EnableBackClosures(True)

                            End Select

                    End Select

            End Select

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the eight front closure buttons handled here (indexes 0, 2 to 6, 8 and 17) to bEnabled,
    ''' then only disables more of them by neckline, so passing True never enables a button the
    ''' neckline rules out. Other indexes, including 10 to 13, are not changed.
    ''' </summary>
    Friend Sub EnableFrontClosures(ByVal bEnabled As Boolean)
        Try
            'This routine will set all of the garment styles for the Short Dress -
            ' Front Closure selection to all ENABLED or DISABLED

            'This actually Enables/Disables the Front Closure Options
            UClosureBtns(0).Enabled = bEnabled
            UClosureBtns(3).Enabled = bEnabled
            UClosureBtns(4).Enabled = bEnabled
            UClosureBtns(2).Enabled = bEnabled
            UClosureBtns(6).Enabled = bEnabled
            UClosureBtns(8).Enabled = bEnabled
            UClosureBtns(5).Enabled = bEnabled
            UClosureBtns(17).Enabled = bEnabled

            ' The button picker is set from the front closure, and back closure 3 keeps it on as in
            ' SetFrontClosureStyles. It is decided before any reset below changes the closure.
            Select Case udtStyle.UClosure
                Case 3, 4, 5
                    cmbButton.Enabled = True

                Case Else
                    cmbButton.Enabled = (udtStyle.BClosure = 3)

            End Select

            ' Necklines 1, 2, 4, 6 and 31 keep the buttons as bEnabled set them. Each other group
            ' turns more buttons off and calls ResetFrontClosureOption, either for listed closure
            ' codes or unconditionally.
            Select Case udtStyle.FNeckline
                Case 1, 2, 4, 6, 31

                Case 22, 23, 35, 47
                    UClosureBtns(5).Enabled = False
                    UClosureBtns(8).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 5, 8
                            ResetFrontClosureOption()

                    End Select

                ' Closure 8 is reset in this group although button 8 keeps the state bEnabled gave
                ' it.
                Case 34, 42
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 4, 5, 8
                            ResetFrontClosureOption()

                    End Select

                ' Only buttons 6 and 8 can stay enabled, and the reset runs whatever the current
                ' closure is.
                Case 46, 60
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(3).Enabled = False
                    UClosureBtns(17).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False
                    ResetFrontClosureOption()

                Case 54
                    UClosureBtns(3).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False
                    ResetFrontClosureOption()

                Case 9, 10, 18, 45, 50, 51, 52, 56, 59
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 4, 5, 8
                            ResetFrontClosureOption()

                    End Select

                ' Necklines 11 and 12 block buttons 0 and 5, and also reset closures 6 and 8,
                ' whose buttons stay enabled.
                Case 11, 12
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(5).Enabled = False

                    Select Case udtStyle.UClosure
                        Case 0, 5, 6, 8
                            ResetFrontClosureOption()

                    End Select

                Case 8, 13, 14, 20, 33
                    UClosureBtns(3).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(17).Enabled = False
                    UClosureBtns(5).Enabled = False
                    ' Keeps the neckline pairs that EnableFrontClosuresByStyle accepts. Front
                    ' closure 13 on neckline 14, or 12 on neckline 13, is not reset, even though
                    ' only buttons 0, 6 and 8 can still be on.
                    If Not ((udtStyle.UClosure = 13 And udtStyle.FNeckline = 14) Or _
                            (udtStyle.UClosure = 12 And udtStyle.FNeckline = 13)) Then
                        ResetFrontClosureOption()
                    End If

                Case 24, 25
                    UClosureBtns(3).Enabled = False
                    UClosureBtns(4).Enabled = False
                    UClosureBtns(5).Enabled = False
                    ResetFrontClosureOption()

                Case Else
                    ' Unlisted necklines such as 29, 30 and 43 only block button 5 and reset
                    ' closure 5. Front closures 10 and 11, kept by EnableFrontClosuresByStyle, are
                    ' therefore not reset here.
                    UClosureBtns(5).Enabled = False
                    If udtStyle.UClosure = 5 Then
                        ResetFrontClosureOption()

                    End If

            End Select
        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try
            'Routine will set control to Enabled or Disabled....
            BClosureBtns(0).Enabled = bEnabled
            BClosureBtns(1).Enabled = bEnabled
            BClosureBtns(2).Enabled = bEnabled
            BClosureBtns(3).Enabled = bEnabled
            BClosureBtns(4).Enabled = bEnabled

            ' A disable resets the back closure only when no style is loading, so a closure set
            ' while gbLoadStyle is True stays in place.
            If Not bEnabled And Not gbLoadStyle Then
                ResetBackClosureOption()

            End If

            ' Train style 1 resets the back closure on every call, whether enabling or disabling,
            ' and even during loading.
            Select Case udtStyle.TrainStyle
                Case 1
                    ResetBackClosureOption()

            End Select

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(strMsg, ex)
        End Try

    End Sub

End Module
