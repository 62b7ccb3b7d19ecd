''' <summary>
''' Translates the style choices held as display text in udtStyleText into the numeric codes stored
''' in udtStyle, with one routine per garment feature (front and back darts, front and back
''' necklines, sleeve, cuff, collar). Each routine reads and writes these shared records in place.
''' An unrecognised or empty string leaves the numeric field holding whatever it held before.
''' GetSleeveTag and GetCollarTag also rewrite the text record: they move the chosen sub-style into
''' its own text field and replace the original text with the family name. GetCollarTag switches on
''' udtStyle.FNeckline, so GetFrontNeckTag has to run before it for a shawl neckline to take the
''' shawl path.
''' </summary>
Module modContantsTables

#Region "Front Dart Tag"
    ''' <summary> 
    ''' Get Front Dart Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetFrontDartTag()
        ' Each test is a separate If, not ElseIf, so every line is evaluated; since the labels are
        ' distinct, at most one matches. Text that matches none of them leaves udtStyle.FDarts
        ' unchanged, so a code from an earlier style survives.
        If udtStyleText.FDarts = "No Darts" Then udtStyle.FDarts = 0
        If udtStyleText.FDarts = "Center Front" Then udtStyle.FDarts = 4
        If udtStyleText.FDarts = "Shoulder Gored" Then udtStyle.FDarts = 1
        If udtStyleText.FDarts = "Armscye Gored" Then udtStyle.FDarts = 2
        If udtStyleText.FDarts = "Neckline Gored" Then udtStyle.FDarts = 3
    End Sub
#End Region

#Region "Back Dart Tag"
    ''' <summary> 
    ''' Get Back Dart Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetBackDartTag()
        ' Back dart codes are numbered separately from the front ones: "Shoulder Gored" gives 1
        ' for FDarts but 5 here, so a code can only be read together with its field.
        If udtStyleText.BDarts = "No Darts" Then udtStyle.BDarts = 0
        If udtStyleText.BDarts = "Shoulder" Then udtStyle.BDarts = 1
        If udtStyleText.BDarts = "Neckline" Then udtStyle.BDarts = 2
        If udtStyleText.BDarts = "Armscye" Then udtStyle.BDarts = 3
        ' Codes are not listed in order; "Armscye Unsewn" takes 7, after the gored options at 5
        ' and 6. A new label therefore needs a code checked against the whole list, not just the
        ' line above.
        If udtStyleText.BDarts = "Armscye Unsewn" Then udtStyle.BDarts = 7
        If udtStyleText.BDarts = "Center Back" Then udtStyle.BDarts = 4
        If udtStyleText.BDarts = "Shoulder Gored" Then udtStyle.BDarts = 5
        If udtStyleText.BDarts = "Armscye Gored" Then udtStyle.BDarts = 6
    End Sub
#End Region

#Region "Front Neckline Tag"
    ''' <summary> 
    ''' Get Front Neckline Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetFrontNeckTag()
        ' Maps seventeen labels to codes 1 through 17, each used once. There is no zero entry, so
        ' unlike the dart routines no label clears the field. Code 11 for "Shawl" is the value
        ' GetCollarTag tests to choose its shawl-collar branch.
        If udtStyleText.FNeckline = "Jewel" Then udtStyle.FNeckline = 1
        If udtStyleText.FNeckline = "Scoop" Then udtStyle.FNeckline = 4
        If udtStyleText.FNeckline = "Straight Vee" Then udtStyle.FNeckline = 5
        If udtStyleText.FNeckline = "Boat" Then udtStyle.FNeckline = 7
        If udtStyleText.FNeckline = "Square" Then udtStyle.FNeckline = 9
        If udtStyleText.FNeckline = "Lapel" Then udtStyle.FNeckline = 10
        If udtStyleText.FNeckline = "Shawl" Then udtStyle.FNeckline = 11
        If udtStyleText.FNeckline = "Surplice" Then udtStyle.FNeckline = 12
        If udtStyleText.FNeckline = "Band" Then udtStyle.FNeckline = 13
        If udtStyleText.FNeckline = "Curved Vee" Then udtStyle.FNeckline = 6
        If udtStyleText.FNeckline = "Vee Boat" Then udtStyle.FNeckline = 8
        If udtStyleText.FNeckline = "Taj" Then udtStyle.FNeckline = 17
        If udtStyleText.FNeckline = "Jeweled Vee" Then udtStyle.FNeckline = 2
        If udtStyleText.FNeckline = "Diagonal" Then udtStyle.FNeckline = 14
        If udtStyleText.FNeckline = "Crew" Then udtStyle.FNeckline = 3
        If udtStyleText.FNeckline = "Shelley" Then udtStyle.FNeckline = 15
        If udtStyleText.FNeckline = "Gathered" Then udtStyle.FNeckline = 16

    End Sub
