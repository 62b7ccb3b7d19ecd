' Fills three DevExpress list boxes (back necklines, historic sleeves and sleeve cuffs) with
' option names picked from the current style text record, then selects the value that record
' already holds. Each loader clears its list, adds string items that all share one image index,
' and finally sets SelectedItem from a field of udtStyleText. The neckline and sleeve lists depend
' only on udtStyleText.UStyle. The cuff list reads udtStyleText.SleeveStyle first and falls back
' to UStyle, so it reflects whatever sleeve value is stored in udtStyleText when it is called. Any
' exception is passed to GeneralError along with the failing method's name.
Imports DevExpress.XtraEditors
Partial Module modLoadListBoxes

    ''===========================================================
    Friend Sub LoadBackNecklinesListBox()
        ' Every neckline entry is added with this one image index, so changing it here changes the
        ' icon for the whole list.
        Dim lngImage As Integer = 6

        Try

            ' Clearing first keeps repeated calls from piling up duplicate entries when the style
            ' changes.
            lstBNeckStyles.Items.Clear()

            ' This first Select adds the basic shapes and the second Select appends the decorative
            ' ones. Totals work out as Raglan 7 + 24 = 31, Off Shoulder 2, Strapped 2, and any
            ' other style, including an empty one, 8 + 26 = 34.
            Select Case udtStyleText.UStyle
                ' Raglan gets the full basic list except "Curved Vee".
                Case "Raglan"
                    lstBNeckStyles.Items.Add("Jewel", lngImage)
                    lstBNeckStyles.Items.Add("Scoop", lngImage)
                    lstBNeckStyles.Items.Add("Straight Vee", lngImage)
                    lstBNeckStyles.Items.Add("Square", lngImage)
                    lstBNeckStyles.Items.Add("Keyhole", lngImage)
                    lstBNeckStyles.Items.Add("Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Triangle", lngImage)
                ' Off Shoulder and Strapped each get only two basic shapes, and they differ in
                ' their second entry.
                Case "Off Shoulder"
                    lstBNeckStyles.Items.Add("Scoop", lngImage)
                    lstBNeckStyles.Items.Add("Straight Vee", lngImage)
                Case "Strapped"
                    lstBNeckStyles.Items.Add("Scoop", lngImage)
                    lstBNeckStyles.Items.Add("Square", lngImage)
                Case Else
                    lstBNeckStyles.Items.Add("Jewel", lngImage)
                    lstBNeckStyles.Items.Add("Scoop", lngImage)
                    lstBNeckStyles.Items.Add("Straight Vee", lngImage)
                    lstBNeckStyles.Items.Add("Curved Vee", lngImage)
                    lstBNeckStyles.Items.Add("Square", lngImage)
                    lstBNeckStyles.Items.Add("Keyhole", lngImage)
                    lstBNeckStyles.Items.Add("Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Triangle", lngImage)
            End Select

            ' UStyle is tested again so the decorative shapes can be appended after the basic
            ' ones, keeping them below the basic shapes in the list.
            Select Case udtStyleText.UStyle
                ' These two styles stop here with only their basic shapes. The selection has to be
                ' set before the Return because the final assignment below is skipped.
                Case "Off Shoulder", "Strapped"
                    lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                    Return
                ' The Raglan decorative list matches the Else list except that it has no "Cowl"
                ' and no "Inverted Triangle".
                Case "Raglan"
                    lstBNeckStyles.Items.Add("Bell", lngImage)
                    lstBNeckStyles.Items.Add("Double Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Double Keyhole", lngImage)
                    lstBNeckStyles.Items.Add("Double Triangle", lngImage)
                    lstBNeckStyles.Items.Add("Double Pointed", lngImage)
                    lstBNeckStyles.Items.Add("Heart", lngImage)
                    lstBNeckStyles.Items.Add("Hexagon", lngImage)
                    lstBNeckStyles.Items.Add("Horseshoe", lngImage)
                    lstBNeckStyles.Items.Add("Knotted", lngImage)
                    lstBNeckStyles.Items.Add("Laced", lngImage)
                    lstBNeckStyles.Items.Add("Open Cowl", lngImage)
                    lstBNeckStyles.Items.Add("Open Scalloped", lngImage)
                    lstBNeckStyles.Items.Add("Open Square", lngImage)
                    lstBNeckStyles.Items.Add("Oval", lngImage)
                    lstBNeckStyles.Items.Add("Petal", lngImage)
                    lstBNeckStyles.Items.Add("Plunge", lngImage)
                    lstBNeckStyles.Items.Add("Pointed", lngImage)
                    lstBNeckStyles.Items.Add("Rounded Square", lngImage)
                    lstBNeckStyles.Items.Add("Scalloped", lngImage)
                    lstBNeckStyles.Items.Add("Star", lngImage)
                    lstBNeckStyles.Items.Add("Sweetheart", lngImage)
                    lstBNeckStyles.Items.Add("Teardrop", lngImage)
                    lstBNeckStyles.Items.Add("Wide Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Wide Vee", lngImage)
                Case Else
                    lstBNeckStyles.Items.Add("Bell", lngImage)
                    lstBNeckStyles.Items.Add("Cowl", lngImage)
                    lstBNeckStyles.Items.Add("Double Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Double Keyhole", lngImage)
                    lstBNeckStyles.Items.Add("Double Triangle", lngImage)
                    lstBNeckStyles.Items.Add("Double Pointed", lngImage)
                    lstBNeckStyles.Items.Add("Heart", lngImage)
                    lstBNeckStyles.Items.Add("Hexagon", lngImage)
                    lstBNeckStyles.Items.Add("Horseshoe", lngImage)
                    lstBNeckStyles.Items.Add("Inverted Triangle", lngImage)
                    lstBNeckStyles.Items.Add("Knotted", lngImage)
                    lstBNeckStyles.Items.Add("Laced", lngImage)
                    lstBNeckStyles.Items.Add("Open Cowl", lngImage)
                    lstBNeckStyles.Items.Add("Open Scalloped", lngImage)
                    lstBNeckStyles.Items.Add("Open Square", lngImage)
                    lstBNeckStyles.Items.Add("Oval", lngImage)
                    lstBNeckStyles.Items.Add("Petal", lngImage)
                    lstBNeckStyles.Items.Add("Plunge", lngImage)
                    lstBNeckStyles.Items.Add("Pointed", lngImage)
                    lstBNeckStyles.Items.Add("Rounded Square", lngImage)
                    lstBNeckStyles.Items.Add("Scalloped", lngImage)
                    lstBNeckStyles.Items.Add("Star", lngImage)
                    lstBNeckStyles.Items.Add("Sweetheart", lngImage)
                    lstBNeckStyles.Items.Add("Teardrop", lngImage)
                    lstBNeckStyles.Items.Add("Wide Diamond", lngImage)
                    lstBNeckStyles.Items.Add("Wide Vee", lngImage)
            End Select

            ' Reselects the stored back neckline by matching its text against the string items
            ' just added.
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

        Catch ex As Exception
            ' The running method's name is sent to the error handler so the report shows which
            ' loader failed.
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMsg, ex)
        End Try

    End Sub

    ''===========================================================
    Friend Sub LoadHistoricSleevesListBox()
        ' All sleeve entries share this image index, which differs from the neckline and cuff
        ' indexes.
        Dim lngImage As Integer = 5

        Try

            ' Clearing matters because the set of sleeves changes completely from one style to the
            ' next.
            lstSleeveStyles.Items.Clear()

            ' Only exact UStyle matches get a specific list. Any other value falls to Case Else,
            ' which is the only branch that offers "No Sleeve".
            Select Case udtStyleText.UStyle
                Case "11th Gown"
                    lstSleeveStyles.Items.Add("Sleeve 1", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 2", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 3", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 4", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 5", lngImage)
                Case "12th Early Gown"
                    lstSleeveStyles.Items.Add("Sleeve 1", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 2", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 3", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 4", lngImage)
                ' "Pellison 2" gets the first three numbered sleeves, a subset of the Else list.
                Case "Pellison 2"
                    lstSleeveStyles.Items.Add("Sleeve 1", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 2", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 3", lngImage)
                ' These three styles use named sleeves rather than numbers. Each of them offers
                ' "Gathered", which the cuff loader treats as a special case regardless of UStyle.
                Case "19th Early Gown"
                    lstSleeveStyles.Items.Add("Gathered", lngImage)
                    lstSleeveStyles.Items.Add("Split", lngImage)
                    lstSleeveStyles.Items.Add("Shirred", lngImage)
                    lstSleeveStyles.Items.Add("Cut On Cuff", lngImage)
                    lstSleeveStyles.Items.Add("Juliet", lngImage)
                    lstSleeveStyles.Items.Add("Winged", lngImage)
                Case "Classic Chemise"
                    lstSleeveStyles.Items.Add("Straight", lngImage)
                    lstSleeveStyles.Items.Add("Gathered", lngImage)
                    lstSleeveStyles.Items.Add("Tapered", lngImage)
                Case "Shift"
                    lstSleeveStyles.Items.Add("Gathered", lngImage)
                    lstSleeveStyles.Items.Add("Tapered", lngImage)
                    lstSleeveStyles.Items.Add("Cap", lngImage)
                ' Case Else yields eleven entries: "No Sleeve" followed by "Sleeve 1" through
                ' "Sleeve 10".
                Case Else
                    lstSleeveStyles.Items.Add("No Sleeve", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 1", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 2", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 3", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 4", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 5", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 6", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 7", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 8", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 9", lngImage)
                    lstSleeveStyles.Items.Add("Sleeve 10", lngImage)
            End Select

            ' The stored sleeve is reselected by text. Because the cuff loader reads this same
            ' field, the cuff list follows the sleeve held in udtStyleText.
            lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMsg, ex)
        End Try

    End Sub

    ''===========================================================
    Friend Sub LoadHistoricSleeveCuffsListBox()
        ' All cuff entries share this image index.
        Dim lngImage As Integer = 7

        Try

            lstSleeveCuffStyles.Items.Clear()

            ' SleeveStyle is checked before UStyle, so a "Gathered" sleeve overrides the per-style
            ' lists. For example, Classic Chemise with Gathered gets five cuffs (adding Ruffle and
            ' Flounce) instead of its usual three.
            Select Case udtStyleText.SleeveStyle
                Case "Gathered"
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Ruffle", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)
                    ' The selection is set before the Return because the final assignment at the
                    ' end of the Try is skipped on this path.
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    Return
            End Select

            ' For any sleeve other than "Gathered", the garment style alone decides which cuffs
            ' are offered.
            Select Case udtStyleText.UStyle

                ' These three styles offer no "No Finish" option and list Band before Barrel,
                ' unlike every other branch.
                Case "17th Mid Gown", "17th Mantua", "18th Early Gown"
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Fold Back", lngImage)

                ' This style swaps "Fold Back" for "Flounce" compared with the branch above.
                Case "18th Late Gown"
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)

                ' This gives the same five cuffs as the Gathered branch, so for this style the
                ' Gathered override does not change the list.
                Case "19th Early Gown"
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Ruffle", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)

                ' These three chemise styles offer only the three plainest finishes.
                Case "Classic Chemise", "Yoked Chemise", "Raglan Chemise"
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)

                ' These styles get the same seven cuffs as Case Else. They are listed by name, so
                ' this branch can be changed apart from the default.
                Case "Dolman Chemise", "17th Early Gown 2", "19th Mid Gown 1", "19th Mid Gown 2", "19th Late Gown"
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Stand Out", lngImage)
                    lstSleeveCuffStyles.Items.Add("Fold Back", lngImage)
                    lstSleeveCuffStyles.Items.Add("Ruffle", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)

                ' Shift gets the same five cuffs as the Gathered branch.
                Case "Shift"
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Ruffle", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)

                ' Any unmatched or empty UStyle gets all seven finishes.
                Case Else
                    lstSleeveCuffStyles.Items.Add("No Finish", lngImage)
                    lstSleeveCuffStyles.Items.Add("Barrel", lngImage)
                    lstSleeveCuffStyles.Items.Add("Band", lngImage)
                    lstSleeveCuffStyles.Items.Add("Stand Out", lngImage)
                    lstSleeveCuffStyles.Items.Add("Fold Back", lngImage)
                    lstSleeveCuffStyles.Items.Add("Ruffle", lngImage)
                    lstSleeveCuffStyles.Items.Add("Flounce", lngImage)
            End Select

            ' Reselects the stored cuff by text when the UStyle branch was the one that ran.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

        Catch ex As Exception
            ' Error handling is the same as in the other loaders, so a failure reports this
            ' method's name.
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strMsg, ex)
        End Try

    End Sub

End Module
