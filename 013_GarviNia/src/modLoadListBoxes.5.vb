' Refills the front-neckline list box with the neckline names allowed for the front dart setting
' in udtStyle.FDarts, then reselects the neckline text stored in udtStyleText.FNeckline. One
' Select Case picks a hard-coded name list for each dart value or group of values. Inside some
' lists, giGarmentType removes individual names, and for dart value 6 the numeric
' udtStyle.FNeckline picks between two lists. Dart values with no case of their own go to
' LoadFrontNecklinesListBox. All of this reads shared module-level state rather than parameters,
' so udtStyle, udtStyleText and giGarmentType must be set before the call.
Imports DevExpress.XtraEditors

Partial Module modLoadListBoxes
    ''' <summary>
    ''' Takes no arguments and returns nothing. Its whole result is the new contents and selection
    ''' of lstFNeckStyles. Because the lists depend on udtStyle.FDarts and giGarmentType, callers
    ''' need to run it again after either value changes, or the list will show names from the
    ''' previous setting.
    ''' </summary>
    Friend Sub LoadFrontNecklinesByDartStyles()
        ' Each Add call in this method passes this one value as its image index, and the value is
        ' never reassigned. Every entry therefore shows the same image whatever the branch. To
        ' change that image, edit this single constant rather than the individual Add calls.
        Dim iImageIndex As Integer = 6
        Try
            ' Each case clears the list itself instead of sharing one Clear before the Select.
            ' That leaves the Case Else path free to hand the list over untouched to
            ' LoadFrontNecklinesListBox. A new case must start with its own Clear, or its names
            ' will be appended after whatever the list already holds.
            Select Case udtStyle.FDarts
                ' The shortest fixed list in the method, with six entries and no garment-type
                ' filtering. Of these six, Horseshoe also appears in the lists for dart values 3,
                ' 5, 16 and the 24/25 branch of dart value 6.
                Case 7 'empire
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Horseshoe", iImageIndex)

                ' Three dart values share one list, the longest unconditioned branch: 46 fixed
                ' names plus up to three filtered by giGarmentType. Worked count: garment type 1
                ' keeps Draped, Straight and Sabrina for 49 entries. Type 5 drops Draped for 48.
                ' Type 4 drops Straight and Sabrina for 47.
                Case 3, 5, 16 'norm
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Funnel", iImageIndex)
                    lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    ' Draped is skipped only when giGarmentType is 5. It appears in no other
                    ' branch of this method, so any other dart value never offers it.
                    If giGarmentType <> 5 Then lstFNeckStyles.Items.Add("Draped", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Horseshoe", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    ' Straight and the following Sabrina are each guarded by the same test and are
                    ' dropped together when giGarmentType is 4. The two lines must be kept in step
                    ' if the rule changes.
                    If giGarmentType <> 4 Then lstFNeckStyles.Items.Add("Straight", iImageIndex)
                    If giGarmentType <> 4 Then lstFNeckStyles.Items.Add("Sabrina", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    ' Every branch that ends with Tunic adds the Diagonal through Tunic names in
                    ' the same relative order, apart from the shorter lists for dart values 7, 14
                    ' and 15/18. Keeping the order consistent means the lists differ only in their
                    ' inserted or missing names.
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' Compared with the 3/5/16 list, this one leaves out Boat, Vee Boat, Funnel,
                ' Draped, Horseshoe, Straight and Sabrina and adds Vee Front. It holds 42 fixed
                ' names, or 43 when Vee Front passes its garment-type test.
                Case 4  'tents
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    ' Vee Front exists only in this branch. The VB And here is not
                    ' short-circuiting, but both sides are plain comparisons, so evaluating both
                    ' is harmless. Worked example: with giGarmentType 3, the test is True And
                    ' False, which is False, so the name is skipped. With type 1 both sides are
                    ' True and it is added.
                    If giGarmentType <> 5 And giGarmentType <> 3 Then lstFNeckStyles.Items.Add("Vee Front", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' Same names as the dart-value-4 list, but without Built Up and Vee Front, giving
                ' 41 entries with no garment-type filtering.
                Case 8 'slim
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' Same names as the 3/5/16 list with three differences: Draped and Horseshoe are
                ' removed, and Straight is added without the giGarmentType check while Sabrina is
                ' left out. That gives 46 entries whatever the garment type.
                Case 9 'latefull
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Funnel", iImageIndex)
                    lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    ' Unlike the 3/5/16 and 6 lists, Straight is added here without the
                    ' garment-type-4 check, and no Sabrina follows it.
                    lstFNeckStyles.Items.Add("Straight", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' Identical to the dart-value-4 list except that Vee Front is never added, giving
                ' 42 entries. A change to one of these two lists usually needs the same change in
                ' the other.
                Case 13
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' The list is cleared before the inner Select so that both inner branches start
                ' from an empty list. Here the choice of list depends on the current numeric front
                ' neckline as well as on the dart value.
                Case 6 'synchro
                    lstFNeckStyles.Items.Clear()
                    ' Uses the numeric udtStyle.FNeckline, while the final reselection uses the
                    ' text in udtStyleText.FNeckline. The two are separate fields, so both must
                    ' describe the same neckline for the selection to land on a listed name.
                    Select Case udtStyle.FNeckline
                        Case 24, 25 'special base division and synch
                            ' Neckline values 24 and 25 get the 3/5/16 list minus Draped, plus
                            ' Pleated and Shirred. That is 48 fixed entries, or 50 when
                            ' giGarmentType is not 4.
                            lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                            lstFNeckStyles.Items.Add("Crew", iImageIndex)
                            lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                            lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                            lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                            lstFNeckStyles.Items.Add("Boat", iImageIndex)
                            lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                            lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                            lstFNeckStyles.Items.Add("Square", iImageIndex)
                            lstFNeckStyles.Items.Add("Funnel", iImageIndex)
                            lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                            lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                            lstFNeckStyles.Items.Add("Sally", iImageIndex)
                            lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                            lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                            lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                            lstFNeckStyles.Items.Add("Horseshoe", iImageIndex)
                            lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                            lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                            lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                            lstFNeckStyles.Items.Add("Band", iImageIndex)
                            ' Pleated and Shirred are offered in this branch alone. No other dart
                            ' value lists them.
                            lstFNeckStyles.Items.Add("Pleated", iImageIndex)
                            lstFNeckStyles.Items.Add("Shirred", iImageIndex)
                            ' The same paired garment-type-4 filter as in the 3/5/16 list.
                            ' Straight and Sabrina appear or disappear together.
                            If giGarmentType <> 4 Then lstFNeckStyles.Items.Add("Straight", iImageIndex)
                            If giGarmentType <> 4 Then lstFNeckStyles.Items.Add("Sabrina", iImageIndex)
                            lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                            lstFNeckStyles.Items.Add("Taj", iImageIndex)
                            lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                            lstFNeckStyles.Items.Add("Bell", iImageIndex)
                            lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                            lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                            lstFNeckStyles.Items.Add("Heart", iImageIndex)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                            lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                            lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                            lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                            lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                            lstFNeckStyles.Items.Add("Oval", iImageIndex)
                            lstFNeckStyles.Items.Add("Petal", iImageIndex)
                            lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                            lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                            lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                            lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                            lstFNeckStyles.Items.Add("Star", iImageIndex)
                            lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                            lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                        ' Any FNeckline other than 24 or 25 leaves just Jewel and Scoop. If the
                        ' stored neckline text is something else, it will not be among these two
                        ' entries when the selection is restored below.
                        Case Else 'special curved dart openings
                            lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                            lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    End Select

                ' Same names as the dart-value-9 list without Straight: the 3/5/16 list minus
                ' Draped, Horseshoe, Straight and Sabrina. That leaves 45 entries with no
                ' garment-type filtering.
                Case 10
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Funnel", iImageIndex)
                    lstFNeckStyles.Items.Add("Built Up", iImageIndex)
                    lstFNeckStyles.Items.Add("Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Sally", iImageIndex)
                    lstFNeckStyles.Items.Add("Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Diamond", iImageIndex)
                    lstFNeckStyles.Items.Add("Lapel", iImageIndex)
                    lstFNeckStyles.Items.Add("Shawl", iImageIndex)
                    lstFNeckStyles.Items.Add("Surplice", iImageIndex)
                    lstFNeckStyles.Items.Add("Band", iImageIndex)
                    lstFNeckStyles.Items.Add("Stepped", iImageIndex)
                    lstFNeckStyles.Items.Add("Taj", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal", iImageIndex)
                    lstFNeckStyles.Items.Add("Bell", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Shelley", iImageIndex)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iImageIndex)
                    lstFNeckStyles.Items.Add("Double Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Heart", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Petal", iImageIndex)
                    lstFNeckStyles.Items.Add("Plunge", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Rounded Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Scalloped", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' A reduced list of 14 names: the first ten common names plus Notched Square,
                ' Notched Vee, Pointed Sweetheart and Star.
                Case 14 'princ
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)

                ' Dart values 15 and 18 share a 21-name list. It starts with the same ten names as
                ' the dart-value-14 list and adds a wider set of the later shapes, ending with
                ' Tunic. None of its entries depends on giGarmentType.
                Case 15, 18
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImageIndex)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Crew", iImageIndex)
                    lstFNeckStyles.Items.Add("Scoop", iImageIndex)
                    lstFNeckStyles.Items.Add("Straight Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Curved Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Vee Boat", iImageIndex)
                    lstFNeckStyles.Items.Add("Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Inverted Triangle", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Notched Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Open Square", iImageIndex)
                    lstFNeckStyles.Items.Add("Oval", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", iImageIndex)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iImageIndex)
                    lstFNeckStyles.Items.Add("Star", iImageIndex)
                    lstFNeckStyles.Items.Add("Teardrop", iImageIndex)
                    lstFNeckStyles.Items.Add("Tunic", iImageIndex)

                ' Reached for any dart value without its own case, including values not listed
                ' here at all. No Clear is done on this path, so the list's contents come entirely
                ' from LoadFrontNecklinesListBox.
                Case Else
                    'no change to dart opening
                    Call LoadFrontNecklinesListBox()

            End Select
            ' Runs after every branch, including Case Else, because each Clear drops the earlier
            ' selection. The match is made by item value, not position, so the garment-type
            ' filters shifting later entries up or down do not change which name is sought.
            ' Example: with dart value 3 and garment type 4, Stepped moves two places earlier but
            ' is still found by its text.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception
            ' Any exception from the Adds, the nested call or the selection is passed to
            ' GeneralError together with this method's name, found through reflection. Entries
            ' added before the failure stay in the list, because nothing clears them here.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
