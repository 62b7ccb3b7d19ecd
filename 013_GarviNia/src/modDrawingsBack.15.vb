' Picks named back-view drawing symbols for the current garment and places them: back darts and
' princess seams in one routine, peplum and waist pieces in the other. Both read the shared style
' records udtStyle and udtStyleText and call GetDrawingLength before reading iLength, sLength or
' sBClosure. Each chosen name is written into the shared SymbolName and passed with dpP0 to
' PlaceBackDrawingSymbolBP, so every piece shares one anchor point and the back view is the sum of
' the symbols placed. Some names join fixed text with sLength, sBClosure or
' udtStyleText.HemlineSweep. Pieces are placed in the order the Select blocks run.
Imports CADEngineCameo.NET

Partial Module modDrawingsBack

    ''' <summary>
    ''' Runs four stages in a fixed order: symbols chosen by BDarts, then by FDarts, then hem pieces
    ''' for BDarts 5, 6 and 7, then back torso darts. A style can match more than one stage, so one
    ''' call may place many symbols.
    ''' </summary>
    Friend Sub GetBackDartsDrawing()
        ' When SleeveStyle is 45 nothing is placed at all, not even torso darts, because the
        ' return comes before every stage.
        If udtStyle.SleeveStyle = 45 Then Exit Sub

        ' Passed the length and closure variables before any of them is read. Names built below,
        ' such as "Princess" & sLength, depend on what sLength holds at that point.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        With udtStyle

            ' BDarts values not listed here (for example 0) place nothing in this block. The
            ' FDarts stage and the torso-dart stage below still run.
            Select Case .BDarts
                Case Is = 1
                    ' Shoulder darts are drawn only if every exclusion passes. A Raglan or One
                    ' Shoulder style, CollarStyle 19 or 20, or FNeckline 22 or 23 each stops them.
                    ' When the check fails, this case places nothing.
                    If udtStyleText.UStyle <> "Raglan" And .CollarStyle <> 19 And .CollarStyle <> 20 And
                            udtStyleText.UStyle <> "One Shoulder" And .FNeckline <> 23 And .FNeckline <> 22 Then
                        ' BDartShape 2 draws shoulder gathers in place of darts. Any other shape
                        ' falls through to the left and right dart pair.
                        Select Case .BDartShape
                            Case Is = 2
                                SymbolName = "ShoulderGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                If .SleeveStyle <> 45 Then
                                    ' BClosure 4 gets only the left-hand symbol. Every other
                                    ' closure gets both sides, for example BClosure 1 places
                                    ' BShoulderDartsR and then BShoulderDartsL.
                                    If .BClosure = 4 Then
                                        SymbolName = "BShoulderDartsL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = "BShoulderDartsR"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "BShoulderDartsL"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                End If
                        End Select
                    End If
                ' Neck darts use the same closure rule as shoulder darts: only the left symbol for
                ' BClosure 4, otherwise right then left. No style or collar exclusions apply here.
                Case Is = 2
                    If .SleeveStyle <> 45 Then
                        If .BClosure = 4 Then
                            SymbolName = "BNeckDartsL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "BNeckDartsR"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "BNeckDartsL"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    End If
                Case Is = 3
                    ' Only ArmholeType 1 and 4 place an armscye dart. Other armhole types get no
                    ' dart from this case.
                    Select Case .ArmholeType
                        Case Is = 1 'fitted sleeve
                            If .SleeveStyle <> 45 Then
                                SymbolName = "BArmscyeDarts"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case Is = 4 'sleeveless
                            SymbolName = "SleevelessArmscyeDart"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                Case Is = 4
                    SymbolName = "BCenterDarts"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' EmpirePrincess is placed for every style in this case. The shoulder line that
                ' follows depends on udtStyleText.UStyle.
                Case Is = 5
                    SymbolName = "EmpirePrincess"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case udtStyleText.UStyle
                        Case Is = "Off Shoulder", "Sari Off Shoulder"
                            ' For off-shoulder styles a shoulder line is added only with
                            ' CollarStyle 0 and BNeckline 2 or 3. Any other collar or neckline
                            ' leaves EmpirePrincess on its own.
                            Select Case .CollarStyle
                                Case Is = 0
                                    Select Case .BNeckline
                                        Case Is = 2
                                            SymbolName = "OffShoulderScoopShoulder"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Is = 3
                                            SymbolName = "OffShoulderVShoulder"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                                Case Else
                            End Select
                        Case Is = "Sundress", "Halter"
                            SymbolName = "SunSqShoulderPrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            ' Strapless styles get no shoulder line, so they keep only
                            ' EmpirePrincess.
                            If udtStyleText.UStyle <> "Strapless" Then
                                ' The yoke-shoulder variant needs both the Yoked style and BYoke
                                ' set. A Yoked style without BYoke drops through to the sailor or
                                ' plain shoulder check.
                                If udtStyleText.UStyle = "Yoked" And .BYoke = True Then
                                    SymbolName = "YokeShoulderPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                ElseIf udtStyleText.UStyle = "Dress Shirt" Then
                                    SymbolName = "YokeShoulderPrincess"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    ' CollarStyle 19 and 20 get a sailor-specific seam, and this
                                    ' same pair of values selects the sailor variant throughout
                                    ' the routine.
                                    If .CollarStyle = 19 Or .CollarStyle = 20 Then
                                        SymbolName = "ShoulderPrincessBSailor"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        SymbolName = "ShoulderPrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                                End If
                            End If
                    End Select

                ' Styles other than Wrap Dress place EmpirePrincess first here. The seam then runs
                ' from the armhole, with its symbol chosen by style, collar and ArmholeType.
                Case Is = 6
                    Select Case udtStyleText.UStyle
                        ' Wrap Dress does not place EmpirePrincess. It gets an armhole seam for
                        ' ArmholeType 1, 2 or 4, plus the wrap extension, which is placed for
                        ' every armhole type, including 0.
                        Case Is = "Wrap Dress"
                            Select Case .ArmholeType
                                Case Is = 1 'fitted sleeve
                                    SymbolName = "ArmscyePrincessWrap"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 2 'casual sleeve
                                    SymbolName = "CasualArmscyePrincessWrap"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 4 'sleeveless
                                    SymbolName = "SleevelessArmscyePrincessWrap"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            SymbolName = "ArmscyePrincessWrapExt"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        ' Off-shoulder variants choose the armhole seam by BNeckline alone. Only
                        ' values 2 and 3 add a piece.
                        Case Is = "Off Shoulder", "Sari Off Shoulder"
                            SymbolName = "EmpirePrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Select Case .BNeckline
                                Case Is = 2
                                    SymbolName = "OffShoulderScoopArmscye"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Is = 3
                                    SymbolName = "OffShoulderVArmscye"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            SymbolName = "EmpirePrincess"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If .CollarStyle = 19 Or .CollarStyle = 20 Then
                                SymbolName = "ArmscyePrincessBSailor"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Else
                                ' An ArmholeType outside 0, 1, 2 and 4 places only EmpirePrincess
                                ' in this branch.
                                Select Case .ArmholeType
                                    Case Is = 1 'fitted sleeve
                                        SymbolName = "ArmscyePrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 2 'casual sleeve
                                        SymbolName = "CasualArmscyePrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 4 'sleeveless
                                        SymbolName = "SleevelessArmscyePrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Is = 0 'jumper
                                        SymbolName = "JumperArmscyePrincess"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                    End Select
                Case Is = 7 ' neckline princess
                    SymbolName = "EmpirePrincess"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    If .CollarStyle = 19 Or .CollarStyle = 20 Then
                        SymbolName = "NecklinePrincessBSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "BNecklinePrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
                ' Full princess places both the side seam and the panel, each for the bodice, the
                ' shoulder and the hem. Its hem is handled here, because the later hem stage
                ' covers only BDarts 5, 6 and 7.
                Case Is = 8 ' full princess
                    SymbolName = "EmpirePrincess"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "EmpirePrincessPanel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' For sailor collars, ArmholeType 4 is the only armhole value that changes the
                    ' panel symbol. Without a sailor collar the panel follows ArmholeType, and
                    ' values other than 0, 1, 2 and 4 get no panel.
                    If .CollarStyle = 19 Or .CollarStyle = 20 Then
                        If .ArmholeType = 4 Then
                            SymbolName = "SleevelessPrincessPanelBSailor"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Else
                            SymbolName = "PrincessPanelSailor"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End If
                    Else
                        Select Case .ArmholeType
                            Case Is = 1 'fitted sleeve
                                SymbolName = "PrincessPanel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 2 'casual sleeve
                                SymbolName = "CasualPrincessPanel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 4 'sleeveless
                                SymbolName = "SleevelessPrincessPanel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Is = 0 'jumper
                                SymbolName = "JumperPrincessPanel"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                    ' The shoulder seam uses the same sailor test as the BDarts 5 case, so a full
                    ' princess always adds one of the two shoulder symbols.
                    If .CollarStyle = 19 Or .CollarStyle = 20 Then
                        SymbolName = "ShoulderPrincessBSailor"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Else
                        SymbolName = "ShoulderPrincess"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                    ' HemlineSweep 1 and 3 share one path and 2 has its own. Any other sweep adds
                    ' no hem pieces.
                    Select Case .HemlineSweep
                        Case Is = 1, 3
                            ' TrainStyle 2 suppresses the short hem pieces. Any other train value,
                            ' not only 0, still draws them.
                            If .TrainStyle <> 2 Then
                                SymbolName = "PrincessShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "PrincessPanelShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                            ' Length-specific pieces are added only with no train (TrainStyle 0)
                            ' and iLength 2 or 3. For example, TrainStyle 1 with iLength 2 gets
                            ' the short pieces but no "Princess" & sLength.
                            If .TrainStyle = 0 Then
                                Select Case iLength
                                    Case Is = 2, 3
                                        SymbolName = "Princess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "PrincessPanel" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                        ' For sweep 2, long lengths use four names built from the sweep's text in
                        ' udtStyleText.HemlineSweep plus sLength. Other lengths fall back to the
                        ' plain short pieces.
                        Case Is = 2
                            If .TrainStyle <> 2 Then
                                Select Case iLength
                                    Case Is = 2, 3
                                        ' The sequence is sweep body, sweep hem, then the side
                                        ' seam and the panel, all suffixed with sLength.
                                        SymbolName = udtStyleText.HemlineSweep & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "Princess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep & "PrincessPanel" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Case Else
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = "PrincessPanelShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                    End Select
            End Select

            ' This stage runs after the BDarts stage whatever that placed. FDarts 10 and 11 add
            ' back panel or flare pieces, and any other value adds nothing here.
            Select Case .FDarts
                Case Is = 10
                    SymbolName = "EmpirePrincessPanel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "PrincessPanel"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' For FDarts 10, TrainStyle 2 keeps only the upper panel pieces. Otherwise the
                    ' short panel is always added, and the length-specific panel is added as well
                    ' when iLength is 2 or 3.
                    If .TrainStyle <> 2 Then
                        SymbolName = "PrincessPanelShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case Is = 2, 3
                                SymbolName = "PrincessPanel" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                ' For FDarts 11 the lower pieces use sLength with no check on iLength. The hem
                ' name is therefore "FlaredHem" followed by whatever sLength holds.
                Case Is = 11
                    SymbolName = "UnfittedFlaredUpperSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' TrainStyle 2 leaves only the upper side of the flare.
                    If .TrainStyle <> 2 Then
                        SymbolName = "UnfittedFlaredLowerSide"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "UnfittedFlared" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FlaredHem" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If
            End Select

            ' Hem stage for the princess shapes that did not draw their own hem above. BDarts 8 is
            ' absent here because that case already placed its hem pieces.
            Select Case .BDarts
                Case Is = 5, 6, 7

                    Select Case .HemlineSweep
                        Case Is = 1, 3
                            ' HemShape 2 and the Dress Shirt style both place the shirt-tail short
                            ' hem, whatever the TrainStyle. Other shapes get PrincessShort unless
                            ' TrainStyle is 2.
                            Select Case .HemShape
                                Case Is = 2
                                    SymbolName = "PrincessShirtTailBackShort"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    If udtStyleText.UStyle = "Dress Shirt" Then
                                        SymbolName = "PrincessShirtTailBackShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    Else
                                        If .TrainStyle <> 2 Then
                                            SymbolName = "PrincessShort"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                    End If
                            End Select

                            ' The long version needs TrainStyle 0 and iLength 2 or 3. HemShape 2
                            ' picks the shirt-tail name here, but a Dress Shirt with another
                            ' HemShape gets the plain "Princess" name.
                            If .TrainStyle = 0 Then
                                Select Case iLength
                                    Case Is = 2, 3
                                        Select Case .HemShape
                                            Case Is = 2
                                                SymbolName = "PrincessShirtTailBack" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                            Case Else
                                                SymbolName = "Princess" + sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            End If
                        ' Sweep 2 places nothing unless TrainStyle is 0. This differs from the
                        ' sweep 1 and 3 path, where only TrainStyle 2 blocks the short piece.
                        Case Is = 2
                            If .TrainStyle = 0 Then
                                Select Case iLength
                                    Case Is = 2, 3
                                        SymbolName = udtStyleText.HemlineSweep + sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        SymbolName = udtStyleText.HemlineSweep + "Princess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    ' Lengths other than 2 and 3 fall back to the plain short
                                    ' princess hem.
                                    Case Else
                                        SymbolName = "PrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            End If
                    End Select
            End Select

            ' Strapless styles draw back torso darts only when NumBTorsoDarts is exactly 2. For
            ' other styles, FDarts 10 suppresses them and any positive count draws them.
            If udtStyleText.UStyle = "Strapless" Then
                If .NumBTorsoDarts = 2 Then GetBackTorsoDartsDrawing(True, True)
            ElseIf .FDarts <> 10 Then
                If .NumBTorsoDarts > 0 Then GetBackTorsoDartsDrawing(True, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Places the back bodice pieces for a peplum style, first the waist region and then the peplum
    ''' chosen by udtStyleText.PeplumStyle. It shares iLength, sLength and sBClosure with the darts
    ''' routine through GetDrawingLength.
    ''' </summary>
    Private Sub GetPeplumBackDrawing()

        ' Must run before the Select blocks, because the peplum names append sLength and the
        ' waistband name prefixes sBClosure.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        With udtStyle

            ' A belted back adds an empire seam above the waistline. FDarts 11 switches both the
            ' belted and unbelted paths to blouson pieces with no fitted upper side.
            If .BeltedBack Then
                If .FDarts = 11 Then
                    SymbolName = "EmpireBlouson"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedWaistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "EmpireFittedWaistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedWaistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedUpperSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' A midriff detail is added only on the belted, non-blouson path, and only for
                    ' the three listed texts. Any other MidriffStyle adds nothing.
                    Select Case udtStyleText.MidriffStyle
                        Case Is = "Gathered"
                            SymbolName = "MidriffGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = "Pleated"
                            SymbolName = "MidriffPleats"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case Is = "Cummerbund"
                            SymbolName = "MidriffCummerbund"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                End If
            Else
                ' The unbelted blouson places a single symbol. The fitted path places the
                ' waistline and the upper side.
                If .FDarts = 11 Then
                    SymbolName = "Blouson"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "FittedWaistline"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "FittedUpperSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End If
            End If


            ' The peplum is chosen by style text. Each style that depends on length treats iLength
            ' 2 and 3 as the long case and every other value as short.
            Select Case udtStyleText.PeplumStyle
                Case Is = "Straight"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' The long straight peplum places a body and a hem, with "Hem" after sLength,
                    ' for example "Straight" & sLength & "Hem". Short lengths use one combined
                    ' short-hem symbol.
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "Straight" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Straight" & sLength & "Hem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightShortHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' FittedLowerSide is placed only for long lengths. The short gathered peplum is a
                ' single symbol.
                Case Is = "Gathered"
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "StraightGathered" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightGatheredShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Same pattern as Gathered, with circle-skirt names: lower side plus "CircleSkirt"
                ' & sLength when long, otherwise only CircleSkirtShort.
                Case Is = "Flounce"
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "CircleSkirt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "CircleSkirtShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select


                ' Graduated never places FittedLowerSide. The back piece name alone carries the
                ' length.
                Case Is = "Graduated"
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "GraduatedBack" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "GraduatedBackShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Split uses one symbol for every length.
                Case Is = "Split"
                    SymbolName = "SplitPeplumBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                ' Unlike Gathered and Flounce, Pleated places FittedLowerSide for both long and
                ' short lengths.
                Case Is = "Pleated"
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "KnifePleats" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "KnifePleatsPeplum"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' Petal places the same symbols as Straight, with FittedLowerSide first for every
                ' length.
                Case Is = "Petal"
                    SymbolName = "FittedLowerSide"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "Straight" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Straight" & sLength & "Hem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "StraightShortHem"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                Case Is = "Handkerchief"
                    Select Case iLength
                        Case Is = 2, 3
                            SymbolName = "FittedLowerSide"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "Handkerchief" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "HandkerchiefShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select

                ' The waistband piece is always placed, and a closure-specific piece is added for
                ' BClosure 1 to 4. Other closure values get the band alone.
                Case Is = "Waistband"
                    SymbolName = "PeplumWaistband"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Select Case .BClosure
                        ' For closures 1 and 3 the name is built from sBClosure, for example
                        ' sBClosure & "PeplumWaistband".
                        Case Is = 1, 3
                            SymbolName = sBClosure & "PeplumWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Closure 2 places a gusset first, and the crew variant is chosen when
                        ' either BNeckline is 17 or CollarStyle is 29. The FOpen waistband piece
                        ' follows.
                        Case Is = 2
                            If .BNeckline = 17 Or .CollarStyle = 29 Then
                                SymbolName = "CrewBackGusset"
                            Else
                                SymbolName = "BackGusset"
                            End If
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            SymbolName = "FOpenPeplumWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case Is = 4
                            SymbolName = "BOverlapPeplumWaistband"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                ' An unlisted peplum style adds no peplum symbols, so only the waist pieces above
                ' remain.
                Case Else
            End Select
        End With
    End Sub
End Module
