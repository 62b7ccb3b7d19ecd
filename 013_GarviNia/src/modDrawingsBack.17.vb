' Chooses which named drawing symbols make up the back view of a skirt or train, and places each
' one at the shared point dpP0 through PlaceBackDrawingSymbolBP. Both routines take no style data
' as arguments; they read it from udtStyle, udtStyleText, giGarmentType and sLength. Each choice
' is written into the shared SymbolName just before the placement call that uses it. A symbol name
' is a fixed stem, sometimes with a text value added before or after it. An unmatched code simply
' adds nothing. GetSkirtTrainBackDrawing builds the waist, train, side and gathering layers.
' GetBackTorsoDartsDrawing adds upper torso and lower waist darts, or pleats instead of darts, for
' the right side and then the left.
Partial Module modDrawingsBack

    ''' <summary>
    ''' Places the back-view symbols for a skirt or train in a fixed order: first the waist finish
    ''' (only when giGarmentType is 8), then the train shape, then the lower side seam (type 3
    ''' only), then the waistline (type 7 only), and last any pleats or gathers at the train waist.
    ''' Each step is an independent Select, so one call can place many symbols or none. Every symbol
    ''' goes to the same point dpP0, so only the chosen name decides what is drawn.
    ''' </summary>
    Friend Sub GetSkirtTrainBackDrawing()


        ' Garment type 8 is the only branch that draws a waist finish. Its train symbols always
        ' use the "Fitted" names and ignore udtStyle.WaistFit and udtStyle.ULength.
        If giGarmentType = 8 Then

            ' LWaist codes that are not listed here, for example 5 or 9, draw no waist finish, and
            ' the train part below still runs.
            Select Case udtStyle.LWaist

                Case 1, 4, 6, 8

                    SymbolName = "ZipperWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 2

                    SymbolName = "FacingWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' The elastic styles are the only waist codes that place two symbols: the waist
                ' and then the gathers, in that order.
                Case 3, 7

                    SymbolName = "ElasticWaist"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ElasticGathers"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case 10

                    SymbolName = "CurvedWaistband"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

            End Select

            ' TrainStyle 3 picks a godet train. Any other code chooses the train by its hemline
            ' text instead.
            Select Case udtStyle.TrainStyle

                Case 3

                    ' The name is the stem followed by the current text of sLength, so a matching
                    ' symbol must exist for each length text that can reach this line.
                    SymbolName = "TrainGodet" & sLength
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                Case Else

                    ' The first Case compares against the runtime value of
                    ' udtStyleText.HemlineSweep, not a literal. If that field ever held "Oval" or
                    ' "Pointed", this first Case would match first and the straight train would be
                    ' drawn. A hemline text matching none of the three draws no train.
                    Select Case udtStyleText.TrainHemline

                        Case udtStyleText.HemlineSweep

                            SymbolName = "FittedStraightTrain"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case "Oval"

                            SymbolName = "FittedOvalTrain"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case "Pointed"

                            SymbolName = "FittedPointedTrain"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

        Else

            ' Every garment type other than 8 comes here. In this branch ULength 4 selects the
            ' "Drop" variant and ULength 3 selects the "Empire" variant; all other lengths use the
            ' plain name.
            Select Case udtStyle.TrainStyle

                Case 3

                    ' The godet train ignores WaistFit. Only lengths 4 and 3 get their own fixed
                    ' names, and every other length reuses the sLength-suffixed name from the type
                    ' 8 branch.
                    Select Case udtStyle.ULength

                        Case 4

                            SymbolName = "DropTrainGodet"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3

                            SymbolName = "EmpireTrainGodet"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            SymbolName = "TrainGodet" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case Else

                    ' The same three hemline texts are matched as in the type 8 branch. Here each
                    ' one is then split by waist fit and by length.
                    Select Case udtStyleText.TrainHemline

                        Case udtStyleText.HemlineSweep

                            ' Only WaistFit codes 1, 3 and 2 are handled. Any other code places no
                            ' train symbol at all for this hemline.
                            Select Case udtStyle.WaistFit

                                Case 1 'fitted

                                    ' ULength 4 gives "DropStraightTrain" for all three fits. The
                                    ' fit only changes the name for the empire and other lengths.
                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "FittedEmpireStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "FittedStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 3 'semi-fitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "SemiFittedEmpireStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "SemiFittedStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 2 'unfitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            ' For unfitted waists the prefix is the text in
                                            ' udtStyleText.WaistFit rather than a literal. If that
                                            ' text is "Unfitted", ULength 3 gives
                                            ' "UnfittedEmpireStraightTrain".
                                            SymbolName = udtStyleText.WaistFit & "EmpireStraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = udtStyleText.WaistFit & "StraightTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                            End Select

                        ' The oval train uses the same fit and length table as the straight train
                        ' above, with "Oval" in place of "Straight".
                        Case "Oval"

                            Select Case udtStyle.WaistFit

                                Case 1  'fitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "FittedEmpireOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "FittedOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 3 'semi-fitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "SemiFittedEmpireOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "SemiFittedOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 2 'unfitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            ' This uses the same text-prefix rule as the unfitted
                                            ' straight train, so a symbol must exist under
                                            ' whatever the unfitted fit text is.
                                            SymbolName = udtStyleText.WaistFit & "EmpireOvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = udtStyleText.WaistFit & "OvalTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                            End Select

                        ' The pointed train again repeats the fit and length table, with "Pointed"
                        ' in the name.
                        Case "Pointed"

                            Select Case udtStyle.WaistFit

                                Case 1 'fitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropPointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "FittedEmpirePointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "FittedPointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 3 'semi-fitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropPointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = "SemiFittedEmpirePointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = "SemiFittedPointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                                Case 2 'unfitted

                                    Select Case udtStyle.ULength

                                        Case 4

                                            SymbolName = "DropPointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case 3

                                            SymbolName = udtStyleText.WaistFit & "EmpirePointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                        Case Else

                                            SymbolName = udtStyleText.WaistFit & "PointedTrain"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                    End Select

                            End Select

                    End Select

            End Select

        End If

        ' Only garment type 3 with ULength 4 gets a lower side symbol. Other lengths of type 3,
        ' and all other types, skip this step.
        Select Case giGarmentType

            Case 3

                Select Case udtStyle.ULength

                    Case 4

                        Select Case udtStyle.WaistFit

                            Case 1  'fitted

                                SymbolName = "FittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3 'semi-fitted

                                SymbolName = "SemiFittedLowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2 'unfitted

                                ' For unfitted, the name is built from the fit text, matching the
                                ' text-prefix rule used for the unfitted trains.
                                SymbolName = udtStyleText.WaistFit & "LowerSide"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select

        End Select

        ' VB's And evaluates both comparisons, which is harmless here because both are plain
        ' integer tests. The waistline is drawn only for garment type 7 with TrainStyle 2. ULength
        ' 4, and any value outside 0 to 3, adds no waistline.
        If udtStyle.TrainStyle = 2 And giGarmentType = 7 Then

            Select Case udtStyle.ULength

                ' Lengths 0, 1 and 2 share one waistline set. The names are picked only by fit.
                Case 0, 1, 2
                    Select Case udtStyle.WaistFit

                        Case 1 'fitted

                            SymbolName = "FittedWaistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3 'semi-fitted

                            SymbolName = "SemiFittedWaistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 2 'unfitted

                            SymbolName = udtStyleText.WaistFit & "Waistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                ' The empire waistline puts "Empire" first. For unfitted it uses the literal
                ' "Unfitted" rather than the text in udtStyleText.WaistFit, unlike the other
                ' unfitted names in this routine.
                Case 3

                    Select Case udtStyle.WaistFit

                        Case 1 'fitted

                            SymbolName = "EmpireFittedWaistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3 'semi-fitted

                            SymbolName = "EmpireSemiFittedWaistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 2 'unfitted

                            SymbolName = "EmpireUnfittedWaistline"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

        End If

        ' The train waist treatment is chosen by its text, not by a numeric code, and it runs for
        ' every garment type. Any text other than "Pleated" or "Gathered" adds nothing.
        Select Case udtStyleText.TrainWaist

            Case "Pleated"

                ' As with the trains, length 4 gives the drop variant and length 3 the empire
                ' variant. For example, ULength 2 with "Pleated" places "TrainPleats".
                Select Case udtStyle.ULength

                    Case 4

                        SymbolName = "DropTrainPleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "EmpireTrainPleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        SymbolName = "TrainPleats"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

            Case "Gathered"

                Select Case udtStyle.ULength

                    Case 4

                        SymbolName = "DropTrainGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3

                        SymbolName = "EmpireTrainGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case Else

                        ' For the plain length the gathered name is "TrainWaistGathers", not
                        ' "TrainGathers". A matching symbol must exist under this exact name.
                        SymbolName = "TrainWaistGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Places the back torso darts, upper darts first and then lower waist darts, each on the right
    ''' side before the left. The flags only switch the two groups on or off. How many darts are
    ''' drawn comes from udtStyle.NumBTorsoDarts and udtStyle.NumBWaistDarts, and udtStyle.BDarts
    ''' can suppress some of them.
    ''' </summary>
    Friend Sub GetBackTorsoDartsDrawing(ByVal bUpperDarts As Boolean, ByVal bLowerDarts As Boolean)

        Dim sDart As String

        ' Every symbol name below includes sDart, so one flag turns each dart symbol into the
        ' matching pleat symbol, e.g. "UpperWaistDart1R" becomes "UpperWaistPleat1R".
        sDart = "Dart"

        If udtStyle.BWaistPleats Then

            sDart = "Pleat"

        End If

        ' Upper darts are drawn only when the caller asks for them. Counts outside 1 to 4 place
        ' nothing.
        If bUpperDarts Then

            ' This block draws the right side. The block after it repeats the same rules with L in
            ' place of R.
            Select Case udtStyle.NumBTorsoDarts

                Case 1

                    Select Case udtStyle.BDarts

                        ' When BDarts is 5 to 8, the first dart is left out, but this only affects
                        ' dart 1. The empty Case is what skips it.
                        Case 5 To 8

                        Case Else

                            ' Wrap dresses use the shorter "Upper…Short" symbols. All other upper
                            ' styles use the "UpperWaist" symbols.
                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1R"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                Case 2

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1R"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    ' For a count of 2, the second dart is left out only when BDarts is exactly 8.
                    ' Example: pleats on, BDarts 6, not a wrap dress: dart 1 is skipped and only
                    ' "UpperWaistPleat2R" is placed.
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "2ShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "2R"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                Case 3

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1R"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    ' For counts 3 and 4, darts 2 and above are always placed. BDarts only affects
                    ' dart 1, so with BDarts 8 a count of 3 still draws darts 2 and 3.
                    Select Case udtStyleText.UStyle

                        Case "Wrap Dress"

                            SymbolName = "Upper" & sDart & "2ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "3ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            SymbolName = "UpperWaist" & sDart & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 4

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortR"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1R"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    Select Case udtStyleText.UStyle

                        Case "Wrap Dress"

                            SymbolName = "Upper" & sDart & "2ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "3ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "4ShortR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            SymbolName = "UpperWaist" & sDart & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "4R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

            ' This is the left-side mirror of the block above. It has the same BDarts and wrap
            ' dress rules, and each name ends in L.
            Select Case udtStyle.NumBTorsoDarts

                Case 1

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1L"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                Case 2

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1L"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "2ShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "2L"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                Case 3

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1L"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    Select Case udtStyleText.UStyle

                        Case "Wrap Dress"

                            SymbolName = "Upper" & sDart & "2ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "3ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            SymbolName = "UpperWaist" & sDart & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 4

                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            Select Case udtStyleText.UStyle

                                Case "Wrap Dress"

                                    SymbolName = "Upper" & sDart & "1ShortL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                Case Else

                                    SymbolName = "UpperWaist" & sDart & "1L"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select

                    End Select

                    Select Case udtStyleText.UStyle

                        Case "Wrap Dress"

                            SymbolName = "Upper" & sDart & "2ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "3ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Upper" & sDart & "4ShortL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Else

                            SymbolName = "UpperWaist" & sDart & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "UpperWaist" & sDart & "4L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

        End If

        ' Lower darts are turned off for TrainStyle 2 unless ULength is 4. Because the flag is
        ' passed ByVal, this changes only the local copy, not the caller's value.
        If udtStyle.TrainStyle = 2 And udtStyle.ULength <> 4 Then bLowerDarts = False

        If bLowerDarts Then

            ' The lower waist darts use the plain "Waist" stem for every upper style.
            ' NumBWaistDarts outside 1 to 4 places nothing.
            Select Case udtStyle.NumBWaistDarts

                Case 1

                    Select Case udtStyle.BDarts

                        ' A single lower dart is left out when BDarts is 5 to 8.
                        Case 5 To 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 2
                    Select Case udtStyle.BDarts

                        ' For 2 to 4 lower darts, BDarts 8 leaves out the whole group, unlike the
                        ' upper darts where only dart 1 is dropped. Example: 3 darts with BDarts 5
                        ' still places Waist…1R, 2R and 3R.
                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 3
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 4
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "3R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "4R"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

            ' This is the left-side mirror of the lower darts, with the same BDarts rules, placed
            ' after all the right-side lower darts.
            Select Case udtStyle.NumBWaistDarts

                Case 1
                    Select Case udtStyle.BDarts

                        Case 5 To 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 2
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 3
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

                Case 4
                    Select Case udtStyle.BDarts

                        Case 8

                        Case Else

                            SymbolName = "Waist" & sDart & "1L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "2L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "3L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "Waist" & sDart & "4L"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select

            End Select

        End If

    End Sub

End Module
