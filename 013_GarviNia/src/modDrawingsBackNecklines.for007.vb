' GetBackNeckAndClosure of modDrawingsBackNecklines.vb, the women's, that 007 also compiles (linked; it takes the rest
' of its modDrawingsBackNecklines from 005): moved here as it stands.

Partial Module modDrawingsBackNecklines

    ''' <summary>
    ''' Derives the back neckline from the front neckline and writes it to udtStyle.BNeckline and
    ''' udtStyleText.BNeckline for later callers. It then returns the back closure name in sBClosure
    ''' and the back neck name in sNeck. The If blocks run in order and none excludes another, so a
    ''' later match overwrites an earlier one. A front code that no block names leaves the back
    ''' neckline as it was.
    ''' </summary>
    Friend Sub GetBackNeckAndClosure(ByRef sBClosure As String,
                                     ByRef sNeck As String)

        If udtStyle.FNeckline = 4 Then
            udtStyle.BNeckline = 4
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 17 Then
            udtStyle.BNeckline = 4
            udtStyleText.BNeckline = "Boat"
        End If
        If udtStyle.FNeckline = 56 Then
            udtStyle.BNeckline = 47
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 7 Then
            udtStyle.BNeckline = 10
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 15 Then
            udtStyle.BNeckline = 11
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 22 Then
            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 23 Then
            udtStyle.BNeckline = 13
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' This runs after the code-22 block, so front code 22 keeps back code 16 but its text
        ' becomes "Straight". A Sundress also gets this back neck, unless its front code is 33,
        ' whose block follows.
        If udtStyleText.UStyle = "Sundress" Or udtStyle.FNeckline = 22 Then
            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = "Straight"
        End If
        If udtStyle.FNeckline = 33 Then
            udtStyle.BNeckline = 17
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        Select Case udtStyle.BClosure
            Case 3
                sBClosure = "Sng"
            Case 1
                sBClosure = "Zip"
            Case 4
                sBClosure = "BOverlap"
            Case 20
                sBClosure = "Back"
            Case Else
                sBClosure = "Back"
        End Select
        ' Listed codes use the back neckline text with its spaces removed; any other code adds a
        ' "B" prefix. So the text "Boat" under code 4 gives "Boat", but the same text under code
        ' 11 would give "BBoat".
        Select Case udtStyle.BNeckline
            Case 3
                sNeck = "VNeck"
            Case 33
                sNeck = "ScallopedNeck"
            Case 15
                sNeck = "RacingBack"
            Case 2, 4, 5, 6, 8, 13, 16, 17, 18, 31, 34, 39, 41, 42, 43
                sNeck = Replace(udtStyleText.BNeckline, " ", "")
            Case Else
                sNeck = "B" & Replace(udtStyleText.BNeckline, " ", "")
        End Select
        ' Front codes 12, 14, 34 and 57 replace whatever name the back code chose.
        Select Case udtStyle.FNeckline
            Case 12, 14, 34, 57
                sNeck = "BStand"
        End Select
        ' This is applied last, so closure code 20 always ends as "Open" and its "Back" from the
        ' first Select never survives.
        Select Case udtStyle.BClosure
            Case 20
                sBClosure = "Open"
        End Select

    End Sub

End Module
