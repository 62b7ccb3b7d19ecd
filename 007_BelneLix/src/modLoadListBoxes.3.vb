' Rebuilds the sleeve cuff choices in lstSleeveCuffStyles from the garment settings already stored
' in udtStyleText.UStyle and in udtStyle's SleeveSeam, SleeveHemShape and SleeveStyle, so those
' fields must be set before the call. A first nested selection picks one base list. A second pass
' on SleeveStyle may then append "Casing" and "Roll Up". Afterwards the list and the cuff width
' and length combos are enabled or disabled together. When disabling outside a style load, the
' stored cuff is reset to No Cuff before the stored cuff text is reselected in the list.
Partial Module modLoadListBoxes
    ''' <summary>
    ''' bEnabled does not limit which entries are loaded: the list is filled the same way either
    ''' way, and bEnabled only decides the enabled state afterwards and whether the stored cuff is
    ''' reset.
    ''' </summary>
    Friend Sub LoadSleeveCuffsListBox(ByVal bEnabled As Boolean)
        '******************************************************************************************************
        'Arguments:
        '   bEnabled values: True if enabled
        '           False if not enabled
        '
        '******************************************************************************************************

        Dim IMAGEINDEX As Integer = 7

        Try
            ' Clearing first lets this run again after any style field changes without duplicating
            ' entries; every entry below uses the same image index, 7.
            lstSleeveCuffStyles.Items.Clear()

            Select Case udtStyleText.UStyle
                ' Side Placket gets only two entries and never reaches the Casing and Roll Up
                ' pass, because that pass lives inside the outer Case Else.
                Case "Side Placket"
                    lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                    lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                Case Else
                    Select Case udtStyle.SleeveSeam
                        ' Yoke and shoulder seams get this fixed 11-entry list whatever the hem or
                        ' sleeve style. The later pass adds nothing for them either, since Casing
                        ' needs a Paneled seam and Roll Up needs Single_Needle_Set_In, Paneled or
                        ' Contour.
                        Case enmNaturals.Yoke, enmNaturals.ShoulderSeam
                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                        Case Else
                            ' Straight hems open the long cuff lists; any other hem shape goes to
                            ' the Case Else at the bottom, which has its own style split.
                            Select Case udtStyle.SleeveHemShape
                                Case enmNaturals.StraightHem
                                    Select Case udtStyle.SleeveStyle


                                        ' Zip and front-placket-with-holes sleeves get 22 entries,
                                        ' ending in "Faced Zipper" and without "Facing".
                                        Case enmNaturals.SleeveStyle_Zip, enmNaturals.SleeveStyle_Front_Placket_With_Holes


                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Faced Zipper", IMAGEINDEX)
                                        ' These eight placket and cut-on styles get the same
                                        ' sequence minus "Faced Zipper", 21 entries in all.
                                        Case enmNaturals.SleeveStyle_Covered_Placket, enmNaturals.SleeveStyle_Covered_Placket_With_Vent, _
                                        enmNaturals.SleeveStyle_Hidden_Placket, enmNaturals.SleeveStyle_Kimono_Faced_Foldover, _
                                        enmNaturals.SleeveStyle_Hidden_Placket_With_Vent, enmNaturals.SleeveStyle_WideBodyNarrowSleeve, _
                                        enmNaturals.SleeveStyle_PrintCenter, enmNaturals.SleeveStyle_Cut_On_Sleeve

                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGEINDEX)
                                        ' All other straight-hem styles get 22 entries, with
                                        ' "Facing" inserted right after "No Cuff" and no "Faced
                                        ' Zipper"; this is the only branch that offers "Facing".
                                        Case Else

                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Facing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGEINDEX)
                                    End Select


                                Case Else

                                    ' Non-straight hems: placket-type styles get the short list,
                                    ' and everything else gets the long list.
                                    Select Case udtStyle.SleeveStyle


                                        ' This group matches the straight-hem placket group except
                                        ' that Kimono_Faced_Foldover is missing. With a
                                        ' non-straight hem that style therefore falls to Case Else
                                        ' and gets the 22-entry list including "Faced Zipper".
                                        Case enmNaturals.SleeveStyle_Covered_Placket, enmNaturals.SleeveStyle_Covered_Placket_With_Vent, _
                                        enmNaturals.SleeveStyle_Hidden_Placket, enmNaturals.SleeveStyle_Hidden_Placket_With_Vent, _
                                        enmNaturals.SleeveStyle_WideBodyNarrowSleeve, enmNaturals.SleeveStyle_PrintCenter, _
                                        enmNaturals.SleeveStyle_Cut_On_Sleeve
                                            ' Same 11 entries, in the same order, as the Yoke and
                                            ' shoulder-seam list.
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                                        Case Else
                                            ' 22 entries ending in "Faced Zipper"; Zip and
                                            ' front-placket-with-holes sleeves also land here when
                                            ' the hem is not straight.
                                            lstSleeveCuffStyles.Items.Add("No Cuff", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Binding", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Barrel", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Shirt", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Mock French", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Western", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Wing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Band", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Angled", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tab", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Stand Out", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Fold Back", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Petal", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Tie", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Pleated", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ruffle", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Offset Flounce", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Handkerchief", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Ribbing", IMAGEINDEX)
                                            lstSleeveCuffStyles.Items.Add("Faced Zipper", IMAGEINDEX)
                                    End Select
                            End Select
                    End Select



                    ' Second pass, run for every UStyle except Side Placket: it appends "Casing"
                    ' and then "Roll Up" after whichever base list was built above. The cases
                    ' below decide which of the two apply.
                    Select Case udtStyle.SleeveStyle
                        ' These styles get no extra entries; the empty Case keeps them out of the
                        ' Case Else that would add Casing or Roll Up.
                        Case enmNaturals.SleeveStyle_Raglan_Kimono, enmNaturals.SleeveStyle_Self_Faced_Foldover, _
                        enmNaturals.SleeveStyle_Rolled, enmNaturals.SleeveStyle_Rolled_With_Openings, _
                        enmNaturals.SleeveStyle_Kimono, enmNaturals.SleeveStyle_Zip, _
                        enmNaturals.SleeveStyle_Front_Placket_With_Holes, enmNaturals.SleeveStyle_Kimono_Faced_Foldover, _
                        enmNaturals.SleeveStyle_Dolman, enmNaturals.SleeveStyle_Waterfall, _
                        enmNaturals.SleeveStyle_Single_Wing, enmNaturals.SleeveStyle_Double_Wing, _
                        enmNaturals.SleeveStyle_Raglan

                        Case enmNaturals.SleeveStyle_Princess
                            ' Princess sleeves get Casing on a Paneled seam with a straight hem,
                            ' even for Warm Up and Poncho, and never get Roll Up.
                            If udtStyle.SleeveSeam = enmNaturals.Paneled And udtStyle.SleeveHemShape = enmNaturals.StraightHem Then
                                lstSleeveCuffStyles.Items.Add("Casing", IMAGEINDEX)
                            End If

                        Case Else

                            ' Example: a Paneled seam, straight hem and an unlisted sleeve style
                            ' first get the 22-entry Facing list. With any UStyle other than Warm
                            ' Up or Poncho, Casing and then Roll Up are appended for 24 entries;
                            ' with Poncho the list stays at 22.
                            If udtStyle.SleeveSeam = enmNaturals.Paneled And udtStyle.SleeveHemShape = enmNaturals.StraightHem Then
                                ' The Warm Up and Poncho exclusion is checked again for Roll Up
                                ' below, so these two styles get neither extra.
                                If udtStyleText.UStyle = "Warm Up" Or udtStyleText.UStyle = "Poncho" Then
                                    'Don't add Casing
                                Else
                                    lstSleeveCuffStyles.Items.Add("Casing", IMAGEINDEX)
                                End If
                            End If

                            ' Roll Up needs a straight hem plus one of three seams. Yoke, shoulder
                            ' seam and any other seam value add nothing here, even with a straight
                            ' hem.
                            If udtStyle.SleeveHemShape = enmNaturals.StraightHem Then
                                If udtStyleText.UStyle = "Warm Up" Or udtStyleText.UStyle = "Poncho" Then
                                    'Don't add roll up
                                Else
                                    Select Case udtStyle.SleeveSeam
                                        Case enmNaturals.Single_Needle_Set_In, enmNaturals.Paneled, enmNaturals.Contour
                                            lstSleeveCuffStyles.Items.Add("Roll Up", IMAGEINDEX)
                                    End Select
                                End If
                            End If

                    End Select
            End Select

            ' The list and both cuff size combos always share one enabled state, so code that
            ' reads the width and length can rely on them matching the list.
            lstSleeveCuffStyles.Enabled = bEnabled
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            ' When gbLoadStyle is True, the stored cuff is left as it is even if the controls are
            ' disabled. Otherwise disabling forces both the enum and the text copy of the cuff to
            ' No Cuff so they stay in step, and puts the sleeve placket controls back to their off
            ' state.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.SleeveCuff = enmNaturals.SleeveCuff_No_Cuff
                udtStyleText.SleeveCuff = "No Cuff"
                'Set cuff Sleeveplacket to normal state
                EnableSleevePlacket(False)
            End If
            ' The selection is restored by matching text, so udtStyleText.SleeveCuff must equal
            ' one of the strings added above. After the reset, "No Cuff" is always available,
            ' since every branch adds it first.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff


        Catch ex As Exception
            ' Any exception is reported under this method's own name and not rethrown, so the
            ' caller continues. Controls may be left with a partly filled list and their previous
            ' enabled state.
            Dim name As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            modErrorCodes.GeneralError(name, ex)
        End Try

    End Sub
End Module
