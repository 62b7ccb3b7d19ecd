' Picks and places the named drawing symbols for the front of a bodice, based on the style already
' loaded into the shared udtStyle, udtStyleText and udtSetting records. Both routines work the
' same way. Nested Select Case blocks test numeric style codes and the style text, and build a
' symbol name string. That name goes into the shared SymbolName variable and is passed to
' PlaceDrawingSymbolBP with dpP0. GetFrontTorsoDartsDrawing handles darts or pleats on the upper
' torso and the waist, right side first and then left. GetYokeFrontDrawing handles the yoke seam,
' its optional gathers and the CFBoxPleat pleat. Neither returns a value, so callers must fill
' those records, plus iLength and sLength for the yoke routine, before calling.
Partial Module modDrawings
    '******************************************************************************************************************
    Friend Sub GetFrontTorsoDartsDrawing(ByVal bUpperDarts As Boolean, ByVal bLowerDarts As Boolean)
        Dim sPleat As String
    
        ' sPleat is spliced into the middle of every name below, so one branch serves both forms.
        ' For example, the right-side second symbol becomes "UpperWaistDart2R" normally and
        ' "UpperWaistPleat2R" when FWaistPleats is True.
        sPleat = "Dart"
        If udtStyle.FWaistPleats = True Then sPleat = "Pleat"
        If bUpperDarts = True Then
            ' This Select places the right-side upper symbols, with names ending "R" or "ShortR",
            ' and the next Select places the matching left side. For any count n, symbol 1 is left
            ' out when FDarts is 8, 9, 10, 12 or 13. Example: NumFTorsoDarts = 3, FDarts = 9,
            ' darts not pleats and not a Wrap Dress gives only UpperWaistDart2R and
            ' UpperWaistDart3R.
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    Select Case udtStyle.FDarts
                        ' The empty Case is what suppresses the first right-side symbol for these
                        ' FDarts codes. Every other code falls to Case Else and draws it.
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                ' UStyle is compared as an exact string with "Wrap Dress". That
                                ' style switches the right side to the "Upper...ShortR" names,
                                ' while every other style uses "UpperWaist...R".
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "1ShortR"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1R"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "1ShortR"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1R"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' With two darts the second symbol is dropped only for FDarts 13. So codes 8,
                    ' 9, 10 and 12 draw just symbol 2, and code 13 draws nothing on this side.
                    If udtStyle.FDarts <> 13 Then
                        Select Case udtStyleText.UStyle
                            Case "Wrap Dress"
                                SymbolName = "Upper" & sPleat & "2ShortR"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UpperWaist" & sPleat & "2R"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case 3
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "1ShortR"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1R"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    ' For three and four darts, symbols 2 and up are placed whatever FDarts is.
                    ' Only symbol 1 depends on the FDarts list above.
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            SymbolName = "Upper" & sPleat & "2ShortR"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "3ShortR"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "UpperWaist" & sPleat & "2R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "3R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "1ShortR"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1R"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            SymbolName = "Upper" & sPleat & "2ShortR"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "3ShortR"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "4ShortR"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "UpperWaist" & sPleat & "2R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "3R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "4R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            ' The left side mirrors the right-side rules. For a Wrap Dress the names here end in
            ' "WrapN" rather than "ShortR".
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                            ' This is the one case where the FDarts list still draws something.
                            ' With a single dart, ULength 3 places "UpperWaist...1L" without
                            ' checking UStyle, so a Wrap Dress gets it too. Any other ULength
                            ' places nothing.
                            Select Case udtStyle.ULength
                                Case 3
                                    SymbolName = "UpperWaist" & sPleat & "1L"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "Wrap1"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1L"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "Wrap1"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1L"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' As on the right side, FDarts 13 drops the second left symbol when there are
                    ' two darts. The other listed codes keep it.
                    If udtStyle.FDarts <> 13 Then
                        Select Case udtStyleText.UStyle
                            Case "Wrap Dress"
                                SymbolName = "Upper" & sPleat & "Wrap2"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "UpperWaist" & sPleat & "2L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case 3
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "Wrap1"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1L"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select

                    ' Three left symbols for three darts: symbol 1 only when FDarts is outside the
                    ' list, and symbols 2 and 3 always.
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            SymbolName = "Upper" & sPleat & "Wrap2"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "Wrap3"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "UpperWaist" & sPleat & "2L"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "3L"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            Select Case udtStyleText.UStyle
                                Case "Wrap Dress"
                                    SymbolName = "Upper" & sPleat & "Wrap1"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "UpperWaist" & sPleat & "1L"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                    ' Four darts follow the same pattern as three, adding a fourth left symbol
                    ' ("Wrap4" or "UpperWaist...4L").
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            SymbolName = "Upper" & sPleat & "Wrap2"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "Wrap3"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Upper" & sPleat & "Wrap4"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "UpperWaist" & sPleat & "2L"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "3L"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "UpperWaist" & sPleat & "4L"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
        End If

        ' The waist group is counted by NumFWaistDarts and uses "Waist" names. There is no Wrap
        ' Dress variant on the right side. The FDarts rule differs from the upper group. A single
        ' dart is skipped for 8, 9, 10, 12 or 13, but for two to four darts the whole set, symbol
        ' 1 included, is skipped only when FDarts is 13.
        If bLowerDarts = True Then
            Select Case udtStyle.NumFWaistDarts
                Case 1

                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else
                            SymbolName = "Waist" & sPleat & "1R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Example: NumFWaistDarts = 2 and FDarts = 9 places WaistDart1R and WaistDart2R,
                ' because only code 13 suppresses this branch.
                Case 2
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            SymbolName = "Waist" & sPleat & "1R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "2R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 3
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            SymbolName = "Waist" & sPleat & "1R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "2R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "3R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case 4
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else
                            SymbolName = "Waist" & sPleat & "1R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "2R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "3R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Waist" & sPleat & "4R"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select

            ' The left waist symbols follow the same FDarts rules as the right side, but a Wrap
            ' Dress places none of them. Example: a Wrap Dress with NumFWaistDarts = 3 and FDarts
            ' = 5 draws only Waist…1R to 3R.
            Select Case udtStyle.NumFWaistDarts
                Case 1
                    Select Case udtStyle.FDarts
                        Case 8, 9, 10, 12, 13
                        Case Else

                            ' The UStyle test sits inside the FDarts Case Else, so both conditions
                            ' must pass for any left waist symbol.
                            If udtStyleText.UStyle <> "Wrap Dress" Then
                                SymbolName = "Waist" & sPleat & "1L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If


                    End Select
                Case 2
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else

                            If udtStyleText.UStyle <> "Wrap Dress" Then
                                SymbolName = "Waist" & sPleat & "1L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "2L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 3
                    Select Case udtStyle.FDarts
                        Case 13
                        Case Else

                            If udtStyleText.UStyle <> "Wrap Dress" Then
                                SymbolName = "Waist" & sPleat & "1L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "2L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "3L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                Case 4
                    Select Case udtStyle.FDarts

                        ' As for counts 2 and 3, the empty Case 13 suppresses all four left waist
                        ' symbols.
                        Case 13
                        Case Else

                            If udtStyleText.UStyle <> "Wrap Dress" Then
                                SymbolName = "Waist" & sPleat & "1L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "2L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "3L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "Waist" & sPleat & "4L"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
            End Select
        End If
    End Sub
    '******************************************************************************************************************
    Private Sub GetYokeFrontDrawing()
        ' The YokeStyle codes are not mapped the same way in every branch. Tuxedo, chest and
        ' armscye use 1 straight, 2 curved and 3 vee. The shoulder branch uses 2 curved and 1 vee
        ' and has no straight case, so YokeStyle 3 draws no shoulder yoke.
        Select Case udtStyle.YokeSeam
            Case 5
                ' tuxedo yoke
                Select Case udtStyle.YokeStyle
                    ' The tuxedo yoke has no gathers symbol, so YokeGathers is ignored for this
                    ' seam.
                    Case 1
                        'straight
                        SymbolName = "TuxStraightYoke"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        'curved
                        SymbolName = "TuxCurvedYoke"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        'vee
                        SymbolName = "TuxVeeYoke"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 4
                ' neckline yoke
                SymbolName = "NecklineYoke"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' The neckline yoke has a single outline regardless of YokeStyle. Only the gathers
                ' are conditional.
                If udtSetting.YokeGathers > 0.0# Then
                    SymbolName = "NeckYokeGathers"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case 3
                ' chest yoke
                Select Case udtStyle.YokeStyle
                    Case 1
                        'straight
                        SymbolName = "ChestYoke" & udtStyleText.HemlineSweep
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtSetting.YokeGathers > 0.0# Then
                            SymbolName = "ChestStraightGathers"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 2
                        'curved
                        SymbolName = "ChestYokeCurved"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtSetting.YokeGathers > 0.0# Then
                            SymbolName = "ChestCurvedGathers"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Case 3
                        'vee
                        SymbolName = "ChestYokeVee"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        If udtSetting.YokeGathers > 0.0# Then
                            SymbolName = "ChestVeeGathers"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End If
                End Select
            Case 2
                ' shoulder
                Select Case udtStyle.YokeStyle
                    Case 2
                        'curved
                        Select Case udtStyle.ArmholeType
                            Case 2, 3
                                'Casual and TankTop
                                SymbolName = "CasualShoulderCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderCasualCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 4
                                'Sleeveless
                                SymbolName = "ShoulderSleevelessCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderSleevelessCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "ShoulderCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    Case 1
                        'vee
                        Select Case udtStyle.ArmholeType
                            Case 2, 3
                                'Casual and TankTop
                                SymbolName = "CasualShoulderVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderCasualVeeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 4
                                'Sleeveless
                                SymbolName = "ShoulderSleevelessVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderSleevelessVeeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "ShoulderVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0.0# Then
                                    SymbolName = "ShoulderveeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                End Select

            Case 1
                'armscye
                Select Case udtStyle.YokeStyle
                    Case 1
                        'straight
                        Select Case udtStyle.ArmholeType
                            Case 2, 3
                                'Casual and TankTop
                                SymbolName = "ArmscyeCasualStraightYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' For the straight armscye yoke only, gathers are also drawn when
                                ' FDarts is 1, even if YokeGathers is zero. The curved and vee
                                ' armscye branches below test YokeGathers alone.
                                If udtSetting.YokeGathers > 0 Or udtStyle.FDarts = 1 Then
                                    SymbolName = "ArmStraightGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 4
                                'Sleeveless
                                SymbolName = "ArmscyeSleevelessStraightYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Or udtStyle.FDarts = 1 Then
                                    SymbolName = "ArmscyeStraightGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "ArmscyeStraightYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Or udtStyle.FDarts = 1 Then
                                    SymbolName = "ArmscyeStraightGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    Case 2
                        'curved
                        Select Case udtStyle.ArmholeType
                            Case 2, 3
                                'Casual and TankTop
                                SymbolName = "ArmscyeCasualCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmCasualCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 4
                                'Sleeveless
                                SymbolName = "ArmscyeSleevelessCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmSleevelessCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "ArmscyeCurvedYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmscyeCurvedGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                    Case 3
                        'vee
                        Select Case udtStyle.ArmholeType
                            Case 2, 3
                                'Casual and TankTop
                                SymbolName = "ArmscyeCasualVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmCasualVeeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case 4
                                'Sleeveless
                                SymbolName = "ArmscyeSleevelessVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmSleevelessVeeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "ArmscyeVeeYoke"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                If udtSetting.YokeGathers > 0 Then
                                    SymbolName = "ArmscyeVeeGathers"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                        End Select
                End Select
        End Select

        ' The box pleat section runs after the yoke outline and reads YokeSeam again on its own. A
        ' seam code with no yoke symbol above can still get pleat symbols here.
        If udtStyle.CFBoxPleat = True Then
            Select Case udtStyle.YokeSeam
                Case 5
                    'tuxedo yoke
                    SymbolName = "YokePleatTuxedoWaist"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 3
                    'chest yoke
                    Select Case udtStyle.YokeStyle
                        ' For the chest seam, YokeStyle 2 and 3 share one curved pleat symbol. Any
                        ' other value, including 1, uses the straight name built from
                        ' HemlineSweep, as for the chest yoke outline.
                        Case 2, 3
                            'curved
                            SymbolName = "YokePleatChestCurved"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            'straight
                            SymbolName = "YokePleatChest" & udtStyleText.HemlineSweep
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 4
                    'waist yoke
                    SymbolName = "YokePleatWaist"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Only YokeSeam 4 adds "FOpenJewel" after its pleat symbol.
                    SymbolName = "FOpenJewel"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    'shoulder
                    SymbolName = "YokePleatCurved"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 1
                    'armscye
                    Select Case udtStyle.YokeStyle
                        ' For the armscye seam, curved and vee share "YokePleatCurved", and
                        ' straight reuses the same "YokePleatWaist" symbol as seam 4, without
                        ' "FOpenJewel".
                        Case 2, 3
                            'curved
                            SymbolName = "YokePleatCurved"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            'straight
                            SymbolName = "YokePleatWaist"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
            End Select
            ' "BoxPleatExtShort" is placed for every box pleat, even when YokeSeam matched no Case
            ' above.
            SymbolName = "BoxPleatExtShort"
            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' iLength and sLength come from outside this routine and must be set before the call.
            ' Code 3 adds an extension named from sLength, code 2 adds the knee extension, and any
            ' other value leaves only the short extension.
            Select Case iLength
                Case 3
                    ' The name varies with sLength. For example, sLength = "X" gives
                    ' "BoxPleatExtX", so each length text needs its own symbol name.
                    SymbolName = "BoxPleatExt" & sLength
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 2
                    SymbolName = "BoxPleatExtKnee"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End If

    End Sub
End Module
