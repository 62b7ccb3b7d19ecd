' Keeps the front and back closure choices in line with the chosen garment style, bodice and
' necklines by enabling or disabling the radio-button arrays UClosureBtns and BClosureBtns and
' their linked controls. Numeric codes in udtStyle and display strings in udtStyleText are always
' changed in pairs, so the two stay in step. The flags gbSetFrontClosure and gbSetBackClosure are
' True while the Set routines run, and EnableFrontClosuresByStyle checks its flag before calling
' SetFrontClosureStyles. When gbLoadStyle is set, the Enable routines disable buttons but leave
' the current selection alone. Every routine passes any exception to GeneralError along with its
' own method name.
Imports SolsaNix.modLIBGlobals
Imports SolsaNix.modStructures

Module modClosuresNavigation

    ''' <summary>
    ''' Neckline refreshes run here only when the matching neckline flag is clear. While
    ''' gbSetFrontClosure is True, EnableFrontClosuresByStyle does not call this routine.
    ''' </summary>
    Friend Sub SetFrontClosureStyles()
        Dim sStyle As String

        Try

            gbSetFrontClosure = True
            If gbSetFrontNeck = False Then
                EnableFrontNecklinesByStyle()
            End If

            If gbSetBackNeck = False Then
                EnableBackNecklinesByStyle()
            End If

            sStyle = udtStyleText.UStyle

            ' Hem shape is turned off for the listed upper styles. For any other style the bodice
            ' decides: "Classic" with a "Ballerina" bodice turns hem shape off, while "Classic"
            ' with any other bodice turns it on.
            Select Case sStyle

                Case "Scarf Wrap", "Sweatshirt", "Sports Top", "Sport Bra", "Bike Shirt", "Yoga Top", "Panel Shirt", "Hoodie", "Bodysuit", "Leotard"
                    AllFormSettings.EnableHemShape(False)

                Case Else
                    Select Case udtStyleText.BodiceStyle

                        Case "One Shoulder", "Ballerina"
                            AllFormSettings.EnableHemShape(False)
                        Case Else
                            AllFormSettings.EnableHemShape(True)

                    End Select

            End Select

            ' Only garment type 11 with length code 1 or 4 reaches this. Under front closure 2 or
            ' 21, some skirt styles fall back to code 1 "Classic", and the skirt list is moved to
            ' match. For example, closure 21 with "Circle" becomes "Classic", but closure 2 with
            ' "Circle" is kept.
            If giGarmentType = 11 Then
                Select Case udtStyle.ULength
                    Case 1, 4
                        Select Case udtStyle.UClosure
                            Case 2
                                Select Case udtStyleText.LStyle
                                    Case "Handkerchief", "Flounced"
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                                End Select

                            Case 21
                                Select Case udtStyleText.LStyle
                                    Case "Circle", "Handkerchief", "Flounced"
                                        udtStyle.LStyle = 1
                                        udtStyleText.LStyle = "Classic"
                                        lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                                End Select

                        End Select
                End Select
                ' A leotard with any front closure other than code 0 has its leotard skirt turned
                ' off.
                If udtStyleText.UStyle = "Leotard" Then
                    If udtStyle.UClosure <> 0 Then
                        Call AllFormSettings.EnableLeotardSkirt(False)
                    End If
                End If
            End If

            ' The button-type combo is enabled only for front closure 21, the same rule that
            ' EnableFrontClosures applies.
            If udtStyle.UClosure = 21 Then
                cmbButton.Enabled = True
            Else
                cmbButton.Enabled = False
            End If

            gbSetFrontClosure = False

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Branches on the back closure code. For length codes 1 and 2 it also sets the lower closure:
    ''' back code 0 gives 0 "No Closure", codes 1, 2, 3 and 5 give 3 "Back Zipper", and code 4
    ''' leaves the lower closure as it is.
    ''' </summary>
    Friend Sub SetBackClosureStyles()

        Try

            gbSetBackClosure = True

            Select Case udtStyle.BClosure

                Case 0
                    If gbSetBackNeck = False Then
                        EnableBackNecklinesByStyle()
                    End If
                    Select Case udtStyle.ULength
                        Case 1, 2
                            udtStyle.LClosure = 0
                            udtStyleText.LClosure = "No Closure"
                    End Select

                ' Codes 2 and 4 turn back necklines off and reset that option. Codes 0, 1, 3 and 5
                ' instead re-enable necklines by style when gbSetBackNeck is clear.
                Case 2
                    modNecklineNavigation.EnableBackNecklines(False)
                    ResetBackNecklineOption()
                    Select Case udtStyle.ULength
                        Case 1, 2
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                    End Select

                Case 4
                    modNecklineNavigation.EnableBackNecklines(False)
                    ResetBackNecklineOption()
                    AllFormSettings.EnableHemShape(False)
                    AllFormSettings.EnableHemTreatment(False)
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"

                Case 3
                    If gbSetBackNeck = False Then
                        EnableBackNecklinesByStyle()
                    End If
                    ' The button combo is turned on for code 3 and off for codes 1 and 5. Codes 0,
                    ' 2 and 4 leave it as it was.
                    cmbButton.Enabled = True

                    Select Case udtStyle.ULength
                        Case 1, 2
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                    End Select

                Case 1, 5
                    If gbSetBackNeck = False Then
                        EnableBackNecklinesByStyle()
                    End If
                    cmbButton.Enabled = False
                    Select Case udtStyle.ULength
                        Case 1, 2
                            udtStyle.LClosure = 3
                            udtStyleText.LClosure = "Back Zipper"
                    End Select
            End Select

            ' The zipper-type combo is enabled when the front closure is 2 or 4, or the back
            ' closure is 1. For example, front 0 with back 2 disables it.
            If udtStyle.UClosure = 2 Or udtStyle.UClosure = 4 Or udtStyle.BClosure = 1 Then
                cmbZipperType.Enabled = True
            Else
                cmbZipperType.Enabled = False
            End If

            ' The collar list is set from the text value on every call, not only after code 4 has
            ' cleared the collar.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            gbSetBackClosure = False

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' For any garment type other than 12, the front closure styles are applied first, unless that
    ''' routine is already running. Upper styles that are not listed below leave the button states
    ''' unchanged.
    ''' </summary>
    Friend Sub EnableFrontClosuresByStyle()

        Dim sStyle As String

        Try

            If giGarmentType <> 12 Then
                If gbSetFrontClosure = False Then
                    SetFrontClosureStyles()
                End If
            End If

            sStyle = udtStyleText.UStyle
            Select Case sStyle

                Case "Classic"
                    If udtStyleText.BodiceStyle = "Ballerina" Or udtStyleText.BodiceStyle = "One Shoulder" Then
                        Call EnableFrontClosures(False)
                    Else
                        Call EnableFrontClosures(True)
                    End If

                Case "Bodysuit"
                    If udtStyleText.BodiceStyle = "Ballerina" Or udtStyleText.BodiceStyle = "One Shoulder" Then
                        Call EnableFrontClosures(False)
                    Else
                        Call EnableFrontClosures(True)
                        ' A bodysuit cannot use front option 7. If 7 is already selected, the
                        ' closure falls back to code 0 "No Closure" and the option is reset.
                        UClosureBtns(7).Enabled = False
                        If udtStyle.UClosure = 7 Then
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            Call ResetFrontClosureOption()
                        End If
                    End If

                Case "Leotard"
                    If udtStyleText.BodiceStyle = "Ballerina" Or udtStyleText.BodiceStyle = "One Shoulder" Then
                        Call EnableFrontClosures(False)
                    Else
                        ' A leotard blocks options 7 and 21. EnableFrontClosures also disables 21
                        ' for a leotard on its own.
                        Call EnableFrontClosures(True)
                        UClosureBtns(7).Enabled = False
                        UClosureBtns(21).Enabled = False
                        Select Case udtStyle.UClosure
                            Case 7, 21
                                udtStyle.UClosure = 0
                                udtStyleText.UClosure = "No Closure"
                                Call ResetFrontClosureOption()
                        End Select
                    End If

                Case "Yoga Top", "Hoodie", "Scarf Wrap"
                    Call EnableFrontClosures(False)

                ' A bike shirt keeps its front closures but loses its back closures.
                Case "Bike Shirt"
                    EnableFrontClosures(True)
                    EnableBackClosures(False)

                Case "Sport Bra"
                    EnableFrontClosures(False)
                    EnableBackClosures(False)
                    ' A sport bra sets its front closure to "No Closure" even while a style is
                    ' loading, when the disable call above would skip its own reset.
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    ResetFrontClosureOption()

                Case "Warm Up", "Dolman", "Panel Shirt", "Sweatshirt", "Sports Top"
                    Call EnableFrontClosures(True)

            End Select

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the front routine, this always runs SetBackClosureStyles first, with no flag check.
    ''' The tests then go in order: bodice first, then upper style, then front neckline code.
    ''' </summary>
    Friend Sub EnableBackClosuresByStyle()

        Try

            Dim sStyle As String

            SetBackClosureStyles()
            sStyle = udtStyleText.BodiceStyle

            If sStyle = "One Shoulder" Or sStyle = "Ballerina" Then

                EnableBackClosures(False)
                'Setting the no closure option check
                Call ResetBackClosureOption()

            ElseIf sStyle = "Halter" Or sStyle = "Bandeau" Or sStyle = "Spaghetti Strap" Or sStyle = "Tank" Then

                ' Strap-style bodices allow back closures except option 2. A selected 2 reverts to
                ' 0, and button 0 is checked.
                EnableBackClosures(True)
                BClosureBtns(2).Enabled = False

                If udtStyle.BClosure = 2 Then
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    'Setting the no closure option check by default
                    BClosureBtns(udtStyle.BClosure).Checked = True
                End If

            ElseIf udtStyleText.UStyle = "Hoodie" Or udtStyleText.UStyle = "Scarf Wrap" Or udtStyleText.UStyle = "Yoga Top" Then
                EnableBackClosures(False)
                Call ResetBackClosureOption()

            Else
                ' Front necklines 19, 20, 29, 30 and 100 disable back closures. Necklines 14, 17,
                ' 18, 22 and 24 enable them but block options 2 and 4; for example, neckline 17
                ' with back closure 4 becomes 0. Any other neckline enables back closures only
                ' when the back neckline is 1 or 8, and otherwise leaves them unchanged.
                Select Case udtStyle.FNeckline
                    Case 19, 20, 29, 30, 100

                        EnableBackClosures(False)

                    Case 14, 17, 18, 22, 24

                        EnableBackClosures(True)

                        BClosureBtns(2).Enabled = False
                        BClosureBtns(4).Enabled = False

                        If udtStyle.BClosure = 2 Or udtStyle.BClosure = 4 Then
                            udtStyle.BClosure = 0
                            udtStyleText.BClosure = "No Closure"
                            'Setting the no closure option check by default
                            BClosureBtns(udtStyle.BClosure).Checked = True
                        End If

                    Case Else

                        Select Case udtStyle.BNeckline

                            Case 1, 8

                                EnableBackClosures(True)

                        End Select

                End Select

            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the four front buttons at indices 0, 2, 7 and 21 together. For a leotard, button 21
    ''' stays disabled whatever the argument is, and a selected 21 falls back to 0, with button 0
    ''' checked.
    ''' </summary>
    Friend Sub EnableFrontClosures(ByVal bEnabled As Boolean)
        Try

            UClosureBtns(0).Enabled = bEnabled
            UClosureBtns(21).Enabled = bEnabled
            UClosureBtns(2).Enabled = bEnabled
            UClosureBtns(7).Enabled = bEnabled

            If udtStyleText.UStyle = "Leotard" Then
                UClosureBtns(21).Enabled = False
                Select Case udtStyle.UClosure
                    Case 21
                        udtStyle.UClosure = 0
                        udtStyleText.UClosure = "No Closure"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                End Select
            End If

            ' This follows bEnabled only when closure 21 is still selected. After the leotard
            ' fallback the closure is 0, so the combo is left untouched.
            If udtStyle.UClosure = 21 Then
                cmbButton.Enabled = bEnabled
            End If
            ' When disabling, the front selection is reset only while gbLoadStyle is False. During
            ' a load, the loaded selection stays even though its buttons are disabled.
            If bEnabled = False Then
                If gbLoadStyle = False Then
                    Call ResetFrontClosureOption()
                End If
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Toggles all six back buttons, indices 0 to 5, together. As on the front side, the reset on
    ''' disable is skipped while gbLoadStyle is True.
    ''' </summary>
    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try

            BClosureBtns(0).Enabled = bEnabled
            BClosureBtns(1).Enabled = bEnabled
            BClosureBtns(2).Enabled = bEnabled
            BClosureBtns(3).Enabled = bEnabled
            BClosureBtns(4).Enabled = bEnabled
            BClosureBtns(5).Enabled = bEnabled

            If bEnabled = False Then
                If gbLoadStyle = False Then
                    Call ResetBackClosureOption()
                End If
            End If


        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
