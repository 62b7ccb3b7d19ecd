' Fills the front-neckline list box with the neckline names allowed for the garment being styled,
' then reselects the neckline already stored for it. Shared state from outside this module decides
' the names. When the front has a yoke, udtStyle.FYoke and udtStyle.YokeSeam pick a short
' yoke-only list. Otherwise udtStyleText.UStyle picks a base list, giGarmentType adds or drops
' single names inside it, and a second pass over UStyle appends a block of extra shaped necklines.
' Every path that finishes clears the list, fills it and only then sets SelectedItem, because the
' stored neckline can only match an entry that is already present.
Imports DevExpress.XtraEditors

Partial Module modLoadListBoxes
    'Purpose:   This Module performs the following functions:
    '           1) Load Style ListBoxes.
    Friend Sub LoadFrontNecklinesListBox()
        ' Every Add call below passes this same value as its second argument, so all
        ' front-neckline entries share it. Changing it here changes every entry at once; giving
        ' one entry a different value means editing that Add call. It is a local, declared again
        ' on each call, so other loaders in the module do not see it.
        Dim clrRECORD_GROUP_GOLD As Integer = 6

        ' The Try covers the whole fill. If Clear, an Add or the selection throws, control jumps
        ' straight to the Catch. The list is left holding whatever had been added up to that
        ' point, and no stored neckline is reselected.
        Try

            ' Clearing first is what lets the method be called again when the style changes.
            ' Without it, each call would append a second copy of the names behind the old ones,
            ' and the new list would be mixed with entries from the previous style.
            lstFNeckStyles.Items.Clear()

            'Set neckstyles depending upon yoke
            If udtStyle.FYoke Then
                ' With a front yoke, UStyle is ignored entirely and YokeSeam alone decides the
                ' list. The value 1 gives 3 entries and 2 gives 7. Any other value, including 0 or
                ' a negative number, falls to Case Else and gives 10. Each shorter list keeps the
                ' longer list's names in the same relative order.
                Select Case udtStyle.YokeSeam
                    ' Smallest yoke list: only Jewel, Crew and Boat. Compared with the YokeSeam 2
                    ' list it drops Jeweled Vee, both straight and curved Vee, and Vee Boat.
                    Case 1
                        lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    ' Compared with the Case Else list, this drops Scoop, Sweetheart and Square
                    ' and keeps the other seven names in the same order.
                    Case 2
                        lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    ' Reached for every YokeSeam value except 1 and 2. It is the widest yoke list,
                    ' but it still has none of the shaped extras that non-yoke styles receive
                    ' further down.
                    Case Else
                        lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                        lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                End Select

                'ver 3.9.17
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

                ' The yoke list is final at this point and its selection has already been set just
                ' above. Leaving here stops the UStyle lists and the shaped extras from being
                ' appended after the yoke names. A yoke front therefore never offers entries such
                ' as Bell or Funnel.
                Exit Sub
            End If

            'Set front neckline styles according to style
            Select Case udtStyleText.UStyle
                ' Strapless gets only these 4 names. Bra Top is offered for no other style.
                ' Strapless is also in the early-exit group of the second pass, so the final list
                ' stays at exactly these 4 entries.
                Case "Strapless"
                    lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Bra Top", clrRECORD_GROUP_GOLD)

                ' Twenty-five names with no garment-type filters, so the list is the same for
                ' every giGarmentType. It has no Pleated, Shirred, Draped, Cowl or Vee Front. The
                ' second pass falls to its Case Else and adds 21 shaped extras, for 46 entries in
                ' all.
                Case "Side Placket"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' The Side Placket list plus Pleated and Shirred, placed between Band and Stepped,
                ' for 27 unfiltered names. The second pass adds its Case Else extras, giving 48
                ' entries.
                Case "Weskit"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pleated", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shirred", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Both names share one list of 24 unfiltered entries. It is the Side Placket list
                ' without Surplice. Both styles then receive the 21 Case Else extras from the
                ' second pass.
                Case "Panel", "Blazer"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Same as the Panel/Blazer list, except for one conditional Vee Front that sits
                ' between Taj and Diagonal. The base list is therefore 24 or 25 entries depending
                ' on giGarmentType.
                Case "Box"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    ' Comparison binds tighter than Not in Visual Basic, so this reads as "not 5
                    ' and not 3". Vee Front is added for every giGarmentType except 5 and 3: types
                    ' 1, 2, 4 or 7 add it, and 3 skips it. The same pattern is repeated in many
                    ' cases below.
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Thirty-one names, 6 of them filtered by garment type. Draped, Cowl and Pleated
                ' Cowl are dropped for 4 and 5; Surplice and Band for 5; Vee Front for 5 and 3.
                ' Worked counts: type 5 gives 25, type 4 gives 28, type 3 gives 30, and type 1
                ' gives all 31, before the 21 extras.
                Case "Sleeveless"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    ' Draped is added unless giGarmentType is 4 or 5. Its position between Sally
                    ' and Triangle is fixed by where this line sits, because the list shows
                    ' entries in insertion order.
                    If Not giGarmentType = 4 And Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    ' Surplice and Band are dropped only for type 5. Cowl and Pleated Cowl are
                    ' dropped for both 5 and 4. So a type 4 garment keeps Surplice and Band but
                    ' loses both cowls.
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Cowl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Pleated Cowl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pleated", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shirred", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Uses the Sleeveless filters unchanged but has no Funnel, Pleated or Shirred. The
                ' list is 28 entries at most and 22 for type 5, which loses Draped, Surplice,
                ' Band, both cowls and Vee Front. The second pass then appends the Case Else
                ' extras.
                Case "Tee Shirt"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    ' Same Draped rule as in Sleeveless: it appears for every garment type except
                    ' 4 and 5.
                    If Not giGarmentType = 4 And Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Cowl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Pleated Cowl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Only 4 entries. Dress Shirt is in the early-exit group of the second pass, so
                ' nothing else is ever added and the selection is set there.
                Case "Dress Shirt"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                ' Eight unfiltered names here. The second pass has its own Inset Yoke case that
                ' adds 11 shaped names, for 19 entries in total.
                Case "Inset Yoke"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)

                ' Twenty-six names for most garment types. Unlike the other broad lists, it has no
                ' Band, Draped, Cowl or Vee Front. Only type 2 grows to 28, gaining Straight and
                ' Sabrina.
                Case "Peplum"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    ' This is a positive test, unlike the Not tests elsewhere. Only giGarmentType
                    ' 2 gets Straight and Sabrina, placed between Surplice and Pleated, and every
                    ' other value gets neither.
                    If giGarmentType = 2 Then lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                    If giGarmentType = 2 Then lstFNeckStyles.Items.Add("Sabrina", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pleated", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shirred", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' The Peplum list plus the usual conditional Vee Front before Diagonal. Type 2
                ' gets Straight, Sabrina and Vee Front, for 29 entries. Type 3 gets none of the
                ' three and has 26. Type 1 gets only Vee Front and has 27.
                Case "Crop Top", "Cropped"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If giGarmentType = 2 Then lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                    If giGarmentType = 2 Then lstFNeckStyles.Items.Add("Sabrina", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pleated", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shirred", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Twenty-two unfiltered names ending at Taj. There is no Surplice, Band or
                ' Diagonal, which most broad lists include. Its own case in the second pass adds
                ' 18 extras.
                Case "Tie Front"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)

                ' Five style names share this list. Compared with the broad lists it has no Boat,
                ' Vee Boat, Funnel or Built Up. Surplice and Band are dropped for type 5, and Vee
                ' Front for 5 and 3, so the list runs from 19 to 22 entries.
                Case "Oversized", "Oversized Shirt", "Casual Shirt", "Casual", "Caftan"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Fourteen unfiltered names. Vee Boat is offered here while plain Boat is not. The
                ' vest case in the second pass adds 19 more, giving 33.
                Case "Pinafore Vest"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)

                ' The Pinafore Vest list plus Built Up, Shelley, Sally, Horseshoe, Lapel and
                ' Shawl, for 20 unfiltered names. It shares the 19 vest extras in the second pass,
                ' giving 39.
                Case "Classic Vest"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)

                ' Twenty-two fixed names, then a three-name block for some garment types, then the
                ' usual tail. Worked counts: type 2 gives 29, type 3 gives 28 because it gets the
                ' block but not Vee Front, type 1 gives 26, and type 5 gives 25.
                Case "Swing", "Tent", "Waistband"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    ' Only the listed values 2, 3 and 7 add Draped, Straight and Sabrina. There is
                    ' no Case Else, so any other giGarmentType adds nothing at this point and the
                    ' tail follows straight after Band.
                    Select Case giGarmentType
                        Case 2, 3, 7
                            lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                            lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                            lstFNeckStyles.Items.Add("Sabrina", clrRECORD_GROUP_GOLD)
                    End Select
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Twenty-one unfiltered names. Like the Oversized group it lacks Boat, Vee Boat,
                ' Funnel and Built Up. Here, however, Surplice and Band are always present, and
                ' Vee Front is never offered.
                Case "Yoked Swing", "Cape", "Swing Cape", "Poncho"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Five names only. Capelet is in the early-exit group of the second pass, so the
                ' list is final here.
                Case "Capelet"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                ' Draped is unconditional here, unlike in Sleeveless and Tee Shirt. Only Surplice
                ' and Band (dropped for type 5) and Vee Front (dropped for 5 and 3) vary. The list
                ' is 27 entries at most and 24 for type 5.
                Case "Tank"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Just Straight Vee and Straight. Sundress is in the early-exit group, so these 2
                ' are the whole list.
                Case "Sundress"
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                ' Nineteen names at most: 17 for type 5, 18 for type 3. The second pass has a
                ' Halter case with 19 extras, including Plunge, which vests do not get.
                Case "Halter"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

                ' Three styles share the Tank list without Draped: 26 names at most and 23 for
                ' type 5. They then receive the Case Else extras.
                Case "Dolman", "Kimono", "Jumper"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' A short list of 12 names at most. It has no Jeweled Vee, Boat or Diagonal. When
                ' Vee Front is added it becomes the last base entry, since nothing follows it in
                ' this case.
                Case "Raglan"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                ' Four names, kept as the final list by the early exit in the second pass.
                Case "Strapped"
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                ' Two names, kept as the final list by the early exit in the second pass.
                Case "Off Shoulder"
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                ' Thirty names. Draped, Straight and Sabrina are always present here. Only Vee
                ' Front depends on giGarmentType, so the list has 29 entries for types 5 and 3 and
                ' 30 otherwise.
                Case "Slant Seam"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sabrina", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Twenty-one names with no garment-type filters. They are followed by the 21 Case
                ' Else extras.
                Case "Straight Arm"
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)
                ' Used for any UStyle not named in an earlier case. Its filters differ from
                ' Sleeveless. Draped is dropped only for type 5, so type 4 keeps Draped but still
                ' loses both cowls. Surplice, Straight and Sabrina are always present.
                Case Else
                    lstFNeckStyles.Items.Add("Jewel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Jeweled Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Crew", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Vee Boat", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Funnel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Built Up", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sally", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Draped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diamond", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Horseshoe", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Lapel", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Shawl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Surplice", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 Then lstFNeckStyles.Items.Add("Band", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Cowl", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 4 Then lstFNeckStyles.Items.Add("Pleated Cowl", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Straight", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Sabrina", clrRECORD_GROUP_GOLD)
                    ' A Trench Coat value can only reach this branch, because no earlier case
                    ' names it, so its list omits Pleated and Shirred. Adding a dedicated Trench
                    ' Coat case above would make these two checks unreachable for that style.
                    If Not udtStyleText.UStyle = "Trench Coat" Then lstFNeckStyles.Items.Add("Pleated", clrRECORD_GROUP_GOLD)
                    If Not udtStyleText.UStyle = "Trench Coat" Then lstFNeckStyles.Items.Add("Shirred", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Stepped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Taj", clrRECORD_GROUP_GOLD)
                    If Not giGarmentType = 5 And Not giGarmentType = 3 Then lstFNeckStyles.Items.Add("Vee Front", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal", clrRECORD_GROUP_GOLD)

            End Select

            ' Second pass over the same UStyle. It appends shaped necklines after the base list,
            ' so they always appear below names such as Diagonal. None of these names occurs in
            ' any base list, so no entry is added twice by the two passes.
            Select Case udtStyleText.UStyle
                ' Both vest styles get these 19 names. They do not get Plunge or Tunic, which the
                ' Case Else group offers.
                Case "Pinafore Vest", "Classic Vest"
                    lstFNeckStyles.Items.Add("Bell", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Double Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Heart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Inverted Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Open Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Oval", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Petal", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Rounded Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scalloped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Star", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Teardrop", clrRECORD_GROUP_GOLD)
                ' Nineteen names. Unlike the vests, Halter gets Plunge but not Curved Shelley, and
                ' Tunic is not offered.
                Case "Halter"
                    lstFNeckStyles.Items.Add("Bell", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Double Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Heart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Inverted Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Open Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Oval", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Petal", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Plunge", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Rounded Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scalloped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Star", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Teardrop", clrRECORD_GROUP_GOLD)
                ' These six styles keep only their base list. Exit Sub skips the selection at the
                ' end of the method, so the stored neckline has to be selected here instead. A
                ' style that is added to this group without that line would be left with no
                ' restored selection.
                Case "Dress Shirt", "Capelet", "Sundress", "Strapped", "Off Shoulder", "Strapless"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    Exit Sub
                ' The narrowest extra set: 11 names. Curved Shelley, Heart, Plunge and Tunic are
                ' among those left out.
                Case "Inset Yoke"
                    lstFNeckStyles.Items.Add("Bell", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Inverted Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Oval", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Petal", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scalloped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Star", clrRECORD_GROUP_GOLD)

                ' Eighteen names. They lack Diagonal Keyhole, Plunge and Tunic.
                Case "Tie Front"
                    lstFNeckStyles.Items.Add("Bell", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Double Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Heart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Inverted Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Open Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Oval", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Petal", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Rounded Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scalloped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Star", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Teardrop", clrRECORD_GROUP_GOLD)

                ' Every style not named above, including a UStyle that matched no base case, gets
                ' all 21 names. This is the only place Tunic is offered. For example, Side Placket
                ' ends with 25 plus 21, which is 46 entries, and then the stored neckline is
                ' selected from that full list.
                Case Else
                    lstFNeckStyles.Items.Add("Bell", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Curved Shelley", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Double Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Heart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Inverted Triangle", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Scoop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Notched Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Open Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Oval", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Petal", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Plunge", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Rounded Square", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Scalloped", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Star", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Teardrop", clrRECORD_GROUP_GOLD)
                    lstFNeckStyles.Items.Add("Tunic", clrRECORD_GROUP_GOLD)

            End Select

            'ver 3.9.17
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception
            ' The method name is read by reflection, so GeneralError is handed
            ' "LoadFrontNecklinesListBox" along with the exception, and the string follows any
            ' rename of this method. The exception is not rethrown, so the caller returns
            ' normally.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

End Module
