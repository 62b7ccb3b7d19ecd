' Chooses named drawing symbols for the back view of a garment and places each one at the shared
' anchor point dpP0. Both routines read the shared style records udtStyle, udtSetting and
' udtStyleText, walk nested Select Case blocks to choose names, store each name in the shared
' SymbolName and pass it to PlaceBackDrawingSymbolBP. GetYokeBackDrawing places a yoke outline,
' its gathers and any pleats cut from the yoke. GetBackBoxPleatDrawing places box, kick and side
' pleats for each garment type. Both read the shared iLength and sLength, but only
' GetBackBoxPleatDrawing passes them to GetDrawingLength, so the yoke routine works with whatever
' values they last held.
Partial Module modDrawingsBack

    ''' <summary>
    ''' Get the yoke drawing back, the symbol name is returned
    ''' </summary>
    Private Sub GetYokeBackDrawing()
        ' Works in two passes. The first places a yoke outline chosen by YokeSeam, YokeStyle and
        ' ArmholeType, followed by a matching gathers symbol. The second runs only when CbBoxPleat
        ' is True and places the pleat symbols. No value is returned: SymbolName is left holding
        ' the last name placed, or its earlier value if no branch matched. For example, YokeSeam
        ' 2, YokeStyle 1, ArmholeType 4 and YokeGathers 1 place ShoulderSleevelessVeeYoke and then
        ' ShoulderSleevelessVeeGathers, both at dpP0.
        With udtStyle
            ''Gets the drawing for a necklineyoke or a bodyline yoke.  For Neckline yokes, the armhole type is
            ''not needed.
            Select Case .YokeSeam

                ' Seam 4 also ignores YokeStyle and places one fixed outline. A YokeSeam outside 1
                ' to 5 matches no case here, so no yoke outline is placed, but the pleat pass
                ' further down still runs.
                Case 4
                    SymbolName = "NecklineYokeBack"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    ' Gathers are placed only for a value above zero, so zero or a negative value
                    ' leaves the plain outline. Every gathers symbol below is guarded by this same
                    ' test.
                    If udtSetting.YokeGathers > 0 Then
                        SymbolName = "NeckYokeBackGathers"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End If

                ' The chest seam ignores ArmholeType. YokeStyle 1, 2 and 3 choose the straight,
                ' curved and vee chest outlines, and any other YokeStyle places nothing for this
                ' seam.
                Case 3
                    Select Case .YokeStyle
                        Case 1
                            SymbolName = "ChestYokeStraight"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestStraightGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                        Case 2
                            SymbolName = "ChestYokeCurved"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestCurvedGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                        Case 3
                            SymbolName = "ChestYokeVee"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            If udtSetting.YokeGathers > 0 Then
                                SymbolName = "ChestVeeGathers"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            End If

                    End Select

                ' The shoulder seam handles only YokeStyle 2 (curved names) and 1 (vee names), so
                ' YokeStyle 3 or any other value places no outline here. Within each style,
                ' ArmholeType then chooses among the casual, sleeveless and plain variants.
                Case 2
                    Select Case .YokeStyle
                        Case 2
                            Select Case .ArmholeType

                                ' ArmholeType 2 and 3 share the casual symbols and 4 takes the
                                ' sleeveless ones. Every other value, including 0 and 1, falls to
                                ' Case Else and gets the plain shoulder symbols.
                                Case 2, 3
                                    SymbolName = "CasualShoulderCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderCasualCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case 4
                                    SymbolName = "ShoulderSleevelessCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderSleevelessCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case Else
                                    SymbolName = "ShoulderCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                            End Select

                        ' Uses the same ArmholeType split as the curved branch above, with the vee
                        ' names in place of the curved ones.
                        Case 1
                            Select Case .ArmholeType

                                Case 2, 3
                                    SymbolName = "CasualShoulderVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderCasualVeeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case 4
                                    SymbolName = "ShoulderSleevelessVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderSleevelessVeeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case Else
                                    SymbolName = "ShoulderVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ShoulderveeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                            End Select
                    End Select

                ' Seams 1 and 5 share one set of armscye symbols. Here YokeStyle 1, 2 and 3 map to
                ' straight, curved and vee, whereas under seam 2 YokeStyle 1 means vee. Each style
                ' again splits ArmholeType into 2 or 3, then 4, then everything else.
                Case 1, 5
                    Select Case .YokeStyle
                        Case 1
                            Select Case .ArmholeType
                                Case 2, 3
                                    SymbolName = "ArmscyeCasualStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmCasualStraightGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case 4
                                    SymbolName = "ArmscyeSleevelessStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmscyeStraightGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case Else
                                    SymbolName = "ArmscyeStraightYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmscyeStraightGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                            End Select

                        ' Curved armscye yoke: like the straight branch, ArmholeType picks a
                        ' casual, sleeveless or plain outline, and each outline has its own
                        ' gathers name.
                        Case 2
                            Select Case .ArmholeType
                                Case 2, 3
                                    SymbolName = "ArmCasualCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmCasualCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case 4
                                    SymbolName = "ArmscyeSleevelessCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmSleevelessCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case Else
                                    SymbolName = "ArmscyeCurvedYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmscyeCurvedGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If
                            End Select

                        ' Vee armscye yoke, split by ArmholeType in the same way. Any YokeStyle
                        ' other than 1, 2 or 3 leaves seams 1 and 5 without an outline.
                        Case 3
                            Select Case .ArmholeType
                                Case 2, 3
                                    SymbolName = "ArmscyeCasualVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmCasualVeeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case 4
                                    SymbolName = "ArmscyeSleevelessVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmSleevelessVeeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                                Case Else
                                    SymbolName = "ArmscyeVeeYoke"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    If udtSetting.YokeGathers > 0 Then
                                        SymbolName = "ArmscyeVeeGathers"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    End If

                            End Select
                    End Select

            End Select
            ' The pleat pass does not depend on which outline, if any, was placed above. It places
            ' a pleat shape keyed to YokeSeam, then the short extension unless UStyle is Peplum,
            ' then a longer extension for iLength 2 or 3, and finally a shirt-tail extension when
            ' HemShape is 2.
            If udtStyle.CbBoxPleat = True Then
                ''Test for pieces like western shirt.
                Select Case .YokeSeam
                    ' For the chest seam, curved and vee yokes (YokeStyle 2 or 3) share the curved
                    ' chest pleat. YokeStyle 1 or any other value gets the straight chest pleat.
                    Case 3
                        Select Case .YokeStyle
                            Case 2, 3
                                SymbolName = "YokePleatChestCurved"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "YokePleatChestStraight"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select

                    ' Seam 4 places two symbols in a row, the waist pleat and then FOpenBJewel,
                    ' both at the same anchor.
                    Case 4
                        SymbolName = "YokePleatWaist"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "FOpenBJewel"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Seam 2 uses the curved pleat whatever YokeStyle is.
                    Case 2
                        SymbolName = "YokePleatCurved"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    ' Seams 1 and 5 reuse the names used by seams 2 and 4: curved for YokeStyle 2
                    ' or 3, waist pleat otherwise. A YokeSeam outside 1 to 5 places no pleat
                    ' shape, but the extension steps below still run.
                    Case 1, 5
                        Select Case .YokeStyle
                            Case 2, 3
                                SymbolName = "YokePleatCurved"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "YokePleatWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                End Select
                ' The empty Peplum case is what skips the short extension. Any other UStyle text
                ' falls to Case Else and places BoxPleatExtShort.
                Select Case udtStyleText.UStyle
                    Case "Peplum"
                    Case Else
                        SymbolName = "BoxPleatExtShort"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ''Place the appropriate pleat length which always depends on the length of the pleat
                Select Case iLength
                    ' For iLength 2 or 3, a second extension named from sLength is added after the
                    ' short one. For example, a non-Peplum style with iLength 3 places
                    ' BoxPleatExtShort and then "BoxPleatExt" joined with sLength. With iLength 1
                    ' or any other value, only the short extension is placed.
                    Case 3
                        SymbolName = "BoxPleatExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case 2
                        SymbolName = "BoxPleatExt" & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
                ''In addition, if shirt tail hem box pleat style, add the appropriate pleat
                If udtStyle.HemShape = 2 Then
                    ' Only iLength 1 uses the fixed ShirtTailPleatExtShort name. Values 2 and 3
                    ' append sLength, and any other iLength adds no shirt-tail symbol. Unlike the
                    ' box pleat extension above, this step has no Peplum exception.
                    Select Case iLength
                        Case 1
                            SymbolName = "ShirtTailPleatExtShort"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 2
                            SymbolName = "ShirtTailPleatExt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                        Case 3
                            SymbolName = "ShirtTailPleatExt" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                    End Select
                End If
            End If

        End With
    End Sub

    ''*******************************************************************************
    ''Gets the details of the box pleat if there is one for the back
    ''*******************************************************************************
    Friend Sub GetBackBoxPleatDrawing()

        ' iLength, sLength and the other length strings go to GetDrawingLength before the
        ' garment-type switch, so anything it sets there is in place when the branches read
        ' iLength and sLength; keep the call ahead of the Select Case. Type 3 places top details
        ' and a box pleat when there is no back yoke. Type 8 places box, kick and side pleats
        ' keyed to LStyle. Types 2, 4, 7 and 20 key them to UStyle and BDarts.
        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        Select Case giGarmentType
            Case 3
                ''do all of the details
                With udtStyle
                    ' Type 3 never tests CbBoxPleat. The only gate is that BYoke is not True, so a
                    ' type 3 garment without a back yoke always gets an opening or pleat symbol,
                    ' and a type 3 garment with a back yoke gets nothing here.
                    If udtStyle.BYoke <> True Then
                        ''GEt All top details
                        Select Case udtStyleText.UStyle
                            ' Strapless, Bib Top, Sundress and Halter pair an opening symbol with
                            ' EmpireBoxPleat. Tie Top, Strapped and Off Shoulder pair an opening
                            ' with JewelBoxPleat. Any other UStyle gets JewelBoxPleat alone.
                            Case "Strapless"
                                SymbolName = "FOpenStrapless"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "EmpireBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case "Bib Top", "Sundress", "Halter"
                                SymbolName = "FOpenSunSqNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "EmpireBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case "Tie Top"
                                SymbolName = "FOpenScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "JewelBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case "Strapped", "Off Shoulder"
                                SymbolName = "OpenStrappedScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "JewelBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "JewelBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' The extensions follow the same rule as the yoke pleat pass:
                        ' BoxPleatExtShort unless UStyle is Peplum, plus the sLength extension
                        ' when iLength is 2 or 3.
                        Select Case udtStyleText.UStyle
                            Case "Peplum"
                            Case Else
                                SymbolName = "BoxPleatExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case iLength
                            Case 3
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End With
            ' Garment type 8 handles three independent flags in a fixed order: box pleat, then
            ' kick pleat, then side pleat. Any combination of the three can be placed in one call.
            Case 8
                ''Get All Pants Details
                With udtStyle
                    ''Make a distinction for hip huggers, join, concealed sides
                    If udtStyle.CbBoxPleat = True Then
                        ' The Jeans and Hip Hugger lower styles share HipHuggerBoxPleat. Any other
                        ' LStyle gets the plain BoxPleat.
                        Select Case udtStyleText.LStyle
                            Case "Jeans", "Hip Hugger"
                                SymbolName = "HipHuggerBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "BoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ''Place the appropriate pleat length which always depends on the length of the pleat
                        Select Case iLength
                            ' Here the short extension replaces the long one instead of being
                            ' added to it. iLength 2 or 3 places only the sLength extension. Any
                            ' other iLength places BoxPleatExtShort, unless UStyle is Peplum, in
                            ' which case no extension is placed.
                            Case 3
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                Select Case udtStyleText.UStyle
                                    Case "Peplum"
                                    Case Else
                                        SymbolName = "BoxPleatExtShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If

                    ' The kick pleat uses the same length split, with no Peplum check: KickPleat
                    ' joined with sLength for iLength 2 or 3, otherwise the fixed KickPleatShort.
                    If .BKickPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "KickPleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KickPleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "KickPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                    ' A side pleat places a base SidePleat symbol, then a princess variant when
                    ' LStyle is Gored, then a panel variant when that gored style also has
                    ' NumGores 2. For example, Gored with NumGores 2 and iLength 3 places three
                    ' symbols, each named with sLength. NumGores is read only when LStyle is
                    ' Gored.
                    If .SsBoxPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "SidePleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        SymbolName = "SidePleatPrincess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                SymbolName = "SidePleatPanel" & sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            Case 2
                                SymbolName = "SidePleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        SymbolName = "SidePleatPrincess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                SymbolName = "SidePleatPanel" & sLength
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                            ' Any iLength other than 2 or 3 uses the fixed Short names instead of
                            ' sLength, with the same Gored and NumGores checks.
                            Case Else
                                SymbolName = "SidePleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        SymbolName = "SidePleatPrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                SymbolName = "SidePleatPanelShort"
                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        End Select
                                End Select
                        End Select
                    End If
                End With
            ' For these types, the box pleat requires both no back yoke and CbBoxPleat True. The
            ' side and kick pleats further down are checked regardless of the yoke.
            Case 2, 4, 7, 20
                With udtStyle
                    If udtStyle.BYoke <> True And udtStyle.CbBoxPleat = True Then
                        ' Peplum picks its pleat from BeltedBack: PeplumWaistbandBoxPleat when
                        ' belted, JewelBoxPleat otherwise. Dress Shirt places a waist pleat and a
                        ' short shirt-tail extension together.
                        Select Case udtStyleText.UStyle
                            Case "Peplum"
                                If udtStyle.BeltedBack Then
                                    SymbolName = "PeplumWaistbandBoxPleat"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Else
                                    SymbolName = "JewelBoxPleat"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case "Dress Shirt"
                                SymbolName = "YokePleatWaist"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "ShirtTailPleatExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "JewelBoxPleat"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' An opening symbol is added for only these three UStyle values. All other
                        ' styles, Peplum and Dress Shirt included, place nothing in this step.
                        Select Case udtStyleText.UStyle
                            Case "Tie Top"
                                SymbolName = "FOpenScoop"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case "Sundress"
                                SymbolName = "FOpenSunSqNeck"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case "Peasant"
                                SymbolName = "FOpenPeasant"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' As for type 3, only Peplum skips the short extension, and iLength 2 or 3
                        ' adds the sLength extension on top of it. For example, a Dress Shirt with
                        ' iLength 2 places YokePleatWaist, ShirtTailPleatExtShort,
                        ' BoxPleatExtShort and then BoxPleatExt joined with sLength.
                        Select Case udtStyleText.UStyle
                            Case "Peplum"
                            Case Else
                                SymbolName = "BoxPleatExtShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ''Place the appropriate pleat length which always depends on the length of the pleat
                        Select Case iLength
                            Case 3
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "BoxPleatExt" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If

                    ' Here the princess and panel variants depend on BDarts instead of LStyle: 5
                    ' through 8 add the princess symbol, and 8 alone also adds the panel symbol.
                    ' With BDarts 8 and iLength 2, that gives SidePleat, SidePleatPrincess and
                    ' SidePleatPanel, each joined with sLength. BDarts 6 gives the first two, and
                    ' any value outside 5 to 8 gives only the base.
                    If .SsBoxPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "SidePleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case .BDarts
                                    Case 5 To 8
                                        SymbolName = "SidePleatPrincess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                ' A separate Select is needed because 8 already matched Case 5 To
                                ' 8 above, and a Select Case runs only its first matching case.
                                Select Case .BDarts
                                    Case 8
                                        SymbolName = "SidePleatPanel" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            Case 2
                                SymbolName = "SidePleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case .BDarts
                                    Case 5 To 8
                                        SymbolName = "SidePleatPrincess" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                Select Case .BDarts
                                    Case 8
                                        SymbolName = "SidePleatPanel" & sLength
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                            ' Any other iLength uses the fixed Short names, with the same two
                            ' BDarts tests.
                            Case Else
                                SymbolName = "SidePleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Select Case .BDarts
                                    Case 5 To 8
                                        SymbolName = "SidePleatPrincessShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                                Select Case .BDarts
                                    Case 8
                                        SymbolName = "SidePleatPanelShort"
                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                    End If
                    ' The kick pleat is checked last, independently of the box and side pleats,
                    ' and uses the same length split as type 8.
                    If .BKickPleat = True Then
                        Select Case iLength
                            Case 3
                                SymbolName = "KickPleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case 2
                                SymbolName = "KickPleat" & sLength
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                SymbolName = "KickPleatShort"
                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End With
            ' Garment types 5 and 6, like any type not listed, place no back pleat symbols.
            Case 5
            Case 6

        End Select
    End Sub

End Module
