' Rebuilds the sleeve-style list box for the current garment from the shared udtStyle,
' udtStyleText and gdCapDiff state, and writes corrections back into that state. It runs in a
' fixed order. First it resets any stored sleeve style that the garment style does not allow. Then
' it fills the list from a set chosen by the style name or, failing that, the armhole type. Then
' it decides whether the list is enabled and applies neckline overrides. Last it selects the entry
' matching the final sleeve state, so the selection always reflects every correction made earlier
' in the call.
Imports DevExpress.XtraEditors

Partial Module modLoadListBoxes
    ''' <summary>
    ''' Clears and refills lstSleeveStyles on each call. It may change udtStyle.SleeveStyle,
    ''' udtStyleText.SleeveStyle and gdCapDiff, so callers should read those fields again afterwards
    ''' rather than rely on values cached before the call.
    ''' </summary>
    Friend Sub LoadSleevesListBox()
        '*******************************************************************
        'Description:  load lstSleeves listbox with appropriate values 
        '*******************************************************************

        Dim conImageIndex As Integer = 5

        ' Starts True and is only set False by the style-name block or neckline 22 below. Its
        ' final value goes to lstSleeveStyles.Enabled, so a disabled list still holds its loaded
        ' items.
        Dim bEnable As Boolean = True

        ' Any exception is passed to GeneralError. The list may then be left empty or partly
        ' filled and the selection unset, because the remaining steps are skipped.
        Try

            ' Clearing first keeps repeated calls from piling duplicate entries onto the previous
            ' set.
            lstSleeveStyles.Items.Clear()

            '***** DO NOT DELETE!!!! *****
            If udtStyle.SleeveStyle = 20 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                ' Sleeve style 20 survives only for the garment styles named in the condition. For
                ' example, a stored SleeveStyle of 20 with UStyle "Tank" is reset here to 0 / "No
                ' Sleeve" with gdCapDiff zeroed. The numeric ID, the display text and the cap
                ' difference are reset together so they stay consistent.
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Same reset pattern for sleeve style 24, which is kept only when UStyle is "Peasant".
            If udtStyle.SleeveStyle = 24 And udtStyleText.UStyle <> "Peasant" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Sleeve style 22 is kept only for "Dolman" or "Poncho". Every other UStyle drops back
            ' to No Sleeve with a zero cap difference.
            If udtStyle.SleeveStyle = 22 And (udtStyleText.UStyle <> "Dolman" And udtStyleText.UStyle <> "Poncho") Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Sleeve style 21 is kept only for "Raglan" or "Warm Up".
            If udtStyle.SleeveStyle = 21 And (udtStyleText.UStyle <> "Raglan" And udtStyleText.UStyle <> "Warm Up") Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Sleeve style 23 is kept only for "Kimono". These checks run before the armhole cases
            ' below, which can set 21 to 24 again, so a value forced there is not undone in the
            ' same call.
            If udtStyle.SleeveStyle = 23 And udtStyleText.UStyle <> "Kimono" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If
            '***** DO NOT DELETE!!!! *****

            Select Case udtStyleText.UStyle
                ' A match on the style name wins over the armhole type. For these named styles
                ' udtStyle.ArmholeType is never consulted, and only the items listed under the
                ' matching case are offered.
                Case "Shoulder Drape", "Warm Up"
                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                    lstSleeveStyles.Items.Add("Facing", conImageIndex)
                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                    lstSleeveStyles.Items.Add("Set In", conImageIndex)
                    lstSleeveStyles.Items.Add("Petal", conImageIndex)
                    lstSleeveStyles.Items.Add("Bell", conImageIndex)
                    lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                    lstSleeveStyles.Items.Add("Split", conImageIndex)
                    lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                    lstSleeveStyles.Items.Add("Darted Cap", conImageIndex)
                    lstSleeveStyles.Items.Add("Full Cap", conImageIndex)

                Case "Side Placket"
                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                    lstSleeveStyles.Items.Add("Set In", conImageIndex)

                Case "Tank"
                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                    lstSleeveStyles.Items.Add("Binding", conImageIndex)

                ' For "Shoulder Cut Out" the list holds four entries; a stored sleeve text outside
                ' them is still passed to SelectedItem at the end.
                Case "Shoulder Cut Out"
                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                    lstSleeveStyles.Items.Add("Facing", conImageIndex)
                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                    lstSleeveStyles.Items.Add("Set In", conImageIndex)

                ' "Ballet" is offered both here and in the default armhole list, so selecting it
                ' does not depend on which branch loaded it.
                Case "Ballet"
                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                    lstSleeveStyles.Items.Add("Ballet", conImageIndex)

                Case Else
                    ' Every style name not matched above falls through to the armhole type. Types
                    ' 6 to 9 also overwrite the stored sleeve style, while the other types only
                    ' choose which items to add.
                    Select Case udtStyle.ArmholeType
                        Case 2
                            lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                            lstSleeveStyles.Items.Add("Facing", conImageIndex)
                            lstSleeveStyles.Items.Add("Binding", conImageIndex)
                            lstSleeveStyles.Items.Add("Set In", conImageIndex)
                            lstSleeveStyles.Items.Add("Bell", conImageIndex)
                            lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                            lstSleeveStyles.Items.Add("Split", conImageIndex)
                            lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                            lstSleeveStyles.Items.Add("Full Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                            lstSleeveStyles.Items.Add("Center Placket", conImageIndex)
                            lstSleeveStyles.Items.Add("Slit", conImageIndex)
                            lstSleeveStyles.Items.Add("Ruched", conImageIndex)
                            lstSleeveStyles.Items.Add("Shirred", conImageIndex)
                            lstSleeveStyles.Items.Add("Ruffle", conImageIndex)
                            lstSleeveStyles.Items.Add("Fit/Flare", conImageIndex)
                            lstSleeveStyles.Items.Add("Shaped Two Piece", conImageIndex)
                            lstSleeveStyles.Items.Add("2-Piece Curved", conImageIndex)
                            lstSleeveStyles.Items.Add("3-Piece Curved", conImageIndex)
                            lstSleeveStyles.Items.Add("Flared Gored", conImageIndex)
                            lstSleeveStyles.Items.Add("Short Flange", conImageIndex)

                        ' Armhole type 3 offers a shorter set without Facing, Bishop or the curved
                        ' and flared variants.
                        Case 3
                            lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                            lstSleeveStyles.Items.Add("Binding", conImageIndex)
                            lstSleeveStyles.Items.Add("Set In", conImageIndex)
                            lstSleeveStyles.Items.Add("Bell", conImageIndex)
                            lstSleeveStyles.Items.Add("Full Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                            lstSleeveStyles.Items.Add("Fit/Flare", conImageIndex)
                            lstSleeveStyles.Items.Add("Slit", conImageIndex)
                            lstSleeveStyles.Items.Add("Center Placket", conImageIndex)

                        Case 4
                            lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                            lstSleeveStyles.Items.Add("Facing", conImageIndex)
                            lstSleeveStyles.Items.Add("Binding", conImageIndex)

                        Case 5
                            lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                            lstSleeveStyles.Items.Add("Binding", conImageIndex)
                            ' The item "Oversized" is added here, but the numeric style 20 check
                            ' that follows depends on UStyle, not on this list entry.
                            lstSleeveStyles.Items.Add("Oversized", conImageIndex)
                            '***** DO NOT DELETE!!!! *****
                            If udtStyle.SleeveStyle = 20 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                                udtStyle.SleeveStyle = 0
                                udtStyleText.SleeveStyle = "No Sleeve"
                                gdCapDiff = 0
                            End If
                            '***** DO NOT DELETE!!!! *****

                        Case 6
                            ' Armhole type 6 forces sleeve style 21 / "Raglan" whatever was
                            ' stored, and leaves gdCapDiff untouched. Because this follows the
                            ' opening checks, the value stands even for a UStyle other than
                            ' "Raglan" or "Warm Up". The final selection step then looks up
                            ' udtStyleText.RaglanStyle.
                            udtStyle.SleeveStyle = 21
                            udtStyleText.SleeveStyle = "Raglan"

                            Select Case udtStyleText.UStyle
                                ' Only a "Raglan" garment gets the raglan sub-options (One Piece,
                                ' Two Piece, No Dart). Any other style with this armhole gets the
                                ' general list instead.
                                Case "Raglan"
                                    lstSleeveStyles.Items.Add("One Piece", conImageIndex)
                                    lstSleeveStyles.Items.Add("Two Piece", conImageIndex)
                                    lstSleeveStyles.Items.Add("No Dart", conImageIndex)
                                Case Else
                                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                                    lstSleeveStyles.Items.Add("Facing", conImageIndex)
                                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                                    lstSleeveStyles.Items.Add("Set In", conImageIndex)
                                    lstSleeveStyles.Items.Add("Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Short Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bell", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                                    lstSleeveStyles.Items.Add("Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                                    lstSleeveStyles.Items.Add("Center Placket", conImageIndex)
                            End Select

                        Case 7
                            ' Armhole type 7 forces sleeve style 22 / "Dolman". Since 22 shares
                            ' the KimonoStyle lookup with 23 in the selection step, the
                            ' Rounded/Squared choice is read from udtStyleText.KimonoStyle for
                            ' Dolman as well.
                            udtStyle.SleeveStyle = 22
                            udtStyleText.SleeveStyle = "Dolman"

                            Select Case udtStyleText.UStyle
                                ' A "Dolman" garment gets only Rounded and Squared, which are the
                                ' values udtStyleText.KimonoStyle is compared against at the end.
                                Case "Dolman"
                                    lstSleeveStyles.Items.Add("Rounded", conImageIndex)
                                    lstSleeveStyles.Items.Add("Squared", conImageIndex)

                                Case Else
                                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                                    lstSleeveStyles.Items.Add("Facing", conImageIndex)
                                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                                    lstSleeveStyles.Items.Add("Set In", conImageIndex)
                                    lstSleeveStyles.Items.Add("Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Short Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bell", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                                    lstSleeveStyles.Items.Add("Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                                    lstSleeveStyles.Items.Add("Center Placket", conImageIndex)
                            End Select

                        Case 8
                            ' Armhole type 8 forces sleeve style 23 / "Kimono", handled the same
                            ' way as the Dolman case above.
                            udtStyle.SleeveStyle = 23
                            udtStyleText.SleeveStyle = "Kimono"

                            Select Case udtStyleText.UStyle
                                Case "Kimono"
                                    lstSleeveStyles.Items.Add("Rounded", conImageIndex)
                                    lstSleeveStyles.Items.Add("Squared", conImageIndex)

                                Case Else
                                    lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                                    lstSleeveStyles.Items.Add("Facing", conImageIndex)
                                    lstSleeveStyles.Items.Add("Binding", conImageIndex)
                                    lstSleeveStyles.Items.Add("Set In", conImageIndex)
                                    lstSleeveStyles.Items.Add("Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Short Cap", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bell", conImageIndex)
                                    lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                                    lstSleeveStyles.Items.Add("Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                                    lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                                    lstSleeveStyles.Items.Add("Center Placket", conImageIndex)
                            End Select

                        Case 9
                            ' Armhole type 9 forces sleeve style 24 / "Peasant" but adds no items.
                            ' The list stays empty, and the final step tries to select "Peasant"
                            ' through the default branch.
                            udtStyle.SleeveStyle = 24
                            udtStyleText.SleeveStyle = "Peasant"

                        Case Else
                            ' Default armhole list, the largest set. It is used for every armhole
                            ' type not handled above, including 0 and any unexpected value.
                            lstSleeveStyles.Items.Add("No Sleeve", conImageIndex)
                            lstSleeveStyles.Items.Add("Facing", conImageIndex)
                            lstSleeveStyles.Items.Add("Binding", conImageIndex)
                            lstSleeveStyles.Items.Add("Set In", conImageIndex)
                            lstSleeveStyles.Items.Add("Petal", conImageIndex)
                            lstSleeveStyles.Items.Add("Bell", conImageIndex)
                            lstSleeveStyles.Items.Add("Bishop", conImageIndex)
                            lstSleeveStyles.Items.Add("Split", conImageIndex)
                            lstSleeveStyles.Items.Add("Darted Split", conImageIndex)
                            lstSleeveStyles.Items.Add("Darted Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Full Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Short Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Puffed Cap", conImageIndex)
                            lstSleeveStyles.Items.Add("Puff", conImageIndex)
                            ' Comparison binds tighter than Not, so this reads Not (FNeckline =
                            ' 23) And Not (FNeckline = 20). The two Cut On items are therefore
                            ' left out when the front neckline ID is 23 or 20; for example,
                            ' neckline 20 gives a default list without them.
                            If Not udtStyle.FNeckline = 23 And Not udtStyle.FNeckline = 20 Then
                                lstSleeveStyles.Items.Add("Cut On Cap", conImageIndex)
                                lstSleeveStyles.Items.Add("Cut On Flared", conImageIndex)
                            End If
                            lstSleeveStyles.Items.Add("Cowl", conImageIndex)
                            lstSleeveStyles.Items.Add("Pleated", conImageIndex)
                            lstSleeveStyles.Items.Add("Center Placket", conImageIndex)
                            lstSleeveStyles.Items.Add("Slit", conImageIndex)
                            lstSleeveStyles.Items.Add("Circle", conImageIndex)
                            lstSleeveStyles.Items.Add("Half Circle", conImageIndex)
                            lstSleeveStyles.Items.Add("Ruched", conImageIndex)
                            lstSleeveStyles.Items.Add("Shirred", conImageIndex)
                            lstSleeveStyles.Items.Add("Ballet", conImageIndex)
                            lstSleeveStyles.Items.Add("Ruffle", conImageIndex)
                            lstSleeveStyles.Items.Add("Fit/Flare", conImageIndex)
                            lstSleeveStyles.Items.Add("Shaped Two Piece", conImageIndex)
                            lstSleeveStyles.Items.Add("2-Piece Curved", conImageIndex)
                            lstSleeveStyles.Items.Add("3-Piece Curved", conImageIndex)
                            lstSleeveStyles.Items.Add("Flared Gored", conImageIndex)
                            lstSleeveStyles.Items.Add("Short Flange", conImageIndex)
                    End Select
            End Select

            '***** DO NOT DELETE!!!! *****
            Select Case udtStyleText.UStyle
                ' These garment styles show their sleeve list greyed out. The items loaded above
                ' remain, so the current selection is still displayed.
                Case "Infinity", "Shoulder Drape", "Strapped", "Bandeau", "Sundress", "Halter", "Warm Up", "Yoga Top"
                    bEnable = False
            End Select
            '***** DO NOT DELETE!!!! *****

            '***** DO NOT DELETE!!!! *****
            Select Case udtStyle.FNeckline
                ' Neckline 22 disables the list and forces No Sleeve regardless of style or
                ' armhole, including any value set by armhole types 6 to 9. Unlike the other
                ' resets, gdCapDiff is not changed here.
                Case 22
                    bEnable = False
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                Case 23
                    ' With neckline 23 only sleeve style 27 is reset; any other stored sleeve
                    ' style is left as it is.
                    If udtStyle.SleeveStyle = 27 Then
                        'these sleeve styles are not available if the neckline style ID is 23, Round, and
                        'the sleeve style ID is 27, Cowl, so remove cowl assignments
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                    End If
            End Select
            '***** DO NOT DELETE!!!! *****

            lstSleeveStyles.Enabled = bEnable

            ' Runs last so that it sees the sleeve style after every reset and forced value above.
            ' Example: armhole 8 with UStyle "Kimono" leaves SleeveStyle 23, the list holds
            ' Rounded and Squared, and KimonoStyle (say "Squared") is selected.
            Select Case udtStyle.SleeveStyle
                Case 21
                    ' Raglan selection uses RaglanStyle, which is meant to match one of the raglan
                    ' sub-options loaded when UStyle is "Raglan".
                    lstSleeveStyles.SelectedItem = udtStyleText.RaglanStyle

                Case 22, 23
                    lstSleeveStyles.SelectedItem = udtStyleText.KimonoStyle

                Case Else
                    ' All other sleeve styles select by their display text. If that text was not
                    ' loaded for this style or armhole, the list gets no matching entry.
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            End Select

        Catch ex As Exception
            ' The method name is read by reflection so GeneralError can report where the failure
            ' happened without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