#End Region

#Region "Back Neckline Tag"
    ''' <summary> 
    ''' Get Back Neckline Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetBackNeckTag()
        ' Back necklines use their own short table with codes 1 to 6, so the same label maps
        ' differently from the front: "Scoop" is 2 here but 4 in GetFrontNeckTag, and "Boat" is 6
        ' here but 7 there.
        If udtStyleText.BNeckline = "Jewel" Then udtStyle.BNeckline = 1
        If udtStyleText.BNeckline = "Scoop" Then udtStyle.BNeckline = 2
        If udtStyleText.BNeckline = "Straight Vee" Then udtStyle.BNeckline = 3
        If udtStyleText.BNeckline = "Boat" Then udtStyle.BNeckline = 6
        If udtStyleText.BNeckline = "Curved Vee" Then udtStyle.BNeckline = 4
        If udtStyleText.BNeckline = "Square" Then udtStyle.BNeckline = 5
    End Sub
#End Region

#Region "Sleeve Tag"
    ''' <summary> 
    ''' Get Sleeve Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetSleeveTag()
        ' Dispatches on the upper style text first. For the kimono, dolman and raglan families the
        ' sleeve text names a sub-style, so it is coded into a separate field rather than into
        ' udtStyle.SleeveStyle.
        Select Case udtStyleText.UStyle
            Case "Kimono", "Dolman"
                ' Only KimonoStyle is set in this branch, and udtStyle.SleeveStyle keeps its
                ' previous value. "Rounded" gives 1 and "Squared" gives 2; anything else leaves
                ' the code untouched.
                If udtStyleText.SleeveStyle = "Rounded" Then udtStyle.KimonoStyle = 1
                If udtStyleText.SleeveStyle = "Squared" Then udtStyle.KimonoStyle = 2
                ' The sub-style text is copied before the next line overwrites SleeveStyle.
                ' Swapping these two lines would lose the chosen sub-style and store the family
                ' name in both fields.
                udtStyleText.KimonoStyle = udtStyleText.SleeveStyle
                ' After this, SleeveStyle holds "Kimono" or "Dolman", so a second call would find
                ' no "Rounded" or "Squared" match and would copy the family name into KimonoStyle.
                ' Example: UStyle "Dolman" with SleeveStyle "Squared" gives udtStyle.KimonoStyle =
                ' 2, KimonoStyle text "Squared" and SleeveStyle text "Dolman".
                udtStyleText.SleeveStyle = udtStyleText.UStyle
            Case "Raglan"
                ' Same pattern as the kimono branch, with codes 1 to 3 in RaglanStyle;
                ' udtStyle.SleeveStyle is again not written, and the text is rewritten so a repeat
                ' call changes the result.
                If udtStyleText.SleeveStyle = "One Piece" Then udtStyle.RaglanStyle = 1
                If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.RaglanStyle = 2
                If udtStyleText.SleeveStyle = "No Dart" Then udtStyle.RaglanStyle = 3
                udtStyleText.RaglanStyle = udtStyleText.SleeveStyle
                udtStyleText.SleeveStyle = udtStyleText.UStyle
            ' All other upper styles code the sleeve text directly into udtStyle.SleeveStyle. The
            ' labels "Raglan", "Dolman" and "Kimono" below are matched here only when UStyle names
            ' some other value, because those three UStyle values are caught by the cases above.
            Case Else
                ' Zero stands for no sleeve. Code 100 is shared by many labels, so a value of 100
                ' cannot be turned back into a single label; each code below 100 belongs to
                ' exactly one sleeve label.
                If udtStyleText.SleeveStyle = "No Sleeve" Then udtStyle.SleeveStyle = 0
                If udtStyleText.SleeveStyle = "Facing" Then udtStyle.SleeveStyle = 1
                If udtStyleText.SleeveStyle = "Set In" Then udtStyle.SleeveStyle = 2
                ' "Darted Cap" is the first of the labels grouped under 100, while nearby labels
                ' such as "Set In" and "Bell" keep distinct codes 2 and 3.
                If udtStyleText.SleeveStyle = "Darted Cap" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Petal" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Bell" Then udtStyle.SleeveStyle = 3
                If udtStyleText.SleeveStyle = "Split" Then udtStyle.SleeveStyle = 5
                If udtStyleText.SleeveStyle = "Cap" Then udtStyle.SleeveStyle = 6
                If udtStyleText.SleeveStyle = "Puff" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Darted Split" Then udtStyle.SleeveStyle = 14
                If udtStyleText.SleeveStyle = "Cowl" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Pleated" Then udtStyle.SleeveStyle = 8
                If udtStyleText.SleeveStyle = "Circle" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Offset Circle" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Juliet" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Shirred" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.SleeveStyle = 9
                If udtStyleText.SleeveStyle = "Overarm Seam" Then udtStyle.SleeveStyle = 10
                If udtStyleText.SleeveStyle = "Leg O Mutton" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Lantern" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Oversized" Then udtStyle.SleeveStyle = 11
                ' These family names get their own codes (12, 13 and 16) only on this path, where
                ' the upper style is not the matching family.
                If udtStyleText.SleeveStyle = "Raglan" Then udtStyle.SleeveStyle = 12
                If udtStyleText.SleeveStyle = "Dolman" Then udtStyle.SleeveStyle = 13
                If udtStyleText.SleeveStyle = "Kimono" Then udtStyle.SleeveStyle = 16
                If udtStyleText.SleeveStyle = "Ruffle" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Bishop" Then udtStyle.SleeveStyle = 4
                If udtStyleText.SleeveStyle = "Cut On Cap" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Half Circle" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Flange" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Fit/Flare" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Short Cap" Then udtStyle.SleeveStyle = 7
                If udtStyleText.SleeveStyle = "2-Piece Curved" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "3-Piece Curved" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Flared Gored" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Juliet Pointed" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Slit" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Short Flange" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Off Shoulder" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Binding" Then udtStyle.SleeveStyle = 15
                If udtStyleText.SleeveStyle = "Draped" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Ruched" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Full Off Shoulder" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Puffed Cap" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Center Placket" Then udtStyle.SleeveStyle = 17
                If udtStyleText.SleeveStyle = "Cape" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Shaped Two Piece" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Mock Two Piece" Then udtStyle.SleeveStyle = 18
                If udtStyleText.SleeveStyle = "Caftan" Then udtStyle.SleeveStyle = 100
        End Select
    End Sub
