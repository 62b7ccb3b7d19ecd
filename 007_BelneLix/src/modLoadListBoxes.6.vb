' Refills two shared list boxes held in modGlobalControls with the option names allowed for the
' current garment, reading choices already stored in udtStyleText and udtStyle. Each routine first
' empties its list and then adds a fixed set of strings, chosen through Select Case on those
' stored values. The style, length and closure fields must therefore be set before either routine
' is called, because the routines only read them. The back neckline routine also reselects the
' stored back neckline, while the skirt routine leaves nothing selected. Any exception is passed
' with the routine's name to GeneralError, and the routine returns with whatever items were added
' before the failure.
Partial Module modLoadListBoxes

    '''=========================================================================
    ''' <summary>
    ''' This method loads the back necklines into the back necklines list box.
    ''' </summary>
    ''' <remarks></remarks>
    '''=========================================================================
    Friend Sub LoadBackNecklinesListBox()
        ' Passed as the second argument to every Add call in this routine. It is a local value of
        ' 6 here, separate from the value of 4 the skirt routine declares for its own list.
        Dim FONTSIZE As Integer = 6

        Try

            ' -- Clear the necklines listbox first.
            modGlobalControls.lstBNeckStyles.Items.Clear()

            ' Load the backs necklines dropdown list base on the front style.
            Select Case udtStyleText.UStyle
                ' Branches match on the exact text of the stored front style. Raglan offers 4 back
                ' necklines, a subset of the full Case Else list kept in the same relative order.
                Case "Raglan"
                    modGlobalControls.lstBNeckStyles.Items.Add("Jewel", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Scoop", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Straight Vee", FONTSIZE)
                    ' The selection is set only after the items are added, because it has to match
                    ' one of the strings just placed in the list. For that reason it is repeated
                    ' at the end of every branch rather than placed after the Select.
                    modGlobalControls.lstBNeckStyles.Items.Add("Square", FONTSIZE)

                    ' Select the current back neckline.
                    modGlobalControls.lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                ' Ballet offers only 2 back necklines, Scoop and Straight Vee, so a stored Jewel
                ' or Square back neckline cannot match any item here.
                Case "Ballet"
                    modGlobalControls.lstBNeckStyles.Items.Add("Scoop", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Straight Vee", FONTSIZE)

                    ' Select the current back neckline.
                    modGlobalControls.lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                ' Strapped also offers 2 back necklines, but swaps Straight Vee for Square. Here
                ' too a stored back neckline outside these two cannot match an item.
                Case "Strapped"
                    modGlobalControls.lstBNeckStyles.Items.Add("Scoop", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Square", FONTSIZE)

                    ' Select the current back neckline.
                    modGlobalControls.lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                ' Any value not matched above falls here, including an empty or unset style, and
                ' gets the full set of 34 back necklines.
                Case Else   ' -- No front style is the same as front tops
                    modGlobalControls.lstBNeckStyles.Items.Add("Jewel", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Scoop", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Straight Vee", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Curved Vee", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Square", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Keyhole", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Diamond", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Triangle", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Bell", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Cowl", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Double Diamond", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Double Keyhole", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Double Triangle", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Double Pointed", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Heart", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Hexagon", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Horseshoe", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Inverted Triangle", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Knotted", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Laced", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Open Cowl", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Open Scalloped", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Open Square", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Oval", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Petal", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Plunge", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Pointed", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Rounded Square", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Scalloped", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Star", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Sweetheart", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Teardrop", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Wide Diamond", FONTSIZE)
                    modGlobalControls.lstBNeckStyles.Items.Add("Wide Vee", FONTSIZE)

                    ' Select the current back neckline.
                    modGlobalControls.lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            End Select

        Catch ex As Exception
            ' The list was cleared before the failure, so after an error it holds only the items
            ' added before the exception. The method name comes from reflection, so the report
            ' follows the routine even if it is renamed.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

    '''=========================================================================
    ''' <summary>
    ''' This method will load the list box based on the skirt length style.
    ''' </summary>
    ''' <remarks></remarks>
    '''=========================================================================
    Friend Sub LoadDressSkirtsListBox()
        ' Second argument to each Add in this routine, local to it and different from the 6 used
        ' for back necklines.
        Dim FONTSIZE As Integer = 4

        Try

            ' -- Clear the skirt style listbox first.
            modGlobalControls.lstSkirtStyles.Items.Clear()

            ' Load the skirts listbox based on skirt length (udtStyle.ULength).
            Select Case udtStyle.ULength
                ' Lengths 1 and 2 share one branch that splits further on the style text and then
                ' the closure. Lengths 3 and 4 ignore style and closure entirely. With no Case
                ' Else, any other length, for example 0 or 5, leaves the list empty after the
                ' Clear.
                Case 1, 2
                    ' Compares udtStyleText.UStyle, the same field the neckline routine matches
                    ' against Raglan, Ballet and Strapped.
                    Select Case udtStyleText.UStyle
                        ' A Wrap Dress at length 1 or 2 gets only 2 choices, whatever its closure
                        ' value.
                        Case "Wrap Dress"
                            modGlobalControls.lstSkirtStyles.Items.Add("Classic", FONTSIZE)
                            modGlobalControls.lstSkirtStyles.Items.Add("Gored", FONTSIZE)
                        Case Else
                            ' -- Based on the skirt closure. Closures 2 to 5 allow fewer styles than the others.
                            Select Case udtStyle.UClosure
                                ' Closures 2 to 5 give 13 styles. That is the 21 styles of the
                                ' Case Else below minus 8: Puzzle, Cabana, Shirred, Asymmetrical,
                                ' Eight Panel, Tiered, Chevron and Flounced.
                                Case 2, 3, 4, 5
                                    modGlobalControls.lstSkirtStyles.Items.Add("Classic", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Pegged", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Gathered", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Gored", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Wrap", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Side Panel", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Contoured", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Ruched", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Inset Hem", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Circle", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Handkerchief", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Yoked", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Scarf Hem", FONTSIZE)

                                ' Any other closure value, including 0 or 1, gets all 21 styles.
                                ' For example, length 2 with closure 6 and a style other than Wrap
                                ' Dress lands here.
                                Case Else
                                    modGlobalControls.lstSkirtStyles.Items.Add("Classic", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Pegged", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Gathered", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Gored", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Wrap", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Side Panel", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Puzzle", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Cabana", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Contoured", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Ruched", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Shirred", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Inset Hem", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Asymmetrical", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Eight Panel", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Circle", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Handkerchief", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Yoked", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Tiered", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Chevron", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Flounced", FONTSIZE)
                                    modGlobalControls.lstSkirtStyles.Items.Add("Scarf Hem", FONTSIZE)
                            End Select
                    End Select

                ' Length 3 gives 20 styles, the full 21-item list without Pegged, in the same
                ' order. It does not look at style or closure, so even a Wrap Dress gets all 20
                ' here.
                Case 3
                    modGlobalControls.lstSkirtStyles.Items.Add("Classic", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Gathered", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Gored", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Wrap", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Side Panel", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Puzzle", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Cabana", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Contoured", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Ruched", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Shirred", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Inset Hem", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Asymmetrical", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Eight Panel", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Circle", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Handkerchief", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Yoked", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Tiered", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Chevron", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Flounced", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Scarf Hem", FONTSIZE)

                ' Length 4 narrows to 6 styles, each of which also appears in the length 3 list.
                ' Again, the style and closure are not consulted.
                Case 4
                    modGlobalControls.lstSkirtStyles.Items.Add("Classic", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Gathered", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Gored", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Wrap", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Circle", FONTSIZE)
                    modGlobalControls.lstSkirtStyles.Items.Add("Handkerchief", FONTSIZE)

            End Select

        Catch ex As Exception
            ' On success or failure this routine sets no selection. After an error, the list holds
            ' only the styles added before the exception was raised.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            Exit Sub
        End Try
    End Sub

End Module
