' Chooses and places the named drawing symbols that show front bodice darts, princess seams and
' panels, and front pant darts or pleats, based on the current style settings in udtStyle and
' udtStyleText. Both procedures first pass the shared length variables to
' modDrawingsBack.GetDrawingLength. They then walk nested Select Case branches that set the shared
' SymbolName and hand it to modFunctionCalls.PlaceDrawingSymbolBP at the common point dpP0.
' Several names are built by appending sLength or the hemline-sweep text, so the length call must
' come before any of them. Some branches hand off to GetFrontTorsoDartsDrawing instead of placing
' symbols directly, and a setting that matches no Case in a Select without Case Else places
' nothing at that step.
Imports CADEngine

Partial Module modDrawings

    ''' <summary>
    ''' Places the front bodice dart symbols. "Scarf Wrap" has its own short table and ends there.
    ''' Every other style goes through the main FDarts table, then a second pass that adds
    ''' hem-length princess pieces for FDarts 8, 9 and 12, then an optional torso-dart step. Symbols
    ''' placed by the first pass stay in place during the later steps, so one style can collect
    ''' several symbols.
    ''' </summary>
    Friend Sub GetFrontDartsDrawing()
        ' iLength and sLength are handed to GetDrawingLength before any symbol name below is built
        ' from them; sPantLeg, sClosure and sBClosure are passed along but not read in this
        ' procedure.
        Call modDrawingsBack.GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Scarf Wrap matches on exact text, and only FDarts 2, 4, 5 and 13 place anything in this
        ' branch. The hem-length pass and the torso-dart step after the main table are skipped for
        ' this style.
        If udtStyleText.UStyle = "Scarf Wrap" Then
            Select Case udtStyle.FDarts
                Case 2
                    ' WaistFit 1 gets the fitted short French dart; any other WaistFit value,
                    ' including 0, falls to the unfitted variant.
                    Select Case udtstyle.WaistFit
                        Case 1
                            SymbolName = "FrenchDartShort"
                        Case Else
                            SymbolName = "FrenchDartUnfittedShort"
                    End Select
                    ' Every placement in this module uses the same anchor dpP0, so the shape that
                    ' appears is decided by SymbolName alone.
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                Case 5
                    SymbolName = "ArmscyeDart"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    SymbolName = "ShoulderDart"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 13
                    ' ArmholeType 3, or any value outside 0, 1, 2 and 4, places no panel outline
                    ' here, but the two panel symbols below are still placed.
                    Select Case udtstyle.ArmholeType
                        Case 1
                            SymbolName = "PrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "CasualPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "SleevelessPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 0
                            SymbolName = "JumperPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    SymbolName = "PrincessPanelShort"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' The length variant is picked by string concatenation, so each value sLength
                    ' can take selects a different "PrincessPanel" symbol name.
                    SymbolName = "PrincessPanel" + sLength
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' FDarts 3 is listed for Scarf Wrap without a body, so it places nothing here,
                ' unlike the princess seams it gets in the main table.
                Case 3
            End Select
        Else
            Select Case udtstyle.FDarts
                Case 1
                    ' Necklines 20 and 21 suppress side darts entirely for FDarts 1, whatever the
                    ' fit or style.
                    If (udtstyle.FNeckline <> 20) And (udtstyle.FNeckline <> 21) Then
                        Select Case udtstyle.WaistFit
                            Case 1
                                ' "Yoked" and "Criss Cross" have an empty Case, so fitted side
                                ' darts are left off for those two styles, while every other
                                ' fitted style gets gathers or a right and left dart pair.
                                Select Case udtStyleText.UStyle
                                    Case "Yoked", "Criss Cross"
                                    Case Else
                                        ' FDartShape 2 swaps the dart for gathers and places a
                                        ' single symbol; any other shape places two symbols, one
                                        ' per side.
                                        Select Case udtstyle.FDartShape
                                            Case 2
                                                SymbolName = "SideGathers"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "SideDartR"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "SideDartL"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select

                            Case 2

                                ' Crop Top gets one dedicated symbol in place of the right and
                                ' left pair. Other unfitted styles choose flared or straight pairs
                                ' from HemlineSweep, where only 2 counts as flared.
                                Select Case udtStyleText.UStyle
                                    Case "Crop Top"
                                        SymbolName = "CropTopSideDart"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        Select Case udtstyle.HemlineSweep
                                            Case 2
                                                SymbolName = "SideDartUnfittedFlaredR"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                                SymbolName = "SideDartUnfittedFlaredL"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "SideDartUnfittedStraightL"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                                SymbolName = "SideDartUnfittedStraightR"
                                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    End If
                Case 2
                    Select Case udtstyle.WaistFit
                        Case 1
                            SymbolName = "FrenchDart"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            ' HemlineSweep 1 and 3 share the straight unfitted French dart, and 2
                            ' takes the flared one; any other sweep value, including 0, places no
                            ' French dart.
                            Select Case udtstyle.HemlineSweep
                                Case 1, 3
                                    SymbolName = "FrenchDartUnfitted"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "FrenchDartUnfittedFlared"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
                Case 16
                    ' FDarts 16 mixes side darts with princess seams. The side part obeys the same
                    ' neckline 20/21 rule as FDarts 1, but the princess seams at the end of this
                    ' Case are placed regardless of neckline or fit.
                    If (udtstyle.FNeckline <> 20) And (udtstyle.FNeckline <> 21) Then
                        Select Case udtstyle.WaistFit
                            Case 1
                                ' Unlike FDarts 1, only "Yoked" is excluded here, so a fitted
                                ' "Criss Cross" does get side darts or gathers.
                                If udtstyleText.UStyle <> "Yoked" Then
                                    Select Case udtstyle.FDartShape
                                        Case 2
                                            SymbolName = "SideGathers"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "SideDartShort"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                End If
                            Case 2
                                SymbolName = "SideDartUnfittedShort"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                    ' Princess seams are drawn in two pieces: the short upper symbol always, then
                    ' the lower one named "Princess" followed by sLength, so the seam length
                    ' follows the garment length from GetDrawingLength.
                    SymbolName = "PrincessShort"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Princess" + sLength
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' FDarts 3 places only the two princess pieces, with no side darts and no fit
                ' checks.
                Case 3

                    SymbolName = "PrincessShort"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Princess" + sLength
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                Case 4
                    ' Gathers take precedence over style: a "One Shoulder" style with FDartShape 2
                    ' still gets ShoulderGathers, and only the dart shape has a right-only
                    ' variant.
                    Select Case udtstyle.FDartShape
                        Case 2
                            SymbolName = "ShoulderGathers"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            Select Case udtstyleText.UStyle
                                Case "One Shoulder"
                                    SymbolName = "ShoulderDartR"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ShoulderDart"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                     End Select
                Case 5
                    ' Only ArmholeType 1 and 4 produce an armscye dart. Type 4 uses the sleeveless
                    ' symbol even for "One Shoulder", and other armhole types place nothing.
                    Select Case udtstyle.ArmholeType
                        Case 1
                            Select Case udtstyleText.UStyle
                                Case "One Shoulder"
                                    SymbolName = "ArmscyeDartR"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "ArmscyeDart"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                         Case 4
                             SymbolName = "SleevelessArmscyeDart"
                             Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case 6
                    ' Necklines 24 and 25 replace the dart with pleats or shirring. Of the rest,
                    ' neckline 2 uses the scoop symbol and all others a single neckline dart.
                    If udtStyle.FNeckline = 24 Then
                        SymbolName = "PleatedNeck"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ElseIf udtStyle.FNeckline = 25 Then
                        SymbolName = "ShirredNeck"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        Select Case udtStyle.FNeckline
                            Case 2
                                SymbolName = "ScoopNeckDarts"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "NecklineDart"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case 7
                    ' "Twist" gets no center dart or gathers at all; other styles choose by
                    ' FDartShape as elsewhere, with 2 meaning gathers.
                    If Not (udtstyleText.UStyle = "Twist") Then
                        Select Case udtstyle.FDartShape
                            Case 2
                                SymbolName = "CenterGathers"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "CenterDart"
                                Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                Case 8
                    ' FDarts 8 always places the empire seam first, then a shoulder piece chosen
                    ' by style. This Case adds nothing for hem length, which comes from the second
                    ' FDarts pass further down.
                    SymbolName = "EmpirePrincess"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtStyleText.UStyle
                        ' Off-shoulder styles only have scoop (2) and V (3) shoulder pieces; with
                        ' any other neckline only the empire seam is drawn.
                        Case "Off Shoulder", "Sari Off Shoulder"
                            Select Case udtstyle.FNeckline
                                Case 2
                                    SymbolName = "OffShoulderScoopShoulder"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderVShoulder"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case "Sundress"
                            Select Case udtstyle.FNeckline
                                Case 3
                                    SymbolName = "SunVNeckPrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 22
                                    SymbolName = "SunSqNeckPrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            ' Strapless gets no shoulder princess. For the remaining styles, the
                            ' yoke symbol needs both the "Yoked" name and FYoke set; a Yoked style
                            ' without FYoke falls through to the collar test.
                            If (udtStyleText.UStyle <> "Strapless") Then
                                If udtStyleText.UStyle = "Yoked" And udtStyle.FYoke Then
                                    SymbolName = "YokeShoulderPrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    ' Collar styles 19 and 20 share the sailor variant of the
                                    ' shoulder princess; the same pair is tested again in FDarts
                                    ' 13.
                                    If udtstyle.CollarStyle = 19 Or udtstyle.CollarStyle = 20 Then
                                        SymbolName = "ShoulderPrincessSailor"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = "ShoulderPrincess"
                                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                End If
                            End If
                    End Select
                Case 9

                    ' FDarts 9 routes the seam to the armhole. "Wrap Dress" uses wrap-specific
                    ' symbols and, unlike the other two branches, places no EmpirePrincess, while
                    ' off-shoulder styles pick by neckline instead of armhole type.
                    Select Case udtStyleText.UStyle
                        Case "Wrap Dress"
                            Select Case udtstyle.ArmholeType
                                Case 1
                                    SymbolName = "ArmscyePrincessWrap"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "CasualArmscyePrincessWrap"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SleevelessArmscyePrincessWrap"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case "Off Shoulder", "Sari Off Shoulder"
                            SymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtstyle.FNeckline
                                Case 2
                                    SymbolName = "OffShoulderScoopArmscye"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "OffShoulderVArmscye"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            SymbolName = "EmpirePrincess"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            ' ArmholeType 0 maps to the jumper variant and 3 has no entry, so an
                            ' armhole type of 3 leaves only the empire seam.
                            Select Case udtstyle.ArmholeType
                                Case 1
                                    SymbolName = "ArmscyePrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "CasualArmscyePrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "SleevelessArmscyePrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 0
                                    SymbolName = "JumperArmscyePrincess"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select

                    End Select
                Case 12
                    SymbolName = "EmpirePrincess"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "NecklinePrincess"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' FDarts 10 places four panel symbols unconditionally and adds the length piece
                ' only for iLength 2 or 3; for example, iLength 4 stops at PrincessPanelShort.
                ' Outside Strapless, it is the one FDarts value that skips
                ' GetFrontTorsoDartsDrawing.
                Case 10
                    SymbolName = "EmpirePrincessPanel"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PrincessPanel"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PanelArmscyeDart"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "PrincessPanelShort"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iLength
                        Case 2 To 3
                            SymbolName = "PrincessPanel" + sLength
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' FDarts 11 stacks upper and lower side pieces plus two length-dependent pieces,
                ' one for the flared body and one for the flared hem, both suffixed with sLength.
                Case 11
                    SymbolName = "UnfittedFlaredUpperSide"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "UnfittedFlaredLowerSide"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "UnfittedFlared" + sLength
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "FlaredHem" + sLength
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' FDarts 13 draws both a princess seam and a panel seam, so each step below places
                ' a pair: outline by armhole type, shoulder by collar, then lower pieces by
                ' hemline sweep.
                Case 13

                    SymbolName = "EmpirePrincess"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    SymbolName = "EmpirePrincessPanel"
                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                    Select Case udtstyle.ArmholeType
                        Case 1
                            SymbolName = "PrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 2
                            SymbolName = "CasualPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 4
                            SymbolName = "SleevelessPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case 0
                            SymbolName = "JumperPrincessPanel"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                    If udtstyle.CollarStyle = 19 Or udtstyle.CollarStyle = 20 Then
                        SymbolName = "ShoulderPrincessSailor"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "ShoulderPrincess"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    ' With HemlineSweep 1 or 3, both short pieces are always placed and the length
                    ' pair is added for iLength 2 or 3. With 2, the names start with the sweep
                    ' text instead: for example, iLength 3 places the sweep text plus sLength,
                    ' then the sweep text plus "Princess" plus sLength, then the sweep text plus
                    ' "PrincessPanel" plus sLength.
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            SymbolName = "PrincessShort"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                            SymbolName = "PrincessPanelShort"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case iLength
                                Case 2 To 3
                                    SymbolName = "Princess" + sLength
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "PrincessPanel" + sLength
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case 2
                            ' The prefix comes from udtStyleText.HemlineSweep, the text form of
                            ' the sweep, while the Case above tests the numeric
                            ' udtStyle.HemlineSweep.
                            SymbolName = udtStyleText.HemlineSweep + sLength
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                            Select Case iLength
                                Case 2 To 3
                                    SymbolName = udtStyleText.HemlineSweep + "Princess" + sLength
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" + sLength
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                ' For iLength outside 2 to 3, the flared sweep falls back to the
                                ' plain short pieces, but the sweep-plus-length hem symbol above
                                ' is still placed.
                                Case Else
                                    SymbolName = "PrincessShort"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "PrincessPanelShort"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select

            ' Second pass, run after the main table for the same FDarts value. FDarts 8, 9 and 12
            ' get their lower princess pieces here, including the Wrap Dress and off-shoulder
            ' branches of FDarts 9.
            Select Case udtStyle.FDarts
                Case 8, 9, 12
                    Select Case udtStyle.HemlineSweep
                        Case 1, 3
                            ' The short piece is the shirt-tail one for any "Dress Shirt" or for
                            ' HemShape 2, but the length piece below checks only HemShape. For
                            ' example, a Dress Shirt with HemShape 1 and iLength 2 gets
                            ' PrincessShirtTailFrontShort followed by "Princess" plus sLength.
                            Select Case udtstyleText.UStyle
                                Case "Dress Shirt"
                                    SymbolName = "PrincessShirtTailFrontShort"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case udtstyle.HemShape
                                        Case 2
                                            SymbolName = "PrincessShirtTailFrontShort"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "PrincessShort"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                            Select Case iLength
                                Case 2 To 3
                                    Select Case udtstyle.HemShape
                                        Case 2
                                            SymbolName = "PrincessShirtTailFront" + sLength
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            SymbolName = "Princess" + sLength
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select

                        ' A flared sweep uses the sweep-text prefix for iLength 2 or 3; other
                        ' lengths get only PrincessShort, and HemShape is not consulted.
                        Case 2
                            Select Case iLength
                                Case 2 To 3
                                    SymbolName = udtStyleText.HemlineSweep + "Princess" + sLength
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    SymbolName = "PrincessShort"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                    End Select
            End Select

            ' Torso darts are delegated to GetFrontTorsoDartsDrawing. Strapless needs exactly two,
            ' so 1 or 3 give none, and its check does not look at FDarts. Other styles need at
            ' least one, except FDarts 10, whose empty Case skips them.
            Select Case udtstyleText.UStyle
                Case "Strapless"
                    If udtStyle.NumFTorsoDarts = 2 Then
                        Call GetFrontTorsoDartsDrawing(True, True)
                    End If
                Case Else
                    Select Case udtStyle.FDarts
                        Case 10
                        Case Else
                            If udtStyle.NumFTorsoDarts > 0 Then
                                Call GetFrontTorsoDartsDrawing(True, True)
                            End If
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Places the front waist darts, pleats and trouser leg symbols for pants and skorts. The outer
    ''' choice compares udtStyle.SkortPanel with bWasteDarts: when they match, only waist darts by
    ''' count are drawn; otherwise the pleat type in LDarts decides.
    ''' </summary>
    Friend Sub GetPantFrontDarts()
        ' bWasteDarts is fixed at True and serves only as the Case value below.
        Dim bWasteDarts As Boolean = True
        ' Same length call as the bodice routine; here iLength picks the trouser leg symbol
        ' further down.
        Call modDrawingsBack.GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        Select Case udtStyle.SkortPanel
            Case bWasteDarts
                ' NumFWaistDarts 1 to 3 places that many right-side darts. A count of 3 places
                ' WaistDart3R before 1R and 2R, and 0 or more than 3 places none.
                Select Case udtStyle.NumFWaistDarts
                    Case 1
                        SymbolName = "WaistDart1R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "WaistDart1R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WaistDart2R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 3
                        SymbolName = "WaistDart3R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WaistDart1R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "WaistDart2R"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case Else
                ' LDarts 3 draws box pleats only, with no dart count or leg length used; LDarts
                ' values other than 1, 2 and 3 place nothing.
                Select Case udtStyle.LDarts
                    Case 3
                        SymbolName = "BoxPleats"
                        Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case 1
                        ' "Classic Jeans", "Hip Huggers" and "Jeans" use hip-waist symbols chosen
                        ' by count. Any other style with at least one waist dart hands off to
                        ' GetFrontTorsoDartsDrawing with False as its first argument, unlike the
                        ' bodice calls.
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    SymbolName = "HipWaistDart1"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "HipWaistDart2"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "HipWaistDart3"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Else
                            If udtStyle.NumFWaistDarts > 0 Then
                                Call GetFrontTorsoDartsDrawing(False, True)
                            End If
                        End If
                    Case 2
                        ' Jeans-type styles get one HipWaistPleats symbol whatever the count.
                        ' Others get one or two trouser pleat symbols, and a count of 3 places no
                        ' pleat.
                        If udtStyleText.LStyle = "Classic Jeans" Or udtStyleText.LStyle = "Hip Huggers" Or udtStyleText.LStyle = "Jeans" Then
                            SymbolName = "HipWaistPleats"
                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            Select Case udtStyle.NumFWaistDarts
                                Case 1
                                    SymbolName = "TrouserPleats1"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "TrouserPleats1"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)

                                    SymbolName = "TrouserPleats2"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        End If

                        ' The leg-length symbol is added for every LDarts 2 style, jeans-type
                        ' included, unless ULength is 2. It is keyed on iLength 1 to 5, so any
                        ' other length places no leg.
                        If udtStyle.ULength <> 2 Then
                            Select Case iLength
                                Case 1
                                    SymbolName = "TrousersShorts"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 2
                                    SymbolName = "TrousersBermuda"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 3
                                    SymbolName = "TrousersKnee"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 4
                                    SymbolName = "TrousersCapri"
                                    Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                Case 5
                                    ' Full length (iLength 5) picks the leg by PantLegStyle; 2 and
                                    ' 4 both map to plain Trousers, and values outside 1 to 5
                                    ' place nothing.
                                    Select Case udtStyle.PantLegStyle
                                        Case 2
                                            SymbolName = "Trousers"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 1
                                            SymbolName = "TrousersSlim"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 3
                                            SymbolName = "TrousersFlared"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 5
                                            SymbolName = "TrousersBootCut"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        Case 4
                                            SymbolName = "Trousers"
                                            Call modFunctionCalls.PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        End If
                End Select
        End Select
    End Sub

End Module
