' modContantsTables routines of modContantsTables.vb that 013 also compiles (linked).
' Their sleeve, cuff and collar numbers are the ones 004's DrawSleeve, DrawSleeveCuff and DrawCollar read.

Partial Module modContantsTables
    ''' <summary>
    ''' Turns the sleeve text of udtStyleText into the numbers of udtStyle. Kimono, Dolman and
    ''' Raglan upper styles are handled first and return early, so for them udtStyle.SleeveStyle
    ''' keeps the value it already held. Every other upper style falls through to the If chain,
    ''' where each recognised text sets one number and unmatched text changes nothing.
    ''' </summary>
    Friend Sub GetSleeveTag()

        ' Example: UStyle Raglan with SleeveStyle Two Piece gives RaglanStyle 2 and ends in this
        ' Select. Any other UStyle sends Two Piece down the chain, where it becomes SleeveStyle
        ' 37.
        Select Case udtStyleText.UStyle
            Case "Kimono", "Dolman"
                ' Only Rounded (1) and Squared (2) set KimonoStyle; any other text leaves its
                ' number as it was, though that text is still copied below.
                If udtStyleText.SleeveStyle = "Rounded" Then udtStyle.KimonoStyle = 1
                If udtStyleText.SleeveStyle = "Squared" Then udtStyle.KimonoStyle = 2
                ' The copy must come before the next line, which overwrites SleeveStyle with the
                ' upper style name (Kimono or Dolman); in the other order the kimono text would be
                ' lost.
                udtStyleText.KimonoStyle = udtStyleText.SleeveStyle
                udtStyleText.SleeveStyle = udtStyleText.UStyle
                ' Ending here keeps the renamed SleeveStyle text from reaching the chain below. A
                ' second call gives a different result: SleeveStyle now matches neither Rounded
                ' nor Squared, so KimonoStyle keeps its number while udtStyleText.KimonoStyle
                ' becomes the upper style name.
                Exit Sub
            Case "Raglan"
                If udtStyleText.SleeveStyle = "One Piece" Then udtStyle.RaglanStyle = 1
                If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.RaglanStyle = 2
                If udtStyleText.SleeveStyle = "No Dart" Then udtStyle.RaglanStyle = 3
                ' Same order as the kimono branch: the chosen text is saved to RaglanStyle before
                ' SleeveStyle is overwritten with Raglan.
                udtStyleText.RaglanStyle = udtStyleText.SleeveStyle
                udtStyleText.SleeveStyle = udtStyleText.UStyle
                Exit Sub
        End Select

        ' The tests run one after another with no Else, so with distinct texts at most one of them
        ' assigns. Text that matches none leaves udtStyle.SleeveStyle as it was.
        If udtStyleText.SleeveStyle = "No Sleeve" Then udtStyle.SleeveStyle = 0
        If udtStyleText.SleeveStyle = "Set In" Then udtStyle.SleeveStyle = 2
        If udtStyleText.SleeveStyle = "Darted Cap" Then udtStyle.SleeveStyle = 3
        If udtStyleText.SleeveStyle = "Petal" Then udtStyle.SleeveStyle = 4
        If udtStyleText.SleeveStyle = "Bell" Then udtStyle.SleeveStyle = 5
        If udtStyleText.SleeveStyle = "Split" Then udtStyle.SleeveStyle = 6
        If udtStyleText.SleeveStyle = "Full Cap" Then udtStyle.SleeveStyle = 7
        If udtStyleText.SleeveStyle = "Puff" Then udtStyle.SleeveStyle = 8
        If udtStyleText.SleeveStyle = "Darted Split" Then udtStyle.SleeveStyle = 9
        If udtStyleText.SleeveStyle = "Cowl" Then udtStyle.SleeveStyle = 10
        If udtStyleText.SleeveStyle = "Pleated" Then udtStyle.SleeveStyle = 11
        If udtStyleText.SleeveStyle = "Circle" Then udtStyle.SleeveStyle = 13
        ' Offset Circle here and Shirred below both give 35, so the number alone cannot tell them
        ' apart.
        If udtStyleText.SleeveStyle = "Offset Circle" Then udtStyle.SleeveStyle = 35
        If udtStyleText.SleeveStyle = "Juliet" Then udtStyle.SleeveStyle = 14
        If udtStyleText.SleeveStyle = "Shirred" Then udtStyle.SleeveStyle = 35
        ' Two Piece lands here only when the upper style is not Raglan; with Raglan the same text
        ' became RaglanStyle 2 above.
        If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.SleeveStyle = 37
        If udtStyleText.SleeveStyle = "Overarm Seam" Then udtStyle.SleeveStyle = 39
        If udtStyleText.SleeveStyle = "Leg O Mutton" Then udtStyle.SleeveStyle = 18
        If udtStyleText.SleeveStyle = "Lantern" Then udtStyle.SleeveStyle = 19
        If udtStyleText.SleeveStyle = "Oversized" Then udtStyle.SleeveStyle = 29
        ' The Raglan, Dolman and Kimono sleeve texts reach these tests only when UStyle is some
        ' other style, because those upper styles exit early.
        If udtStyleText.SleeveStyle = "Raglan" Then udtStyle.SleeveStyle = 32
        If udtStyleText.SleeveStyle = "Dolman" Then udtStyle.SleeveStyle = 33
        If udtStyleText.SleeveStyle = "Kimono" Then udtStyle.SleeveStyle = 34
        If udtStyleText.SleeveStyle = "Ruffle" Then udtStyle.SleeveStyle = 25
        If udtStyleText.SleeveStyle = "Bishop" Then udtStyle.SleeveStyle = 12
        If udtStyleText.SleeveStyle = "Cut On Cap" Then udtStyle.SleeveStyle = 16
        If udtStyleText.SleeveStyle = "Half Circle" Then udtStyle.SleeveStyle = 28
        If udtStyleText.SleeveStyle = "Flange" Then udtStyle.SleeveStyle = 15
        If udtStyleText.SleeveStyle = "Fit/Flare" Then udtStyle.SleeveStyle = 24
        If udtStyleText.SleeveStyle = "Short Cap" Then udtStyle.SleeveStyle = 21
        If udtStyleText.SleeveStyle = "2-Piece Curved" Then udtStyle.SleeveStyle = 30
        If udtStyleText.SleeveStyle = "3-Piece Curved" Then udtStyle.SleeveStyle = 31
        If udtStyleText.SleeveStyle = "Flared Gored" Then udtStyle.SleeveStyle = 26
        If udtStyleText.SleeveStyle = "Juliet Pointed" Then udtStyle.SleeveStyle = 38
        If udtStyleText.SleeveStyle = "Slit" Then udtStyle.SleeveStyle = 22
        If udtStyleText.SleeveStyle = "Short Flange" Then udtStyle.SleeveStyle = 27
        If udtStyleText.SleeveStyle = "Off Shoulder" Then udtStyle.SleeveStyle = 17
        If udtStyleText.SleeveStyle = "Binding" Then udtStyle.SleeveStyle = 1
        ' Draped is the first of seven texts that all map to 100, with Full Off Shoulder, Cape,
        ' Mock Two Piece, Caftan, Crescent and Shoulder Capelet, so code reading the number sees
        ' them as one case.
        If udtStyleText.SleeveStyle = "Draped" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Ruched" Then udtStyle.SleeveStyle = 23
        If udtStyleText.SleeveStyle = "Full Off Shoulder" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Puffed Cap" Then udtStyle.SleeveStyle = 42
        If udtStyleText.SleeveStyle = "Center Placket" Then udtStyle.SleeveStyle = 40
        If udtStyleText.SleeveStyle = "Cape" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Shaped Two Piece" Then udtStyle.SleeveStyle = 41
        If udtStyleText.SleeveStyle = "Mock Two Piece" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Caftan" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Cut On Flared" Then udtStyle.SleeveStyle = 20
        If udtStyleText.SleeveStyle = "Crescent" Then udtStyle.SleeveStyle = 100
        If udtStyleText.SleeveStyle = "Shoulder Capelet" Then udtStyle.SleeveStyle = 100

    End Sub

    ''' <summary>
    ''' Sets udtStyle.SleeveCuff from its text. The 25 texts take 0 to 24 in the order listed, one
    ''' number each, and any other text leaves the number unchanged. Neither the upper style nor the
    ''' neckline changes this mapping.
    ''' </summary>
    Friend Sub GetSleeveCuffTag()

        If udtStyleText.SleeveCuff = "No Cuff" Then udtStyle.SleeveCuff = 0
        If udtStyleText.SleeveCuff = "Barrel" Then udtStyle.SleeveCuff = 1
        If udtStyleText.SleeveCuff = "French" Then udtStyle.SleeveCuff = 2
        If udtStyleText.SleeveCuff = "Band" Then udtStyle.SleeveCuff = 3
        If udtStyleText.SleeveCuff = "Western" Then udtStyle.SleeveCuff = 4
        If udtStyleText.SleeveCuff = "Flounce" Then udtStyle.SleeveCuff = 5
        If udtStyleText.SleeveCuff = "Offset Flounce" Then udtStyle.SleeveCuff = 6
        If udtStyleText.SleeveCuff = "Roll Up" Then udtStyle.SleeveCuff = 7
        If udtStyleText.SleeveCuff = "Ribbing" Then udtStyle.SleeveCuff = 8
        If udtStyleText.SleeveCuff = "Wing" Then udtStyle.SleeveCuff = 9
        If udtStyleText.SleeveCuff = "Handkerchief" Then udtStyle.SleeveCuff = 10
        If udtStyleText.SleeveCuff = "Stand Out" Then udtStyle.SleeveCuff = 11
        If udtStyleText.SleeveCuff = "Angled" Then udtStyle.SleeveCuff = 12
        If udtStyleText.SleeveCuff = "Tab" Then udtStyle.SleeveCuff = 13
        If udtStyleText.SleeveCuff = "Mock French" Then udtStyle.SleeveCuff = 14
        If udtStyleText.SleeveCuff = "Petal" Then udtStyle.SleeveCuff = 15
        If udtStyleText.SleeveCuff = "Ruffle" Then udtStyle.SleeveCuff = 16
        If udtStyleText.SleeveCuff = "Tie" Then udtStyle.SleeveCuff = 17
        If udtStyleText.SleeveCuff = "Pleated" Then udtStyle.SleeveCuff = 18
        If udtStyleText.SleeveCuff = "Shirt" Then udtStyle.SleeveCuff = 19
        If udtStyleText.SleeveCuff = "Facing" Then udtStyle.SleeveCuff = 20
        If udtStyleText.SleeveCuff = "Binding" Then udtStyle.SleeveCuff = 21
        If udtStyleText.SleeveCuff = "Fold Back" Then udtStyle.SleeveCuff = 22
        If udtStyleText.SleeveCuff = "Faced Zipper" Then udtStyle.SleeveCuff = 23
        ' As in the other lists, the tests run one after another without Else, so if two lines
        ' shared a text the later one would win.
        If udtStyleText.SleeveCuff = "Casing" Then udtStyle.SleeveCuff = 24

    End Sub

    ''' <summary>
    ''' Sets the collar numbers from udtStyleText.CollarStyle. A front neckline of 100 takes the
    ''' shawl path, which sets ShawlType and returns without touching udtStyle.CollarStyle; any
    ''' other neckline uses the CollarStyle chain.
    ''' </summary>
    Friend Sub GetCollarTag()

        ' Example: CollarStyle Notched with FNeckline 100 gives ShawlType 3 and the text Shawl;
        ' with any other neckline, Notched gives CollarStyle 26.
        Select Case udtStyle.FNeckline
            Case 100
                ' Only these four texts set ShawlType; any other text leaves its number as it was
                ' but is still copied to the ShawlType text below.
                If udtStyleText.CollarStyle = "Standard" Then udtStyle.ShawlType = 1
                If udtStyleText.CollarStyle = "Wing" Then udtStyle.ShawlType = 2
                If udtStyleText.CollarStyle = "Notched" Then udtStyle.ShawlType = 3
                If udtStyleText.CollarStyle = "Scalloped" Then udtStyle.ShawlType = 4
                udtStyleText.ShawlType = udtStyleText.CollarStyle
                ' The text is overwritten last because the line above still reads it. If
                ' GetCollarTag runs again after the neckline is no longer 100, this Shawl text
                ' maps to CollarStyle 27 in the chain.
                udtStyleText.CollarStyle = "Shawl"
                Exit Sub
            ' Case Else does nothing, so every neckline but 100 falls through to the chain.
            Case Else
        End Select

        ' Each number from 0 to 63 goes to exactly one of these 64 texts, though not in list order
        ' (Crossover 3, Off Shoulder 15, Vee Ribbing 23, Back Tie 63). Unmatched text leaves
        ' udtStyle.CollarStyle unchanged.
        If udtStyleText.CollarStyle = "No Collar" Then udtStyle.CollarStyle = 0
        If udtStyleText.CollarStyle = "Convertible" Then udtStyle.CollarStyle = 1
        If udtStyleText.CollarStyle = "Shirt" Then udtStyle.CollarStyle = 2
        If udtStyleText.CollarStyle = "Dress Shirt" Then udtStyle.CollarStyle = 42
        If udtStyleText.CollarStyle = "Mandarin" Then udtStyle.CollarStyle = 4
        If udtStyleText.CollarStyle = "Band" Then udtStyle.CollarStyle = 5
        If udtStyleText.CollarStyle = "Nehru" Then udtStyle.CollarStyle = 6
        If udtStyleText.CollarStyle = "Wing Tip" Then udtStyle.CollarStyle = 7
        If udtStyleText.CollarStyle = "Knit Band" Then udtStyle.CollarStyle = 8
        If udtStyleText.CollarStyle = "Turtleneck" Then udtStyle.CollarStyle = 9
        If udtStyleText.CollarStyle = "Bow Tie" Then udtStyle.CollarStyle = 10
        If udtStyleText.CollarStyle = "Back Tie" Then udtStyle.CollarStyle = 63
        If udtStyleText.CollarStyle = "Tab" Then udtStyle.CollarStyle = 11
        If udtStyleText.CollarStyle = "Ruffle" Then udtStyle.CollarStyle = 12
        If udtStyleText.CollarStyle = "Flat" Then udtStyle.CollarStyle = 13
        If udtStyleText.CollarStyle = "Peter Pan" Then udtStyle.CollarStyle = 14
        If udtStyleText.CollarStyle = "Square" Then udtStyle.CollarStyle = 49
        If udtStyleText.CollarStyle = "Fitted Hood" Then udtStyle.CollarStyle = 16
        If udtStyleText.CollarStyle = "Loose Hood" Then udtStyle.CollarStyle = 17
        If udtStyleText.CollarStyle = "Vee Neck" Then udtStyle.CollarStyle = 18
        If udtStyleText.CollarStyle = "Sailor" Then udtStyle.CollarStyle = 19
        If udtStyleText.CollarStyle = "Sailor Inset" Then udtStyle.CollarStyle = 20
        If udtStyleText.CollarStyle = "Italian" Then udtStyle.CollarStyle = 21
        If udtStyleText.CollarStyle = "Flounce" Then udtStyle.CollarStyle = 22
        If udtStyleText.CollarStyle = "Crossover" Then udtStyle.CollarStyle = 3
        If udtStyleText.CollarStyle = "Scoop Neck" Then udtStyle.CollarStyle = 24
        If udtStyleText.CollarStyle = "Square Neck" Then udtStyle.CollarStyle = 25
        ' Notched here is the plain collar; under a neckline of 100 the same text became ShawlType
        ' 3 above instead.
        If udtStyleText.CollarStyle = "Notched" Then udtStyle.CollarStyle = 26
        If udtStyleText.CollarStyle = "Shawl" Then udtStyle.CollarStyle = 27
        If udtStyleText.CollarStyle = "Revere" Then udtStyle.CollarStyle = 28
        If udtStyleText.CollarStyle = "Ribbing" Then udtStyle.CollarStyle = 29
        If udtStyleText.CollarStyle = "Darted" Then udtStyle.CollarStyle = 30
        If udtStyleText.CollarStyle = "Inset Cowl" Then udtStyle.CollarStyle = 31
        If udtStyleText.CollarStyle = "Wrapped Tie" Then udtStyle.CollarStyle = 32
        If udtStyleText.CollarStyle = "Draped" Then udtStyle.CollarStyle = 33
        If udtStyleText.CollarStyle = "Boat Neck" Then udtStyle.CollarStyle = 34
        If udtStyleText.CollarStyle = "Gathered" Then udtStyle.CollarStyle = 35
        If udtStyleText.CollarStyle = "Stand/Fall" Then udtStyle.CollarStyle = 36
        If udtStyleText.CollarStyle = "Sport" Then udtStyle.CollarStyle = 37
        If udtStyleText.CollarStyle = "Binding" Then udtStyle.CollarStyle = 38
        If udtStyleText.CollarStyle = "Pleated" Then udtStyle.CollarStyle = 43
        If udtStyleText.CollarStyle = "Cowl" Then udtStyle.CollarStyle = 50
        If udtStyleText.CollarStyle = "Sport Hood" Then udtStyle.CollarStyle = 39
        If udtStyleText.CollarStyle = "Henley" Then udtStyle.CollarStyle = 40
        If udtStyleText.CollarStyle = "Mock Turtleneck" Then udtStyle.CollarStyle = 41
        If udtStyleText.CollarStyle = "Vee Notched" Then udtStyle.CollarStyle = 44
        If udtStyleText.CollarStyle = "Vee Star" Then udtStyle.CollarStyle = 45
        If udtStyleText.CollarStyle = "Vee Wing" Then udtStyle.CollarStyle = 46
        If udtStyleText.CollarStyle = "Vee Clover" Then udtStyle.CollarStyle = 47
        If udtStyleText.CollarStyle = "Cut On Band" Then udtStyle.CollarStyle = 48
        ' Off Shoulder gives collar 15 here and sleeve 17 in GetSleeveTag; the two fields are set
        ' independently.
        If udtStyleText.CollarStyle = "Off Shoulder" Then udtStyle.CollarStyle = 15
        If udtStyleText.CollarStyle = "Vee Ribbing" Then udtStyle.CollarStyle = 23
        If udtStyleText.CollarStyle = "Shaped Hood" Then udtStyle.CollarStyle = 51
        If udtStyleText.CollarStyle = "Capelet" Then udtStyle.CollarStyle = 52
        If udtStyleText.CollarStyle = "Bertha" Then udtStyle.CollarStyle = 53
        If udtStyleText.CollarStyle = "Side Drape" Then udtStyle.CollarStyle = 54
        If udtStyleText.CollarStyle = "Wrapped Convertible" Then udtStyle.CollarStyle = 55
        If udtStyleText.CollarStyle = "Wrapped Vee" Then udtStyle.CollarStyle = 56
        If udtStyleText.CollarStyle = "Wrapped Flat" Then udtStyle.CollarStyle = 57
        If udtStyleText.CollarStyle = "Flat with Jabot" Then udtStyle.CollarStyle = 58
        If udtStyleText.CollarStyle = "Vee with Jabot" Then udtStyle.CollarStyle = 59
        If udtStyleText.CollarStyle = "Vee with Ties" Then udtStyle.CollarStyle = 60
        If udtStyleText.CollarStyle = "Flat with Ties" Then udtStyle.CollarStyle = 61
        ' Shoulder Ties is the last test, so after it udtStyle.CollarStyle holds the number of
        ' whichever text matched, or its earlier value.
        If udtStyleText.CollarStyle = "Shoulder Ties" Then udtStyle.CollarStyle = 62

    End Sub

End Module
