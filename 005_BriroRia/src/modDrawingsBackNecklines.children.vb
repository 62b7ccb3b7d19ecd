' GetBackNeckAndClosure of modDrawingsBackNecklines.vb, the children's, that only 005 compiles (007 links
' modDrawingsBackNecklines.vb and takes the women's GetBackNeckAndClosure of 013_GarviNia/src/modDrawingsBackNecklines.for007.vb,
' which leaves the Off Shoulder's back neckline as the style's): moved here as it stands.

Partial Module modDrawingsBackNecklines

    ''' <summary>
    ''' Both parameters are ByRef, and every caller passes the module fields of the same names, so
    ''' the results land in module state. It also rewrites udtStyle.BNeckline and
    ''' udtStyleText.BNeckline, and every later routine reads those changed values.
    ''' </summary>
    Friend Sub GetBackNeckAndClosure(ByRef sBClosure As String, ByRef sNeck As String)
        '**********************************************************************************************
        '   This routine builds the back neckline and closure from the front comboboxes.
        '**********************************************************************************************
        sBClosure = ""
        If udtStyle.FNeckline = 4 Then      '4-Square for placket to back
            udtStyle.BNeckline = 4          'change back pattern name
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' Value and text are both set, so BNeckline 4 falls in the 4 to 6 group below and sNeck
        ' becomes "Boat", not the front neckline's text.
        If udtStyle.FNeckline = 17 Then      'crew->boat, halter->boat
            udtStyle.BNeckline = 4           'set back to square
            udtStyleText.BNeckline = "Boat"           '4 to boat
        End If
        If udtStyle.FNeckline = 37 Then
            udtStyle.BNeckline = 18
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 7 Then
            udtStyle.BNeckline = 10          'change back pattern name
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 15 Then
            udtStyle.BNeckline = 11          'change back pattern name
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' FNeckline 22 is matched again by the style test below, which replaces this text with
        ' "Straight".
        If udtStyle.FNeckline = 22 Then 'off shoulder
            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 23 Then 'off shoulder
            udtStyle.BNeckline = 13
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' Runs after the front-neckline remaps above and overrides them. A Sundress or Off
        ' Shoulder style always ends at BNeckline 16 with text "Straight"; only the FNeckline 21
        ' remap below can still change it.
        If udtStyleText.UStyle = "Sundress" Or udtStyleText.UStyle = "Off Shoulder" Or udtStyle.FNeckline = 22 Then
            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = "Straight"
        End If
        If udtStyle.FNeckline = 21 Then
            udtStyle.BNeckline = 17
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If

        If udtStyleText.UStyle = "Off Shoulder" Then         'boxed top option requested
            sClosure = "OffShoulder" & sClosure
            sOpenExt = "OffShoulderFOpenStraight"
        End If
        If udtStyleText.UStyle = "Strapped" Then         'boxed top option requested
            sClosure = "Strapped" & sClosure
            sOpenExt = "Strapped" & sOpenExt
        End If
        '***Set back button stand lengths for lapped, lap, folded fronts
        Select Case giGarmentType
            Case Garment.SingleBreasted, Garment.DoubleBreasted
                Select Case udtStyle.UClosure
                    Case 6  'made sng bp overlapping cb 
                        sBClosure = "Sng"
                    Case 4  'made square bp overlapping cb 
                        sBClosure = "Zip"
                End Select
            Case Else
                Select Case udtStyle.BClosure
                    Case 3  '0-Back, 1-Zipper, Buttons, 3-Open
                        sBClosure = "Sng"
                    Case 1  '0-Back, 1-Zipper, Buttons, 3-Open
                        sBClosure = "Zip"
                    Case 4
                        sBClosure = "BOverlap"
                    Case Else
                        sBClosure = "Back"
                End Select
        End Select
        ' Builds the neck part of the symbol name. For example, BClosure 3 on a non-breasted
        ' garment with BNeckline 3 gives "Sng" & "VNeck" = "SngVNeck". Values outside the listed
        ' groups get a "B" before the neckline text, with spaces removed.
        Select Case udtStyle.BNeckline
            Case 3
                sNeck = "VNeck"
            Case 15
                sNeck = "RacingBack"
            Case 2, 4 To 6, 8, 13, 16, 17
                sNeck = RemoveSpaces(udtStyleText.BNeckline)
            Case Else
                sNeck = "B" & RemoveSpaces(udtStyleText.BNeckline)
        End Select


        ' Applied after the neckline mapping, so these front necklines always use the stand piece.
        ' The same list 12, 14, 34, 100 is tested where the stand collar seam is placed and must
        ' stay in step.
        Select Case udtStyle.FNeckline
            Case 12, 14, 34, 100
                sNeck = "BStand"
        End Select
        ' Checked last, so BClosure 100 wins over the garment-type closure, breasted garments
        ' included.
        If udtStyle.BClosure = 100 Then
            sBClosure = "Open"
        End If
    End Sub

End Module
