''' <summary>
''' Translates the style choices held as display text in udtStyleText into the integer codes held in
''' the matching fields of udtStyle, one procedure per style attribute. Each procedure is a flat run
''' of independent If tests against fixed labels, so every test is evaluated and the field is
''' written only when a label matches exactly. Text that matches no label, including an empty
''' string, leaves the numeric field holding whatever value it had before, so callers depend on that
''' earlier value being sensible. Three procedures write the same LStyle field from different
''' tables, so the same code can mean different styles depending on which one ran.
''' </summary>
Module modContantsTables
    ''' <summary>
    ''' Sets udtStyle.FDarts from the front dart label. The codes do not follow the order of the
    ''' tests, so a new label needs a code checked against the whole list; for example "Shoulder
    ''' Princess" gives 1 and "Blouson" gives 15.
    ''' </summary>
    Friend Sub GetFrontDartTag()

        ' "No Darts" is the only label that produces 0, so an unmatched label does not fall back
        ' to 0 here.
        If udtStyleText.FDarts = "No Darts" Then udtStyle.FDarts = 0
        If udtStyleText.FDarts = "Side/Waist" Then udtStyle.FDarts = 4
        If udtStyleText.FDarts = "French" Then udtStyle.FDarts = 7
        If udtStyleText.FDarts = "Waist" Then udtStyle.FDarts = 9
        If udtStyleText.FDarts = "Shoulder" Then udtStyle.FDarts = 10
        If udtStyleText.FDarts = "Armscye" Then udtStyle.FDarts = 8
        If udtStyleText.FDarts = "Neckline" Then udtStyle.FDarts = 11
        If udtStyleText.FDarts = "Center Front" Then udtStyle.FDarts = 12
        If udtStyleText.FDarts = "Shoulder Princess" Then udtStyle.FDarts = 1
        If udtStyleText.FDarts = "Armscye Princess" Then udtStyle.FDarts = 2
        If udtStyleText.FDarts = "Neckline Princess" Then udtStyle.FDarts = 3
        If udtStyleText.FDarts = "Princess Panel" Then udtStyle.FDarts = 5
        If udtStyleText.FDarts = "Panel Styleline" Then udtStyle.FDarts = 6
        If udtStyleText.FDarts = "Blouson" Then udtStyle.FDarts = 15

    End Sub

    ''' <summary>
    ''' Sets udtStyle.BDarts from the back dart label. This table is separate from the front one:
    ''' "Shoulder" gives 5 here but 10 in GetFrontDartTag, and "Princess Panel" gives 4 here but 5
    ''' for the front. Front and back codes therefore cannot be compared directly.
    ''' </summary>
    Friend Sub GetBackDartTag()

        If udtStyleText.BDarts = "No Darts" Then udtStyle.BDarts = 0
        If udtStyleText.BDarts = "Shoulder" Then udtStyle.BDarts = 5
        If udtStyleText.BDarts = "Neckline" Then udtStyle.BDarts = 6
        If udtStyleText.BDarts = "Armscye" Then udtStyle.BDarts = 7
        ' "Armscye Unsewn" has its own code (9), separate from plain "Armscye" (7), so the two
        ' labels must be kept distinct in whatever supplies the text.
        If udtStyleText.BDarts = "Armscye Unsewn" Then udtStyle.BDarts = 9
        If udtStyleText.BDarts = "Center Back" Then udtStyle.BDarts = 8
        If udtStyleText.BDarts = "Shoulder Princess" Then udtStyle.BDarts = 1
        If udtStyleText.BDarts = "Armscye Princess" Then udtStyle.BDarts = 2
        If udtStyleText.BDarts = "Neckline Princess" Then udtStyle.BDarts = 3
        If udtStyleText.BDarts = "Princess Panel" Then udtStyle.BDarts = 4

    End Sub

    ''' <summary>
    ''' Sets udtStyle.FNeckline from the front neckline label. About fifty labels are tested one
    ''' after another with no early exit. Adding a label means choosing a code that no other label
    ''' in this procedure already uses, unless the two are meant to be treated alike.
    ''' </summary>
    Friend Sub GetFrontNeckTag()

        If udtStyleText.FNeckline = "Jewel" Then udtStyle.FNeckline = 1
        If udtStyleText.FNeckline = "Scoop" Then udtStyle.FNeckline = 3
        If udtStyleText.FNeckline = "Straight Vee" Then udtStyle.FNeckline = 4
        If udtStyleText.FNeckline = "Boat" Then udtStyle.FNeckline = 6
        If udtStyleText.FNeckline = "Sweetheart" Then udtStyle.FNeckline = 8
        If udtStyleText.FNeckline = "Square" Then udtStyle.FNeckline = 9
        If udtStyleText.FNeckline = "Funnel" Then udtStyle.FNeckline = 16
        If udtStyleText.FNeckline = "Triangle" Then udtStyle.FNeckline = 10
        If udtStyleText.FNeckline = "Keyhole" Then udtStyle.FNeckline = 11
        ' "Lapel" and "Shawl" both map to 100, so once the code is stored, nothing in FNeckline
        ' alone can tell these two styles apart.
        If udtStyleText.FNeckline = "Lapel" Then udtStyle.FNeckline = 100
        If udtStyleText.FNeckline = "Shawl" Then udtStyle.FNeckline = 100
        If udtStyleText.FNeckline = "Surplice" Then udtStyle.FNeckline = 19
        If udtStyleText.FNeckline = "Band" Then udtStyle.FNeckline = 20
        If udtStyleText.FNeckline = "Built Up" Then udtStyle.FNeckline = 21
        If udtStyleText.FNeckline = "Curved Vee" Then udtStyle.FNeckline = 5
        If udtStyleText.FNeckline = "Vee Boat" Then udtStyle.FNeckline = 7
        If udtStyleText.FNeckline = "Diamond" Then udtStyle.FNeckline = 12
        If udtStyleText.FNeckline = "Horseshoe" Then udtStyle.FNeckline = 13
        If udtStyleText.FNeckline = "Cowl" Then udtStyle.FNeckline = 22
        If udtStyleText.FNeckline = "Pleated Cowl" Then udtStyle.FNeckline = 23
        If udtStyleText.FNeckline = "Straight" Then udtStyle.FNeckline = 18
        If udtStyleText.FNeckline = "Sabrina" Then udtStyle.FNeckline = 14
        If udtStyleText.FNeckline = "Pleated" Then udtStyle.FNeckline = 25
        If udtStyleText.FNeckline = "Shirred" Then udtStyle.FNeckline = 26
        If udtStyleText.FNeckline = "Stepped" Then udtStyle.FNeckline = 27
        If udtStyleText.FNeckline = "Taj" Then udtStyle.FNeckline = 28
        If udtStyleText.FNeckline = "Jeweled Vee" Then udtStyle.FNeckline = 2
        If udtStyleText.FNeckline = "Vee Front" Then udtStyle.FNeckline = 29
        If udtStyleText.FNeckline = "Diagonal" Then udtStyle.FNeckline = 30
        If udtStyleText.FNeckline = "Crew" Then udtStyle.FNeckline = 15
        If udtStyleText.FNeckline = "Shelley" Then udtStyle.FNeckline = 17
        If udtStyleText.FNeckline = "Sally" Then udtStyle.FNeckline = 24
        If udtStyleText.FNeckline = "Victorian" Then udtStyle.FNeckline = 31
        If udtStyleText.FNeckline = "Asian" Then udtStyle.FNeckline = 32
        If udtStyleText.FNeckline = "Plunge" Then udtStyle.FNeckline = 33
        If udtStyleText.FNeckline = "Bell" Then udtStyle.FNeckline = 34
        If udtStyleText.FNeckline = "Double Pointed" Then udtStyle.FNeckline = 35
        If udtStyleText.FNeckline = "Inverted Triangle" Then udtStyle.FNeckline = 36
        If udtStyleText.FNeckline = "Heart" Then udtStyle.FNeckline = 37
        If udtStyleText.FNeckline = "Oval" Then udtStyle.FNeckline = 38
        If udtStyleText.FNeckline = "Open Square" Then udtStyle.FNeckline = 39
        If udtStyleText.FNeckline = "Petal" Then udtStyle.FNeckline = 40
        If udtStyleText.FNeckline = "Pointed" Then udtStyle.FNeckline = 41
        If udtStyleText.FNeckline = "Rounded Square" Then udtStyle.FNeckline = 42
        If udtStyleText.FNeckline = "Scalloped" Then udtStyle.FNeckline = 43
        If udtStyleText.FNeckline = "Star" Then udtStyle.FNeckline = 44
        If udtStyleText.FNeckline = "Teardrop" Then udtStyle.FNeckline = 45
        If udtStyleText.FNeckline = "Tunic" Then udtStyle.FNeckline = 46
        If udtStyleText.FNeckline = "Notched Vee" Then udtStyle.FNeckline = 47
        If udtStyleText.FNeckline = "Notched Square" Then udtStyle.FNeckline = 49
        If udtStyleText.FNeckline = "Pointed Up Vee" Then udtStyle.FNeckline = 48
        If udtStyleText.FNeckline = "Pointed Sweetheart" Then udtStyle.FNeckline = 50

    End Sub

    ''' <summary>
    ''' Sets udtStyle.BNeckline from the back neckline label, using its own numbering that differs
    ''' from the front table. For example, "Scoop" gives 2 here but 3 for the front, and "Funnel"
    ''' gives 43 here but 16 for the front.
    ''' </summary>
    Friend Sub GetBackNeckTag()

        If udtStyleText.BNeckline = "Jewel" Then udtStyle.BNeckline = 1
        If udtStyleText.BNeckline = "Scoop" Then udtStyle.BNeckline = 2
        If udtStyleText.BNeckline = "Straight Vee" Then udtStyle.BNeckline = 3
        If udtStyleText.BNeckline = "Boat" Then udtStyle.BNeckline = 4
        If udtStyleText.BNeckline = "Curved Vee" Then udtStyle.BNeckline = 5
        If udtStyleText.BNeckline = "Square" Then udtStyle.BNeckline = 6
        If udtStyleText.BNeckline = "Diamond" Then udtStyle.BNeckline = 15
        If udtStyleText.BNeckline = "Cowl" Then udtStyle.BNeckline = 9
        If udtStyleText.BNeckline = "Pleated Cowl" Then udtStyle.BNeckline = 10
        If udtStyleText.BNeckline = "Funnel" Then udtStyle.BNeckline = 43
        If udtStyleText.BNeckline = "Built Up" Then udtStyle.BNeckline = 11
        If udtStyleText.BNeckline = "Victorian" Then udtStyle.BNeckline = 12
        If udtStyleText.BNeckline = "Sabrina" Then udtStyle.BNeckline = 13
        If udtStyleText.BNeckline = "Keyhole" Then udtStyle.BNeckline = 14
        ' "Racer" and the later "Racing" both produce 7, so either spelling gives the same stored
        ' code.
        If udtStyleText.BNeckline = "Racer" Then udtStyle.BNeckline = 7
        If udtStyleText.BNeckline = "Straight" Then udtStyle.BNeckline = 16
        If udtStyleText.BNeckline = "Crew" Then udtStyle.BNeckline = 8
        If udtStyleText.BNeckline = "Tunic" Then udtStyle.BNeckline = 42
        If udtStyleText.BNeckline = "Plunge" Then udtStyle.BNeckline = 44
        ' "Straight" is tested a second time here, and "Plunge" is tested again further down. Each
        ' repeat assigns the same code as the first test, so the outcome is unchanged.
        If udtStyleText.BNeckline = "Straight" Then udtStyle.BNeckline = 16
        If udtStyleText.BNeckline = "Racing" Then udtStyle.BNeckline = 7
        If udtStyleText.BNeckline = "Bell" Then udtStyle.BNeckline = 36
        If udtStyleText.BNeckline = "Double Diamond" Then udtStyle.BNeckline = 17
        If udtStyleText.BNeckline = "Double Keyhole" Then udtStyle.BNeckline = 18
        If udtStyleText.BNeckline = "Double Pointed" Then udtStyle.BNeckline = 38
        If udtStyleText.BNeckline = "Double Triangle" Then udtStyle.BNeckline = 19
        If udtStyleText.BNeckline = "Heart" Then udtStyle.BNeckline = 25
        If udtStyleText.BNeckline = "Hexagon" Then udtStyle.BNeckline = 20
        If udtStyleText.BNeckline = "Horseshoe" Then udtStyle.BNeckline = 21
        If udtStyleText.BNeckline = "Inverted Triangle" Then udtStyle.BNeckline = 22
        If udtStyleText.BNeckline = "Knotted" Then udtStyle.BNeckline = 39
        If udtStyleText.BNeckline = "Laced" Then udtStyle.BNeckline = 23
        If udtStyleText.BNeckline = "Open Cowl" Then udtStyle.BNeckline = 40
        If udtStyleText.BNeckline = "Open Scalloped" Then udtStyle.BNeckline = 41
        If udtStyleText.BNeckline = "Open Square" Then udtStyle.BNeckline = 24
        If udtStyleText.BNeckline = "Oval" Then udtStyle.BNeckline = 35
        If udtStyleText.BNeckline = "Petal" Then udtStyle.BNeckline = 34
        If udtStyleText.BNeckline = "Plunge" Then udtStyle.BNeckline = 44
        If udtStyleText.BNeckline = "Pointed" Then udtStyle.BNeckline = 26
        If udtStyleText.BNeckline = "Rounded Square" Then udtStyle.BNeckline = 27
        If udtStyleText.BNeckline = "Scalloped" Then udtStyle.BNeckline = 28
        If udtStyleText.BNeckline = "Star" Then udtStyle.BNeckline = 37
        If udtStyleText.BNeckline = "Sweetheart" Then udtStyle.BNeckline = 29
        If udtStyleText.BNeckline = "Teardrop" Then udtStyle.BNeckline = 30
        If udtStyleText.BNeckline = "Triangle" Then udtStyle.BNeckline = 31
        If udtStyleText.BNeckline = "Wide Diamond" Then udtStyle.BNeckline = 32
        If udtStyleText.BNeckline = "Wide Vee" Then udtStyle.BNeckline = 33


    End Sub

    ''' <summary>
    ''' Fills LStyle from a skirt table. Its codes agree with GetSkirtTag for "Classic" 1, "Gored"
    ''' 2, "Gathered" 3 and "Handkerchief" 5, and it adds codes 8 to 10. It has no "No Skirt" entry,
    ''' so nothing here produces 0.
    ''' </summary>
    Friend Sub GetDropSkirtTag()

        If udtStyleText.LStyle = "Classic" Then udtStyle.LStyle = 1
        If udtStyleText.LStyle = "Circle" Then udtStyle.LStyle = 8
        If udtStyleText.LStyle = "Gathered" Then udtStyle.LStyle = 3
        If udtStyleText.LStyle = "Gored" Then udtStyle.LStyle = 2
        If udtStyleText.LStyle = "Handkerchief" Then udtStyle.LStyle = 5
        If udtStyleText.LStyle = "Knife Pleats" Then udtStyle.LStyle = 9
        If udtStyleText.LStyle = "Wrap Around" Then udtStyle.LStyle = 10

    End Sub

    ''' <summary>
    ''' Sets udtStyle.BodiceStyle using one of two tables chosen by giGarmentType. That global must
    ''' already hold the current garment type before this runs, or the wrong table is applied.
    ''' </summary>
    Friend Sub GetBodiceStyleTag()

        ' When giGarmentType is 12 a separate numbering is used. For example, "Halter" gives 3
        ' here and 2 under Case Else, and "Ballerina" gives 12 here and 5 otherwise. The stored
        ' BodiceStyle is only meaningful together with the garment type.
        Select Case giGarmentType
            Case 12
                If udtStyleText.BodiceStyle = "Tank" Then udtStyle.BodiceStyle = 1
                If udtStyleText.BodiceStyle = "Bandeau" Then udtStyle.BodiceStyle = 2
                If udtStyleText.BodiceStyle = "Halter" Then udtStyle.BodiceStyle = 3
                If udtStyleText.BodiceStyle = "Cut Out" Then udtStyle.BodiceStyle = 4
                If udtStyleText.BodiceStyle = "Plunge" Then udtStyle.BodiceStyle = 5
                If udtStyleText.BodiceStyle = "One Shoulder" Then udtStyle.BodiceStyle = 7
                If udtStyleText.BodiceStyle = "Gathered Band" Then udtStyle.BodiceStyle = 8
                If udtStyleText.BodiceStyle = "Horizontal Band" Then udtStyle.BodiceStyle = 9
                If udtStyleText.BodiceStyle = "Seamless" Then udtStyle.BodiceStyle = 10
                If udtStyleText.BodiceStyle = "String" Then udtStyle.BodiceStyle = 11
                If udtStyleText.BodiceStyle = "Ballerina" Then udtStyle.BodiceStyle = 12
                If udtStyleText.BodiceStyle = "Spaghetti Strap" Then udtStyle.BodiceStyle = 13
            ' Every garment type other than 12 shares this table. Labels found only in the Case 12
            ' table, such as "Tank", match nothing here and leave BodiceStyle unchanged.
            Case Else
                If udtStyleText.BodiceStyle = "Classic" Then udtStyle.BodiceStyle = 1
                If udtStyleText.BodiceStyle = "Halter" Then udtStyle.BodiceStyle = 2
                If udtStyleText.BodiceStyle = "Bandeau" Then udtStyle.BodiceStyle = 3
                If udtStyleText.BodiceStyle = "One Shoulder" Then udtStyle.BodiceStyle = 4
                If udtStyleText.BodiceStyle = "Ballerina" Then udtStyle.BodiceStyle = 5
                If udtStyleText.BodiceStyle = "Spaghetti Strap" Then udtStyle.BodiceStyle = 6
                If udtStyleText.BodiceStyle = "Raglan" Then udtStyle.BodiceStyle = 7

        End Select

    End Sub

    ''' <summary>
    ''' A third table writing LStyle. It shares codes 1, 2, 3 and 5 with GetDropSkirtTag, but gives
    ''' 4, 6 and 7 to styles that table lacks. A caller must pick the table that matches the garment
    ''' being built.
    ''' </summary>
    Friend Sub GetSkirtTag()

        ' This is the only LStyle table that can produce 0, which happens for "No Skirt".
        If udtStyleText.LStyle = "No Skirt" Then udtStyle.LStyle = 0
        If udtStyleText.LStyle = "Classic" Then udtStyle.LStyle = 1
        If udtStyleText.LStyle = "Gored" Then udtStyle.LStyle = 2
        If udtStyleText.LStyle = "Gathered" Then udtStyle.LStyle = 3
        If udtStyleText.LStyle = "Flounced" Then udtStyle.LStyle = 4
        If udtStyleText.LStyle = "Handkerchief" Then udtStyle.LStyle = 5
        If udtStyleText.LStyle = "Scarf Hem" Then udtStyle.LStyle = 6
        If udtStyleText.LStyle = "Slash Waist" Then udtStyle.LStyle = 7

    End Sub

    ''' <summary>
    ''' Also writes LStyle, but with a numbering for pants that overlaps the skirt codes. For
    ''' example, 2 here means "Princess", while in both skirt tables it means "Gored". Code that
    ''' reads LStyle must know which of the three procedures set it.
    ''' </summary>
    Friend Sub GetPantsTag()

        If udtStyleText.LStyle = "Classic" Then udtStyle.LStyle = 1
        If udtStyleText.LStyle = "Bike Pants" Then udtStyle.LStyle = 7
        If udtStyleText.LStyle = "Chevron" Then udtStyle.LStyle = 6
        ' "Princess" here is compared only against LStyle. It is unrelated to the "Princess Panel"
        ' dart labels, which are stored in the separate FDarts and BDarts fields.
        If udtStyleText.LStyle = "Princess" Then udtStyle.LStyle = 2
        If udtStyleText.LStyle = "Side Panel" Then udtStyle.LStyle = 5
        If udtStyleText.LStyle = "Briefs" Then udtStyle.LStyle = 3
        If udtStyleText.LStyle = "Booty Shorts" Then udtStyle.LStyle = 4

    End Sub

End Module
