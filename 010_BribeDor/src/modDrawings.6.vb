' Chooses and places the symbols for the sleeve ends of the current style: hems, gathers, bindings
' and cuffs, for the right and the left sleeve. GetSleeveCuffDrawing reads numeric codes from
' udtStyle and text from udtStyleText, and turns the sleeve length option into a length word. It
' then either concatenates a symbol name or picks a fixed one, and hands each name with the anchor
' dpP0 to PlaceDrawingSymbolBP. State lives in shared variables rather than locals: iLength,
' sSleeveLength and SymbolName are overwritten as it runs, and sSleeveLength must be set before
' any concatenated name is built. Cuff code 12 takes a short path of its own; every other cuff
' code runs a right-side pass and then, only for a fixed sleeve, a left-side pass.
Imports DevExpress.Utils.Drawing.Helpers
Imports BribeDor.modStructures
Imports PLUSManaged
Imports System.Data.SqlTypes
Imports System.Management.Instrumentation
Imports System.Security.Policy

Partial Module modDrawings

    ''' <summary>
    ''' Takes no parameters and returns nothing. Its inputs are udtStyle and udtStyleText, which
    ''' must already hold the current style. Every placement goes through PlaceDrawingSymbolBP with
    ''' the same anchor dpP0, so right and left differ only by the R or L suffix at the end of the
    ''' symbol name.
    ''' </summary>
    Private Sub GetSleeveCuffDrawing()
        ' Option codes 1 to 4 select short, elbow, medium and wrist length. iLength is a shared
        ' variable, and every nested length Select below reads it again.
        iLength = udtStyle.SleeveLenOption

        ' Only codes 1 to 4 set sSleeveLength. Any other value leaves it holding whatever it held
        ' before the call, so names built by concatenation would use a stale word, while the
        ' fixed-name Select blocks, which also test only 1 to 4, place nothing. For option 4 the
        ' built names end in Wrist, for example StraightHemWristR, whereas the fixed names further
        ' down use Long, for example BarrelCuffLongR.
        Select Case iLength
            Case 1
                sSleeveLength = "Short"

            Case 2
                sSleeveLength = "Elbow"

            Case 3
                sSleeveLength = "Med"

            Case 4
                sSleeveLength = "Wrist"
        End Select

        ' Cuff code 12 is handled entirely inside its own branch, so the cuff Selects under Case
        ' Else never receive it.
        Select Case udtStyle.SleeveCuff
            Case 12
                ' Names are built as part plus length word plus side, so with option 2 this branch
                ' places GathersElbowR, then BindingCuffElbowR, then StraightHemElbowR.
                SymbolName = "Gathers" + sSleeveLength + "R"
                ' dpP0 is passed unchanged to every call in this routine; nothing here moves it
                ' between placements.
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "BindingCuff" + sSleeveLength + "R"
                PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "StraightHem" + sSleeveLength + "R"
                PlaceDrawingSymbolBP(SymbolName, dpP0)

                ' The left trio is skipped for the two one-sided style texts and for detachable
                ' sleeves. VB And does not short-circuit, so all three tests are evaluated, but
                ' none of them has side effects.
                If udtStyleText.UStyle <> "One Shoulder" And udtStyleText.UStyle <> "Kaftan Asymmetrical" And Not udtStyle.SleeveDetachable Then
                    SymbolName = "Gathers" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "BindingCuff" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "StraightHem" + sSleeveLength + "L"
                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' General path for every cuff code other than 12. It places the right no-cuff outline,
            ' right gathers and right cuff, then, only for a fixed sleeve, the left side plus the
            ' straight hems of both sides.
            Case Else
                ' Sleeve style codes 1, 3, 4, 6, 7 and 15 get no right-side no-cuff outline; the
                ' left pass below excludes the same set.
                Select Case udtStyle.SleeveStyle
                    ' Empty Case: these styles simply fall through with nothing placed.
                    Case 1, 3, 4, 6, 7, 15

                    Case Else
                        ' The right no-cuff outline needs seam code not 4 and cuff code 0. Cuff
                        ' code 17 does not draw it here, although the straight-hem block further
                        ' down does draw a no-cuff outline for 17.
                        If udtStyle.SleeveSeam <> 4 And udtStyle.SleeveCuff <> 5 Then
                            If udtStyle.SleeveCuff = 0 Then
                                ' With option 3 and cuff 0, for example, NoCuffMedR is placed; an
                                ' option outside 1 to 4 places nothing.
                                Select Case iLength
                                    Case 1
                                        SymbolName = "NoCuffShortR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 2
                                        SymbolName = "NoCuffElbowR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 3
                                        SymbolName = "NoCuffMedR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    Case 4
                                        SymbolName = "NoCuffLongR"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        End If
                End Select

                ' Right gathers depend on the numeric hem shape code 3 and are skipped for sleeve
                ' style 100. The left gathers below test the text form of the hem shape instead
                ' and have no style-100 test.
                If udtStyle.SleeveStyle <> 100 Then
                    Select Case udtStyle.SleeveHemShape
                        Case 3
                            Select Case iLength
                                Case 1
                                    SymbolName = "GathersShortR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "GathersElbowR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "GathersMedR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "GathersLongR"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If

                ' Each listed cuff code maps to one cuff family, and each length option maps to
                ' one variant, so one right cuff symbol is placed when both codes are in range.
                ' Unlisted codes, such as 0 or 17, place no cuff symbol here.
                Select Case udtStyle.SleeveCuff
                    ' These names use the Binding prefix, not BindingCuff as in the code-12
                    ' branch, so they are different symbols from those placed there.
                    Case 13
                        Select Case iLength
                            Case 1
                                SymbolName = "BindingShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "BindingElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "BindingMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "BindingLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Four cuff codes share the barrel cuff drawing.
                    Case 1, 7, 9, 11
                        Select Case iLength
                            Case 1
                                SymbolName = "BarrelCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "BarrelCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "BarrelCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "BarrelCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2
                        Select Case iLength
                            Case 1
                                SymbolName = "FrenchCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "FrenchCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "FrenchCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "FrenchCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Code 8 has its own MockFrenchCuff names, separate from the FrenchCuff names
                    ' used for code 2.
                    Case 8
                        Select Case iLength
                            Case 1
                                SymbolName = "MockFrenchCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "MockFrenchCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "MockFrenchCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "MockFrenchCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 3
                        Select Case iLength
                            Case 1
                                SymbolName = "KnitCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "KnitCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "KnitCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "KnitCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 4
                        Select Case iLength
                            Case 1
                                SymbolName = "WesternCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "WesternCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "WesternCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "WesternCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Cuff code 5 still gets its roll-up symbol here, even though the no-cuff and
                    ' straight-hem blocks exclude code 5.
                    Case 5
                        Select Case iLength
                            Case 1
                                SymbolName = "RollUpCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "RollUpCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "RollUpCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "RollUpCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 6
                        Select Case iLength
                            Case 1
                                SymbolName = "WingCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "WingCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "WingCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "WingCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Rib cuff, code 10, is the last family checked; any other code falls out of
                    ' this Select with no right cuff.
                    Case 10
                        Select Case iLength
                            Case 1
                                SymbolName = "RibCuffShortR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 2
                                SymbolName = "RibCuffElbowR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 3
                                SymbolName = "RibCuffMedR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Case 4
                                SymbolName = "RibCuffLongR"
                                PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select

                ' Everything below runs only for a fixed sleeve. A detachable sleeve therefore
                ' gets no left-side symbols and no straight hem on either side.
                If Not udtStyle.SleeveDetachable Then

                    ' Style code -1 skips the left no-cuff outline altogether; the straight hem,
                    ' gathers and cuff steps that follow still run.
                    If udtStyle.SleeveStyle <> -1 Then
                        Select Case udtStyle.SleeveStyle
                            Case 1, 3, 4, 6, 7, 15
                                ' Do nothing
                            Case Else
                                Select Case udtStyle.SleeveStyle

                                    ' Styles 9 and 100 take the long left outline whatever the
                                    ' length option, seam or cuff code. On the right side these
                                    ' styles get an outline only if the general no-cuff test above
                                    ' passes.
                                    Case 9, 100
                                        SymbolName = "NoCuffLongL"
                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    ' Applies the same test as the right-side no-cuff block above,
                                    ' using L names.
                                    Case Else
                                        If udtStyle.SleeveSeam <> 4 And udtStyle.SleeveCuff <> 5 Then
                                            If udtStyle.SleeveCuff = 0 Then
                                                Select Case iLength
                                                    Case 1
                                                        SymbolName = "NoCuffShortL"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 2
                                                        SymbolName = "NoCuffElbowL"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 3
                                                        SymbolName = "NoCuffMedL"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                    Case 4
                                                        SymbolName = "NoCuffLongL"
                                                        PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                End Select
                                            End If
                                        End If
                                End Select

                        End Select
                    End If

                    ' Straight hems for both sides are placed here. They need a fixed sleeve as
                    ' well as seam code not 4 and cuff code not 5.
                    If udtStyle.SleeveSeam <> 4 And udtStyle.SleeveCuff <> 5 Then
                        SymbolName = "StraightHem" + sSleeveLength + "L"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        ' Cuff codes 0 and 17 add a no-cuff outline built from the length word.
                        ' With cuff 0 and option 1, and a style that passed the earlier tests,
                        ' NoCuffShortL and NoCuffShortR were already requested above, so each is
                        ' requested again here. With option 4, the earlier names end in Long and
                        ' these end in Wrist.
                        If udtStyle.SleeveCuff = 0 Or udtStyle.SleeveCuff = 17 Then
                            SymbolName = "NoCuff" + sSleeveLength + "L"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If

                        ' The right straight hem appears only in this fixed-sleeve block, never in
                        ' the right-side pass above.
                        SymbolName = "StraightHem" + sSleeveLength + "R"
                        PlaceDrawingSymbolBP(SymbolName, dpP0)

                        If udtStyle.SleeveCuff = 0 Or udtStyle.SleeveCuff = 17 Then
                            SymbolName = "NoCuff" + sSleeveLength + "R"
                            PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If

                    ' Left gathers are keyed on the text Gathered from udtStyleText rather than on
                    ' the numeric hem shape code used for the right side.
                    Select Case udtStyleText.SleeveHemShape
                        Case "Gathered"
                            Select Case iLength
                                Case 1
                                    SymbolName = "GathersShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "GathersElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "GathersMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "GathersLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    ' The left cuff uses the same code-to-family mapping as the right side, listed
                    ' in a different order. Each code appears in only one Case, so the order does
                    ' not change which symbol is placed.
                    Select Case udtStyle.SleeveCuff
                        Case 1, 7, 9, 11
                            Select Case iLength
                                Case 1
                                    SymbolName = "BarrelCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "BarrelCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "BarrelCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "BarrelCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 13
                            Select Case iLength
                                Case 1
                                    SymbolName = "BindingShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "BindingElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "BindingMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "BindingLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            Select Case iLength
                                Case 1
                                    SymbolName = "FrenchCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "FrenchCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "FrenchCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "FrenchCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 8
                            Select Case iLength
                                Case 1
                                    SymbolName = "MockFrenchCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "MockFrenchCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "MockFrenchCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "MockFrenchCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 3
                            Select Case iLength
                                Case 1
                                    SymbolName = "KnitCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "KnitCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "KnitCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "KnitCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 4
                            Select Case iLength
                                Case 1
                                    SymbolName = "WesternCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "WesternCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "WesternCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "WesternCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' Roll-up cuff, code 5, is drawn on the left as well, although the
                        ' straight-hem block above was skipped for this code.
                        Case 5
                            Select Case iLength
                                Case 1
                                    SymbolName = "RollUpCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "RollUpCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "RollUpCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "RollUpCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 6
                            Select Case iLength
                                Case 1
                                    SymbolName = "WingCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "WingCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "WingCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "WingCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        ' Rib cuff, code 10, closes the left mapping; an unlisted cuff code leaves
                        ' the left sleeve without a cuff symbol.
                        Case 10
                            Select Case iLength
                                Case 1
                                    SymbolName = "RibCuffShortL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 2
                                    SymbolName = "RibCuffElbowL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 3
                                    SymbolName = "RibCuffMedL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                                Case 4
                                    SymbolName = "RibCuffLongL"
                                    PlaceDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                    End Select
                End If
        End Select
    End Sub

End Module