#End Region

#Region "Sleeve Cuff Tag"
    ''' <summary> 
    ''' Get Sleeve Cuff Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetSleeveCuffTag()
        ' Cuff codes run 0 to 17, each used once. "Offset", "Handkerchief", "Stand Out", "Petal",
        ' "Tie" and "Pleated" share 100, the same grouped value used for many sleeves, so 100
        ' again cannot identify one label.
        If udtStyleText.SleeveCuff = "No Cuff" Then udtStyle.SleeveCuff = 0
        If udtStyleText.SleeveCuff = "Barrel" Then udtStyle.SleeveCuff = 1
        If udtStyleText.SleeveCuff = "French" Then udtStyle.SleeveCuff = 2
        If udtStyleText.SleeveCuff = "Band" Then udtStyle.SleeveCuff = 3
        If udtStyleText.SleeveCuff = "Western" Then udtStyle.SleeveCuff = 4
        If udtStyleText.SleeveCuff = "Flounce" Then udtStyle.SleeveCuff = 16
        If udtStyleText.SleeveCuff = "Offset" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Roll Up" Then udtStyle.SleeveCuff = 5
        If udtStyleText.SleeveCuff = "Ribbing" Then udtStyle.SleeveCuff = 10
        If udtStyleText.SleeveCuff = "Wing" Then udtStyle.SleeveCuff = 6
        If udtStyleText.SleeveCuff = "Handkerchief" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Stand Out" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Angled" Then udtStyle.SleeveCuff = 7
        If udtStyleText.SleeveCuff = "Tab" Then udtStyle.SleeveCuff = 9
        If udtStyleText.SleeveCuff = "Mock French" Then udtStyle.SleeveCuff = 8
        If udtStyleText.SleeveCuff = "Petal" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Ruffle" Then udtStyle.SleeveCuff = 15
        If udtStyleText.SleeveCuff = "Tie" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Pleated" Then udtStyle.SleeveCuff = 100
        If udtStyleText.SleeveCuff = "Shirt" Then udtStyle.SleeveCuff = 11
        If udtStyleText.SleeveCuff = "Facing" Then udtStyle.SleeveCuff = 14
        If udtStyleText.SleeveCuff = "Binding" Then udtStyle.SleeveCuff = 13
        If udtStyleText.SleeveCuff = "Faced Zipper" Then udtStyle.SleeveCuff = 17
        If udtStyleText.SleeveCuff = "Casing" Then udtStyle.SleeveCuff = 12
    End Sub
