' Builds the back view of a garment on the gsDrawBackCAD canvas. It picks named symbols from the
' current style settings in udtStyle and udtStyleText and places each one at dpP0 through
' PlaceBackDrawingSymbolBP. GetPMB05BackDrawing is the entry point: it hides and clears the
' canvas, adds armhole, silhouette, dart, style, neckline, skirt, sleeve and hemline parts in a
' fixed order, then deselects, shows and zooms the canvas. GetArmholeStyleBackDrawing and
' GetPMB05NoWaistSkirtBackDrawing are helpers it calls. All of them share the SymbolName variable
' and the length text from GetDrawingLength, which is appended to many symbol names, so each
' composed name must match a symbol the placing routine can find.
Partial Module modDrawingsBack
    '*******************
    'Back Not Original (toile)
    '*******************
    Friend Sub GetArmholeStyleBackDrawing()

        ' The nested Select Case blocks are tested from the outside in, so a later test runs only
        ' when every outer test fell through to Case Else. The collar style wins first, then the
        ' sleeve style, then the upper style name, then the sleeve again, then the back neckline,
        ' and finally ArmholeType.
        With udtStyle
            Select Case .CollarStyle
                ' Classic back and classic cowl collars add no armhole symbol at all, whatever the
                ' sleeve or armhole settings are.
                Case COLLAR_TYPE.CLASSIC_BACK, COLLAR_TYPE.CLASSIC_COWL
                    'do nothing
                Case COLLAR_TYPE.CLASSIC_SAILOR
                    ' A sailor collar always gets both the upper and lower arm symbols, without
                    ' looking at ArmholeType.
                    SymbolName = "ClassicUpperArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "ClassicLowerArm"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                Case Else
                    ' These flare and kimono sleeve styles add no armhole symbol at this stage.
                    Select Case .SleeveStyle
                        Case SLEEVE_TYPE.TRUMPET_FLARE_QUARTER_LENGTH_SLEEVE, SLEEVE_TYPE.REGULAR_KIMONO_THREE_QUARTER_SLEEVE, SLEEVE_TYPE.OPEN_KIMONO_SLEEVE, SLEEVE_TYPE.OVERSIZED_KIMONO_SLEEVE
                            'do nothing
                        Case Else
                            ' The upper style name is matched by exact, case-sensitive string
                            ' comparison. Styles in the long first list place nothing here, and
                            ' only the three named styles after it get fixed symbols.
                            Select Case udtStyleText.UStyle
                                Case "Sari Blouse One Shoulder", "Sari Blouse Off Shoulder", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse Pinafore", "Sari Blouse Strapless", "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kameez Tunic", "Square Hemline Top", "Kimono Yoke with Pleats", "Oversized Kimono", "Halter", "Strapped", "Strapless", "One Shoulder", "Off Shoulder", "Victorian", "Bias Cut Slip", "Kimono Robe", "Jeans", "Poncho", "Tie Top", "Pinafore Vest"
                                    'redundant- do nothing
                                Case "Kaftan Asymmetrical"
                                    SymbolName = "ClassicShoulder"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ClassicUpperArmL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                    SymbolName = "ClassicLowerArmL"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case "Princess with Inset Panel"
                                    SymbolName = "SquareArm"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case "Camisole"
                                    SymbolName = "ClassicLowerArm"
                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                Case Else
                                    Select Case .SleeveStyle
                                        ' Bell and short drop-shoulder sleeves always use the
                                        ' Classic armhole, whatever the neckline is.
                                        Case SLEEVE_TYPE.MED_BELL_SLEEVE, SLEEVE_TYPE.SHORT_DROP_SHOULDER_SLEEVE
                                            SymbolName = "Classic"
                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                        Case Else
                                            ' When the sleeve gives no rule, the back neckline
                                            ' decides next, and the two cowl necklines get their
                                            ' own arm symbols.
                                            Select Case .BNeckline
                                                Case NECKLINE_TYPE.COWL_NECK
                                                    SymbolName = "ClassicUpperArm"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    SymbolName = "ClassicLowerArm"
                                                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                Case NECKLINE_TYPE.COWL_U_NECK
                                                    ' This test relies on the numeric order of the enum:
                                                    ' any sleeve value above NO_SLEEVE counts as having
                                                    ' a sleeve and adds the upper arm symbol.
                                                    If .SleeveStyle > SLEEVE_TYPE.NO_SLEEVE Then
                                                        SymbolName = "ClassicUpperArm"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End If
                                                    ' The lower arm symbol is added for every cowl-U
                                                    ' style except Sundress, even when there is no
                                                    ' sleeve.
                                                    If udtStyleText.UStyle <> "Sundress" Then
                                                        SymbolName = "ClassicLowerArm"
                                                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                    End If
                                                Case Else
                                                    If udtStyleText.UStyle <> "Victorian" Then
                                                        ' ArmholeType codes map to symbols as follows: 1
                                                        ' gives Classic, 2 gives Casual, 3 and 11 give
                                                        ' Jumper, 10 gives SquareArm, 4 gives a sleeveless
                                                        ' form and 5 gives StraightArm. Any other value
                                                        ' places nothing. For example, ArmholeType 11 places
                                                        ' "Jumper".
                                                        Select Case .ArmholeType
                                                            Case 1
                                                                SymbolName = "Classic"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 2
                                                                SymbolName = "Casual"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 3, 11
                                                                SymbolName = "Jumper"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 10
                                                                SymbolName = "SquareArm"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                            Case 4
                                                                ' A Jumper style with ArmholeType 4 gets no armhole
                                                                ' symbol.
                                                                If udtStyleText.UStyle <> "Jumper" Then
                                                                    Select Case .CollarStyle
                                                                        ' Classic and casual lapel collars use the sailor
                                                                        ' variant of the sleeveless armhole, and every other
                                                                        ' collar uses the plain one.
                                                                        Case COLLAR_TYPE.CLASSIC_LAPEL, COLLAR_TYPE.CASUAL_LAPEL
                                                                            SymbolName = "SleevelessBSailor"
                                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                                        Case Else
                                                                            SymbolName = "Sleeveless"
                                                                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                                    End Select
                                                                End If
                                                            Case 5
                                                                SymbolName = "StraightArm"
                                                                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                                                        End Select
                                                    End If
                                            End Select
                                    End Select
                            End Select
                    End Select
            End Select
        End With

    End Sub

    '*******************
    'Back not original (toile)
    '*******************
    Friend Sub GetPMB05BackDrawing()
        'grid point placement

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        ' GetDrawingLength must run first because sLength is appended to symbol names below. The
        ' canvas stays hidden while it is cleared and rebuilt, and it is shown again at the end.
        gsDrawBackCAD.Visible = False
        gsDrawBackCAD.ClearDrawing()
        ' The armhole symbols go on first, and every later part is added on top of them.
        GetArmholeStyleBackDrawing()

        With udtStyleText
            ' A Dolman silhouette adds both the Kimono and the Dolman symbols in addition to any
            ' armhole symbol.
            Select Case .Silhouette
                Case "Dolman"
                    SymbolName = "Kimono"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    SymbolName = "Dolman"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End With
        With udtStyle
            ' SHORT_SHORT lengths use the dress dart routine, and every other length uses the
            ' regular back darts.
            Select Case .ULength
                Case SKIRT_LENGTH.SHORT_SHORT
                    GetDressBackDartsDrawing()
                Case Else
                    GetBackDartsDrawing()
            End Select

            ' Only SHORT_SHORT adds the short straight hem symbol here.
            Select Case .ULength
                Case SKIRT_LENGTH.SHORT_SHORT
                    SymbolName = "StraightHemShort"
                    PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            End Select
        End With
        ' Style-specific pieces are chosen here. Several of the names take the length text as a
        ' suffix; for example, "Princess Pleats" becomes "PrincessPleats" followed by the sLength
        ' text. A style that is not listed adds nothing.
        Select Case udtStyleText.UStyle
            Case "Diamond Chemise"
                ' WaistFit 2 picks the unfitted chemise, and any other value, zero included, picks
                ' the fitted one.
                Select Case udtStyle.WaistFit
                    Case 2
                        SymbolName = "DiamondChemiseUnfitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "DiamondChemiseFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Diamond Insets"
                SymbolName = "DiamondInsetsUnfitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Oversized Kimono"
                SymbolName = "OversizedKimonoBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Princess with Inset Panel"
                SymbolName = "PrincessInset" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                With udtStyle
                    ' Only gathers and pleats add a panel symbol. The pleats name carries the
                    ' length suffix, but the gathers name does not.
                    Select Case .InsetPanel
                        Case PANEL_SHAPE.GATHERS
                            SymbolName = "InsetPanelGathers"
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        Case PANEL_SHAPE.PLEATS
                            SymbolName = "InsetPanelPleats" & sLength
                            PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End With
            Case "Kimono Yoke with Pleats"
                SymbolName = "KimonoPleats" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Princess Pleats"
                SymbolName = "PrincessPleats" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Scoop and Swoop"
                SymbolName = "ScoopSwoopBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Square Hemline Top"
                SymbolName = "SquareHemlineTop"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Teardrop Insets"
                SymbolName = "TeardropInsetsBackUnfitted"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Curved Yokes"
                SymbolName = "CurvedYokesBack"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        End Select

        ' Oversized Kimono is the only style that skips the back neckline routine.
        Select Case udtStyleText.UStyle
            Case "Oversized Kimono"
            Case Else
                GetNecklineBackDrawing()
        End Select

        'Pattern Layout - Move to Front Layout (very important)
        Select Case udtStyle.ULength
            ' The lower part is drawn here. For SHORT_SHORT, the dress skirt is drawn only when
            ' there is no train, and the side shape is always drawn. Classic, Gored and Wrap lower
            ' styles then get a train if TrainStyle is above zero, or a hem shape if it is not.
            Case SKIRT_LENGTH.SHORT_SHORT
                If udtStyle.TrainStyle = 0 Then
                    GetDressSkirtBackDrawing()
                End If
                GetSideShapeBackDrawing()
                Select Case udtStyleText.LStyle
                    Case "Classic", "Gored", "Wrap", "Wrap Around"
                        If udtStyle.TrainStyle > 0 Then
                            GetSkirtTrainBackDrawing()
                        Else
                            GetHemShapeBackDrawing()
                        End If
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    ' For Classic and Front Inset Panel skirts, the upper style decides which
                    ' shapes appear. Square Hemline Top adds none, the pleat styles add only the
                    ' side shape, and the remaining styles add both the side and the hem shapes.
                    Case "Classic", "Front Inset Panel"
                        Select Case udtStyleText.UStyle
                            Case "Square Hemline Top"
                            Case "Princess with Inset Panel"
                                GetSideShapeBackDrawing()
                                Select Case udtStyle.InsetPanel
                                    ' With pleats, no hem shape is added here.
                                    Case PANEL_SHAPE.PLEATS
                                        'See GetSkirtPatternPleats - PMB05
                                    Case Else
                                        GetHemShapeBackDrawing()
                                End Select
                            Case "Kimono Yoke with Pleats", "Princess Pleats"
                                GetSideShapeBackDrawing()
                            Case Else
                                GetSideShapeBackDrawing()
                                GetHemShapeBackDrawing()
                        End Select
                    ' Trimmed skirts place a fit symbol, then optional side and hem shapes, then a
                    ' length symbol. Each name starts with the TrimType text.
                    Case "Trimmed"
                        Select Case udtStyle.WaistFit
                            Case 2
                                ' For WaistFit 2, the name uses the WaistFit text from
                                ' udtStyleText; appending String.Empty leaves it unchanged.
                                SymbolName = udtStyleText.TrimType & udtStyleText.WaistFit & String.Empty
                            Case Else
                                SymbolName = udtStyleText.TrimType & "Fitted"
                        End Select
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                        ' Only the Fringe trim adds side and hem shapes between the two trim
                        ' symbols.
                        Select Case udtStyleText.TrimType
                            Case "Fringe"
                                GetSideShapeBackDrawing()
                                GetHemShapeBackDrawing()
                        End Select
                        SymbolName = udtStyleText.TrimType & sLength
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        ' Every other lower style is handled by the no-waist skirt helper.
                        GetPMB05NoWaistSkirtBackDrawing()
                End Select
        End Select

        ' A back sleeve is drawn only for these two kimono styles, and only when SleeveStyle is
        ' above NO_SLEEVE.
        Select Case udtStyleText.UStyle
            Case "Kimono Yoke with Pleats", "Oversized Kimono"
                If udtStyle.SleeveStyle > SLEEVE_TYPE.NO_SLEEVE Then
                    GetSleeveBackDrawing()
                End If
        End Select
        ' A HemlineTreatment of zero or below adds no hemline treatment.
        If udtStyle.HemlineTreatment > 0 Then
            GetHemlineTreatmentBackDrawing()
        End If
        ' Selection is cleared before the canvas is shown again and ZoomAllTool is applied.
        gsDrawBackCAD.DeSelectAll()
        gsDrawBackCAD.Visible = True
        gsDrawBackCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Draws the back skirt for lower styles that GetPMB05BackDrawing does not handle itself. It
    ''' reads the length text again and sets sWaistFit. Here only WaistFit 1 counts as "Fitted", so
    ''' 0 gives "Unfitted", whereas the 2-versus-else tests elsewhere treat 0 as fitted.
    ''' </summary>
    Friend Sub GetPMB05NoWaistSkirtBackDrawing()

        GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)
        If udtStyle.WaistFit = 1 Then
            sWaistFit = "Fitted"
        Else
            sWaistFit = "Unfitted"
        End If
        ' Upper and lower side symbols for the fit are placed for every lower style, before any
        ' style-specific piece.
        SymbolName = sWaistFit & "UpperSide"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        SymbolName = sWaistFit & "LowerSide"
        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
        Select Case udtStyleText.LStyle
            Case "Chevron"
                ' The tier count is offset by two in the name. For example, NumTiers 1 with a
                ' fitted waist gives "Chevron3Fitted" followed by the sLength text.
                SymbolName = "Chevron" & CStr(udtStyle.NumTiers + 2) & sWaistFit & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Eight Panel"
                ' Only the "Scalloped" panel style gets scalloped godets, and any other panel text
                ' gives pointed ones.
                Select Case udtStyleText.PanelStyle
                    Case "Scalloped"
                        SymbolName = "YokedScallopedGodets" & sLength   'PMB05 ONE COLLECTION
                    Case Else
                        SymbolName = "YokedPointedGodets" & sLength     'PMB05 ONE COLLECTION
                End Select
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Flared Hip Yoke"
                'two parts - yoke and flared back hem
                SymbolName = "HipYoke" & sWaistFit
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FlaredHipYokeBack" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Gathered Side"
                SymbolName = "GatheredSide" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Godet Insert"
                'No Grid Points (only full cad insert file) -- See through file - PMB05  ONE COLLECTION
                SymbolName = "Deco" & udtStyleText.PanelStyle & "Godet" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Drape"
                SymbolName = "SideDrape" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Inset Panel"
                SymbolName = "SideInsetPanel" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                ' A second symbol combines the panel style and the length, and it is placed after
                ' the inset panel.
                SymbolName = "SidePanel" & udtStyleText.PanelStyle & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                'Back side overlap easy - del dart loc. (secondary file)
            Case "Stepped Yoke"
                GetSideShapeBackDrawing()
                GetHemShapeBackDrawing()
                'make narrow (del fitted/unfitted)
                Select Case udtStyle.WaistFit
                    Case 2
                        SymbolName = "SteppedYokeUnfitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "SteppedYokeFitted"
                        PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                End Select
            Case "Side Pleats"
                ' Side Pleats places three symbols: the short straight hem, then two names built
                ' from the HemlineSweep text and the length, the second with "Hem" inserted.
                SymbolName = "StraightHemShort"
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)  'mini
                SymbolName = udtStyleText.HemlineSweep & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = udtStyleText.HemlineSweep & "Hem" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Side Train"
                '90 degree line
                SymbolName = "YokedSideTrain" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "W Overlay"
                'grid point line - left side
                SymbolName = "WYoke" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)
            Case "Zig Zag Yoke"
                'double panel style
                SymbolName = "DecoDbl" & udtStyleText.PanelStyle & "Yoke" & sLength
                PlaceBackDrawingSymbolBP(SymbolName, dpP0)

                'Sizing Split Line - Skirt Only
            Case Else
        End Select
    End Sub

End Module
