' Places the back-view sleeve-end drawing symbols, picking each one by name from the current style
' settings. The single Private sub reads the shared udtStyle and udtStyleText records and sets the
' shared iLength and sSleeveLength. It then builds each name in the shared SymbolName and passes
' it, with the point dpP0, to PlaceBackDrawingSymbolBP. Cuff option 12 takes a short fixed path.
' Every other cuff goes through placket, straight hem, hem shape and cuff stages for the left
' sleeve, then repeats most of them for the right. A detachable sleeve gets one side only: the
' right side for cuff 12, the left side for every other cuff.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CADEngineCameo.NET
Partial Module modDrawingsBack

    ''' <summary>
    ''' Returns nothing. Its effects are the symbol placements and the values left in iLength,
    ''' sSleeveLength and SymbolName. SymbolName is overwritten just before each placement, so when
    ''' the sub ends it holds the last name placed, or its earlier value if nothing was placed. The
    ''' sub reads dpP0 but never sets it, so the caller's current value is used for every symbol.
    ''' </summary>
    Private Sub GetSleeveCuffBackDrawing()
        ' iLength drives every Select below that picks a literal name. A value outside 1 to 4
        ' makes all of those place nothing, while the names built by concatenation still use
        ' sSleeveLength.
        iLength = udtStyle.SleeveLenOption
        ' sSleeveLength feeds only the names built by concatenation. For an option outside 1 to 4
        ' it is not reassigned and keeps the text from an earlier call, so those names can then
        ' disagree with the current style.
        Select Case iLength
            Case 1
                sSleeveLength = "Short"
            Case 2
                sSleeveLength = "Elbow"
            Case 3
                sSleeveLength = "Med"
            ' Option 4 maps to Wrist here, but the literal names below use Long for the same
            ' option. For option 4, one call can therefore place concatenated names such as
            ' StraightHemWristL alongside literal names such as PlacketLongL.
            Case 4
                sSleeveLength = "Wrist"
        End Select
        ' Cuff 12 is handled entirely in its own branch. It never reaches the staged cuff Select
        ' inside Case Else, which has no case 12.
        Select Case udtStyle.SleeveCuff
            ' Cuff 12 ignores the placket, hem shape, sleeve style and seam settings. The right
            ' side is placed first and always. Example: option 2, not detachable, places
            ' GathersElbowR, BindingCuffElbowR and StraightHemElbowR, then the same three names
            ' ending in L, six placements in all. A detachable sleeve gets only the three R names.
            Case 12
                ' Gathers are placed here even for sleeve style 100 or a hem shape other than
                ' Gathered, unlike the staged path below.
                SymbolName = "Gathers" & sSleeveLength & "R"
                ' Every call in this sub passes the same point dpP0, so all symbols share one
                ' anchor and differ only by name.
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Cuff 12 builds BindingCuff names from sSleeveLength. Cuff 13 in the staged path
                ' uses separate literal Binding names.
                SymbolName = "BindingCuff" & sSleeveLength & "R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' The straight hem is placed for cuff 12 whatever the sleeve style or seam. The
                ' staged path skips it for six sleeve styles, for seam 4, and for cuffs 5 and 17.
                SymbolName = "StraightHem" & sSleeveLength & "R"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' This is the reverse of the staged path, where the left side is always drawn and
                ' this flag decides the right side.
                If Not udtStyle.SleeveDetachable Then
                    SymbolName = "Gathers" & sSleeveLength & "L"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BindingCuff" & sSleeveLength & "L"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "StraightHem" & sSleeveLength & "L"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Every cuff other than 12 is built in stages. First the left placket, then the
            ' straight hem for both sides (the right one only for a sleeve that is not
            ' detachable), then the left hem shape and the left cuff. The
            ' right-side placket, hem shape and cuff follow, but only for a sleeve that is not
            ' detachable.
            Case Else
                ' A placket text other than these three exact strings places no placket on either
                ' side, because the right-side Select repeats the same three cases.
                Select Case udtStyleText.SleevePlacket
                    Case "Tailored"
                        ' Options 1 to 4 give Short, Elbow, Med and Long in the literal name. Any
                        ' other length places nothing.
                        Select Case iLength
                            Case 1
                                SymbolName = "PlacketShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PlacketElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PlacketMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                ' Every literal name in this sub uses Long, not Wrist, for option
                                ' 4.
                                SymbolName = "PlacketLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Faced"
                        ' Same length mapping as Tailored, with a Faced prefix on each name.
                        Select Case iLength
                            Case 1
                                SymbolName = "FacedPlacketShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FacedPlacketElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FacedPlacketMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FacedPlacketLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case "Bias Bound"
                        ' Same length mapping again, with a Bias prefix. The right-side Bias Bound
                        ' case uses the same names ending in R.
                        Select Case iLength
                            Case 1
                                SymbolName = "BiasPlacketShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BiasPlacketElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BiasPlacketMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BiasPlacketLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' These six sleeve styles skip the straight hem and the no-cuff symbol on both
                ' sides. The empty Case only excludes them from Case Else, and the order of the
                ' list has no effect.
                Select Case udtStyle.SleeveStyle
                    Case 3, 4, 7, 15, 1, 6
                    Case Else
                        ' All three tests must pass, so seam 4, cuff 5 and cuff 17 each suppress
                        ' the straight hem. Cuffs 5 and 17 still get their own cuff symbols below.
                        ' Example: sleeve style 2, seam 1, cuff 5 places no straight hem but does
                        ' place a RollUpCuff symbol. VB And evaluates all three comparisons, which
                        ' changes nothing here.
                        If udtStyle.SleeveSeam <> 4 And udtStyle.SleeveCuff <> 5 And udtStyle.SleeveCuff <> 17 Then
                            SymbolName = "StraightHem" & sSleeveLength & "L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            ' Cuff 0 has no case in the cuff Select below, so on each side this
                            ' NoCuff symbol is its only end marker besides the straight hem. Other
                            ' cuff values without a case get the straight hem alone.
                            If udtStyle.SleeveCuff = 0 Then
                                ' Built from sSleeveLength, so option 4 gives NoCuffWristL on the
                                ' left.
                                SymbolName = "NoCuff" & sSleeveLength & "L"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                            ' The right-side straight hem is placed here only when the sleeve is
                            ' not detachable. The right-side no-cuff, placket, hem shape and cuff
                            ' symbols sit inside the detachable test below.
                            If Not udtStyle.SleeveDetachable Then
                                ' Placed during the left-side stage, so in call order StraightHemR
                                ' comes before the left hem shape and the left cuff.
                                SymbolName = "StraightHem" & sSleeveLength & "R"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        End If
                End Select
                ' Hem shape symbols come after the straight hem and before the cuff on each side.
                ' Any text other than Gathered or Pleated adds nothing.
                Select Case udtStyleText.SleeveHemShape
                    Case "Gathered"
                        ' Sleeve style 100 suppresses gathers on both sides but not pleats, and
                        ' the right side repeats this test.
                        If udtStyle.SleeveStyle <> 100 Then
                            Select Case iLength
                                Case 1
                                    ' Here option 4 gives GathersLongL. Cuff 12 builds its gathers
                                    ' from sSleeveLength, so option 4 there gives GathersWristL
                                    ' instead.
                                    SymbolName = "GathersShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "GathersElbowL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "GathersMedL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "GathersLongL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If
                    ' Pleats have no sleeve style test, so style 100 still gets them.
                    Case "Pleated"
                        Select Case iLength
                            Case 1
                                SymbolName = "PleatedShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "PleatedElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "PleatedMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "PleatedLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Empty Case Else: every other hem shape text places nothing on the left. The
                    ' right-side Select has no Case Else and behaves the same.
                    Case Else
                End Select
                ' Thirteen cuff values have cases: 17, 13, 1, 11, 7, 9, 2, 8, 3, 4, 5, 6 and 10.
                ' Cuff 0 and any value without a case place no cuff symbol, and cuff 12 was taken
                ' by the outer branch. The right-side Select lists the same thirteen values in the
                ' same order, so a new cuff value must be added to both to appear on both sleeves.
                Select Case udtStyle.SleeveCuff
                    ' Cuff 17 skipped the straight hem above, so on this path its cuff symbol is
                    ' placed without one.
                    Case 17
                        Select Case iLength
                            Case 1
                                SymbolName = "FacedZipperCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FacedZipperCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FacedZipperCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FacedZipperCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff 13 uses literal Binding names, distinct from the BindingCuff names that
                    ' cuff 12 builds.
                    Case 13
                        Select Case iLength
                            Case 1
                                SymbolName = "BindingShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BindingElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BindingMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BindingLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Example: cuff 1, sleeve style 2, seam 1, option 3, Tailored placket, Pleated
                    ' hem, not detachable. It places PlacketMedL, StraightHemMedL,
                    ' StraightHemMedR, PleatedMedL, BarrelCuffBackMedL, PlacketMedR, PleatedMedR
                    ' and BarrelCuffBackMedR. A detachable sleeve gets only the four L names.
                    Case 1
                        Select Case iLength
                            Case 1
                                SymbolName = "BarrelCuffBackShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BarrelCuffBackElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "BarrelCuffBackMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "BarrelCuffBackLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuffs 1 and 11 are the only cuffs here whose names include Back, as in
                    ' BarrelCuffBack and ShirtCuffBack.
                    Case 11
                        Select Case iLength
                            Case 1
                                SymbolName = "ShirtCuffBackShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "ShirtCuffBackElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "ShirtCuffBackMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "ShirtCuffBackLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 7
                        Select Case iLength
                            Case 1
                                SymbolName = "AngledCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "AngledCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "AngledCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "AngledCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 9
                        Select Case iLength
                            Case 1
                                SymbolName = "TabCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "TabCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "TabCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "TabCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 2
                        Select Case iLength
                            Case 1
                                SymbolName = "FrenchCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "FrenchCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "FrenchCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "FrenchCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff 8 has its own MockFrenchCuff names and shares no symbols with cuff 2.
                    Case 8
                        Select Case iLength
                            Case 1
                                SymbolName = "MockFrenchCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "MockFrenchCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "MockFrenchCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "MockFrenchCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 3
                        Select Case iLength
                            Case 1
                                SymbolName = "KnitCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KnitCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "KnitCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "KnitCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 4
                        Select Case iLength
                            Case 1
                                SymbolName = "WesternCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WesternCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WesternCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WesternCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff 5 also skipped the straight hem above, so like cuff 17 its cuff symbol
                    ' stands without one.
                    Case 5
                        Select Case iLength
                            Case 1
                                SymbolName = "RollUpCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RollUpCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RollUpCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RollUpCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    Case 6
                        Select Case iLength
                            Case 1
                                SymbolName = "WingCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "WingCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "WingCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "WingCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    ' Cuff 10 is the last case on the left. For a detachable sleeve its symbol,
                    ' when placed, is the final call of the sub.
                    Case 10
                        Select Case iLength
                            Case 1
                                SymbolName = "RibCuffShortL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "RibCuffElbowL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 3
                                SymbolName = "RibCuffMedL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 4
                                SymbolName = "RibCuffLongL"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' Every right-side placket, no-cuff, hem shape and cuff symbol below is skipped
                ' for a detachable sleeve, as is the right-side straight hem placed earlier.
                If Not udtStyle.SleeveDetachable Then
                    ' Same three placket texts and the same length mapping as the left side, with
                    ' names ending in R. Changing one Select without the other makes the two
                    ' sleeves differ.
                    Select Case udtStyleText.SleevePlacket
                        Case "Tailored"
                            Select Case iLength
                                Case 1
                                    SymbolName = "PlacketShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "PlacketElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PlacketMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "PlacketLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case "Faced"
                            Select Case iLength
                                Case 1
                                    SymbolName = "FacedPlacketShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FacedPlacketElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FacedPlacketMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "FacedPlacketLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case "Bias Bound"
                            Select Case iLength
                                Case 1
                                    SymbolName = "BiasPlacketShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "BiasPlacketElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "BiasPlacketMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "BiasPlacketLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' Same sleeve style, seam and cuff tests as the left side. The right straight
                    ' hem was already placed during the left stage, so only the NoCuff symbol
                    ' remains to place here.
                    Select Case udtStyle.SleeveStyle
                        Case 3, 4, 7, 15, 1, 6
                        Case Else
                            ' If this test drifts from the left-side one, a NoCuff symbol can
                            ' appear on one sleeve only.
                            If udtStyle.SleeveSeam <> 4 And udtStyle.SleeveCuff <> 5 And udtStyle.SleeveCuff <> 17 Then
                                ' This repeats the left-side no-cuff test for the right side, but
                                ' the name comes from literal text. Option 4 therefore gives
                                ' "NoCuffLongR", not the "NoCuffWristR" that sSleeveLength would
                                ' give.
                                If udtStyle.SleeveCuff = 0 Then
                                    Select Case iLength
                                        Case 1
                                            SymbolName = "NoCuffShortR"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 2
                                            SymbolName = "NoCuffElbowR"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "NoCuffMedR"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "NoCuffLongR"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                            End If
                    End Select
                    ' Mirrors the left hem shape step, including the style 100 test on gathers and
                    ' the Long name for option 4.
                    Select Case udtStyleText.SleeveHemShape
                        Case "Gathered"
                            If udtStyle.SleeveStyle <> 100 Then
                                Select Case iLength
                                    Case 1
                                        SymbolName = "GathersShortR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "GathersElbowR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "GathersMedR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 4
                                        SymbolName = "GathersLongR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        Case "Pleated"
                            Select Case iLength
                                Case 1
                                    SymbolName = "PleatedShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "PleatedElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "PleatedMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "PleatedLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' Mirrors the left cuff Select case for case, with names ending in R. Each
                    ' right cuff symbol is placed after the right placket and hem shape.
                    Select Case udtStyle.SleeveCuff
                        Case 17
                            Select Case iLength
                                Case 1
                                    ' Like the left side, cuff 17 has no straight hem on the
                                    ' right.
                                    SymbolName = "FacedZipperCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FacedZipperCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FacedZipperCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "FacedZipperCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Right-side literal Binding names, separate from the BindingCuff names of
                        ' cuff 12.
                        Case 13
                            Select Case iLength
                                Case 1
                                    SymbolName = "BindingShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "BindingElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "BindingMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "BindingLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 1
                            Select Case iLength
                                Case 1
                                    SymbolName = "BarrelCuffBackShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "BarrelCuffBackElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "BarrelCuffBackMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "BarrelCuffBackLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 11
                            Select Case iLength
                                Case 1
                                    SymbolName = "ShirtCuffBackShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "ShirtCuffBackElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "ShirtCuffBackMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "ShirtCuffBackLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 7
                            Select Case iLength
                                Case 1
                                    SymbolName = "AngledCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "AngledCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "AngledCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "AngledCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 9
                            Select Case iLength
                                Case 1
                                    SymbolName = "TabCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "TabCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "TabCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "TabCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iLength
                                Case 1
                                    SymbolName = "FrenchCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FrenchCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "FrenchCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "FrenchCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 8
                            Select Case iLength
                                Case 1
                                    SymbolName = "MockFrenchCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "MockFrenchCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "MockFrenchCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "MockFrenchCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 3
                            Select Case iLength
                                Case 1
                                    SymbolName = "KnitCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "KnitCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "KnitCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "KnitCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 4
                            Select Case iLength
                                Case 1
                                    SymbolName = "WesternCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "WesternCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "WesternCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "WesternCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Cuff 5 on the right also has no straight hem, matching the left.
                        Case 5
                            Select Case iLength
                                Case 1
                                    SymbolName = "RollUpCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "RollUpCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "RollUpCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "RollUpCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 6
                            Select Case iLength
                                Case 1
                                    SymbolName = "WingCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "WingCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "WingCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "WingCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        ' Cuff 10 is the last case. When a right-side cuff symbol is placed it is
                        ' the final call of the sub, and its name stays in SymbolName.
                        Case 10
                            Select Case iLength
                                Case 1
                                    SymbolName = "RibCuffShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "RibCuffElbowR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "RibCuffMedR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "RibCuffLongR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If
        End Select
    End Sub
End Module
