' Decides which front and back closure option buttons are enabled for the current garment style,
' neckline and garment type. It also moves the stored closure choice off any option that has just
' been disabled. EnableFrontClosuresByStyle and EnableBackClosuresByStyle first call
' SetFrontClosureStyles or SetBackClosureStyles, which refresh dependent sections (necklines,
' darts, hem, pleats) and the button and zipper combos. They then switch on the style text,
' enabling a block of buttons and disabling the ones the style forbids. State is shared through
' the globals udtStyle (numeric indices) and udtStyleText (display strings), which are updated
' together, and through UClosureBtns and BClosureBtns, which are indexed by those same numbers.
' EnableFrontClosures enables or disables a whole block at once, so each style's extra disables
' must come after it.
Imports System.Reflection
Imports DevExpress.XtraEditors

Module modClosureNavigation

    Friend Sub EnableFrontClosuresByStyle()

        ' Set only in the Case Else branch, when closure 11 to 14 does not match the neckline it
        ' needs; it is checked after the Select so the reset and re-enable happen once.
        Dim bRecommendedResetNeck As Boolean

        Try

            ' Runs first so the dependent sections and cmbButton are refreshed before the buttons
            ' are adjusted; EnableFrontClosures below can change cmbButton again.
            Call SetFrontClosureStyles()

            Select Case udtStyleText.UStyle
                Case "Side Placket"
                    ' All options are enabled, then button 5 is removed; a stored 5 becomes 1,
                    ' "Single Breasted", with both the index and the text updated.
                    Call EnableFrontClosures(True)
                    UClosureBtns(5).Enabled = False
                    Select Case udtStyle.UClosure
                        Case Is = 5
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                            Call ResetFrontClosureOption()
                    End Select
                ' EnableFrontClosures is not called here, so buttons other than 7 and 8 keep
                ' whatever state earlier calls left them in; a stored 7 or 8 becomes 0, "No
                ' Closure".
                Case "Halter", "Off Shoulder", "Strapped"
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 7, 8
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                            Call ResetFrontClosureOption()
                    End Select
                Case "Swing Cape", "Caftan", "Crop Top", "Cropped", "Cape", "Warm Up", "Capelet", "Weskit", "Box"
                    Call EnableFrontClosures(True)
                Case "Peasant", "Ribbing Inset", "Ballerina", "Puzzle", "Deco", "Scarf Wrap", "Bolero Vest", "Wrap", "Bolero", "Overlapped Shrug",
                    "Hoodie", "Hooded Wrap", "Layered Cape", "Pleated Shrug", "Petal Capelet"
                    ' These styles allow no front closure at all, so every option is disabled and
                    ' the choice is reset.
                    Call EnableFrontClosures(False)
                    Call ResetFrontClosureOption()
                Case "Tie Front"
                    ' ResetFrontClosureOption is called while buttons 1 and 2 are still disabled;
                    ' they are re-enabled only afterwards.
                    Call EnableFrontClosures(False)
                    Call ResetFrontClosureOption()
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(2).Enabled = True
                Case "Shrug"
                    Call EnableFrontClosures(False)
                    Call ResetFrontClosureOption()
                    UClosureBtns(1).Enabled = True
                    UClosureBtns(2).Enabled = True
                    UClosureBtns(0).Enabled = True
                    ' Stored values 3, 5, 7, 8 and 17 become 1; 4 and 6 are listed as empty cases
                    ' and keep their value, as does any unlisted value. ResetFrontClosureOption
                    ' runs a second time for the converted values.
                    Select Case udtStyle.UClosure
                        Case 3, 5, 7, 8, 17
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                            Call ResetFrontClosureOption()
                        Case 4
                        Case 6
                    End Select
                Case "Cloak"
                    Call EnableFrontClosures(True)
                    UClosureBtns(0).Enabled = False
                    ' Only a stored 0 needs resetting because button 0 is now disabled, and this
                    ' is skipped while gbLoadStyle is True, so a loaded style keeps its 0.
                    If gbLoadStyle = False _
                        And udtStyle.UClosure = 0 Then
                        Call ResetFrontClosureOption()
                    End If
                Case "Dress Shirt"
                    Call EnableFrontClosures(False)
                    Call ResetFrontClosureOption()
                Case "Pinafore"
                    Call EnableFrontClosures(False)
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(3).Enabled = True
                    ' The closure is forced to 0 whatever was chosen, even the still-enabled 3,
                    ' and button 0 is checked by using the index as the array position.
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                Case "Classic Vest", "Pinafore Vest", "Formal Vest"
                    Call EnableFrontClosures(True)
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(5).Enabled = False
                    UClosureBtns(7).Enabled = False
                    UClosureBtns(8).Enabled = False
                    Select Case udtStyle.UClosure
                        ' Values 6, 9 and 10 are empty cases that keep their selection; only the
                        ' listed disabled values trigger a reset.
                        Case Is = 0, 5, 7, 8, 11 ' No Closure, Invisible Zipper, Snap, Hook & Eye, Yoke-Less FM
                            Call ResetFrontClosureOption()
                        Case 6 ' Banded Button
                        Case 9 ' Chain Back L
                        Case 10 ' Chain Back R
                    End Select
                Case "Bib Top"
                    Call EnableFrontClosures(True)
                    ' Button 8 stays enabled here unless the neckline pass inside
                    ' EnableFrontClosures has already disabled it.
                    UClosureBtns(1).Enabled = False
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 1, 2, 7
                            Call ResetFrontClosureOption()
                    End Select
                Case "Overalls", "Sundress", "Tie Top"
                    Call EnableFrontClosures(True)
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    Select Case udtStyle.UClosure  ' Snap or Hook & Eye Closure
                        Case 7, 8
                            Call ResetFrontClosureOption()
                    End Select
                Case "Peplum", "Tail Coat"
                    Call EnableFrontClosures(True)
                    UClosureBtns(5).Enabled = False
                    UClosureBtns(0).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 0, 5 ' No Closure, Invisible Zipper
                            Call ResetFrontClosureOption()
                    End Select
                Case "Jeans"
                    Call EnableFrontClosures(True)
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(7).Enabled = False
                    UClosureBtns(8).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 0, 7, 8 ' No Closure, Snap, or Hook & Eye Closure
                            Call ResetFrontClosureOption()
                    End Select
                Case "Leotard", "Bodysuit"
                    ' EnableFrontClosures(False) also disables button 17 for garment type 4, so
                    ' only buttons 0 and 3 end up enabled; for example, a stored 17 fails the
                    ' check below and is reset.
                    Call EnableFrontClosures(False) ' Back Hip Closures
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(3).Enabled = True
                    If Not udtStyle.UClosure = 0 And Not udtStyle.UClosure = 3 Then
                        Call ResetFrontClosureOption()
                    End If
                Case "Skirted Leotard"
                    ' Everything is disabled but the stored closure is not reset.
                    Call EnableFrontClosures(False)
                Case Else
                    ' Closures 11 to 14 are valid only with a paired front neckline: 14 with 14,
                    ' 13 with 13, 11 with 29 and 12 with 30. A matched pair disables the other
                    ' options so the closure stays fixed. For example, closure 11 with neckline 29
                    ' disables the buttons, while closure 11 with neckline 1 sets the flag.
                    Select Case udtStyle.UClosure
                        Case 14 ' Snap, Velcro, or Button Closure
                            If udtStyle.FNeckline = 14 Then
                                Call EnableFrontClosures(False)
                            Else
                                bRecommendedResetNeck = True
                            End If
                        Case 13 ' Hook & Eye Closure
                            If udtStyle.FNeckline = 13 Then
                                Call EnableFrontClosures(False)
                            Else
                                bRecommendedResetNeck = True
                            End If
                        Case Is = 11 ' Yoke-less Full Metal
                            If udtStyle.FNeckline = 29 Then
                                Call EnableFrontClosures(False)
                            Else
                                bRecommendedResetNeck = True
                            End If
                        Case 12 ' Banded
                            If udtStyle.FNeckline = 30 Then
                                Call EnableFrontClosures(False)
                            Else
                                bRecommendedResetNeck = True
                            End If
                        Case Else
                            ' Any other closure value enables the full block, subject to the
                            ' neckline exceptions in EnableFrontClosures.
                            Call EnableFrontClosures(True)
                    End Select
            End Select
            ' The reset comes before the re-enable, so EnableFrontClosures applies its neckline
            ' exceptions to the new closure value.
            If bRecommendedResetNeck = True Then
                Call ResetFrontClosureOption()
                Call EnableFrontClosures(True)
            End If
        Catch ex As Exception
            ' Errors here go to GeneralErrorNoDialog, while the other methods in this module use
            ' GeneralError.
            Dim currentMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(currentMethod, ex)
        End Try

    End Sub

    Friend Sub EnableBackClosuresByStyle()

        Try
            ' SetBackClosureStyles runs first to refresh necklines, hem, pleats and the zipper
            ' combo for the current back closure.
            Call SetBackClosureStyles()
            Select Case udtStyleText.UStyle
                Case "Swing Cape", "Caftan", "Inset Panel", "Puzzle", "Deco", "Scarf Wrap", "Crop Top",
                     "Cropped", "Cape", "Warm Up", "Capelet", "Weskit", "Box"
                    Call EnableBackClosures(True)
                Case "Raglan"
                    Call EnableBackClosures(True)
                    ' Only button 4 is removed; a stored 4 is reset and every other value is left
                    ' as it is.
                    BClosureBtns(4).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 4
                            Call ResetBackClosureOption()
                        Case Else
                    End Select
                Case "Classic Vest", "Pinafore", "Pinafore Vest", "Formal Vest", "Overalls", "Jeans",
                    "Peasant", "Dress Shirt", "Ribbing Inset", "Ballerina", "Shrug", "Cloak", "Bolero Vest", "Wrap", "Bolero", "Overlapped Shrug", "Hoodie",
                    "Hooded Wrap", "Empire Sundress", "Camisole", "Empire Peasant", "Layered Cape", "Pleated Shrug", "Petal Capelet"
                    ' The calls without the Call keyword behave the same as the Call form used
                    ' elsewhere.
                    EnableBackClosures(False)
                    ResetBackClosureOption()
                Case "Bib Top"
                    Call EnableBackClosures(True)
                    ' Back buttons 2, 3 and 4 are removed, and a stored value among them is reset.
                    BClosureBtns(3).Enabled = False
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False
                    Select Case udtStyle.BClosure  ' Snap or Hook & Eye Closure
                        Case 2, 3, 4
                            Call ResetBackClosureOption()
                    End Select
                Case "Sundress", "Halter", "Tie Top"
                    Call EnableBackClosures(True)
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 2, 4
                            Call ResetBackClosureOption()
                    End Select
                Case "Peplum", "Tail Coat"
                    Call EnableBackClosures(True)
                    BClosureBtns(4).Enabled = False
                    Select Case udtStyle.BClosure
                        Case 4
                            Call ResetBackClosureOption()
                    End Select
                Case "Leotard", "Bodysuit"
                    Call EnableBackClosures(True)
                    ' Back buttons 2, 3 and 4 are disabled and any of them that is selected is
                    ' reset, leaving the other back options enabled.
                    BClosureBtns(4).Enabled = False
                    BClosureBtns(2).Enabled = False
                    BClosureBtns(3).Enabled = False
                    Select Case udtStyle.BClosure  ' Back Hip Closures
                        Case 2, 3, 4
                            Call ResetBackClosureOption()
                    End Select
                Case "Skirted Leotard"
                    Call EnableBackClosures(False)
                    Call ResetBackClosureOption()
                Case Else
                    ' The choice depends on the front neckline. For 22, 23, 34 and 35 a stored 2
                    ' or 4 is set directly to 0, without ResetBackClosureOption, and button 0 is
                    ' checked. Necklines 11, 12, 13, 14, 29 and 30, the same values paired with
                    ' front closures 11 to 14 above, disable every back closure.
                    Select Case udtStyle.FNeckline
                        Case 22, 23, 34, 35
                            Call EnableBackClosures(True)
                            BClosureBtns(2).Enabled = False
                            BClosureBtns(4).Enabled = False
                            If udtStyle.BClosure = 2 Or udtStyle.BClosure = 4 Then
                                udtStyle.BClosure = 0
                                udtStyleText.BClosure = "No Closure"
                                BClosureBtns(udtStyle.BClosure).Checked = True
                            End If
                        Case 11, 12, 13, 14, 29, 30
                            Call EnableBackClosures(False)
                        Case Else
                            ' Only back neckline 1 enables the back closures here; for any other
                            ' value the buttons keep the state earlier calls left.
                            Select Case udtStyle.BNeckline
                                Case 1
                                    Call EnableBackClosures(True)
                            End Select
                    End Select
            End Select


        Catch ex As Exception
            Dim currentMethod As String = MethodBase.GetCurrentMethod().Name
            ' Failures are passed to GeneralError with this method's name.
            GeneralError(currentMethod, ex)
        End Try

    End Sub

    Friend Sub SetFrontClosureStyles()

        Try
            ' The flag is True while the method runs and is cleared only on the last line of the
            ' Try, so it stays True after a caught exception.
            gbSetFrontClosure = True
            ' Each dependent ByStyle routine is called only when its gbSet flag is False, the same
            ' pattern this method follows with gbSetFrontClosure.
            If gbSetFrontNeck = False Then
                Call EnableFrontNecklinesByStyle()
            End If
            If gbSetBackNeck = False Then
                Call EnableBackNecklinesByStyle() ' Need to set for Reset of Necklines
            End If
            If gbSetFrontDarts = False Then
                Call EnableFrontDartsByStyle() ' Need to set for Reset of Necklines
            End If
            If gbSetBackDarts = False Then
                Call EnableBackDartsByStyle() ' Need to set for Reset of Necklines
            End If
            ' Garment type 5 is skipped for hem shape.
            If gbSetHemShape = False And giGarmentType <> 5 Then ' Not a Dress
                Call EnableHemShapeByStyle()
            End If
            ' Type 3 uses the dress skirt pleat rules and types 2 and 4 the general ones; other
            ' types refresh neither.
            Select Case giGarmentType
                Case 3
                    Call EnableDressSkirtPleatsByStyle()
                Case 2, 4
                    Call EnablePleatsByStyle()
            End Select
            If giGarmentType = 3 Then ' Skirts
                ' With closure 1, 2, 3, 7, 8 or 17, skirt styles 7, 8 and 12 to 18 fall back to 1,
                ' "Classic", and the list selection is synced. For example, closure 3 with LStyle
                ' 14 gives LStyle 1.
                Select Case udtStyle.UClosure
                    Case 1, 2, 3, 7, 8, 17
                        Select Case udtStyle.LStyle
                            Case 7, 8, 12 To 18
                                udtStyle.LStyle = 1
                                udtStyleText.LStyle = "Classic"
                                lstSkirtStyles.SelectedItem = udtStyleText.LStyle
                        End Select
                End Select
                ' The wrap shape is reset to 1, "Straight", for every type 3 garment, whatever the
                ' closure.
                udtStyle.SkirtWrapShape = 1
                udtStyleText.SkirtWrapShape = "Straight"
                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            End If

            ' cmbButton is disabled for front 0, 3 and 5 and enabled for 1, 2, 7 and 8; other
            ' values leave it as it was. The back check then runs after this, so front 0 with back
            ' 3 ends with it enabled.
            Select Case udtStyle.UClosure ' Front Closure
                Case 0, 3, 5 ' No Closure, Zipper, Invisible Zip
                    cmbButton.Enabled = False
                Case 1, 2, 7, 8 ' S&O Breasted,  D&O Breasted, Snap & Hook & Eye Closure
                    cmbButton.Enabled = True
            End Select
            Select Case udtStyle.BClosure ' Back Closure
                Case 3 ' Zipper
                    cmbButton.Enabled = True
            End Select
            gbSetFrontClosure = False ' Finished
        Catch ex As Exception
            Dim currentMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub

    Friend Sub SetBackClosureStyles()

        Try
            ' The flag is raised for the whole run and cleared only at the end of the Try, the
            ' same as in SetFrontClosureStyles.
            gbSetBackClosure = True
            Select Case udtStyle.BClosure
                Case 0 ' No Closure
                    If gbSetBackNeck = False Then
                        Call EnableBackNecklinesByStyle()
                    End If
                ' Back closure 4 also disables back necklines, hem shape and hem treatment and
                ' clears the collar to 0, "No Collar"; the collar list is synced at the end.
                Case 4 ' Hook & Eye
                    Call EnableBackNecklines(False)
                    Call ResetBackNecklineOption()
                    Call EnableHemShape(False)
                    Call EnableHemTreatment(False)
                    udtStyle.CollarStyle = 0
                    udtStyleText.CollarStyle = "No Collar"
                Case Is = 2
                    Call EnableBackNecklines(False)
                    Call ResetBackNecklineOption()
                Case Is = 3 ' Zipper
                    If gbSetBackNeck = False Then
                        Call EnableBackNecklinesByStyle()
                    End If
                    cmbButton.Enabled = True
                ' Back closure 1 disables cmbButton, while back closure 3 enables it.
                Case Is = 1
                    If gbSetBackNeck = False Then
                        Call EnableBackNecklinesByStyle()
                    End If
                    cmbButton.Enabled = False
            End Select

            If gbSetHemShape = False And giGarmentType <> 5 Then ' Not a Dress
                Call EnableHemShapeByStyle()
            End If
            ' Unlike the front version, every type other than 3 gets the general pleat rules.
            Select Case giGarmentType
                Case 3
                    Call EnableDressSkirtPleatsByStyle()
                Case Else
                    Call EnablePleatsByStyle()
            End Select
            ' The zipper type combo is enabled for front closure 3 or 5 or back closure 1, and
            ' disabled in every other case.
            If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                cmbZipperType.Enabled = True
            Else
                cmbZipperType.Enabled = False
            End If
            ' Keeps the list selection in step with udtStyleText.CollarStyle, including after case
            ' 4 changes it.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            gbSetBackClosure = False ' Finished
        Catch ex As Exception
            Dim currentMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub

    Friend Sub EnableFrontClosures(ByVal bEnabled As Boolean)

        Try

            ' Buttons 4, 6 and 9 to 16 are never touched here, and 17 only for garment type 4.
            UClosureBtns(0).Enabled = bEnabled
            UClosureBtns(1).Enabled = bEnabled
            UClosureBtns(2).Enabled = bEnabled
            UClosureBtns(3).Enabled = bEnabled
            UClosureBtns(5).Enabled = bEnabled
            UClosureBtns(7).Enabled = bEnabled
            UClosureBtns(8).Enabled = bEnabled
            If giGarmentType = 4 Then ' Leotards
                UClosureBtns(17).Enabled = bEnabled
            End If
            ' cmbButton follows bEnabled only for closures 1, 2 and 8; any other value turns it
            ' off.
            Select Case udtStyle.UClosure
                Case 1, 2, 8
                    cmbButton.Enabled = bEnabled
                Case Else
                    cmbButton.Enabled = False
            End Select

            ' The neckline pass runs whatever bEnabled is, so buttons 7 and 8 can stay enabled
            ' only for necklines 1, 2, 4, 6 and 21.
            Select Case udtStyle.FNeckline ' Add exceptions
                Case 1, 2, 4, 6, 21
                   '  Nothing to check or do
                Case 34 ' Small Scoop (Younger Child's Neckline)
                    UClosureBtns(2).Enabled = False ' Tie Front Closure
                    UClosureBtns(8).Enabled = False  ' Hook & Eye Closure
                    UClosureBtns(7).Enabled = False  ' Snaps Closure
                    Select Case udtStyle.UClosure
                        Case 2, 7, 8
                            Call ResetFrontClosureOption()
                    End Select
                Case 9, 10, 18 ' Halter, Strapless, 1" Deep Rounded
                    ' Button 17 is disabled here regardless of garment type.
                    UClosureBtns(17).Enabled = False  ' L Shaped Closure
                    UClosureBtns(2).Enabled = False ' Tie Front Closure
                    UClosureBtns(8).Enabled = False  ' Hook & Eye Closure
                    UClosureBtns(7).Enabled = False  ' Snaps Closure
                    Select Case udtStyle.UClosure
                        Case 2, 7, 8, 17
                            Call ResetFrontClosureOption()
                    End Select
                Case 11, 12 ' Off Shoulder, Sweetheart
                    UClosureBtns(0).Enabled = False
                    UClosureBtns(5).Enabled = False
                    UClosureBtns(7).Enabled = False
                    UClosureBtns(8).Enabled = False
                    Select Case udtStyle.UClosure
                        Case 0, 5, 7, 8 ' No Closure, Invisible Zipper, Snaps Closure, Hook & Eye Closure
                            Call ResetFrontClosureOption()
                    End Select
                Case 8, 13, 14, 20 ' 1/8" Piping, V Neckline, Modified Sweetheart, "V" Neckline
                    UClosureBtns(1).Enabled = False
                    UClosureBtns(2).Enabled = False
                    UClosureBtns(3).Enabled = False
                    If giGarmentType = 4 Then ' Leotards
                        UClosureBtns(17).Enabled = False
                    End If
                    UClosureBtns(8).Enabled = False
                    UClosureBtns(7).Enabled = False
                    ' The reset runs unconditionally for these necklines, whatever closure is
                    ' stored.
                    Call ResetFrontClosureOption()
                Case Else
                    ' Every other neckline removes buttons 7 and 8, and resets the choice if
                    ' either one is selected.
                    UClosureBtns(7).Enabled = False  ' Snaps Closure
                    UClosureBtns(8).Enabled = False  ' Hook & Eye Closure
                    If udtStyle.UClosure = 7 Or udtStyle.UClosure = 8 Then
                        Call ResetFrontClosureOption()
                    End If
            End Select

        Catch ex As Exception
            Dim currentMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethod, ex)
        End Try

    End Sub

End Module
