' Fills the front-neckline list box, lstFNeckStyles, with the neckline names that suit the style
' held in udtStyle, then reselects the neckline name stored in udtStyleText. The choice works in
' layers. An inset-panel value of 2 overrides everything with one fixed list. Otherwise the front
' dart size in udtStyle.FDarts picks a list, the global giGarmentType drops a few names from some
' of those lists, and one dart size also looks at the neckline already chosen. Dart sizes with no
' list of their own are handed to LoadFrontNecklinesListBox. Nothing here sets udtStyle,
' udtStyleText or giGarmentType, so they must be filled before the call.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Module modLoadListBoxes

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads udtStyle.InsetPanel, udtStyle.FDarts,
    ''' udtStyle.FNeckline, giGarmentType and udtStyleText.FNeckline. Its only effects are on the
    ''' contents and selection of lstFNeckStyles, plus error reporting. Every branch that adds names
    ''' here clears the box first, so calling it twice with the same state gives the same list. The
    ''' fallback branch does not clear the box itself before calling LoadFrontNecklinesListBox.
    ''' </summary>
    Friend Sub LoadFrontNecklinesByDartStyles()
        Dim iRow As Integer

        ' Every Add call below passes iRow as its second argument, so all neckline entries in
        ' every branch get the same value, 6. The method never changes iRow afterwards, so this
        ' one assignment controls that argument for the whole list.
        iRow = 6

        ' Any exception raised while clearing, adding or selecting is caught at the end and
        ' reported. Names already added before the failure stay in the box, so after an error the
        ' box can hold a partial list for the current branch.
        Try
            ' The inset-panel test comes first and wins. When InsetPanel is 2, neither the dart
            ' size, the current neckline nor giGarmentType is consulted. Any other InsetPanel
            ' value, including zero, goes to the dart-size selection.
            Select Case udtStyle.InsetPanel
                Case 2
                    ' Fixed list of 22 names for the inset panel. It has no Crew and no Horseshoe,
                    ' and it has none of the extended names from Bell onward. Example: a style
                    ' with InsetPanel = 2 gets exactly these 22 entries whatever its FDarts or
                    ' giGarmentType.
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iRow)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                    lstFNeckStyles.Items.Add("Scoop", iRow)
                    lstFNeckStyles.Items.Add("Straight Vee", iRow)
                    lstFNeckStyles.Items.Add("Curved Vee", iRow)
                    lstFNeckStyles.Items.Add("Boat", iRow)
                    lstFNeckStyles.Items.Add("Vee Boat", iRow)
                    lstFNeckStyles.Items.Add("Sweetheart", iRow)
                    lstFNeckStyles.Items.Add("Square", iRow)
                    lstFNeckStyles.Items.Add("Funnel", iRow)
                    lstFNeckStyles.Items.Add("Built Up", iRow)
                    lstFNeckStyles.Items.Add("Shelley", iRow)
                    lstFNeckStyles.Items.Add("Sally", iRow)
                    lstFNeckStyles.Items.Add("Triangle", iRow)
                    lstFNeckStyles.Items.Add("Keyhole", iRow)
                    lstFNeckStyles.Items.Add("Diamond", iRow)
                    lstFNeckStyles.Items.Add("Shawl", iRow)
                    lstFNeckStyles.Items.Add("Surplice", iRow)
                    lstFNeckStyles.Items.Add("Band", iRow)
                    lstFNeckStyles.Items.Add("Stepped", iRow)
                    lstFNeckStyles.Items.Add("Taj", iRow)
                    lstFNeckStyles.Items.Add("Diagonal", iRow)
                    ' The inset-panel branch does its own selection here and so skips the shared
                    ' selection at the end of the dart-size branch. Matching is by value, so the
                    ' stored text must equal one of the strings above for an entry to be picked.
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                Case Else
                    ' The front dart size chooses among overlapping lists that differ mainly in
                    ' which names they leave out. The order of the Add calls in each case sets the
                    ' order in which names enter the box. To add a new neckline, decide separately
                    ' for each case whether it belongs.
                    Select Case udtStyle.FDarts
                        Case eFDartSize.eJewel2 ' 3/4 inch
                            ' Shortest fixed list: six names, with no Jeweled Vee and no Crew.
                            ' Horseshoe appears here, in the shared eJewel4/eJewel6 list and in
                            ' the full eFDartPant1 list, and in no other branch of this method.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Horseshoe", iRow)

                        ' Two dart sizes share one list, so editing this branch changes what both
                        ' of them offer.
                        Case eFDartSize.eJewel4, eFDartSize.eJewel6 ' 1 & 1 1/4 inch
                            ' Broadest fixed list. It keeps Boat, Vee Boat, Funnel and Horseshoe
                            ' and carries the extended set that runs from Bell to Tunic. Straight
                            ' and Sabrina depend on the garment type.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Boat", iRow)
                            lstFNeckStyles.Items.Add("Vee Boat", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Funnel", iRow)
                            lstFNeckStyles.Items.Add("Built Up", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Horseshoe", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            ' Straight and Sabrina are withheld when giGarmentType is 4. The two
                            ' tests use the same condition, so the two names are either both
                            ' present or both absent. Example: with giGarmentType = 4 this branch
                            ' adds two fewer names, and Stepped follows Band directly.
                            If giGarmentType <> 4 Then
                                lstFNeckStyles.Items.Add("Straight", iRow)
                            End If
                            If giGarmentType <> 4 Then
                                lstFNeckStyles.Items.Add("Sabrina", iRow)
                            End If
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        ' Matches the eJewel1 list further down with one extra name, Vee Front,
                        ' inserted between Taj and Diagonal. That gives 42 entries against
                        ' eJewel1's 41. Boat, Vee Boat, Funnel and Horseshoe are absent, and no
                        ' garment-type test applies. Vee Front appears only here, in eJewel and in
                        ' eFDartsBreastOut.
                        Case eFDartSize.eXLaypant4
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Built Up", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Vee Front", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case eFDartSize.eFDartsBreastIn ' Front of Swimsuit
                            ' Identical to the eJewel1 list except that Built Up is left out,
                            ' giving 40 entries instead of 41. The names are added in the same
                            ' relative order.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case eFDartSize.eJewel9 '2 inch
                            ' Equals the eJewel4/eJewel6 list with Horseshoe and Sabrina removed
                            ' and Straight added with no garment-type test. Example: with
                            ' giGarmentType = 4, this branch still offers Straight, while eJewel4
                            ' and eJewel6 would not.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Boat", iRow)
                            lstFNeckStyles.Items.Add("Vee Boat", iRow)

                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Funnel", iRow)
                            lstFNeckStyles.Items.Add("Built Up", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Straight", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case eFDartSize.eJewel1 ' 3 1/2 in
                            ' Base list of 41 names without Boat, Vee Boat, Funnel, Horseshoe,
                            ' Straight or Sabrina. The eXLaypant4 and eFDartsBreastIn branches
                            ' above differ from it by exactly one name each.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Built Up", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case eFDartSize.eFDartPant1
                            ' Only dart size whose list also depends on the neckline already
                            ' stored in udtStyle.FNeckline. The box is cleared once here, before
                            ' the inner choice, so both inner branches start from an empty list.
                            lstFNeckStyles.Items.Clear()

                            ' A current neckline of Scoop or Jewel opens the full list. Any other
                            ' current neckline narrows the choice to Jewel and Scoop. Changing the
                            ' neckline alone can therefore change what this dart size offers on
                            ' the next call.
                            Select Case udtStyle.FNeckline
                                    ' Necklines
                                Case eFNeckline.eScoop, eFNeckline.eJewel
                                    ' The full eFDartPant1 list is the only one in this method
                                    ' that offers Lapel. It is one of three that offer Pleated and
                                    ' Shirred. It follows the same giGarmentType 4 rule for
                                    ' Straight and Sabrina as the eJewel4/eJewel6 branch.
                                    lstFNeckStyles.Items.Add("Jewel", iRow)
                                    lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                                    lstFNeckStyles.Items.Add("Crew", iRow)
                                    lstFNeckStyles.Items.Add("Scoop", iRow)
                                    lstFNeckStyles.Items.Add("Straight Vee", iRow)
                                    lstFNeckStyles.Items.Add("Curved Vee", iRow)
                                    lstFNeckStyles.Items.Add("Boat", iRow)
                                    lstFNeckStyles.Items.Add("Vee Boat", iRow)
                                    lstFNeckStyles.Items.Add("Sweetheart", iRow)
                                    lstFNeckStyles.Items.Add("Square", iRow)
                                    lstFNeckStyles.Items.Add("Funnel", iRow)

                                    lstFNeckStyles.Items.Add("Built Up", iRow)
                                    lstFNeckStyles.Items.Add("Shelley", iRow)
                                    lstFNeckStyles.Items.Add("Sally", iRow)
                                    lstFNeckStyles.Items.Add("Triangle", iRow)
                                    lstFNeckStyles.Items.Add("Keyhole", iRow)
                                    lstFNeckStyles.Items.Add("Diamond", iRow)
                                    lstFNeckStyles.Items.Add("Horseshoe", iRow)
                                    lstFNeckStyles.Items.Add("Lapel", iRow)
                                    lstFNeckStyles.Items.Add("Shawl", iRow)
                                    lstFNeckStyles.Items.Add("Surplice", iRow)
                                    lstFNeckStyles.Items.Add("Band", iRow)
                                    lstFNeckStyles.Items.Add("Pleated", iRow)
                                    lstFNeckStyles.Items.Add("Shirred", iRow)
                                    If giGarmentType <> 4 Then
                                        lstFNeckStyles.Items.Add("Straight", iRow)
                                    End If
                                    If giGarmentType <> 4 Then
                                        lstFNeckStyles.Items.Add("Sabrina", iRow)
                                    End If
                                    lstFNeckStyles.Items.Add("Stepped", iRow)
                                    lstFNeckStyles.Items.Add("Taj", iRow)

                                    lstFNeckStyles.Items.Add("Diagonal", iRow)
                                    lstFNeckStyles.Items.Add("Bell", iRow)
                                    lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                                    lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                                    lstFNeckStyles.Items.Add("Double Pointed", iRow)
                                    lstFNeckStyles.Items.Add("Heart", iRow)
                                    lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                                    lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                                    lstFNeckStyles.Items.Add("Notched Square", iRow)
                                    lstFNeckStyles.Items.Add("Notched Vee", iRow)
                                    lstFNeckStyles.Items.Add("Open Square", iRow)
                                    lstFNeckStyles.Items.Add("Oval", iRow)
                                    lstFNeckStyles.Items.Add("Petal", iRow)
                                    lstFNeckStyles.Items.Add("Plunge", iRow)
                                    lstFNeckStyles.Items.Add("Pointed", iRow)
                                    lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                                    lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                                    lstFNeckStyles.Items.Add("Rounded Square", iRow)
                                    lstFNeckStyles.Items.Add("Scalloped", iRow)
                                    lstFNeckStyles.Items.Add("Star", iRow)
                                    lstFNeckStyles.Items.Add("Teardrop", iRow)
                                    lstFNeckStyles.Items.Add("Tunic", iRow)
                                ' Example: with FDarts = eFDartPant1 and FNeckline neither eScoop
                                ' nor eJewel, the box ends with exactly two entries, Jewel then
                                ' Scoop.
                                Case Else
                                    lstFNeckStyles.Items.Add("Jewel", iRow)
                                    lstFNeckStyles.Items.Add("Scoop", iRow)
                            End Select

                        Case eFDartSize.eJewel8 '1 1/2 inch
                            ' Equals the eJewel9 list without Straight, and with Sally added
                            ' straight after Shelley rather than after Diagonal. Only the order of
                            ' the calls puts Sally in a different position here.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Boat", iRow)
                            lstFNeckStyles.Items.Add("Vee Boat", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Funnel", iRow)
                            lstFNeckStyles.Items.Add("Built Up", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Triangle", iRow)
                            lstFNeckStyles.Items.Add("Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Diamond", iRow)
                            lstFNeckStyles.Items.Add("Shawl", iRow)
                            lstFNeckStyles.Items.Add("Surplice", iRow)
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Bell", iRow)
                            lstFNeckStyles.Items.Add("Curved Shelley", iRow)
                            lstFNeckStyles.Items.Add("Diagonal Keyhole", iRow)
                            lstFNeckStyles.Items.Add("Double Pointed", iRow)
                            lstFNeckStyles.Items.Add("Heart", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Scoop", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Petal", iRow)
                            lstFNeckStyles.Items.Add("Plunge", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Rounded Square", iRow)
                            lstFNeckStyles.Items.Add("Scalloped", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case eFDartSize.eJewel
                            ' Shorter list. It drops Built Up, Triangle, Keyhole, Diamond, Shawl,
                            ' Surplice and Horseshoe, but offers Draped, Sabrina, Pleated, Shirred
                            ' and Vee Front. Only four of the extended names are kept: Notched
                            ' Square, Notched Vee, Pointed Sweetheart and Star.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Boat", iRow)
                            lstFNeckStyles.Items.Add("Vee Boat", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Funnel", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            ' Draped is added only when giGarmentType is not 5. Sabrina, added
                            ' next, is unconditional here, unlike the giGarmentType 4 rule in the
                            ' broader lists. Example: giGarmentType = 5 gives 25 entries instead
                            ' of 26.
                            If giGarmentType <> 5 Then
                                lstFNeckStyles.Items.Add("Draped", iRow)
                            End If
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Sabrina", iRow)
                            lstFNeckStyles.Items.Add("Pleated", iRow)
                            lstFNeckStyles.Items.Add("Shirred", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Vee Front", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)

                        Case eFDartSize.eFDartsBreastOut
                            ' Same as the eJewel list up to Sally, then a longer tail. Inverted
                            ' Triangle, Open Square, Oval, Pointed, Pointed Up Vee, Teardrop and
                            ' Tunic are added around the four extended names eJewel ends with, for
                            ' 33 entries in all.
                            lstFNeckStyles.Items.Clear()
                            lstFNeckStyles.Items.Add("Jewel", iRow)
                            lstFNeckStyles.Items.Add("Jeweled Vee", iRow)
                            lstFNeckStyles.Items.Add("Crew", iRow)
                            lstFNeckStyles.Items.Add("Scoop", iRow)
                            lstFNeckStyles.Items.Add("Straight Vee", iRow)
                            lstFNeckStyles.Items.Add("Curved Vee", iRow)
                            lstFNeckStyles.Items.Add("Boat", iRow)
                            lstFNeckStyles.Items.Add("Vee Boat", iRow)
                            lstFNeckStyles.Items.Add("Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Square", iRow)
                            lstFNeckStyles.Items.Add("Funnel", iRow)
                            lstFNeckStyles.Items.Add("Shelley", iRow)
                            ' Same giGarmentType 5 rule for Draped as in the eJewel branch. The
                            ' two branches repeat the test separately, so a change to the rule has
                            ' to be made in both.
                            If giGarmentType <> 5 Then
                                lstFNeckStyles.Items.Add("Draped", iRow)
                            End If
                            lstFNeckStyles.Items.Add("Band", iRow)
                            lstFNeckStyles.Items.Add("Sabrina", iRow)
                            lstFNeckStyles.Items.Add("Pleated", iRow)
                            lstFNeckStyles.Items.Add("Shirred", iRow)
                            lstFNeckStyles.Items.Add("Stepped", iRow)
                            lstFNeckStyles.Items.Add("Taj", iRow)
                            lstFNeckStyles.Items.Add("Vee Front", iRow)
                            lstFNeckStyles.Items.Add("Diagonal", iRow)
                            lstFNeckStyles.Items.Add("Sally", iRow)
                            lstFNeckStyles.Items.Add("Inverted Triangle", iRow)
                            lstFNeckStyles.Items.Add("Notched Square", iRow)
                            lstFNeckStyles.Items.Add("Notched Vee", iRow)
                            lstFNeckStyles.Items.Add("Open Square", iRow)
                            lstFNeckStyles.Items.Add("Oval", iRow)
                            lstFNeckStyles.Items.Add("Pointed", iRow)
                            lstFNeckStyles.Items.Add("Pointed Up Vee", iRow)
                            lstFNeckStyles.Items.Add("Pointed Sweetheart", iRow)
                            lstFNeckStyles.Items.Add("Star", iRow)
                            lstFNeckStyles.Items.Add("Teardrop", iRow)
                            lstFNeckStyles.Items.Add("Tunic", iRow)

                        Case Else ' Total Combination of Necklines
                            ' Any FDarts value without a case of its own lands here. That covers
                            ' values of the enumeration not listed above, as well as any number
                            ' outside it. This branch adds no names directly and does not clear
                            ' the box first.
                            LoadFrontNecklinesListBox()

                    End Select
                    ' Runs after every dart-size branch, including the fallback. The stored
                    ' neckline text is matched against whatever the chosen branch just loaded. A
                    ' name left out of that branch, for example Draped when giGarmentType is 5,
                    ' cannot be matched.
                    lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
            End Select

        Catch ex As Exception
            ' GeneralError receives this method's name, looked up through reflection at run time,
            ' together with the exception. Nothing is rethrown, so the caller carries on as if the
            ' load had finished.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub


End Module
