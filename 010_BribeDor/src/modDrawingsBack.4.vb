' Builds the back-view drawings for a garment. Each method reads style codes from
' modStructures.udtStyle and the style name in modStructures.udtStyleText.UStyle, picks named
' symbols, and places them one at a time by setting the shared SymbolName and passing it with dpP0
' to modFunctionCalls.PlaceBackDrawingSymbolBP. Only GetSloperBackDrawing clears, deselects, zooms
' and shows gsDrawBackCAD; the other two methods only add symbols to whatever drawing is already
' there. GetSleeveBackDrawing overwrites the shared iLength with the sleeve length option, while
' GetBackDartsDrawing reads iLength without setting it, so the order of calls decides which
' princess-line lengths appear.
Imports VB = Microsoft.VisualBasic

Partial Module modDrawingsBack

    ''' <summary>
    ''' Adds the back dart, princess, pleat and vent symbols in three independent passes over
    ''' udtStyle.BDarts. The first pass places the style-specific seam symbol. The second adds torso
    ''' and waist darts for the dart styles. The third adds the princess length lines for the
    ''' princess, vent and pleat styles. A BDarts value can match more than one pass. For example, 6
    ''' places an armscye princess symbol in the first pass and princess lines in the third. Values
    ''' 0 and 7 match nothing in the first pass, and values outside the listed cases add nothing at
    ''' all.
    ''' </summary>
    Private Sub GetBackDartsDrawing()

        ' Pass one: one seam or dart symbol per BDarts style, with the symbol variant chosen by
        ' collar style, armhole type or hem and waist fit.
        Select Case modStructures.udtStyle.BDarts
            Case 1
                ' Collar styles 14 and 15 suppress the shoulder, neck and center back darts
                ' entirely, and no replacement symbol is placed. Both comparisons are always
                ' evaluated, since VB And does not short-circuit, but they have no side effects.
                If modStructures.udtStyle.CollarStyle <> 14 And modStructures.udtStyle.CollarStyle <> 15 Then
                    SymbolName = "BShoulderDarts"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 2
                If modStructures.udtStyle.CollarStyle <> 14 And modStructures.udtStyle.CollarStyle <> 15 Then
                    SymbolName = "BNeckDarts"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            ' Armscye darts have no collar check, so they are placed even for collar styles 14 and
            ' 15.
            Case 3
                SymbolName = "BArmscyeDarts"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 4
                If modStructures.udtStyle.CollarStyle <> 14 And modStructures.udtStyle.CollarStyle <> 15 Then
                    SymbolName = "BCenterDarts"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            Case 5 'Backtorso Princess
                ' Collar styles 14 and 15 get the sailor-back variant of the shoulder princess
                ' line. Every other collar value falls to the plain symbol, so exactly one symbol
                ' is placed.
                Select Case modStructures.udtStyle.CollarStyle
                    Case 14, 15
                        SymbolName = "ShoulderPrincessSailorBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 6 'backtorso princess
                ' Armhole type 4 takes precedence over the collar test. For example, ArmholeType 4
                ' with CollarStyle 14 gives SleevelessArmscyePrincess, while ArmholeType 1 with
                ' CollarStyle 14 gives ArmscyePrincessSailorBack.
                Select Case modStructures.udtStyle.ArmholeType
                    Case 4
                        SymbolName = "SleevelessArmscyePrincess"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        Select Case modStructures.udtStyle.CollarStyle
                            Case 14, 15
                                SymbolName = "ArmscyePrincessSailorBack"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "ArmscyePrincess"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
            Case 9 'backtorso action pleat
                ' Style 9 runs three separate selects, so it can place up to three symbols. For
                ' example, ArmholeType 2, CollarStyle 5 and ULength ShortSS give CasualActionBack,
                ' then BackActionPleat, then EmpirePrincess.
                Select Case modStructures.udtStyle.ArmholeType
                    Case 2
                        SymbolName = "CasualActionBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' This select always places exactly one action pleat symbol, the sailor-back one
                ' for collars 14 and 15 and the plain one otherwise.
                Select Case modStructures.udtStyle.CollarStyle
                    Case 14, 15
                        SymbolName = "BackActionPleatSailorBack"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "BackActionPleat"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ' Only the ShortSS and LongSS line lengths add the empire princess line here; any
                ' other ULength adds nothing from this select.
                Select Case modStructures.udtStyle.ULength

                    Case modEnumerations.ELineLengths.ShortSS
                        SymbolName = "EmpirePrincess"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case modEnumerations.ELineLengths.LongSS
                        SymbolName = "EmpirePrincess"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 8 'backtorso 5 and 10 down to hips, flared back vent
                ' A hemline sweep of 2 overrides waist fit: the flared vent is placed and WaistFit
                ' is never read.
                Select Case modStructures.udtStyle.HemlineSweep
                    Case 2
                        SymbolName = "FlaredBackVent"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' WaistFit 3 gives the unfitted vent and 2 the semi-fitted vent. Any other
                        ' value, including 0 and 1, falls to the fitted vent.
                        Select Case modStructures.udtStyle.WaistFit
                            Case 3
                                SymbolName = "UnfittedBackVent"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "SemiFittedBackVent"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "FittedBackVent"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                End Select
        End Select


        ' Pass two: torso darts for BDarts 0 to 4 and 7, the styles that carry no princess seam.
        ' Styles 5, 6, 8 and 9 are handled by pass three instead.
        Select Case modStructures.udtStyle.BDarts
            Case 0, 1, 2, 3, 4, 7
                ' Only counts of 1 and 2 are drawn. Any other NumBTorsoDarts value, including 0,
                ' places no torso darts.
                Select Case modStructures.udtStyle.NumBTorsoDarts
                    Case 1
                        SymbolName = "UpperWaistDart1"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Peplum and Tail Coat styles keep the upper waist darts but drop the
                        ' waist darts. The test is an exact string match against UStyle.
                        If modStructures.udtStyleText.UStyle <> "Peplum" And modStructures.udtStyleText.UStyle <> "Tail Coat" Then

                            SymbolName = "WaistDart1"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End If

                    ' The symbols are cumulative. A count of 2 places dart 1 and dart 2, and their
                    ' waist darts under the same style test.
                    Case 2
                        SymbolName = "UpperWaistDart1"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UpperWaistDart2"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        If modStructures.udtStyleText.UStyle <> "Peplum" And modStructures.udtStyleText.UStyle <> "Tail Coat" Then

                            SymbolName = "WaistDart1"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "WaistDart2"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End If
                End Select
        End Select

        ' Pass three: princess length lines for the princess-seam, vent and pleat styles, so
        ' BDarts values here never also get the pass-two darts.
        Select Case modStructures.udtStyle.BDarts
            Case 5, 6, 8, 9
                ' A belted back places nothing from this If, because its True branch is empty; the
                ' empire princess line is drawn only when BeltedBack is False.
                If modStructures.udtStyle.BeltedBack = True Then
                Else
                    SymbolName = "EmpirePrincess"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If

                ' The short princess line needs all four conditions at once: garment type other
                ' than 5, an unbelted front, and a style that is neither Peplum nor Tail Coat. If
                ' any one fails, no princess length symbol is placed at all.
                If modLIBGlobals.giGarmentType <> 5 And modStructures.udtStyle.BeltedFront = False _
                    And modStructures.udtStyleText.UStyle <> "Peplum" _
                    And modStructures.udtStyleText.UStyle <> "Tail Coat" Then

                    SymbolName = "PrincessShort"
                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Lengths build on each other. iLength 2 adds the knee line, and 3 adds knee
                    ' and long. So with iLength 3 the result is PrincessShort, PrincessKnee,
                    ' PrincessLong. Any other value leaves only PrincessShort. iLength comes from
                    ' earlier module state, not from this method.
                    Select Case iLength
                        Case 2
                            SymbolName = "PrincessKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case 3
                            SymbolName = "PrincessKnee"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "PrincessLong"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the back sloper drawing from scratch for the three fitting styles. It then
    ''' deselects everything, zooms to fit and shows the control. Any other UStyle value leaves an
    ''' empty, cleared drawing on screen.
    ''' </summary>
    Friend Sub GetSloperBackDrawing()

        ' The control is hidden before clearing and stays hidden while symbols are placed, and it
        ' is made visible again only after the drawing is complete.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()

        ' Selection is by exact UStyle text, so a style name that differs in spelling or case
        ' matches no branch.
        Select Case modStructures.udtStyleText.UStyle
            Case "Fitting Shirt"
                SymbolName = "ShirtBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Every fitting shirt gets the first sheath waist dart, whatever its BDarts value.
                SymbolName = "SheathWaistDart1"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Adds at most one back dart symbol for BDarts 1 to 4. The neckline option here
                ' uses the symbol name BNecklineDarts, not the BNeckDarts name that
                ' GetBackDartsDrawing uses, so the two symbol lists are not interchangeable.
                Select Case modStructures.udtStyle.BDarts
                    Case 1
                        SymbolName = "BShoulderDarts"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 2
                        SymbolName = "BNecklineDarts"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 3
                        SymbolName = "BArmscyeDarts"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    Case 4
                        SymbolName = "BCenterDarts"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                End Select
            Case "Fitting Pants"
                SymbolName = "PantsBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' Unlike the torso darts in GetBackDartsDrawing, this is not cumulative. A count
                ' of 3 places only WaistDart3, and counts outside 1 to 3 place no waist dart.
                Select Case modStructures.udtStyle.NumBWaistDarts
                    Case 1
                        SymbolName = "WaistDart1"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart2"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Fitting Leotard"
                ' Leotards get only the outline symbol, with no darts.
                SymbolName = "LeotardBack"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' The result of DeSelectAll is stored in the shared bReturnVal and not checked here.
        bReturnVal = gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.ZoomAllTool()

        ' Zoom to fit runs again after the control becomes visible, so the view is fitted both
        ' before and after it is shown.
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()

    End Sub

    ''' <summary>
    ''' Places the back sleeve symbols for udtStyle.SleeveStyle, with lengths coded 1 short, 2
    ''' elbow, 3 medium and 4 long. It first copies SleeveLenOption into the shared iLength, which
    ''' overwrites the value GetBackDartsDrawing reads. It always ends by calling
    ''' GetSleeveCuffBackDrawing, even for sleeve styles that place no symbol.
    ''' </summary>
    Friend Sub GetSleeveBackDrawing()

        '   all four fitted sleeve styles
        '   but guidelines are different for each length
        iLength = modStructures.udtStyle.SleeveLenOption

        ' Sleeve style values not listed here, for example 1 or 15, place no sleeve symbol but
        ' still reach the cuff call at the end.
        Select Case modStructures.udtStyle.SleeveStyle

            Case 2, 10, 11, 12 'Fitted1Pc

                ' Detachable fitted sleeves only have medium and long convertible symbols. A
                ' detachable short or elbow sleeve places nothing.
                If modStructures.udtStyle.SleeveDetachable = True Then
                    Select Case iLength
                        Case 3 ' medium
                            SymbolName = "SetInConvertibleMedBack"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 4 ' long
                            SymbolName = "SetInConvertibleBack"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Else
                    ' A non-detachable fitted sleeve places exactly one symbol for lengths 1 to 4.
                    ' SleeveSeam 4 picks the flared variant, and any other seam value picks the
                    ' set-in variant.
                    Select Case iLength
                        Case 1 ' short
                            Select Case modStructures.udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                        Case 2 ' elbow
                            Select Case modStructures.udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveElbow"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInElbow"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select


                        Case 3 ' medium
                            Select Case modStructures.udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveMed"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInMed"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            End Select
                        Case 4 ' long
                            Select Case modStructures.udtStyle.SleeveSeam
                                Case 4
                                    SymbolName = "FlaredSleeveLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "SetInLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                End If

            Case 3 ' bell

                ' Bell sleeves place one symbol per length, ignoring seam type and detachability.
                ' A length outside 1 to 4 places none.
                Select Case iLength
                    Case 1 ' short
                        SymbolName = "BellShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 ' elbow
                        SymbolName = "BellElbow"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 ' medium
                        SymbolName = "BellMed"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BellLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case 4 'bishop
                ' Bishop sleeves follow the same one-symbol-per-length rule as bell sleeves.
                Select Case iLength
                    Case 1 ' short
                        SymbolName = "BishopShort"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2 ' elbow
                        SymbolName = "BishopElbow"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 3 ' medium
                        SymbolName = "BishopMed"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 4
                        SymbolName = "BishopLong"
                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' These styles place a base sleeve (flared when SleeveSeam is 4, otherwise set-in) and
            ' then a split symbol for the armhole. ArmholeType 1 gives the classic split and 2 or
            ' 3 the casual split. Any other armhole type keeps only the base sleeve.
            Case 5, 9, 14, 18
                Select Case iLength
                    Case 1 ' short
                        Select Case modStructures.udtStyle.SleeveSeam
                            Case 4
                                SymbolName = "FlaredSleeveShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        Select Case modStructures.udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2, 3
                                SymbolName = "CasualSplitShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    Case 2 ' elbow
                        Select Case modStructures.udtStyle.SleeveSeam
                            Case 4
                                SymbolName = "FlaredSleeveElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                        Select Case modStructures.udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2, 3
                                SymbolName = "CasualSplitElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select


                    Case 3 ' medium
                        Select Case modStructures.udtStyle.SleeveSeam
                            Case 4
                                SymbolName = "FlaredSleeveMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case modStructures.udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2, 3
                                SymbolName = "CasualSplitMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                    Case 4 ' long
                        Select Case modStructures.udtStyle.SleeveSeam
                            Case 4
                                SymbolName = "FlaredSleeveLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "SetInLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                                ' Only style 9 with a long, non-flared sleeve adds the two-piece
                                ' overlay. For example, style 9, length 4, seam 1 and armhole 2
                                ' give SetInLong, TwoPcSleeveLong, CasualSplitLong, while a flared
                                ' style 9 sleeve gets no overlay.
                                Select Case modStructures.udtStyle.SleeveStyle
                                    Case 9
                                        SymbolName = "TwoPcSleeveLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                        Select Case modStructures.udtStyle.ArmholeType
                            Case 1
                                SymbolName = "ClassicSplitLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2, 3
                                SymbolName = "CasualSplitLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                End Select
            Case 7 'short cap
                ' Cap and short cap sleeves place one fixed symbol, with no dependence on length,
                ' seam or detachability.
                SymbolName = "ShortCap"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 6 'cap
                SymbolName = "Cap"
                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case 8, 17 ' casual classic
                ' The armhole type is tested first. ArmholeType 1 pairs each base sleeve with a
                ' classic pleated symbol and 2 or 3 with a casual one. Unlike styles 5, 9, 14 and
                ' 18, any other armhole type places nothing, not even the base sleeve.
                Select Case modStructures.udtStyle.ArmholeType
                    Case 1

                        Select Case iLength
                            ' Each length places the flared or set-in base sleeve, chosen by
                            ' SleeveSeam 4 as elsewhere, and then its matching pleated symbol. For
                            ' example, length 2 with seam 1 gives SetInElbow then
                            ' ClassicPleatedElbow.
                            Case 1 ' short
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "ClassicPleatedShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2 ' elbow
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "ClassicPleatedElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3 ' medium
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "ClassicPleatedMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4 ' long
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "ClassicPleatedLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select

                    Case 2, 3
                        ' The casual branch mirrors the classic one length for length, swapping in
                        ' the casual pleated symbols.
                        Select Case iLength
                            Case 1 ' short
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedShort"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 2 ' elbow
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedElbow"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 3 ' medium
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedMed"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                            Case 4 ' long
                                Select Case modStructures.udtStyle.SleeveSeam
                                    Case 4
                                        SymbolName = "FlaredSleeveLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "SetInLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select

                                SymbolName = "CasualPleatedLong"
                                modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        End Select
                End Select

            Case 13, 16
                ' Styles 13 and 16 are drawn as set-in sleeves when the garment is a Shrug and as
                ' kimono sleeves otherwise, chosen by exact UStyle text.
                Select Case modStructures.udtStyleText.UStyle
                    Case "Shrug"
                        ' A detachable shrug sleeve places SetInConv for every length, including
                        ' values outside 1 to 4.
                        If modStructures.udtStyle.SleeveDetachable = True Then
                            SymbolName = "SetInConv"
                            modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            Select Case iLength
                                Case 1
                                    SymbolName = "SetInShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "SetInElbow"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "SetInMed"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SetInLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If

                    Case Else
                        ' Detachable kimono sleeves exist only at medium and long. Each can add
                        ' its own placket symbol when ShoulderPlacket is set, and short or elbow
                        ' place nothing.
                        If modStructures.udtStyle.SleeveDetachable = True Then
                            Select Case iLength
                                Case 3 ' medium
                                    SymbolName = "KimonoConvertibleMedBack"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If modStructures.udtStyle.ShoulderPlacket = True Then
                                        SymbolName = "SpKimonoConvMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                Case 4 ' long
                                    SymbolName = "KimonoConvertibleBack"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If modStructures.udtStyle.ShoulderPlacket = True Then
                                        SymbolName = "SpKimonoConvBack"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select
                        Else
                            ' The kimono body and the placket pair are chosen separately. The
                            ' placket select reads SleeveLenOption directly, which holds the same
                            ' value as iLength here. For example, length 2 with a shoulder placket
                            ' gives KimonoElbow, SpLeftElbow, SpRightElbow.
                            Select Case iLength
                                Case 1 ' short
                                    SymbolName = "KimonoShort"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 2 ' elbow
                                    SymbolName = "KimonoElbow"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 3 ' medium
                                    SymbolName = "KimonoMed"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case 4 ' long
                                    SymbolName = "KimonoLong"
                                    modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            'put on shoulder placket

                            If modStructures.udtStyle.ShoulderPlacket = True Then
                                ' Each placket length places a left and a right symbol. A length
                                ' outside 1 to 4 places neither.
                                Select Case modStructures.udtStyle.SleeveLenOption
                                    Case 4 ' long
                                        SymbolName = "SpLeftLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SpRightLong"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 3
                                        SymbolName = "SpLeftMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SpRightMed"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 2
                                        SymbolName = "SpLeftElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SpRightElbow"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case 1
                                        SymbolName = "SpLeftShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "SpRightShort"
                                        modFunctionCalls.PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        End If
                End Select

        End Select

        ' The cuff drawing is added after every sleeve branch, so it runs with iLength still set
        ' to the sleeve length option.
        GetSleeveCuffBackDrawing()

    End Sub

End Module
