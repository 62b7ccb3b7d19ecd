' Fills the front neckline list box for the current style and then selects the neckline held in
' udtStyleText.FNeckline. The single method reads state that is set elsewhere: udtStyle.FYoke and
' udtStyle.YokeSeam for yoke designs, udtStyleText.UStyle for the style name, and giGarmentType,
' which adds or withholds a few entries. For a non-yoke style it builds a base list and then,
' unless the style is one of four short styles, appends a block of preset necklines. The list is
' cleared first, so every call rebuilds it from scratch. FNeckline has to be set before the call,
' because it is read only at the end to make the selection.
Imports System.Data.SqlServerCe
Imports System
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Module modLoadListBoxes

    ''' <summary>
    ''' Rebuilds lstFNeckStyles in two passes over udtStyleText.UStyle. The first Select Case picks
    ''' a base list. The second appends a preset block. Yoke designs and four short styles leave
    ''' early, and each of the three exit paths sets the selection just before it returns. Each Add
    ''' appends after the previous one, so the code order of the Add lines is the order the list is
    ''' built in. For example, Sleeveless with giGarmentType 2 gets 29 base entries and then 21
    ''' presets, 50 in all.
    ''' </summary>
    Friend Sub LoadFrontNecklinesListBox()

        ' This value is the second argument of every Add call in the method, yoke lists included,
        ' so a change here reaches every entry at once.
        Dim myLen As Integer = 6

        ' The whole rebuild sits in one Try, Clear included. If an exception occurs after Clear,
        ' the list keeps whatever was added up to that point, and the final selection step does
        ' not run.
        Try

            'clear collection
            lstFNeckStyles.Items.Clear()

            'yoke - restricted items
            If udtStyle.FYoke Then
                ' Yoke designs get only this short list and leave the method here. That skips the
                ' preset section, so the stored neckline is reselected before leaving. Seam value
                ' 3 gives three entries and 2 gives seven. Any other value, zero included, gives
                ' the ten-entry list.
                Select Case udtStyle.YokeSeam
                    ' These three entries also appear, in the same order, in the seven-entry and
                    ' ten-entry lists below and in the Puzzle base list.
                    Case 3
                        lstFNeckStyles.Items.Add("Jewel", myLen)
                        lstFNeckStyles.Items.Add("Crew", myLen)
                        lstFNeckStyles.Items.Add("Boat", myLen)
                    ' The seven entries are the ten-entry list without Scoop, Sweetheart and
                    ' Square, and the rest keep their relative order.
                    Case 2
                        lstFNeckStyles.Items.Add("Jewel", myLen)
                        lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                        lstFNeckStyles.Items.Add("Crew", myLen)
                        lstFNeckStyles.Items.Add("Straight Vee", myLen)
                        lstFNeckStyles.Items.Add("Curved Vee", myLen)
                        lstFNeckStyles.Items.Add("Boat", myLen)
                        lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    ' These ten entries match, in the same order, the first ten entries of most
                    ' non-yoke base lists below. The yoke branch runs before UStyle is read, so
                    ' the style name has no effect on what a yoke design sees. A yoke design is
                    ' never offered Funnel, Shelley or any preset shape.
                    Case Else
                        lstFNeckStyles.Items.Add("Jewel", myLen)
                        lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                        lstFNeckStyles.Items.Add("Crew", myLen)
                        lstFNeckStyles.Items.Add("Scoop", myLen)
                        lstFNeckStyles.Items.Add("Straight Vee", myLen)
                        lstFNeckStyles.Items.Add("Curved Vee", myLen)
                        lstFNeckStyles.Items.Add("Boat", myLen)
                        lstFNeckStyles.Items.Add("Vee Boat", myLen)
                        lstFNeckStyles.Items.Add("Sweetheart", myLen)
                        lstFNeckStyles.Items.Add("Square", myLen)

                End Select

                'quit here
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                ' This return also means giGarmentType never changes a yoke list, since every
                ' garment-type test comes after it.
                Exit Sub
            End If

            ' This is the base list. Inside the cases, an Add guarded by "<> 5" is skipped only
            ' when giGarmentType is 5, and an Add guarded by "= 2" runs only when it is 2. Type 2
            ' therefore gets both the "<> 5" entries and the "= 2" entries. Each conditional Add
            ' sits at its own place in the sequence, so the entries that remain keep the same
            ' relative order whichever type is active.
            Select Case udtStyleText.UStyle
                ' Side Placket has no giGarmentType tests, so its 25 entries are the same for
                ' every garment type. It is the only style offered Lapel. Surplice and Band appear
                ' here even for type 5, while the other cases that include them guard them with
                ' "<> 5".
                Case "Side Placket"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Lapel", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    lstFNeckStyles.Items.Add("Surplice", myLen)
                    lstFNeckStyles.Items.Add("Band", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Sleeveless has 24 fixed entries, plus Draped, Surplice, Band and Cowl unless
                ' giGarmentType is 5, plus Vee Front when it is 2. Traced: type 5 gives 24, type 3
                ' gives 28 and type 2 gives 29. The later Case Else then adds 21 presets to each.
                Case "Sleeveless"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    ' Draped is held back for type 5 in every case that offers it: Sleeveless, Tee
                    ' Shirt, Tank and the default list.
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Draped", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Cowl", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Pleated", myLen)
                    lstFNeckStyles.Items.Add("Shirred", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    ' Vee Front is added only for giGarmentType 2. Here and in the other full
                    ' lists it comes just before Diagonal. In Raglan, which has no Diagonal, it is
                    ' the last entry.
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Two style names share this list. Compared with Sleeveless it drops Funnel, Built
                ' Up, Pleated and Shirred, leaving 20 fixed entries. Type 5 gets 20, other types
                ' get 24 and type 2 gets 25, and the 21 default presets are appended afterwards.
                Case "Tee Shirt", "Sweatshirt"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Draped", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Cowl", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Peplum is the only case that adds Straight and Sabrina only for giGarmentType 2.
                ' It has no Draped, Band, Cowl or Vee Front, and Surplice is its only "<> 5"
                ' entry. Counts are 24 for type 5, 25 for other types and 27 for type 2.
                Case "Peplum"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    ' These two Adds sit between Surplice and Pleated, so for type 2 Straight and
                    ' Sabrina appear in the middle of the list rather than at its end.
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Straight", myLen)
                    End If
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Sabrina", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Pleated", myLen)
                    lstFNeckStyles.Items.Add("Shirred", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Tie Front has no giGarmentType tests and, unlike the other full lists, ends at
                ' Taj with no Diagonal. Its 21 entries are always followed by its own 18-entry
                ' preset block, 39 in all.
                Case "Tie Front"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)

                ' Five style names share this list, and a name missing from this Case would fall
                ' to the much longer default list instead. It leaves out Boat, Vee Boat, Funnel,
                ' Built Up, Draped and Cowl. That gives 18 fixed entries, 20 for types other than
                ' 5 and 21 for type 2, before the 21 default presets.
                Case "Oversized Shirt", "Oversized", "Casual Shirt", "Casual", "Caftan"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)


                ' Pinafore Vest keeps Vee Boat but not Boat and has no giGarmentType tests. With
                ' the 19 vest presets below it always ends at 33 entries.
                Case "Pinafore Vest"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)

                ' Classic Vest is the Pinafore list with Built Up, Shelley, Sally, Horseshoe and
                ' Shawl added, 19 entries. It always ends at 38 once the shared vest presets are
                ' appended.
                Case "Classic Vest"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)


                ' Tank matches Sleeveless in order but has no Cowl, Pleated or Shirred. It has 22
                ' fixed entries, 25 for types other than 5 and 26 for type 2, before the 21
                ' default presets.
                Case "Tank"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Draped", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)


                ' Puzzle gets the same three entries as the seam-3 yoke list. The preset pass
                ' below adds nothing for it because it exits early.
                Case "Puzzle"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)

                ' Sundress gets only these two entries. The preset pass leaves before adding any,
                ' so the list is final here.
                Case "Sundress"
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Straight", myLen)

                ' Halter has no Funnel, Built Up, Shelley, Sally, Shawl, Draped, Band or Cowl.
                ' That leaves 17 fixed entries, 18 for types other than 5 and 19 for type 2,
                ' followed by 19 Halter presets.
                Case "Halter"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Three style names share this list. It is the Tank list without Draped: 22 fixed
                ' entries, 24 for types other than 5 and 25 for type 2, followed by the 21 default
                ' presets.
                Case "Dolman", "Kimono", "Jumper"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

                ' Raglan has no Jeweled Vee, Boat, Vee Boat or Diagonal. Because the preset pass
                ' exits for Raglan, the final list holds 10 entries, or 11 when giGarmentType is
                ' 2.
                Case "Raglan"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If

                ' Strapped gets four entries and, like Raglan, Sundress and Puzzle, no presets.
                Case "Strapped"
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)

                ' Ribbing Inset has no giGarmentType tests and ends at Taj with no Diagonal. Its
                ' 20 entries are followed by 19 presets, 39 in all.
                Case "Ribbing Inset"
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)

                ' This is the default base list for any UStyle text not named above. Sabrina and
                ' Straight are added here without a garment-type test, whereas Peplum adds them
                ' only for type 2. The list holds 26 entries for type 5, 30 for other types and 31
                ' for type 2, and the 21 default presets follow.
                Case Else
                    lstFNeckStyles.Items.Add("Jewel", myLen)
                    lstFNeckStyles.Items.Add("Jeweled Vee", myLen)
                    lstFNeckStyles.Items.Add("Crew", myLen)
                    lstFNeckStyles.Items.Add("Scoop", myLen)
                    lstFNeckStyles.Items.Add("Straight Vee", myLen)
                    lstFNeckStyles.Items.Add("Curved Vee", myLen)
                    lstFNeckStyles.Items.Add("Boat", myLen)
                    lstFNeckStyles.Items.Add("Vee Boat", myLen)
                    lstFNeckStyles.Items.Add("Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Square", myLen)
                    lstFNeckStyles.Items.Add("Funnel", myLen)
                    lstFNeckStyles.Items.Add("Built Up", myLen)
                    lstFNeckStyles.Items.Add("Shelley", myLen)
                    lstFNeckStyles.Items.Add("Sally", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Draped", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Triangle", myLen)
                    lstFNeckStyles.Items.Add("Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Diamond", myLen)
                    lstFNeckStyles.Items.Add("Horseshoe", myLen)
                    lstFNeckStyles.Items.Add("Shawl", myLen)
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Surplice", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Band", myLen)
                    End If
                    If giGarmentType <> 5 Then
                        lstFNeckStyles.Items.Add("Cowl", myLen)
                    End If
                    ' Here Sabrina comes before Straight. In Peplum the order is Straight then
                    ' Sabrina.
                    lstFNeckStyles.Items.Add("Sabrina", myLen)
                    lstFNeckStyles.Items.Add("Straight", myLen)
                    lstFNeckStyles.Items.Add("Pleated", myLen)
                    lstFNeckStyles.Items.Add("Shirred", myLen)
                    lstFNeckStyles.Items.Add("Stepped", myLen)
                    lstFNeckStyles.Items.Add("Taj", myLen)
                    If giGarmentType = 2 Then
                        lstFNeckStyles.Items.Add("Vee Front", myLen)
                    End If
                    lstFNeckStyles.Items.Add("Diagonal", myLen)

            End Select

            'inserting preset front necklines
            Select Case udtStyleText.UStyle
                ' This is the preset pass. It appends to the base list and is keyed on the same
                ' UStyle text. A style must be named in both Select Case blocks to get matching
                ' base and preset entries. For example, a new style named only in the first block
                ' falls to Case Else here and receives all 21 presets. The two vest styles share
                ' 19 presets: the default block without Plunge and Tunic.
                Case "Pinafore Vest", "Classic Vest"
                    lstFNeckStyles.Items.Add("Bell", myLen)
                    lstFNeckStyles.Items.Add("Curved Shelley", myLen)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Double Pointed", myLen)
                    lstFNeckStyles.Items.Add("Heart", myLen)
                    lstFNeckStyles.Items.Add("Inverted Triangle", myLen)
                    lstFNeckStyles.Items.Add("Notched Scoop", myLen)
                    lstFNeckStyles.Items.Add("Notched Square", myLen)
                    lstFNeckStyles.Items.Add("Notched Vee", myLen)
                    lstFNeckStyles.Items.Add("Open Square", myLen)
                    lstFNeckStyles.Items.Add("Oval", myLen)
                    lstFNeckStyles.Items.Add("Petal", myLen)
                    lstFNeckStyles.Items.Add("Pointed", myLen)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", myLen)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Rounded Square", myLen)
                    lstFNeckStyles.Items.Add("Scalloped", myLen)
                    lstFNeckStyles.Items.Add("Star", myLen)
                    lstFNeckStyles.Items.Add("Teardrop", myLen)

                ' The Tie Front presets are the vest set without Diagonal Keyhole, 18 entries.
                Case "Tie Front"
                    lstFNeckStyles.Items.Add("Bell", myLen)
                    lstFNeckStyles.Items.Add("Curved Shelley", myLen)
                    lstFNeckStyles.Items.Add("Double Pointed", myLen)
                    lstFNeckStyles.Items.Add("Heart", myLen)
                    lstFNeckStyles.Items.Add("Inverted Triangle", myLen)
                    lstFNeckStyles.Items.Add("Notched Scoop", myLen)
                    lstFNeckStyles.Items.Add("Notched Square", myLen)
                    lstFNeckStyles.Items.Add("Notched Vee", myLen)
                    lstFNeckStyles.Items.Add("Open Square", myLen)
                    lstFNeckStyles.Items.Add("Oval", myLen)
                    lstFNeckStyles.Items.Add("Petal", myLen)
                    lstFNeckStyles.Items.Add("Pointed", myLen)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", myLen)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Rounded Square", myLen)
                    lstFNeckStyles.Items.Add("Scalloped", myLen)
                    lstFNeckStyles.Items.Add("Star", myLen)
                    lstFNeckStyles.Items.Add("Teardrop", myLen)

                ' The Halter presets keep Plunge but drop Curved Shelley and Tunic, 19 entries.
                Case "Halter"
                    lstFNeckStyles.Items.Add("Bell", myLen)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Double Pointed", myLen)
                    lstFNeckStyles.Items.Add("Heart", myLen)
                    lstFNeckStyles.Items.Add("Inverted Triangle", myLen)
                    lstFNeckStyles.Items.Add("Notched Scoop", myLen)
                    lstFNeckStyles.Items.Add("Notched Square", myLen)
                    lstFNeckStyles.Items.Add("Notched Vee", myLen)
                    lstFNeckStyles.Items.Add("Open Square", myLen)
                    lstFNeckStyles.Items.Add("Oval", myLen)
                    lstFNeckStyles.Items.Add("Petal", myLen)
                    lstFNeckStyles.Items.Add("Plunge", myLen)
                    lstFNeckStyles.Items.Add("Pointed", myLen)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", myLen)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Rounded Square", myLen)
                    lstFNeckStyles.Items.Add("Scalloped", myLen)
                    lstFNeckStyles.Items.Add("Star", myLen)
                    lstFNeckStyles.Items.Add("Teardrop", myLen)

                ' The Ribbing Inset presets drop Diagonal Keyhole and Plunge but keep Tunic, 19
                ' entries.
                Case "Ribbing Inset"
                    lstFNeckStyles.Items.Add("Bell", myLen)
                    lstFNeckStyles.Items.Add("Curved Shelley", myLen)
                    lstFNeckStyles.Items.Add("Double Pointed", myLen)
                    lstFNeckStyles.Items.Add("Heart", myLen)
                    lstFNeckStyles.Items.Add("Inverted Triangle", myLen)
                    lstFNeckStyles.Items.Add("Notched Scoop", myLen)
                    lstFNeckStyles.Items.Add("Notched Square", myLen)
                    lstFNeckStyles.Items.Add("Notched Vee", myLen)
                    lstFNeckStyles.Items.Add("Open Square", myLen)
                    lstFNeckStyles.Items.Add("Oval", myLen)
                    lstFNeckStyles.Items.Add("Petal", myLen)
                    lstFNeckStyles.Items.Add("Pointed", myLen)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", myLen)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Rounded Square", myLen)
                    lstFNeckStyles.Items.Add("Scalloped", myLen)
                    lstFNeckStyles.Items.Add("Star", myLen)
                    lstFNeckStyles.Items.Add("Teardrop", myLen)
                    lstFNeckStyles.Items.Add("Tunic", myLen)

                ' These four styles take no presets, so the method selects the stored neckline
                ' here and returns. Without this exit they would fall to Case Else and receive all
                ' 21 presets. A new short base style that should stay short must be named here as
                ' well.
                Case "Raglan", "Strapped", "Sundress", "Puzzle"
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                    Exit Sub

                ' This is the full preset set of 21 entries. It goes to every style not named in
                ' the cases above, including Sleeveless, Tee Shirt, Sweatshirt, Peplum, Tank, Side
                ' Placket, the five shirt-like styles, the Dolman group and the default base list.
                Case Else
                    lstFNeckStyles.Items.Add("Bell", myLen)
                    lstFNeckStyles.Items.Add("Curved Shelley", myLen)
                    lstFNeckStyles.Items.Add("Diagonal Keyhole", myLen)
                    lstFNeckStyles.Items.Add("Double Pointed", myLen)
                    lstFNeckStyles.Items.Add("Heart", myLen)
                    lstFNeckStyles.Items.Add("Inverted Triangle", myLen)
                    lstFNeckStyles.Items.Add("Notched Scoop", myLen)
                    lstFNeckStyles.Items.Add("Notched Square", myLen)
                    lstFNeckStyles.Items.Add("Notched Vee", myLen)
                    lstFNeckStyles.Items.Add("Open Square", myLen)
                    lstFNeckStyles.Items.Add("Oval", myLen)
                    lstFNeckStyles.Items.Add("Petal", myLen)
                    lstFNeckStyles.Items.Add("Plunge", myLen)
                    lstFNeckStyles.Items.Add("Pointed", myLen)
                    lstFNeckStyles.Items.Add("Pointed Up Vee", myLen)
                    lstFNeckStyles.Items.Add("Pointed Sweetheart", myLen)
                    lstFNeckStyles.Items.Add("Rounded Square", myLen)
                    lstFNeckStyles.Items.Add("Scalloped", myLen)
                    lstFNeckStyles.Items.Add("Star", myLen)
                    lstFNeckStyles.Items.Add("Teardrop", myLen)
                    lstFNeckStyles.Items.Add("Tunic", myLen)

            End Select

            ' This selection runs only after both passes. The list was cleared at the start, so
            ' the stored neckline can be chosen only once its entry has been added again. This
            ' assignment appears three times, once for each way the method can finish normally.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception
            ' The method name is found by reflection and passed to GeneralError with the
            ' exception. The exception is not rethrown, so the caller sees an ordinary return
            ' whether or not the rebuild finished.
            Dim myMethod As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(myMethod, ex)
        End Try

    End Sub



End Module