#End Region

#Region "Collar Tag"
    ''' <summary> 
    ''' Get Collar Tag
    ''' </summary> 
    ''' Create Date: 06/01/2007
    ''' Last Modify: 06/01/2007
    Friend Sub GetCollarTag()
        ' Branches on the numeric front neckline code rather than on text, so GetFrontNeckTag must
        ' already have filled udtStyle.FNeckline; otherwise whatever value it holds decides which
        ' branch runs.
        Select Case udtStyle.FNeckline
            Case 11
                ' With a shawl neckline (code 11) the collar text is read as a shawl variant and
                ' coded 1 to 4 into ShawlType; udtStyle.CollarStyle is not written in this branch.
                If udtStyleText.CollarStyle = "Standard" Then udtStyle.ShawlType = 1
                If udtStyleText.CollarStyle = "Wing" Then udtStyle.ShawlType = 2
                If udtStyleText.CollarStyle = "Notched" Then udtStyle.ShawlType = 3
                If udtStyleText.CollarStyle = "Scalloped" Then udtStyle.ShawlType = 4
                ' Order matters here as in GetSleeveTag: the variant text is saved to ShawlType
                ' before CollarStyle is replaced with the fixed text "Shawl". Example: FNeckline
                ' 11 with CollarStyle "Notched" gives ShawlType 3, ShawlType text "Notched" and
                ' CollarStyle text "Shawl".
                udtStyleText.ShawlType = udtStyleText.CollarStyle
                ' Because the collar text becomes "Shawl", a repeated call with FNeckline still 11
                ' matches no variant and writes "Shawl" into the ShawlType text as well.
                udtStyleText.CollarStyle = "Shawl"
            Case Else
                ' For every other neckline the text maps into udtStyle.CollarStyle with codes 0 to
                ' 36, each used at most once, so values do not follow label order. "Notched" is 18
                ' here but 3 in the shawl branch, because the two branches write different fields.
                If udtStyleText.CollarStyle = "No Collar" Then udtStyle.CollarStyle = 0
                If udtStyleText.CollarStyle = "Convertible" Then udtStyle.CollarStyle = 1
                If udtStyleText.CollarStyle = "Shirt" Then udtStyle.CollarStyle = 2
                If udtStyleText.CollarStyle = "Dress Shirt" Then udtStyle.CollarStyle = 26
                If udtStyleText.CollarStyle = "Mandarin" Then udtStyle.CollarStyle = 4
                If udtStyleText.CollarStyle = "Band" Then udtStyle.CollarStyle = 5
                If udtStyleText.CollarStyle = "Nehru" Then udtStyle.CollarStyle = 6
                If udtStyleText.CollarStyle = "Wing Tip" Then udtStyle.CollarStyle = 7
                If udtStyleText.CollarStyle = "Knit Band" Then udtStyle.CollarStyle = 8
                If udtStyleText.CollarStyle = "Turtleneck" Then udtStyle.CollarStyle = 9
                If udtStyleText.CollarStyle = "Tab" Then udtStyle.CollarStyle = 10
                If udtStyleText.CollarStyle = "Flat" Then udtStyle.CollarStyle = 30
                If udtStyleText.CollarStyle = "Fitted Hood" Then udtStyle.CollarStyle = 12
                If udtStyleText.CollarStyle = "Vee Neck" Then udtStyle.CollarStyle = 13
                If udtStyleText.CollarStyle = "Sailor" Then udtStyle.CollarStyle = 14
                If udtStyleText.CollarStyle = "Sailor Inset" Then udtStyle.CollarStyle = 15
                If udtStyleText.CollarStyle = "Italian" Then udtStyle.CollarStyle = 16
                If udtStyleText.CollarStyle = "Crossover" Then udtStyle.CollarStyle = 25
                If udtStyleText.CollarStyle = "Notched" Then udtStyle.CollarStyle = 18
                ' A "Shawl" collar label reaches this branch only when the front neckline code is
                ' not 11. It is then coded 20 in CollarStyle rather than routed to ShawlType.
                If udtStyleText.CollarStyle = "Shawl" Then udtStyle.CollarStyle = 20
                If udtStyleText.CollarStyle = "Revere" Then udtStyle.CollarStyle = 19
                If udtStyleText.CollarStyle = "Ribbing" Then udtStyle.CollarStyle = 11
                If udtStyleText.CollarStyle = "Boat Neck" Then udtStyle.CollarStyle = 22
                If udtStyleText.CollarStyle = "Stand/Fall" Then udtStyle.CollarStyle = 21
                If udtStyleText.CollarStyle = "Sport" Then udtStyle.CollarStyle = 3
                If udtStyleText.CollarStyle = "Binding" Then udtStyle.CollarStyle = 23
                If udtStyleText.CollarStyle = "Sport Hood" Then udtStyle.CollarStyle = 27
                If udtStyleText.CollarStyle = "Henley" Then udtStyle.CollarStyle = 28
                If udtStyleText.CollarStyle = "Mock Turtleneck" Then udtStyle.CollarStyle = 29
                If udtStyleText.CollarStyle = "Vee Notched" Then udtStyle.CollarStyle = 31
                If udtStyleText.CollarStyle = "Vee Star" Then udtStyle.CollarStyle = 32
                If udtStyleText.CollarStyle = "Vee Wing" Then udtStyle.CollarStyle = 33
                If udtStyleText.CollarStyle = "Vee Clover" Then udtStyle.CollarStyle = 34
                If udtStyleText.CollarStyle = "Cut On Band" Then udtStyle.CollarStyle = 35
                If udtStyleText.CollarStyle = "Vee Ribbing" Then udtStyle.CollarStyle = 24
                If udtStyleText.CollarStyle = "Shaped Hood" Then udtStyle.CollarStyle = 36
        End Select
    End Sub
#End Region

End Module
