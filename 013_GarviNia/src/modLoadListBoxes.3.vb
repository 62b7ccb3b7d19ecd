' Fills the sleeve cuff list with the cuff names allowed for the current garment, choosing them
' from the shared udtStyle and udtStyleText records. It then enables or disables the list and its
' width and length combo boxes together. When the list is disabled outside a style load, it also
' writes a no-cuff choice back into both records and turns off the sleeve placket. The list
' reflects the style name, sleeve seam, hem shape and sleeve style only as they stand at the
' moment of the call, and any error goes to GeneralError with the method's name rather than being
' rethrown.
Partial Module modLoadListBoxes


    ''' <summary>
    ''' Rebuilds the list from scratch on every call. bEnabled decides whether the user may change
    ''' the cuff, and a False value outside a style load also clears the stored cuff choice. Every
    ''' branch below adds No Cuff, so the reset value set at the end is always present in the list.
    ''' </summary>
    Friend Sub LoadSleeveCuffsListBox(ByVal bEnabled As Boolean)
        ' Every entry is added with this same second argument, so all cuff names share one image,
        ' and changing the value here changes them all.
        Dim IMAGESLEEVECUFF As Integer = 7
        Dim ErrorString As String

        Try
            ' Clearing first keeps repeated calls from stacking duplicate names.
            lstSleeveCuffStyles.Items.Clear()

            ' The style name is checked before any numeric field. A Side Placket garment gets only
            ' No Cuff and Binding, and it skips the Casing and Roll Up checks further down,
            ' because those sit inside the Case Else.
            Select Case udtStyleText.UStyle
                Case "Side Placket"
                    lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                    lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                Case Else

                    ' Sleeve seam 4 or 5 gives the same 11-name list that a hem shape other than 1
                    ' gives with the restricted sleeve styles. These seams also never reach Casing
                    ' (which needs seam 2) or Roll Up (which needs seam 1 to 3) in the second
                    ' pass.
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5

                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)

                        Case Else

                            ' Hem shape 1 makes the shirt-type cuffs (Barrel, Shirt, French and
                            ' the rest) available to every sleeve style. Any other hem shape
                            ' offers them only for sleeve styles outside the restricted group
                            ' below.
                            Select Case udtStyle.SleeveHemShape
                                Case 1
                                    Select Case udtStyle.SleeveStyle
                                        ' Styles 22 and 23 get the full list without Facing but
                                        ' keep Faced Zipper, which makes 22 names.
                                        Case 22, 23
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Faced Zipper", IMAGESLEEVECUFF)

                                        ' These styles lose both Facing and Faced Zipper, leaving
                                        ' 21 names.
                                        Case 14, 15, 18, 24, 29, 32, 33, 35
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGESLEEVECUFF)

                                        ' Only this branch adds Facing. Facing is therefore
                                        ' offered only with a style name other than Side Placket,
                                        ' a seam other than 4 or 5, hem shape 1, and a sleeve
                                        ' style outside the two groups above. The list here has 23
                                        ' names.
                                        Case Else
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Facing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Faced Zipper", IMAGESLEEVECUFF)

                                    End Select

                                ' With any other hem shape, styles 22 and 23 join the restricted
                                ' 11-name group. All remaining styles get the full list minus
                                ' Facing.
                                Case Else
                                    Select Case udtStyle.SleeveStyle
                                        Case 14, 15, 18, 22, 23, 24, 29, 32, 33, 35

                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)
                                        ' These are the same 22 names that styles 22 and 23 get
                                        ' under hem shape 1.
                                        Case Else
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGESLEEVECUFF)
                                            lstSleeveCuffStyles.Items.Add("Faced Zipper", IMAGESLEEVECUFF)

                                    End Select
                            End Select

                    End Select

                    ' This second pass appends Casing and Roll Up to whatever list the branches
                    ' above built, for any seam. Styles in the first group get nothing appended.
                    ' For example, style 22 with hem shape 1 ends with exactly the 22 names from
                    ' above.
                    Select Case udtStyle.SleeveStyle
                        Case 6, 9, 11, 17, 20, 22, 23, 24, 26, 36, 44, 46, 47
                        ' Style 8 can get Casing but never Roll Up. Unlike the other styles, its
                        ' Casing ignores the Warm Up and Poncho exclusion.
                        Case 8
                            If udtStyle.SleeveSeam = 2 And udtStyle.SleeveHemShape = 1 Then
                                lstSleeveCuffStyles.Items.Add("Casing", IMAGESLEEVECUFF)
                            End If
                        ' Worked case: seam 2, hem shape 1, sleeve style 10, and a style name
                        ' other than Warm Up or Poncho give the 23-name list, then Casing, then
                        ' Roll Up, for 25 entries. With seam 1 or 3 only Roll Up is appended, and
                        ' seam 4 or 5 gets neither.
                        Case Else
                            If udtStyle.SleeveSeam = 2 And udtStyle.SleeveHemShape = 1 Then

                                ' And evaluates both comparisons every time. The condition is true
                                ' only when the style name is neither Warm Up nor Poncho.
                                If udtStyleText.UStyle <> "Warm Up" And _
                                        udtStyleText.UStyle <> "Poncho" Then
                                    lstSleeveCuffStyles.Items.Add("Casing", IMAGESLEEVECUFF)
                                End If
                            End If

                            ' This check is separate from the Casing check above, so Roll Up does
                            ' not depend on seam 2. It only needs hem shape 1 and a seam from 1 to
                            ' 3.
                            If udtStyle.SleeveHemShape = 1 Then

                                If udtStyleText.UStyle <> "Warm Up" And _
                                        udtStyleText.UStyle <> "Poncho" Then
                                    ' When both apply, Roll Up is appended after Casing, so the
                                    ' two always close the list in that order.
                                    Select Case udtStyle.SleeveSeam
                                        Case 1, 2, 3
                                            lstSleeveCuffStyles.Items.Add("Roll Up", IMAGESLEEVECUFF)
                                    End Select
                                End If
                            End If
                    End Select
            End Select

            ' The list and both size combos share one enabled state, so a cuff width or length
            ' can't be changed while the cuff choice is locked.
            lstSleeveCuffStyles.Enabled = bEnabled
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            ' During a style load (gbLoadStyle True), the stored cuff is left untouched, so a
            ' loaded garment keeps its saved cuff even while the list is disabled. Otherwise,
            ' disabling resets the numeric cuff to 0 and the text cuff to No Cuff, and turns off
            ' the sleeve placket too.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
                EnableSleevePlacket(False)
            End If


            ' Selection is made from the stored cuff name text, not its number. After a reset that
            ' name is No Cuff, which every branch adds to the list.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff


        Catch excError As Exception
            ' Any failure while building the list is reported through GeneralError with this
            ' method's name and is not rethrown, so callers carry on as if the load had finished.
            ErrorString = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, excError)
        End Try
    End Sub

End Module
