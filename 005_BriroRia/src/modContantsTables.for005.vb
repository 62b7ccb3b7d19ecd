' Converts the sleeve, cuff and collar text chosen in udtStyleText into the numeric codes in
' udtStyle. Each routine is a chain of independent If tests, so text that matches nothing leaves
' the code as it was, and several texts can share one code. Kimono, dolman and raglan sleeves, and
' shawl collars, are kept at garment level: the chosen text moves into a separate style field and
' the main text is replaced. Because of that rewrite, each routine should run once per selection,
' since a second pass would read the replaced text.
Option Explicit On
Option Strict On
Option Infer On

' modContantsTables routines of modContantsTables.vb that only 005 compiles (013 links modContantsTables.vb and takes
' its sleeve, cuff and collar tags from 004's piece, the numbers of the dispatchers it drafts with).

Partial Module modContantsTables
    ''' <summary>
    ''' The sleeve text is read as a subtype when the upper style is Kimono, Dolman or Raglan, and
    ''' as a standard sleeve otherwise.
    ''' </summary>
    Friend Sub GetSleeveTag()
        'Sleeve Style 
        Select Case udtStyleText.UStyle
            Case "Kimono", "Dolman"
                'Kimono/Dolman sleeve style
                If udtStyleText.SleeveStyle = "Rounded" Then udtStyle.KimonoStyle = 1
                If udtStyleText.SleeveStyle = "Squared" Then udtStyle.KimonoStyle = 2
                'move Sleeve Manuveur into Sleeve Style (Garment Level, not Sleeve level...)
                udtStyleText.KimonoStyle = udtStyleText.SleeveStyle
                udtStyleText.SleeveStyle = udtStyleText.UStyle
            Case "Raglan"
                'Raglan sleeve style
                If udtStyleText.SleeveStyle = "One Piece" Then udtStyle.RaglanStyle = 1
                If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.RaglanStyle = 2
                If udtStyleText.SleeveStyle = "No Dart" Then udtStyle.RaglanStyle = 3
                'move Sleeve Manuveur into Sleeve Style (Garment Level, not Sleeve level...)
                udtStyleText.RaglanStyle = udtStyleText.SleeveStyle
                udtStyleText.SleeveStyle = udtStyleText.UStyle
            Case Else
                'standard sleeve Style
                If udtStyleText.SleeveStyle = "No Sleeve" Then udtStyle.SleeveStyle = 0
                If udtStyleText.SleeveStyle = "Facing" Then udtStyle.SleeveStyle = 1
                If udtStyleText.SleeveStyle = "Set In" Then udtStyle.SleeveStyle = 2
                If udtStyleText.SleeveStyle = "Darted Cap" Then udtStyle.SleeveStyle = 3
                If udtStyleText.SleeveStyle = "Petal" Then udtStyle.SleeveStyle = 4
                If udtStyleText.SleeveStyle = "Bell" Then udtStyle.SleeveStyle = 5
                If udtStyleText.SleeveStyle = "Flared" Then udtStyle.SleeveStyle = 5
                If udtStyleText.SleeveStyle = "Split" Then udtStyle.SleeveStyle = 6
                If udtStyleText.SleeveStyle = "Full Cap" Then udtStyle.SleeveStyle = 7
                If udtStyleText.SleeveStyle = "Puff" Then udtStyle.SleeveStyle = 8
                If udtStyleText.SleeveStyle = "Darted Split" Then udtStyle.SleeveStyle = 9
                If udtStyleText.SleeveStyle = "Cowl" Then udtStyle.SleeveStyle = 10
                If udtStyleText.SleeveStyle = "Pleated" Then udtStyle.SleeveStyle = 11
                ' Code 100 is shared by "Circle", "Off Shoulder", "Draped", "Full Off Shoulder",
                ' "Cape", "Shaped Two Piece" and "Caftan". It is one of the sleeve codes
                ' SetComboShoulderLength keeps when the shoulder length is above 0.375.
                If udtStyleText.SleeveStyle = "Circle" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Offset Circle" Then udtStyle.SleeveStyle = 13
                If udtStyleText.SleeveStyle = "Juliet" Then udtStyle.SleeveStyle = 14
                If udtStyleText.SleeveStyle = "Shirred" Then udtStyle.SleeveStyle = 45
                ' "Two Piece" gives 40 here, while the raglan branch uses the same text for
                ' RaglanStyle 2.
                If udtStyleText.SleeveStyle = "Two Piece" Then udtStyle.SleeveStyle = 40
                If udtStyleText.SleeveStyle = "Overarm Seam" Then udtStyle.SleeveStyle = 17
                If udtStyleText.SleeveStyle = "Leg O Mutton" Then udtStyle.SleeveStyle = 18
                If udtStyleText.SleeveStyle = "Lantern" Then udtStyle.SleeveStyle = 19
                If udtStyleText.SleeveStyle = "Oversized" Then udtStyle.SleeveStyle = 41
                If udtStyleText.SleeveStyle = "Raglan" Then udtStyle.SleeveStyle = 30
                If udtStyleText.SleeveStyle = "Dolman" Then udtStyle.SleeveStyle = 31
                If udtStyleText.SleeveStyle = "Kimono" Then udtStyle.SleeveStyle = 32
                If udtStyleText.SleeveStyle = "Peasant" Then udtStyle.SleeveStyle = 33
                If udtStyleText.SleeveStyle = "Ruffle" Then udtStyle.SleeveStyle = 25
                If udtStyleText.SleeveStyle = "Bishop" Then udtStyle.SleeveStyle = 12
                If udtStyleText.SleeveStyle = "Cut On Cap" Then udtStyle.SleeveStyle = 16
                If udtStyleText.SleeveStyle = "Half Circle" Then udtStyle.SleeveStyle = 28
                If udtStyleText.SleeveStyle = "Flange" Then udtStyle.SleeveStyle = 29
                If udtStyleText.SleeveStyle = "Fit/Flare" Then udtStyle.SleeveStyle = 24
                If udtStyleText.SleeveStyle = "Short Cap" Then udtStyle.SleeveStyle = 21
                If udtStyleText.SleeveStyle = "2-Piece Curved" Then udtStyle.SleeveStyle = 42
                If udtStyleText.SleeveStyle = "3-Piece Curved" Then udtStyle.SleeveStyle = 43
                If udtStyleText.SleeveStyle = "Flared Gored" Then udtStyle.SleeveStyle = 26
                If udtStyleText.SleeveStyle = "Juliet Pointed" Then udtStyle.SleeveStyle = 44
                If udtStyleText.SleeveStyle = "Slit" Then udtStyle.SleeveStyle = 22
                If udtStyleText.SleeveStyle = "Short Flange" Then udtStyle.SleeveStyle = 27
                If udtStyleText.SleeveStyle = "Off Shoulder" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Binding" Then udtStyle.SleeveStyle = 15
                If udtStyleText.SleeveStyle = "Draped" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Ruched" Then udtStyle.SleeveStyle = 23
                If udtStyleText.SleeveStyle = "Full Off Shoulder" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Puffed Cap" Then udtStyle.SleeveStyle = 34
                If udtStyleText.SleeveStyle = "Center Placket" Then udtStyle.SleeveStyle = 35
                If udtStyleText.SleeveStyle = "Cape" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Shaped Two Piece" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Mock Two Piece" Then udtStyle.SleeveStyle = 48
                If udtStyleText.SleeveStyle = "Caftan" Then udtStyle.SleeveStyle = 100
                If udtStyleText.SleeveStyle = "Cut On Flared" Then udtStyle.SleeveStyle = 20
                If udtStyleText.SleeveStyle = "Crescent" Then udtStyle.SleeveStyle = 46
                If udtStyleText.SleeveStyle = "Shoulder Capelet" Then udtStyle.SleeveStyle = 47
        End Select

    End Sub

    ''' <summary>
    ''' Maps 26 cuff texts one for one onto codes 0 to 25. "Mittens" sets 20 after the lines for 21
    ''' to 23, which changes nothing, since each test compares the same text with a different
    ''' literal.
    ''' </summary>
    Friend Sub GetSleeveCuffTag()
        'Sleeve Cuffs()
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

        '3/1/2005
        If udtStyleText.SleeveCuff = "Facing" Then udtStyle.SleeveCuff = 21
        If udtStyleText.SleeveCuff = "Binding" Then udtStyle.SleeveCuff = 22
        If udtStyleText.SleeveCuff = "Fold Back" Then udtStyle.SleeveCuff = 23

        If udtStyleText.SleeveCuff = "Mittens" Then udtStyle.SleeveCuff = 20
        If udtStyleText.SleeveCuff = "Faced Zipper" Then udtStyle.SleeveCuff = 24  '3/22/2005
        If udtStyleText.SleeveCuff = "Casing" Then udtStyle.SleeveCuff = 25

    End Sub

    Friend Sub GetCollarTag()
        'Collar Style
        'Shawly's have two Tags for Neckline and collar box
        Dim NLTag As Integer = udtStyle.FNeckline
        ' Front neckline 12 turns the collar text into shawl subtype 1 to 4 and renames the collar
        ' text "Shawl", without setting udtStyle.CollarStyle. Any other neckline maps the text
        ' straight to CollarStyle.
        Select Case NLTag
            Case 12
                'Type of shawl style 
                If udtStyleText.CollarStyle = "Standard" Then udtStyle.ShawlType = 1
                If udtStyleText.CollarStyle = "Wing" Then udtStyle.ShawlType = 2
                If udtStyleText.CollarStyle = "Notched" Then udtStyle.ShawlType = 3
                If udtStyleText.CollarStyle = "Scalloped" Then udtStyle.ShawlType = 4
                ' The subtype text is copied before the collar text is overwritten. For example,
                ' "Notched" gives ShawlType 3, ShawlType text "Notched" and collar text "Shawl".
                udtStyleText.ShawlType = udtStyleText.CollarStyle
                udtStyleText.CollarStyle = "Shawl"
            Case Else
                ' Codes 0 to 63 are each used exactly once but not in list order: "Crossover" is
                ' 3, "Vee Ribbing" 23, "Dress Shirt" 42, "Cowl" 50 and "Back Tie" 63. The next
                ' free code therefore cannot be read from a line's position.
                If udtStyleText.CollarStyle = "No Collar" Then udtStyle.CollarStyle = 0
                If udtStyleText.CollarStyle = "Convertible" Then udtStyle.CollarStyle = 1
                If udtStyleText.CollarStyle = "Shirt" Then udtStyle.CollarStyle = 2
                If udtStyleText.CollarStyle = "Dress Shirt" Then udtStyle.CollarStyle = 42   '2/28/2005  New Number
                If udtStyleText.CollarStyle = "Mandarin" Then udtStyle.CollarStyle = 4
                If udtStyleText.CollarStyle = "Band" Then udtStyle.CollarStyle = 5
                If udtStyleText.CollarStyle = "Nehru" Then udtStyle.CollarStyle = 6
                If udtStyleText.CollarStyle = "Wing Tip" Then udtStyle.CollarStyle = 7
                If udtStyleText.CollarStyle = "Knit Band" Then udtStyle.CollarStyle = 8
                If udtStyleText.CollarStyle = "Turtleneck" Then udtStyle.CollarStyle = 9
                If udtStyleText.CollarStyle = "Tie" Then udtStyle.CollarStyle = 10
                If udtStyleText.CollarStyle = "Back Tie" Then udtStyle.CollarStyle = 63 'Am back tie conflicts with paper back tie...
                If udtStyleText.CollarStyle = "Tab" Then udtStyle.CollarStyle = 11
                If udtStyleText.CollarStyle = "Ruffle" Then udtStyle.CollarStyle = 12
                If udtStyleText.CollarStyle = "Flat" Then udtStyle.CollarStyle = 13
                If udtStyleText.CollarStyle = "Peter Pan" Then udtStyle.CollarStyle = 14
                If udtStyleText.CollarStyle = "Square" Then udtStyle.CollarStyle = 15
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
                ' "Notched" appears in both branches: as shawl subtype 3 under neckline 12 and as
                ' collar code 26 otherwise.
                If udtStyleText.CollarStyle = "Notched" Then udtStyle.CollarStyle = 26
                ' "Shawl" gives 27 only when the neckline is not 12; under neckline 12 this text
                ' is written by the shawl branch instead.
                If udtStyleText.CollarStyle = "Shawl" Then udtStyle.CollarStyle = 27
                If udtStyleText.CollarStyle = "Revere" Then udtStyle.CollarStyle = 28       '1/11/2005
                If udtStyleText.CollarStyle = "Ribbing" Then udtStyle.CollarStyle = 29      '3/1/2005
                If udtStyleText.CollarStyle = "Darted" Then udtStyle.CollarStyle = 30       '3/23/2005
                If udtStyleText.CollarStyle = "Inset Cowl" Then udtStyle.CollarStyle = 31   '3/23/2005
                If udtStyleText.CollarStyle = "Wrapped Tie" Then udtStyle.CollarStyle = 32   '3/29/2005
                If udtStyleText.CollarStyle = "Draped" Then udtStyle.CollarStyle = 33   '6/7/2005
                If udtStyleText.CollarStyle = "Boat Neck" Then udtStyle.CollarStyle = 34   '6/7/2005
                '6/17/2005
                If udtStyleText.CollarStyle = "Gathered" Then udtStyle.CollarStyle = 35
                If udtStyleText.CollarStyle = "Stand/Fall" Then udtStyle.CollarStyle = 36
                '11/9/2006
                If udtStyleText.CollarStyle = "Sport" Then udtStyle.CollarStyle = 37
                If udtStyleText.CollarStyle = "Binding" Then udtStyle.CollarStyle = 38
                If udtStyleText.CollarStyle = "Pleated" Then udtStyle.CollarStyle = 43
                If udtStyleText.CollarStyle = "Cowl" Then udtStyle.CollarStyle = 50     'New Number   9/20/2018

                '5/2/2022
                If udtStyleText.CollarStyle = "Sport Hood" Then udtStyle.CollarStyle = 39
                If udtStyleText.CollarStyle = "Henley" Then udtStyle.CollarStyle = 40
                If udtStyleText.CollarStyle = "Mock Turtleneck" Then udtStyle.CollarStyle = 41

                '8/12/2022
                If udtStyleText.CollarStyle = "Vee Notched" Then udtStyle.CollarStyle = 44
                If udtStyleText.CollarStyle = "Vee Star" Then udtStyle.CollarStyle = 45
                If udtStyleText.CollarStyle = "Vee Wing" Then udtStyle.CollarStyle = 46
                If udtStyleText.CollarStyle = "Vee Clover" Then udtStyle.CollarStyle = 47
                If udtStyleText.CollarStyle = "Cut On Band" Then udtStyle.CollarStyle = 48
                If udtStyleText.CollarStyle = "Off Shoulder" Then udtStyle.CollarStyle = 49

                '12/6/2023
                If udtStyleText.CollarStyle = "Vee Ribbing" Then udtStyle.CollarStyle = 23

                '1/24/2024
                If udtStyleText.CollarStyle = "Shaped Hood" Then udtStyle.CollarStyle = 51
                If udtStyleText.CollarStyle = "Capelet" Then udtStyle.CollarStyle = 52
                If udtStyleText.CollarStyle = "Bertha" Then udtStyle.CollarStyle = 53
                If udtStyleText.CollarStyle = "Side Drape" Then udtStyle.CollarStyle = 54
                If udtStyleText.CollarStyle = "Wrapped Convertible" Then udtStyle.CollarStyle = 55
                If udtStyleText.CollarStyle = "Wrapped Vee" Then udtStyle.CollarStyle = 56
                If udtStyleText.CollarStyle = "Wrapped Flat" Then udtStyle.CollarStyle = 57
                If udtStyleText.CollarStyle = "Flat with Jabot" Then udtStyle.CollarStyle = 58
                If udtStyleText.CollarStyle = "Vee with Jabot" Then udtStyle.CollarStyle = 59

                '3/29/2024
                If udtStyleText.CollarStyle = "Vee with Ties" Then udtStyle.CollarStyle = 60
                If udtStyleText.CollarStyle = "Flat with Ties" Then udtStyle.CollarStyle = 61
                If udtStyleText.CollarStyle = "Shoulder Ties" Then udtStyle.CollarStyle = 62

        End Select


    End Sub

End Module
