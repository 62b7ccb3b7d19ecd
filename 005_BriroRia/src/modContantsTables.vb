' Translates the text of each chosen garment style option, read from a field of udtStyleText, into
' the numeric code stored in the matching field of udtStyle. Each routine tests one text field
' with a run of independent If statements, and each statement sets a fixed code when the whole
' string matches. The text field must be filled before the routine is called. Results exist only
' in udtStyle, since nothing is returned. When the text matches none of the literals, the numeric
' field keeps whatever value it already held.
Option Explicit On
Option Strict On
Option Infer On

Module modContantsTables

    ''' <summary>
    ''' Codes run from 0 to 2, so "No Darts" sets 0 rather than leaving the field untouched. The
    ''' literals all differ, so at most one test succeeds per call and their order does not matter.
    ''' </summary>
    Friend Sub GetFrontDartTag()
        ' Front Darts
        If udtStyleText.FDarts = "No Darts" Then udtStyle.FDarts = 0
        If udtStyleText.FDarts = "Shoulder Princess" Then udtStyle.FDarts = 1
        If udtStyleText.FDarts = "Armscye Princess" Then udtStyle.FDarts = 2

    End Sub

    ''' <summary>
    ''' Uses the same three texts and codes as the front dart routine but reads and writes the back
    ''' dart fields, so the front and back can hold different codes.
    ''' </summary>
    Friend Sub GetBackDartTag()
        'Back Darts
        If udtStyleText.BDarts = "No Darts" Then udtStyle.BDarts = 0
        If udtStyleText.BDarts = "Shoulder Princess" Then udtStyle.BDarts = 1
        If udtStyleText.BDarts = "Armscye Princess" Then udtStyle.BDarts = 2

    End Sub

    ''' <summary>
    ''' Codes are not assigned in listing order: "Crew" gives 21 and "Victorian" gives 32, though
    ''' both appear after 30. The match is on the whole string, so "Straight Vee" gives 3 while
    ''' "Straight" gives 22, and "Vee Boat" gives 17 rather than the 4 that "Boat" gives.
    ''' </summary>
    Friend Sub GetFrontNeckTag()
        'Neckline Style
        If udtStyleText.FNeckline = "Jewel" Then udtStyle.FNeckline = 1
        If udtStyleText.FNeckline = "Scoop" Then udtStyle.FNeckline = 2
        If udtStyleText.FNeckline = "Straight Vee" Then udtStyle.FNeckline = 3
        If udtStyleText.FNeckline = "Boat" Then udtStyle.FNeckline = 4
        If udtStyleText.FNeckline = "Sweetheart" Then udtStyle.FNeckline = 5
        If udtStyleText.FNeckline = "Square" Then udtStyle.FNeckline = 6
        If udtStyleText.FNeckline = "Funnel" Then udtStyle.FNeckline = 7
        If udtStyleText.FNeckline = "Draped" Then udtStyle.FNeckline = 8
        If udtStyleText.FNeckline = "Triangle" Then udtStyle.FNeckline = 9
        If udtStyleText.FNeckline = "Keyhole" Then udtStyle.FNeckline = 10
        If udtStyleText.FNeckline = "Lapel" Then udtStyle.FNeckline = 11
        If udtStyleText.FNeckline = "Shawl" Then udtStyle.FNeckline = 12
        If udtStyleText.FNeckline = "Surplice" Then udtStyle.FNeckline = 13
        If udtStyleText.FNeckline = "Band" Then udtStyle.FNeckline = 14
        If udtStyleText.FNeckline = "Built Up" Then udtStyle.FNeckline = 15
        If udtStyleText.FNeckline = "Curved Vee" Then udtStyle.FNeckline = 16
        If udtStyleText.FNeckline = "Vee Boat" Then udtStyle.FNeckline = 17
        If udtStyleText.FNeckline = "Diamond" Then udtStyle.FNeckline = 18
        If udtStyleText.FNeckline = "Horseshoe" Then udtStyle.FNeckline = 19
        If udtStyleText.FNeckline = "Cowl" Then udtStyle.FNeckline = 20
        If udtStyleText.FNeckline = "Straight" Then udtStyle.FNeckline = 22
        If udtStyleText.FNeckline = "Sabrina" Then udtStyle.FNeckline = 23
        If udtStyleText.FNeckline = "Pleated" Then udtStyle.FNeckline = 24
        If udtStyleText.FNeckline = "Shirred" Then udtStyle.FNeckline = 25
        If udtStyleText.FNeckline = "Stepped" Then udtStyle.FNeckline = 26
        If udtStyleText.FNeckline = "Taj" Then udtStyle.FNeckline = 27
        If udtStyleText.FNeckline = "Jeweled Vee" Then udtStyle.FNeckline = 28
        If udtStyleText.FNeckline = "Vee Front" Then udtStyle.FNeckline = 29
        If udtStyleText.FNeckline = "Diagonal" Then udtStyle.FNeckline = 30
        If udtStyleText.FNeckline = "Crew" Then udtStyle.FNeckline = 21
        If udtStyleText.FNeckline = "Shelley" Then udtStyle.FNeckline = 34
        If udtStyleText.FNeckline = "Sally" Then udtStyle.FNeckline = 35
        If udtStyleText.FNeckline = "Victorian" Then udtStyle.FNeckline = 32
        If udtStyleText.FNeckline = "Asian" Then udtStyle.FNeckline = 33
        If udtStyleText.FNeckline = "Gathered" Then udtStyle.FNeckline = 36
        If udtStyleText.FNeckline = "Tunic" Then udtStyle.FNeckline = 37

    End Sub

    ''' <summary>
    ''' Back necklines have their own numbering, separate from the front list. "Curved Vee" is 5
    ''' here but 16 at the front, while "Square" is 6 in both. Texts such as "Racer" and "Pleated
    ''' Cowl" get codes only here.
    ''' </summary>
    Friend Sub GetBackNeckTag()
        'Neckline Style
        If udtStyleText.BNeckline = "Jewel" Then udtStyle.BNeckline = 1
        If udtStyleText.BNeckline = "Scoop" Then udtStyle.BNeckline = 2
        If udtStyleText.BNeckline = "Straight Vee" Then udtStyle.BNeckline = 3
        If udtStyleText.BNeckline = "Boat" Then udtStyle.BNeckline = 4
        If udtStyleText.BNeckline = "Curved Vee" Then udtStyle.BNeckline = 5
        If udtStyleText.BNeckline = "Square" Then udtStyle.BNeckline = 6
        If udtStyleText.BNeckline = "Diamond" Then udtStyle.BNeckline = 7
        If udtStyleText.BNeckline = "Cowl" Then udtStyle.BNeckline = 8
        If udtStyleText.BNeckline = "Pleated Cowl" Then udtStyle.BNeckline = 9
        If udtStyleText.BNeckline = "Funnel" Then udtStyle.BNeckline = 10
        If udtStyleText.BNeckline = "Built Up" Then udtStyle.BNeckline = 11
        If udtStyleText.BNeckline = "Victorian" Then udtStyle.BNeckline = 12
        If udtStyleText.BNeckline = "Sabrina" Then udtStyle.BNeckline = 13
        If udtStyleText.BNeckline = "Keyhole" Then udtStyle.BNeckline = 14
        If udtStyleText.BNeckline = "Racer" Then udtStyle.BNeckline = 15
        If udtStyleText.BNeckline = "Straight" Then udtStyle.BNeckline = 16
        If udtStyleText.BNeckline = "Crew" Then udtStyle.BNeckline = 17
        If udtStyleText.BNeckline = "Straight" Then udtStyle.BNeckline = 16

    End Sub

    ''' <summary>
    ''' Accepts fewer styles than GetDressSkirtTag but writes the same LStyle field with the same
    ''' codes. For example, "Circle" gives 3 from either routine, while "Yoked" passed here matches
    ''' nothing and leaves LStyle unchanged.
    ''' </summary>
    Friend Sub GetDropSkirtTag()
        'Drop dress/skirt style
        If udtStyleText.LStyle = "Classic" Then udtStyle.LStyle = 1

        If udtStyleText.LStyle = "Circle" Then udtStyle.LStyle = 3
        If udtStyleText.LStyle = "Gathered" Then udtStyle.LStyle = 4
        If udtStyleText.LStyle = "Gored" Then udtStyle.LStyle = 5
        If udtStyleText.LStyle = "Handkerchief" Then udtStyle.LStyle = 11

        '1/1/2005
        If udtStyleText.LStyle = "Knife Pleats" Then udtStyle.LStyle = 7

    End Sub

    ''' <summary>
    ''' Covers every text GetDropSkirtTag accepts, with the same codes, and adds further styles. The
    ''' codes do not follow listing order: "Box Pleats" is 19 and "Scarf Hem" is 20, and neither
    ''' routine gives any text the codes 8 to 10.
    ''' </summary>
    Friend Sub GetDressSkirtTag()
        'Dress/Skirt style

        If udtStyleText.LStyle = "Classic" Then udtStyle.LStyle = 1
        If udtStyleText.LStyle = "Pleated" Then udtStyle.LStyle = 2
        If udtStyleText.LStyle = "Box Pleats" Then udtStyle.LStyle = 19

        If udtStyleText.LStyle = "Knife Pleats" Then udtStyle.LStyle = 7
        If udtStyleText.LStyle = "Gathered" Then udtStyle.LStyle = 4
        If udtStyleText.LStyle = "Gored" Then udtStyle.LStyle = 5

        If udtStyleText.LStyle = "Circle" Then udtStyle.LStyle = 3
        If udtStyleText.LStyle = "Handkerchief" Then udtStyle.LStyle = 11
        If udtStyleText.LStyle = "Yoked" Then udtStyle.LStyle = 6
        If udtStyleText.LStyle = "Scarf Hem" Then udtStyle.LStyle = 20
        If udtStyleText.LStyle = "Tiered" Then udtStyle.LStyle = 12
        If udtStyleText.LStyle = "Flounced" Then udtStyle.LStyle = 16

        If udtStyleText.LStyle = "Chevron" Then udtStyle.LStyle = 13
        If udtStyleText.LStyle = "Asymmetrical" Then udtStyle.LStyle = 14
        If udtStyleText.LStyle = "Eight Panel" Then udtStyle.LStyle = 15
        If udtStyleText.LStyle = "Draped" Then udtStyle.LStyle = 17
        If udtStyleText.LStyle = "Wrap" Then udtStyle.LStyle = 18

    End Sub

End Module
