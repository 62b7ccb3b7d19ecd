Option Strict Off
Option Explicit On
Module modDrawingsBackNecklines
    ''' <summary>
    ''' Scratch name for the symbol about to be placed, reused by every routine here, so after a
    ''' call it holds only the last name built.
    ''' </summary>
    Private SymbolName As String

    ''' <summary>
    ''' Placement point passed to every PlaceBackDrawingSymbolBP call in this module; nothing in
    ''' this module assigns it.
    ''' </summary>
    Private dpP0 As Point2d
    ''' <summary>
    ''' Starts at 0 (Nothing for an Integer) and is filled through GetDrawingLength;
    ''' GetCollarBackDrawing reads it to choose a box-pleat symbol, where only 1, 2 and 3 place one.
    ''' </summary>
    Private iLength As Integer = Nothing
    ''' <summary>
    ''' Name parts shared across routines: sBClosure is the closure prefix such as "Zip" or "Sng",
    ''' sNeck the neck name, sCollar the collar name and sOpenExt the opening-extension symbol; each
    ''' is overwritten whenever a builder runs.
    ''' </summary>
    Private sClosure As String, sBClosure As String, sNeck As String, sCollar As String, sOpenExt As String
    Private sLength As String, sPantLeg As String

    Friend Sub GetNecklineBackDrawing()

        ' Fills the length fields first, because the box-pleat and extension routines reached
        ' below read iLength and sLength.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Builds the closure prefix and neck name; this also rewrites udtStyle.BNeckline for some
        ' front necklines, so the BNeckline cases below see the rewritten value.
        GetBackNeckAndClosure(sBClosure, sNeck)
        ' Must follow the previous call: for collar styles 9 and 40 it blanks sBClosure, and
        ' calling GetBackNeckAndClosure afterwards would restore the prefix.
        GetBackCollarAndExtension(sCollar, sOpenExt)

        ' Raglan sleeves add their own neckline symbol first; the rest of this routine still runs,
        ' so raglan garments get both sets of symbols.
        If udtStyle.SleeveStyle = 32 Then GetRaglanBackDrawing()

        ' Collar styles 0 and 38 are handled as having no collar, so the plain neck symbol is
        ' drawn; any other collar style is routed by back neckline.
        Select Case udtStyle.CollarStyle
            Case 0, 38
                Select Case udtStyleText.UStyle
                    Case "Sundress", "Off Shoulder"

                        ' GetBackNeckAndClosure already gives a sundress "Straight" and a
                        ' "Sundress" prefix, so for BClosure 1 the name comes out as
                        ' "SundressZipStraight".
                        If udtStyleText.UStyle = "Sundress" Then sNeck = "Straight"

                        SymbolName = sBClosure & sNeck
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' Strapless and strap bodices only place a symbol with a zip (BClosure 1);
                        ' other closures draw no neck symbol on this path.
                        Select Case udtStyleText.BodiceStyle
                            Case "Spaghetti Strap"
                                Select Case udtStyle.BClosure
                                    Case 1
                                        SymbolName = "ZipSpaghettiBack"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' This extension routine also runs at the end of this
                                        ' method unless the style is "Sports Top", so zipped
                                        ' spaghetti-strap garments go through it twice.
                                        GetNecklineExtensionBackDrawing()
                                End Select
                            Case "Bandeau"
                                Select Case udtStyle.BClosure
                                    Case 1
                                        SymbolName = "ZipBandeau"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case Else
                                ' With no closure (0) the neck is joined to the "Back" prefix; any
                                ' other closure joins its own prefix, so BClosure 3 with a V neck
                                ' gives "SngVNeck".
                                If udtStyle.BClosure = 0 Then
                                    If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
                                        SymbolName = sBClosure & sNeck
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = sBClosure & sCollar
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Else
                                    SymbolName = sBClosure & sNeck
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                End Select

                ' Back box pleat: yoked styles draw nothing, cropped styles draw the waist-length
                ' pleat, and other styles draw the centre-front pleat only when FNeckline is 2.
                If udtStyle.CbBoxPleat = True Then
                    Select Case udtStyleText.UStyle
                        Case "Yoked"
                            ' Clears the name without placing anything, so yoked garments get no
                            ' pleat symbol.
                            SymbolName = String.Empty
                        Case "Crop Top", "Cropped", "Box"
                            SymbolName = "JewelBoxPleatWaist"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            Select Case udtStyle.FNeckline
                                Case 2
                                    SymbolName = "CfPleatForJeweled"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If

            ' A real collar is present, so the path depends on whether the back neckline is one of
            ' the open styles.
            Case Else
                Select Case udtStyle.BNeckline
                    Case 1, 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 39, 40, 41

                        ' For these open back necklines a collar style of 0 or 38 draws the plain
                        ' neck and closure, and any other collar style is drawn by
                        ' GetCollarBackDrawing.
                        Select Case udtStyle.CollarStyle
                            Case 0, 38
                                If udtStyle.BClosure = 0 Then
                                    If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
                                        SymbolName = sBClosure & sNeck
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        ' Front necklines 17, 20 and 100 are the ones that
                                        ' GetBackNeckAndClosure turns into "BStand", so a
                                        ' stand-collar seam is added to match.
                                        Select Case udtStyle.FNeckline
                                            Case 17, 20, 100
                                                SymbolName = "StandCollarSeam"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else

                                        End Select
                                    Else

                                        SymbolName = sBClosure & sCollar
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                ElseIf udtStyle.BClosure = 4 Then
                                    If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then
                                        SymbolName = sBClosure
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = sNeck
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        ' An overlap closure with a collar uses a single dedicated
                                        ' symbol.
                                        SymbolName = "BOverlapCollar"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Else
                                    SymbolName = sBClosure & sNeck
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                If udtStyle.CbBoxPleat = True Then
                                    Select Case udtStyleText.UStyle
                                        Case "Yoked"
                                            SymbolName = String.Empty
                                        Case "Crop Top", "Cropped", "Box"
                                            SymbolName = "JewelBoxPleatWaist"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            Select Case udtStyle.FNeckline
                                                Case 2
                                                    SymbolName = "CfPleatForJeweled"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                    End Select
                                End If
                            Case Else

                                GetCollarBackDrawing()

                        End Select

                    ' Other back necklines: only collar style 0 takes the plain path here, while
                    ' style 38 and every real collar go to GetCollarBackDrawing.
                    Case Else
                        Select Case udtStyle.CollarStyle
                            Case 0
                                If udtStyle.BClosure = 0 Then
                                    If udtStyle.CollarStyle = 0 Then
                                        SymbolName = sBClosure & sNeck
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = sBClosure & sCollar
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Else
                                    SymbolName = sBClosure & sNeck
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                                If udtStyle.CbBoxPleat = True Then
                                    Select Case udtStyleText.UStyle
                                        Case "Yoked"
                                            SymbolName = String.Empty
                                        Case "Crop Top", "Cropped", "Box"
                                            SymbolName = "JewelBoxPleatWaist"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            Select Case udtStyle.FNeckline
                                                Case 2
                                                    SymbolName = "CfPleatForJeweled"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            End Select
                                    End Select
                                End If
                            Case Else
                                GetCollarBackDrawing()
                        End Select
                End Select

        End Select

        ' Bodysuits open at the front add the opening extension only for closures 0, 2 and 5, and
        ' only when GetBackCollarAndExtension produced a name.
        If udtStyleText.UStyle = "Bodysuit" Then
            ' is a bodysuit, open front
            Select Case udtStyle.BClosure

                Case 0, 2, 5

                    If sOpenExt <> String.Empty Then
                        SymbolName = sOpenExt
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

            End Select
        ElseIf udtStyleText.UStyle = "Leotard" Or giGarmentType = 12 Then

            ' A leotard or garment type 12 with ULength 0 always gets the back crotch symbol, with
            ' the opening extension before it when one exists.
            If udtStyle.ULength = 0 Then

                If sOpenExt <> String.Empty Then
                    SymbolName = sOpenExt
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                SymbolName = "LeotardBackCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ElseIf udtStyle.BClosure = 2 Or udtStyle.BClosure = 5 Then

                If sOpenExt <> String.Empty Then
                    SymbolName = sOpenExt
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

            End If

        Else

            ' For other garments any of these features (kick pleat, dart style 8, back style 2,
            ' closures 2 or 5, or a box pleat) places the opening extension as built.
            If udtStyle.BKickPleat Or udtStyle.BDarts = 8 Or udtStyle.CbBackStyle = 2 Or udtStyle.BClosure = 2 Or udtStyle.BClosure = 5 Or udtStyle.CbBoxPleat = True Then
                SymbolName = sOpenExt
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End If

        End If

        ' The zip closure (1) adds nothing here; for any other closure, back necklines 14, 15 and
        ' 35 place the opening extension.
        Select Case udtStyle.BClosure
            Case 1
            Case Else
                Select Case udtStyle.BNeckline
                    Case 14, 15, 35
                        SymbolName = sOpenExt
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select
        End Select


        ' A shoulder placket always places two symbols: one chosen by armhole type and one chosen
        ' by back neckline, with classic and jewel as the fallbacks.
        If udtStyle.ShoulderPlacket = True Then
            Select Case udtStyle.ArmholeType
                Case 4
                    SymbolName = "SpSleeveless"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2, 3, 5
                    SymbolName = "SpCasual"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    SymbolName = "SpClassic"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            Select Case udtStyle.BNeckline

                Case 2, 3, 5

                    SymbolName = "SpVNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 6

                    SymbolName = "SpSquare"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Else
                    SymbolName = "SpJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)


            End Select
        End If

        ' Every style except "Sports Top" finishes with the neckline extension down the back
        ' length.
        Select Case udtStyleText.UStyle
            Case "Sports Top"

            Case Else
                GetNecklineExtensionBackDrawing()
        End Select

    End Sub

    ''' <summary>
    ''' Draws the back neck, collar, seams and box pleat when a real collar is present, grouping
    ''' back necklines into closed, open and other.
    ''' </summary>
    Private Sub GetCollarBackDrawing()

        ' Refreshes all four shared name parts so this routine does not depend on values left by
        ' earlier calls, keeping the order that lets collar styles 9 and 40 blank the closure
        ' prefix.
        GetBackNeckAndClosure(sBClosure, sNeck)
        GetBackCollarAndExtension(sCollar, sOpenExt)

        Select Case udtStyle.BNeckline

            ' Closed back necklines draw the neck and then a collar overlay: "BackTie" for collar
            ' style 63, otherwise the generic closed-neck collar.
            Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 34, 36, 37, 38, 44
                SymbolName = sBClosure & sNeck
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                If udtStyle.CollarStyle = 63 Then
                    SymbolName = "BackTie"

                Else

                    SymbolName = "ClosedNeckCollar"
                End If
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)


            ' Open back necklines draw the neck and then a collar symbol suited to an open back,
            ' chosen by collar style.
            Case 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 40, 41

                SymbolName = sBClosure & sNeck
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.CollarStyle

                    ' Hood styles take their name from the collar text, so "Back" & "B" & the text
                    ' with spaces removed must match an existing symbol name for each hood text.
                    Case 16, 17, 39
                        SymbolName = "BackB" & RemoveSpaces(udtStyleText.CollarStyle)
                    Case 1, 2, 13, 14, 42, 49

                        SymbolName = "OpenNeckFlat"
                    Case 8, 22, 29, 30, 35, 43
                        ' Also named from the collar text, giving "OpenNeck" followed by that text
                        ' with its spaces removed.
                        SymbolName = "OpenNeck" & RemoveSpaces(udtStyleText.CollarStyle)

                    Case Else
                        SymbolName = "OpenNeckCollar"
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            ' Any other back neckline draws the closure prefix joined to the collar name; with
            ' collar 40 the prefix is empty, so the name is just the Henley collar, for example
            ' "BackHenleyJewel".
            Case Else

                SymbolName = sBClosure & sCollar
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Select Case udtStyle.FNeckline

                    Case 17, 20, 100
                        SymbolName = "StandCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else

                End Select
                ' Closure 2 adds a collar seam: stand-type collar styles get the stand seam and
                ' all others the flat seam.
                If udtStyle.BClosure = 2 Then
                    Select Case udtStyle.CollarStyle
                        Case 4, 5, 6, 8, 9, 23, 29, 37, 41
                            SymbolName = "StandCollarSeam"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FlatCollarSeam"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                End If

        End Select

        ' Hood styles also need the jewel back neckline drawn under the hood.
        Select Case udtStyle.CollarStyle
            Case 16, 17, 39
                SymbolName = "BJewel"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select
        ' Box-pleat length follows iLength from GetDrawingLength: 3 long, 2 knee, 1 short; any
        ' other value places no pleat-length symbol.
        If udtStyle.CbBoxPleat = True Then
            Select Case iLength
                Case 3
                    SymbolName = "JewelBoxPleatLong"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "JewelBoxPleatKnee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    SymbolName = "JewelBoxPleatShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            Select Case udtStyle.FNeckline
                Case 2

                    SymbolName = "CfPleatForJeweled"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else

                    ' Otherwise the pleat is paired with a front-opening symbol named from the
                    ' front neckline text with spaces removed, for example "FOpen" & "Scoop".
                    SymbolName = "FOpen" & RemoveSpaces(udtStyleText.FNeckline)
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Adds the empire-line extension symbols, built from the closure prefix and "Empire"; it
    ''' refreshes sBClosure and sNeck but reads sOpenExt as an earlier GetBackCollarAndExtension
    ''' call left it.
    ''' </summary>
    Friend Sub GetEmpireExtensionBackDrawing()

        ' Back neckline 44 with ULength 0, 1 or 3 gets no empire extension at all.
        If (udtStyle.BNeckline = 44) Then

            If udtStyle.ULength = 0 Or udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then

                Exit Sub

            End If
        End If

        'Empire line so no pantleg, no pant hip line for waist split

        GetBackNeckAndClosure(sBClosure, sNeck)

        ' Bodysuits: closures 0, 2 and 5 get the empire symbol, and closures 0 and 2 also get the
        ' pant crotch.
        If udtStyleText.UStyle = "Bodysuit" Then
            Select Case udtStyle.BClosure
                Case 0, 2, 5
                    SymbolName = sBClosure & "Empire"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

            If udtStyle.BClosure = 0 Or udtStyle.BClosure = 2 Then
                SymbolName = "PantCrotch"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End If
        ElseIf udtStyleText.UStyle = "Leotard" Or giGarmentType = 12 Then

            ' Leotards draw the opening extension and empire symbol only for ULength 0 or 2 and a
            ' closure other than zip, and only if leg style 5, ULength 0 or closure 5 applies.
            If udtStyle.LeotardLegStyle = 5 Or udtStyle.ULength = 0 Or udtStyle.BClosure = 5 Then
                Select Case udtStyle.ULength
                    Case 0, 2
                        If udtStyle.BClosure <> 1 Then
                            SymbolName = sOpenExt
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = sBClosure & "Empire"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

            End If


        Else

            ' Other garments draw the empire symbol only for dart style 8, back style 2 or
            ' closures 2 and 5.
            If udtStyle.BDarts = 8 Or udtStyle.CbBackStyle = 2 Or udtStyle.BClosure = 2 Or udtStyle.BClosure = 5 Then


                SymbolName = sBClosure & "Empire"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End If

        End If

        ' For closures 1 to 5 and 20 every ULength branch places the same symbol, so these
        ' closures always draw it; closure 20 gives "OpenEmpire" because GetBackNeckAndClosure
        ' ends with the prefix "Open".
        Select Case udtStyle.BClosure
            Case 1, 2, 3, 4, 5, 20
                Select Case udtStyle.ULength
                    Case 1, 3, 4
                        SymbolName = sBClosure & "Empire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2

                        SymbolName = sBClosure & "Empire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else
                        SymbolName = sBClosure & "Empire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select


        End Select

        Select Case udtStyle.BNeckline

            ' Open back necklines with no closure and ULength 0, 1 or 3 also get the empire
            ' symbol; with style "Strapped" this is "StrappedBackEmpire".
            Case 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 39, 40, 41

                Select Case udtStyle.ULength
                    Case 0, 1, 3
                        If udtStyle.BClosure = 0 Then
                            SymbolName = sBClosure & "Empire"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                End Select

        End Select


    End Sub

    ''' <summary>
    ''' Draws the closure and opening extension down the back length, naming symbols from the
    ''' closure prefix and sLength, and runs the empire extension first.
    ''' </summary>
    Friend Sub GetNecklineExtensionBackDrawing()

        ' Fills iLength and sLength for the names below; sBClosure is passed here, but the next
        ' call rebuilds it, so the prefix used below always comes from GetBackNeckAndClosure.
        GetDrawingLength(iLength, sLength, sPantLeg, sBClosure, sBClosure)

        GetBackNeckAndClosure(sBClosure, sNeck)

        ' Runs before the length symbols so the empire pieces are placed first.
        GetEmpireExtensionBackDrawing()

        If udtStyleText.UStyle = "Bodysuit" Then

            ' Bodysuits draw a jumpsuit-length closure only for zip and single closures, for
            ' example "ZipJumpsuit".
            Select Case udtStyle.BClosure
                Case 1, 3
                    SymbolName = sBClosure & "Jumpsuit"
                    ' The plain "Back" prefix means no closure runs down the back, so no
                    ' closure-length symbol is drawn for it.
                    If sBClosure <> "Back" And sBClosure <> String.Empty Then
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End If

            End Select
        Else
            ' Other garments join the closure prefix to the length, so a zip gives "Zip" followed
            ' by sLength.
            SymbolName = sBClosure & sLength
            If sBClosure <> "Back" And sBClosure <> String.Empty Then
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End If
        End If

        ' Closure 2 always places exactly one gusset symbol, chosen by back neckline first and
        ' then by collar.
        Select Case udtStyle.BClosure
            Case 2
                ' Back neckline 8 and collar style 29 both use a gusset shaped for ribbing or crew
                ' necks; collar 29 gets the stand-collar gusset.
                If udtStyle.BNeckline = 8 Or udtStyle.CollarStyle = 29 Then

                    Select Case udtStyle.CollarStyle
                        Case 29
                            SymbolName = "StandCollarGusset"
                        Case Else

                            SymbolName = "CrewBackGusset"

                    End Select
                ElseIf udtStyle.BNeckline = 43 Then
                    SymbolName = "FunnelBackGusset"
                ElseIf udtStyle.BNeckline = 11 Then
                    SymbolName = "BuiltUpBackGusset"
                Else


                    ' Unlike the no-collar checks elsewhere, collar style 38 counts as a collar
                    ' here because it is above 0, so it gets the flat-collar gusset.
                    If udtStyle.CollarStyle > 0 Then
                        Select Case udtStyle.CollarStyle
                            Case 4, 5, 6, 8, 9, 23, 29, 37, 41

                                SymbolName = "StandCollarGusset"
                            Case Else
                                SymbolName = "FlatCollarGusset"
                        End Select
                    Else
                        SymbolName = "BackGusset"
                    End If

                End If

                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End Select
        ' Open back necklines, including 44, draw an open-length symbol unless the closure is zip
        ' (1) or single (3).
        Select Case udtStyle.BNeckline
            Case 14, 15, 17, 18, 19, 20, 21, 22, 24, 25, 27, 30, 31, 35, 39, 40, 41, 44
                If udtStyle.BClosure <> 1 And udtStyle.BClosure <> 3 Then
                    SymbolName = "Open" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End If

        End Select

        ' These back features open the garment down its length, so they also place "Open" joined
        ' to sLength, even if the neckline check above already placed it.
        If udtStyle.BKickPleat Or udtStyle.CbBackStyle = 2 Or udtStyle.BClosure = 2 Or udtStyle.BClosure = 5 Or udtStyle.BDarts = 8 Then

            SymbolName = "Open" & sLength

            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End If

    End Sub



    ''' <summary>
    ''' Places exactly one raglan back-neck symbol on every path, chosen by back neckline when there
    ''' is no collar (styles 0 or 38) and by collar style otherwise.
    ''' </summary>
    Friend Sub GetRaglanBackDrawing()

        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Then

            Select Case udtStyle.BNeckline
                Case 8
                    SymbolName = "RaglanCrewNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 3
                    ' A V neck with a single closure (3) uses the "Sng" variant.
                    Select Case udtStyle.BClosure
                        Case 3
                            SymbolName = "SngRaglanVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanVNeck"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case 2
                    SymbolName = "RaglanScoopNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 6
                    SymbolName = "RaglanSquareNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else

                    SymbolName = "RaglanBJewelNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select
        Else

            ' Each collar style maps to one raglan symbol; styles not listed fall back to the flat
            ' collar.
            Select Case udtStyle.CollarStyle

                Case 40
                    SymbolName = "RaglanHenleyBJewel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 12
                    ' For the ruffle collar, front neckline 1 switches to the back-ruffle symbol.
                    Select Case udtStyle.FNeckline
                        Case 1
                            SymbolName = "RaglanBRuffle"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanRuffleCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 29
                    SymbolName = "RaglanCrewNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 24, 50
                    SymbolName = "RaglanJewelNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 22
                    SymbolName = "RaglanBRuffle"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3, 4, 5, 6, 8, 10, 16, 17, 31 _
                                    , 33, 37, 39, 41
                    SymbolName = "RaglanBackCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    Select Case udtStyle.CollarStyleLine

                        Case 3
                            SymbolName = "RaglanBScalloped"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "RaglanBFlatCollar"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case 19, 20
                    SymbolName = "RaglanBSailor"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Else
                    SymbolName = "RaglanBFlatCollar"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Draws the halter back for each closure, picks a collar or plain halter by front neckline,
    ''' then adds the opening and the neckline extension.
    ''' </summary>
    Friend Sub GetHalterNecklineBackDrawing()

        ' The closure picks the prefix (single 3 "Sng", zip 1 "Zip", anything else "Back"); front
        ' necklines 17, 24 and 100 select the halter-collar symbol and add its seam.
        Select Case udtStyle.BClosure
            Case 3
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100
                        SymbolName = "SngHalterCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SngHalterBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100
                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case 1
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100
                        SymbolName = "ZipHalterCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ZipHalterBack"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100

                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100
                        SymbolName = "BackHalterCollar"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BackHalter"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                Select Case udtStyle.FNeckline
                    Case 17, 24, 100
                        SymbolName = "HalterCollarSeam"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select
        End Select

        ' Garment type 5 adds the halter front-opening symbol.
        If giGarmentType = 5 Then

            SymbolName = "HalterFOpenBack"
            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

        End If

        ' Ends with the neckline extension, which also runs the empire extension.
        GetNecklineExtensionBackDrawing()

    End Sub

    ''' <summary>
    ''' Draws swimwear back necklines from fixed names, without the shared name parts, and adds
    ''' front-opening, empire and crotch symbols for some leotards and maillots.
    ''' </summary>
    Friend Sub GetSwimwearNecklineBackDrawing()

        Try

            ' Each known back neckline has its own symbol; any other value falls back to the jewel
            ' back.
            Select Case udtStyle.BNeckline
                Case 2
                    SymbolName = "BackScoop"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    SymbolName = "BackVNeck"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 5
                    SymbolName = "BackCurvedVee"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 4
                    SymbolName = "BackBoat"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 6
                    SymbolName = "BackSquare"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 7
                    SymbolName = "BackRacingBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case 14
                    SymbolName = "BackKeyhole"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    If udtStyle.BNeckline <> 7 Then
                        SymbolName = "BackJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

            ' Leg style 5 or a maillot with ULength 0 adds the matching front-opening symbol for
            ' back necklines 1 to 7 and 14, then the empire symbol; ULength 2 adds nothing.
            If udtStyle.LeotardLegStyle = 5 _
           Or udtStyleText.UStyle = "Maillot" Then
                Select Case udtStyle.ULength
                    Case 0

                        Select Case udtStyle.BNeckline
                            Case 1
                                SymbolName = "FOpenJewel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FOpenScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "FOpenVNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 5
                                SymbolName = "FOpenCurvedVee"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "FOpenBoat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 6
                                SymbolName = "FOpenSquare"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 7
                                SymbolName = "FOpenRacingBack"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 14
                                SymbolName = "FOpenKeyhole"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                        SymbolName = "BackEmpire"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Leg style 5 leaves out the back crotch; maillots with other leg styles
                        ' get it.
                        If udtStyle.LeotardLegStyle <> 5 Then

                            SymbolName = "LeotardBackCrotch"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If

                    Case 2

                End Select

            End If

        Catch ex As Exception
            ' Errors are reported through GeneralError with this method's name and are not
            ' rethrown, so drawing stops part way for this call only.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the closure prefix and neck name returned ByRef, after first copying some front
    ''' necklines onto the back neckline in the shared style records.
    ''' </summary>
    Friend Sub GetBackNeckAndClosure(ByRef sBClosure As String, ByRef sNeck As String)

        ' These checks run in order and each writes udtStyle.BNeckline and its text, so the last
        ' matching check wins and every later reader of BNeckline sees the new value.
        If udtStyle.FNeckline = 6 Then

            udtStyle.BNeckline = 4
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 7 Then

            udtStyle.BNeckline = 4
            udtStyleText.BNeckline = "Boat"
        End If
        If udtStyle.FNeckline = 46 Then

            udtStyle.BNeckline = 42
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 16 Then

            udtStyle.BNeckline = 43
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 21 Then

            udtStyle.BNeckline = 11
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' FNeckline 18 maps to back neckline 16 here, and the sundress check below then sets its
        ' text to "Straight", so the copied front text does not survive.
        If udtStyle.FNeckline = 18 Then

            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        If udtStyle.FNeckline = 14 Then

            udtStyle.BNeckline = 13
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If
        ' Sundresses always get back neckline 16 "Straight", whatever the front neckline.
        If udtStyleText.UStyle = "Sundress" Or udtStyle.FNeckline = 18 Then

            udtStyle.BNeckline = 16
            udtStyleText.BNeckline = "Straight"
        End If
        If udtStyle.FNeckline = 15 Then

            udtStyle.BNeckline = 8
            udtStyleText.BNeckline = udtStyleText.FNeckline
        End If

        ' Closure prefixes: 3 "Sng", 1 "Zip", 4 "BOverlap", and "Back" for 20 and every other
        ' value; closure 20 is changed to "Open" at the end.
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

        Select Case udtStyle.BNeckline
            Case 3
                sNeck = "VNeck"
            Case 28
                sNeck = "ScallopedNeck"
            Case 7
                sNeck = "RacingBack"
            ' These back necklines use their text with spaces removed as the neck name; unlisted
            ' ones get a "B" prefix, so a text of "Keyhole" would give "BKeyhole".
            Case 2, 4, 5, 6, 8, 9, 13, 16, 26 _
                               , 29, 34, 36, 37, 38, 44
                sNeck = RemoveSpaces(udtStyleText.BNeckline)
            Case Else
                sNeck = "B" & RemoveSpaces(udtStyleText.BNeckline)
        End Select

        ' Style overrides come after the neck name, so they replace it; they also add a style
        ' prefix to the closure, so a sundress with a zip gives "SundressZip".
        Select Case udtStyleText.UStyle
            Case "Sundress", "Sari Blouse Sundress"

                sNeck = "Straight"
                sBClosure = "Sundress" & sBClosure
            Case "Camisole"
                ' A camisole changes only for back neckline 2, a scoop with the sundress prefix,
                ' and 16, straight with no prefix.
                Select Case udtStyle.BNeckline
                    Case 2
                        sNeck = "Scoop"
                        sBClosure = "Sundress" & sBClosure
                    Case Is = 16
                        sNeck = "Straight"
                End Select
            Case "Off Shoulder", "Sari Blouse Off Shoulder"

                sBClosure = "OffShoulder" & sBClosure

            Case "Strapped"

                sBClosure = "Strapped" & sBClosure


            Case "Bib Top"

                sBClosure = "BibTop" & sBClosure
                sNeck = "Straight"

            Case "Tie Top"

                sBClosure = "TieTop" & sBClosure
                sNeck = "Scoop"
        End Select

        ' Stand-collar front necklines override every earlier neck name, including the sundress
        ' "Straight".
        Select Case udtStyle.FNeckline
            Case 17, 20, 100
                sNeck = "BStand"
        End Select

        ' Runs last, so closure 20 is always "Open" and drops any style prefix, for example
        ' "SundressBack" becomes "Open".
        Select Case udtStyle.BClosure
            Case 20
                sBClosure = "Open"

        End Select

    End Sub

    ''' <summary>
    ''' Builds the back collar name and front-opening extension returned ByRef, from closure, collar
    ''' style, back neckline, garment style and bodice style, with later steps overriding earlier
    ''' ones.
    ''' </summary>
    Friend Sub GetBackCollarAndExtension(ByRef sCollar As String, ByRef sOpenExt As String)

        ' Both start empty, so any case below that sets nothing leaves them empty, and callers
        ' test sOpenExt against String.Empty.
        sCollar = String.Empty
        sOpenExt = String.Empty

        ' For closures 2 and 20, the collar block below replaces this name for every collar style
        ' except 1 and 55 with a CollarStyleLine outside 1 to 3.
        If udtStyle.BClosure = 2 Or udtStyle.BClosure = 20 Then

            Select Case udtStyle.CollarStyle

                Case 29
                    sCollar = "BackRibbing"
                Case 0, 38
                    sCollar = String.Empty
                Case Else
                    sCollar = "BShelleyNeck"

            End Select


        End If

        '**********************************************************************
        ' Back Collar Drawing and Opening
        '**********************************************************************
        If udtStyle.CollarStyle <> 0 And udtStyle.CollarStyle <> 38 Then

            Select Case udtStyle.CollarStyle

                Case 1, 55
                    Select Case udtStyle.CollarStyleLine
                        Case 1, 2
                            sCollar = "BFlat"
                            sOpenExt = "FOpenBFlat"
                        Case 3
                            sCollar = "BScalloped"
                            sOpenExt = "FOpenBScalloped"
                    End Select
                Case 2, 7, 13, 14, 18, 21, 25, 26, 27 _
                , 32, 36, 42, 44, 45, 46, 47, 48, 49
                    sCollar = "BFlat"

                    sOpenExt = "FOpenBFlat"

                Case 3, 4, 5, 6, 10, 37, 41
                    sCollar = "BStand"
                    sOpenExt = "FOpenBStand"

                ' The Henley collar picks its back by front neckline and blanks the module's
                ' sBClosure and sOpenExt, so callers joining sBClosure & sCollar draw only the
                ' Henley symbol.
                Case 40
                    Select Case udtStyle.FNeckline
                        Case 4
                            sCollar = "BackHenleyVee"
                        Case 3
                            sCollar = "BackHenleyScoop"
                        Case Else
                            sCollar = "BackHenleyJewel"
                    End Select

                    sBClosure = String.Empty
                    sOpenExt = String.Empty

                Case 8, 11, 23, 29
                    sCollar = "BRibbing"
                    sOpenExt = "FOpenBRibbing"
                ' The turtleneck blanks the closure prefix but sets no opening extension.
                Case 9
                    sCollar = "BTurtleNeck"
                    sBClosure = String.Empty

                Case 16
                    sCollar = "BFittedHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 39
                    sCollar = "BSportHood"
                    sOpenExt = "FOpenBFittedHood"
                Case 17
                    sCollar = "BLooseHood"
                    sOpenExt = "FOpenBLooseHood"

                Case 19, 20
                    sCollar = "BSailor"
                    sOpenExt = "FOpenBSailor"

                Case 50

                    sCollar = "BScoop"

                Case 12
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BRuffle"
                            sOpenExt = "FOpenBRuffle"

                    End Select

                Case 22
                    Select Case udtStyleText.UStyle
                        Case "Criss Cross"
                            sCollar = "BJewel"
                            sOpenExt = "FOpenBJewel"
                        Case Else
                            sCollar = "BFlounce"
                            sOpenExt = "FOpenBFlounce"

                    End Select
                Case 24
                    sCollar = "BScoop"
                    sOpenExt = "FOpenBScoop"

                Case 30
                    sCollar = "BDarted"
                    sOpenExt = "FOpenBDarted"
                Case 43
                    sCollar = "BPleated"
                    sOpenExt = "FOpenBPleated"

                Case 35
                    sCollar = "BGathered"
                    sOpenExt = "FOpenBGathered"


                Case 34
                    sCollar = "Boat"
                    sOpenExt = "FOpenBoat"
                ' Capelet, bertha, flat styles 56 to 61, scoop style 50 and side drape set a
                ' collar name but leave sOpenExt empty.
                Case 52
                    sCollar = "BCapelet"

                Case 53
                    sCollar = "BBertha"

                Case 56, 57, 58, 59, 60, 61


                    sCollar = "BFlat"

                Case 54
                    sCollar = "SideDrape"
                Case Else
                    sCollar = "BJewel"
                    sOpenExt = "FOpenBJewel"

            End Select
        End If

        '**********************************************************************
        ' Back Neckext Opening
        '**********************************************************************
        If udtStyle.CollarStyle = 0 Or udtStyle.CollarStyle = 38 Or udtStyle.BClosure = 20 Or udtStyle.BClosure = 5 Then

            ' With no collar, or closures 20 and 5, the opening is named from the back neckline
            ' and replaces any collar-based opening; a text of "Scoop" gives "FOpenScoop".
            Select Case udtStyle.BNeckline

                Case 3
                    sOpenExt = "FOpenVNeck"
                Case 28
                    sOpenExt = "FOpenScallopedNeck"
                Case 2, 4, 5, 6, 8, 13, 16, 26 _
                                        , 29, 34, 36, 37, 38
                    sOpenExt = "FOpen" & RemoveSpaces(udtStyleText.BNeckline)
                Case 1, 14, 15, 23, 31, 32, 33, 35 _
                                        , 42, 43
                    sOpenExt = "FOpenB" & RemoveSpaces(udtStyleText.BNeckline)
                Case 7
                    sOpenExt = "FOpenRacingBack"
                Case 17, 18, 19
                    Select Case udtStyle.BClosure
                        Case 1
                            sOpenExt = "ZipShort"
                        Case Else
                            sOpenExt = "OpenShort"

                    End Select
            End Select
        End If

        ' Runs after the opening is named, so these back necklines end with no opening whatever
        ' was set above.
        Select Case udtStyle.BNeckline

            Case 17, 18, 19, 20, 21, 22, 24, 25, 27, 30 _
                                     , 39, 40, 41, 44
                '********************************************************************
                ' all necks that don't need front openings use closed drawings
                '********************************************************************

                sOpenExt = String.Empty

            Case 23, 26, 28, 29, 31, 32, 33, 34, 35, 36, 37, 38

        End Select

        ' Style prefixes are added even to an empty opening; a sundress with "FOpenScoop" becomes
        ' "SundressFOpenScoop", while bib and tie tops get fixed names.
        Select Case udtStyleText.UStyle
            Case "Sundress", "Sari Blouse Sundress"
                sOpenExt = "Sundress" & sOpenExt


            Case "Camisole"
                Select Case udtStyle.BNeckline
                    Case 2
                        sOpenExt = "Sundress" & sOpenExt
                    Case Else

                End Select

            Case "Off Shoulder", "Sari Blouse Off Shoulder"

                sOpenExt = "OffShoulder" & sOpenExt
            Case "Bib Top"
                sOpenExt = "BibTopFOpenStraight"
            Case "Tie Top"
                sOpenExt = "TieTopFOpenScoop"

            Case Else


        End Select
        ' Stand-collar front necklines override the collar and opening chosen above.
        Select Case udtStyle.FNeckline
            Case 17, 20, 100
                sCollar = "BStand"
                sOpenExt = "FOpenBStand"

        End Select

        ' Bodice style has the final say on the opening for halter, bandeau and spaghetti-strap
        ' bodices; other bodices keep the value built above.
        Select Case udtStyleText.BodiceStyle
            Case "Halter"
                sOpenExt = "HalterFOpenBack"
            Case "Bandeau"
                sOpenExt = "FOpenBandeau"
            Case "Spaghetti Strap"
                sOpenExt = "SpaghettiFOpenBack"
            Case Else
                Exit Sub
        End Select

    End Sub

End Module
