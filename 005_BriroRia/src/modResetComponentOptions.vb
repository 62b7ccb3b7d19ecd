Imports BriroRia.modGlobalControls
Imports BriroRia.modLIBGlobals
Imports BriroRia.modStructures

Module modResetComponentOptions

    Friend Sub ResetStyleName(ByVal bEnabled As Boolean)

        ' True clears the name and description and hides the caption. False shows the current name
        ' with a "Style Name: " prefix.
        If bEnabled = True Then
            '   The Style/Block has been changed, Delete the Style Name

            udtStyle.StyleName = String.Empty
            udtStyle.Description = String.Empty

            frmMain.sbStyleName.Caption = udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        Else
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

        End If

    End Sub

    Friend Sub ResetBackDartOption()

        udtStyle.BDarts = eBackDart.NO_DART
        udtStyleText.BDarts = "No Darts"

        If udtGlobal.InterfaceStyle = 0 Then
            If UBDartBtns(udtStyle.BDarts) IsNot Nothing Then UBDartBtns(udtStyle.BDarts).Checked = True
        End If

    End Sub

    ''' <summary>A part that links these rules but numbers its closure buttons otherwise (007's knit screens) takes
    ''' its closure to their numbers (bToRules) and back before the lower closure and the buttons take it.</summary>
    Partial Private Sub TakePartClosureNumbers(bToRules As Boolean)
    End Sub

    Friend Sub ResetFrontClosureOption()

        Dim strTitle As String

        Try
            TakePartClosureNumbers(True)
            'BEGIN IMPLEMENTATION OF ADDTIONAL CLOSURES FOR Bodysuits
            'Add-on Closures for Bodysuits Only
            strTitle = udtStyleText.UStyle

            ' The rules run in a fixed order: style, then collar, then front neckline, then the
            ' wrap closures. Each later step can override an earlier one, so reordering changes
            ' the result.
            Select Case strTitle

                Case "Dress Shirt"
                    'Bodysuit
                    udtStyle.UClosure = eUpperClosure.BUTTONPLACKET
                    udtStyleText.UClosure = "Button Placket"

                    ' The button combo is only enabled here, for "Dress Shirt" in interface style
                    ' 0. No other path in this routine changes it.
                    If udtGlobal.InterfaceStyle = 0 Then
                        cmbButton.Enabled = True

                    End If

                Case "Deco", "Puzzle", _
                     "Leotard", "Ballerina", "Peasant", "Shrug", "Bolero Vest", _
                     "Scarf Wrap", "Wrap", "Bolero", "Hoodie", _
                     "Hooded Wrap", "Pleated", "Criss Cross", "Layered Cape", "Deco Cape", _
                     "Pleated Shrug", "Petal Capelet"
                    'Bodysuit
                    udtStyle.UClosure = eUpperClosure.NO_CLOSURE
                    udtStyleText.UClosure = "No Closure"

                Case "Skirted Leotard", "Ribbing Inset"
                    'Bodysuit
                    udtStyle.UClosure = eUpperClosure.NO_CLOSURE
                    udtStyleText.UClosure = "No Closure"

                    udtStyle.LClosure = eLowerClosure.NO_CLOSURE
                    udtStyleText.LClosure = "No Closure"

                Case "Classic Vest", "Formal Vest", "Vest", "Pinafore", "Pinafore Vest", "Tail Coat", _
                    "Peplum"
                    'Bodysuit
                    udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                    udtStyleText.UClosure = "Single Breasted"

                Case "Bodysuit"
                    'Bodysuit
                    udtStyle.UClosure = eUpperClosure.FRONT_ZIPPER
                    udtStyleText.UClosure = "Front Zipper"

            End Select

            ' Collar rules run after the style rules and win over them. For example, a "Dress
            ' Shirt" with collar C10 ends up with a Front Zipper, not a Button Placket.
            Select Case udtStyle.CollarStyle

                Case eCollarStyle.C10, eCollarStyle.T33

                    'DRESS SHIRT AND BLOUSE
                    'Effort Blouse with Upper Mock Zip
                    udtStyle.UClosure = eUpperClosure.FRONT_ZIPPER
                    udtStyleText.UClosure = "Front Zipper"

                Case eCollarStyle.T3, eCollarStyle.T9, eCollarStyle.T11, _
                     eCollarStyle.T20, eCollarStyle.T40

                    'Set The Collar Style to No Closure
                    udtStyle.UClosure = eUpperClosure.NO_CLOSURE
                    udtStyleText.UClosure = "No Closure"

            End Select

            Select Case udtStyle.FNeckline

                Case eFrontNeckLine.V, eFrontNeckLine.PLUNGE

                    Select Case udtStyle.UClosure
                        Case eUpperClosure.NO_CLOSURE, eUpperClosure.ROUND, _
                             eUpperClosure.T7, eUpperClosure.T8
                            'Some of these closures are for 2 outfits, but that is OK
                            udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                            udtStyleText.UClosure = "Single Breasted"
                    End Select

                Case eFrontNeckLine.T9, eFrontNeckLine.T10, eFrontNeckLine.T18, _
                     eFrontNeckLine.T19, eFrontNeckLine.T34

                    Select Case udtStyle.UClosure
                        Case eUpperClosure.T2, eUpperClosure.T7, eUpperClosure.T8
                            udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                            udtStyleText.UClosure = "Single Breasted"
                    End Select

                Case eFrontNeckLine.T3, eFrontNeckLine.T5, eFrontNeckLine.T7, _
                     eFrontNeckLine.T15, eFrontNeckLine.T16, eFrontNeckLine.T17, _
                     eFrontNeckLine.T26, eFrontNeckLine.T27, eFrontNeckLine.T28

                    Select Case udtStyle.UClosure
                        Case eUpperClosure.T7, eUpperClosure.T8
                            udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                            udtStyleText.UClosure = "Single Breasted"
                    End Select

                ' These necklines always force No Closure, whatever the style or collar chose.
                Case eFrontNeckLine.T8, eFrontNeckLine.T20, eFrontNeckLine.T24, _
                     eFrontNeckLine.T25, eFrontNeckLine.T37, eFrontNeckLine.T63

                    udtStyle.UClosure = eUpperClosure.NO_CLOSURE
                    udtStyleText.UClosure = "No Closure"

                ' These necklines are listed so they leave the closure unchanged.
                Case eFrontNeckLine.T4, eFrontNeckLine.T6, eFrontNeckLine.T13, eFrontNeckLine.T14, _
                     eFrontNeckLine.T21, eFrontNeckLine.T22, eFrontNeckLine.T23, eFrontNeckLine.T29, _
                     eFrontNeckLine.T30, eFrontNeckLine.T31, eFrontNeckLine.T32, eFrontNeckLine.T33, _
                     eFrontNeckLine.T35, eFrontNeckLine.T36

            End Select

            'Bodysuit
            Select Case udtStyle.UClosure
                ' T11 to T14 are each kept only with their own neckline (T13 is also kept for
                ' "Wrap Dress"). Any other combination falls back to Single Breasted.
                Case eUpperClosure.T13
                    If udtStyle.FNeckline <> eFrontNeckLine.T13 And _
                       udtStyleText.UStyle <> "Wrap Dress" Then

                        udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                        udtStyleText.UClosure = "Single Breasted"

                    End If

                Case eUpperClosure.T12
                    If udtStyle.FNeckline <> eFrontNeckLine.T30 Then

                        udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                        udtStyleText.UClosure = "Single Breasted"

                    End If

                Case eUpperClosure.T11
                    If udtStyle.FNeckline <> eFrontNeckLine.T29 Then

                        udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                        udtStyleText.UClosure = "Single Breasted"

                    End If

                Case eUpperClosure.T14
                    If udtStyle.FNeckline <> eFrontNeckLine.T14 Then

                        udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                        udtStyleText.UClosure = "Single Breasted"

                    End If

            End Select

            TakePartClosureNumbers(False)
            'IMPORTANT PART
            'SET THE LOWER CLOSURE TO THE UPPER CLOSURE.
            udtStyle.LClosure = udtStyle.UClosure
            udtStyleText.LClosure = udtStyleText.UClosure

            'Case statements are handled explicitly (No others)
            Select Case udtStyle.UClosure
                ' Only these closures update the closure buttons. FRONT_OPEN,
                ' WITH_LAPELS_ON_CLOSURE and any unlisted value leave the buttons as they were.
                Case eUpperClosure.NO_CLOSURE, _
                     eUpperClosure.SINGLEBREASTED, eUpperClosure.T2, _
                     eUpperClosure.FRONT_ZIPPER, eUpperClosure.ROUND, _
                     eUpperClosure.T7, eUpperClosure.T8, _
                     eUpperClosure.T17

                    If udtGlobal.InterfaceStyle = 0 Then
                        If UClosureBtns(udtStyle.UClosure) IsNot Nothing Then UClosureBtns(udtStyle.UClosure).Checked = True
                    End If

                Case eUpperClosure.FRONT_OPEN
                    'False Zipper Pockets is disabled with no closures..TEMPORARILY

                Case eUpperClosure.WITH_LAPELS_ON_CLOSURE

            End Select

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try

    End Sub

    Friend Sub ResetBackClosureOption()

        '   Only Resets the Back Closure option when a style is DE-Selected.
        '   Also, resets the Back Closure when changing from Princes Lines to
        '   Necks other than Scoop

        If gbLoadStyle = False Then
            ' Cleared only when no style is being loaded, so a loaded style keeps its back
            ' closure.
            udtStyle.BClosure = eBackClosure.NO_CLOSURE
            udtStyleText.BClosure = "No Closure"

        End If

        ' This check runs even while a style is loading: a scoop or tall square back neck never
        ' keeps a placket closure.
        Select Case udtStyle.BNeckline

            Case eBackNeckline.SCOOP, eBackNeckline.TALL_SQUARE

                Select Case udtStyle.BClosure

                    Case eBackClosure.PLACKET_VERTICAL, eBackClosure.PLACKET_HORIZ
                        udtStyle.BClosure = eBackClosure.NO_CLOSURE
                        udtStyleText.BClosure = "No Closure"

                End Select

        End Select

        ' This comes last so a "Skirted Leotard" always gets a Back Zipper, whatever was cleared
        ' or kept above.
        If udtStyleText.UStyle = "Skirted Leotard" Then
            udtStyle.BClosure = eBackClosure.BACK_ZIPPER
            udtStyleText.BClosure = "Back Zipper"

        End If

        ' Buttons are only synced in interface style 0. The Nothing check skips closures that have
        ' no button.
        If udtGlobal.InterfaceStyle = 0 Then
            If BClosureBtns(udtStyle.BClosure) IsNot Nothing Then BClosureBtns(udtStyle.BClosure).Checked = True
        End If

    End Sub

    Friend Sub ResetCollarOption()

        '   Only Resets the Collar option when a style is DE-Selected..
        '   In this case, selection always leads to a collar getting added.
        '   However, the collar is not drawn or removed by these functions.

        'Use the collar selection in the list box

        If gbLoadStyle = False Then
            ' Skipped while a style is loading. The list is selected by its text, so "No Collar"
            ' must match a list entry.
            udtStyle.CollarStyle = eCollarStyle.NO_COLLAR
            udtStyleText.CollarStyle = "No Collar"

            If udtGlobal.InterfaceStyle = 0 Then
                If lstCollarStyles IsNot Nothing Then
                    lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
                End If
            End If

        End If

    End Sub

    Friend Sub ResetSleeveOption()

        'Use the sleeve selection in the list box
        '   Only Reset the sleeve style

        '   Only Resets the Sleeve option when a style is DE-Selected..
        '   In this case, selection always leads to a sleeve getting added.
        '   However, the sleeve is not drawn or removed by these functions.

        If gbLoadStyle = False Then
            ' The cap difference is zeroed together with the sleeve, so it goes only with a sleeve
            ' that is set.
            gdCapDiff = 0
            udtStyle.SleeveStyle = eSleeveStyle.NO_SLEEVE
            udtStyleText.SleeveStyle = "No Sleeve"

            If udtGlobal.InterfaceStyle = 0 Then
                If lstSleeveStyles IsNot Nothing Then
                    ' The list is selected by its text, so "No Sleeve" must match a list entry.
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                End If
            End If

        End If

    End Sub

End Module
