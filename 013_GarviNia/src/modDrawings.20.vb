' Picks named drawing symbols for front box pleats, kick pleats, side pleats, peplums and peplum
' front darts, and places each one through PlaceDrawingSymbolBP at the shared point dpP0. Each
' choice comes from module-level style state: giGarmentType, the numeric fields of udtStyle and
' the text fields of udtStyleText. Many symbol names are built by joining a fixed stem with the
' length text sLength or the closure text sClosure. GetFrontBoxPleatDrawing and GetPeplumDrawing
' first pass iLength, sLength, sPantLeg, sClosure and sBClosure to GetDrawingLength and only then
' branch on them. GetPeplumFrontDarts reads only udtStyle and udtStyleText, and can hand torso
' darts on to GetFrontTorsoDartsDrawing.
Option Strict Off
Option Explicit On

Imports CADEngine
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Model

Partial Module modDrawings

    '**********************************************************************************************************************
    'Place DRAW Language Drawing onto the drawing
    '**********************************************************************************************************************
    Friend Sub GetFrontBoxPleatDrawing()
        ' The length variables are passed to GetDrawingLength before any branch below reads
        ' iLength or sLength. Every symbol is then placed at the same point dpP0 through the
        ' shared SymbolName variable, so each assignment must be followed by its own
        ' PlaceDrawingSymbolBP call.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' Garment types 2, 4, 7 and 20 share one branch. There is no Case Else, so a garment type
        ' that is not listed places no symbols here.
        Select Case giGarmentType
            Case 3
                ' For type 3 nothing is drawn unless the centre-front box pleat is on and the
                ' front yoke is off. This branch never draws kick pleats or side pleats, unlike
                ' the other garment types.
                If udtStyle.CFBoxPleat = ON_ Then
                    If udtStyle.FYoke = OFF_ Then
                        ' The upper style text first picks a neckline or front-seam symbol and
                        ' then the matching bodice pleat. Strapless and Bib Top/Sundress styles
                        ' use EmpireBoxPleat, while Tie Top, Strapped and Off Shoulder use
                        ' JewelBoxPleat.
                        Select Case udtStyleText.UStyle
                            Case "Strapless"
                                SymbolName = "StraplessStraightFrontSeam"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "EmpireBoxPleat"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case "Bib Top", "Sundress"
                                SymbolName = "FOpenSunSqNeck"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "EmpireBoxPleat"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case "Tie Top"
                                SymbolName = "FOpenScoop"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "JewelBoxPleat"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case "Strapped", "Off Shoulder"
                                SymbolName = "OpenStrappedScoop"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                SymbolName = "JewelBoxPleat"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case Else
                                ' For any other upper style, CollarStyle 32 gives BoxPleatEmpire
                                ' only when ULength is not 3. With ULength 3 no bodice pleat
                                ' symbol is placed at all, and any other collar gives
                                ' JewelBoxPleat.
                                Select Case udtStyle.CollarStyle
                                    Case 32
                                        If udtStyle.ULength <> 3 Then
                                            SymbolName = "BoxPleatEmpire"
                                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                        End If
                                    Case Else
                                        SymbolName = "JewelBoxPleat"
                                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End Select
                        End Select
                        ' BoxPleatExtShort is placed for every length. Three-quarter and knee
                        ' lengths then add a second extension symbol on top of it, so a
                        ' knee-length dress ends up with both BoxPleatExtShort and
                        ' BoxPleatExtKnee.
                        SymbolName = "BoxPleatExtShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case THREE_QTR_LENGTH
                                ' Only the three-quarter extension name depends on sLength, so a
                                ' symbol named "BoxPleatExt" followed by that exact text must
                                ' exist for the placement to find it. The knee case uses a fixed
                                ' name.
                                SymbolName = "BoxPleatExt" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case KNEE_LENGTH
                                SymbolName = "BoxPleatExtKnee"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If

            ' For type 8, the centre-front box pleat, kick pleat and side pleat flags are tested
            ' independently. Any combination of the three can therefore be drawn in one call.
            Case 8
                If udtStyle.CFBoxPleat = ON_ Then
                    Select Case udtStyleText.LStyle
                        ' Jeans and Hip Hugger lower styles take the lower-waisted pleat symbol.
                        ' Every other lower style takes the plain BoxPleat.
                        Case "Jeans", "Hip Hugger"
                            SymbolName = "HipHuggerBoxPleat"
                        Case Else
                            SymbolName = "BoxPleat"
                    End Select
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    ' Unlike type 3, exactly one extension is placed here. The short extension
                    ' comes only from Case Else, so any iLength other than the two named lengths
                    ' gets it.
                    Select Case iLength
                        Case THREE_QTR_LENGTH
                            SymbolName = "BoxPleatExt" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case KNEE_LENGTH
                            SymbolName = "BoxPleatExtKnee"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "BoxPleatExtShort"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' Kick pleats follow the same three-way length choice, with only the three-quarter
                ' name built from sLength.
                If udtStyle.FKickPleat = ON_ Then
                    Select Case iLength
                        Case THREE_QTR_LENGTH
                            SymbolName = "KickPleat" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case KNEE_LENGTH
                            SymbolName = "KickPleatKnee"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "KickPleatShort"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' Side pleats place a base symbol for the length first. A "Gored" lower style adds
                ' the princess line, and NumGores equal to 2 further adds the panel line. For
                ' example, a knee-length gored skirt with NumGores 2 places SidePleatKnee,
                ' SidePleatPrincessKnee and SidePleatPanelKnee in that order.
                If udtStyle.SsBoxPleat = ON_ Then
                    Select Case iLength
                        Case THREE_QTR_LENGTH
                            SymbolName = "SidePleat" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyleText.LStyle
                                ' The princess and panel lines are matched on the exact text
                                ' "Gored". Any other LStyle, including a differently spelled one,
                                ' gets only the base side pleat.
                                Case "Gored"       'gored and panel which are not a legt option
                                    SymbolName = "SidePleatPrincess" & sLength
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Select Case udtStyle.NumGores
                                        Case 2
                                            SymbolName = "SidePleatPanel" & sLength
                                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        Case KNEE_LENGTH
                            SymbolName = "SidePleatKnee"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyleText.LStyle
                                Case "Gored"
                                    SymbolName = "SidePleatPrincessKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Select Case udtStyle.NumGores
                                        Case 2
                                            SymbolName = "SidePleatPanelKnee"
                                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                        ' Any iLength that is neither three-quarter nor knee, including an unset
                        ' value, takes the short variants.
                        Case Else
                            SymbolName = "SidePleatShort"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyleText.LStyle
                                Case "Gored"
                                    SymbolName = "SidePleatPrincessShort"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    Select Case udtStyle.NumGores
                                        Case 2
                                            SymbolName = "SidePleatPanelShort"
                                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                    End Select
                            End Select
                    End Select
                End If

            ' These garment types repeat the type 3 structure, but the bodice pleat is chosen from
            ' CollarStyle before any neckline symbol. Only Tie Top, Sundress and Peasant upper
            ' styles add a neckline symbol.
            Case 2, 4, 7, 20
                If udtStyle.CFBoxPleat = ON_ Then
                    If udtStyle.FYoke = OFF_ Then
                        ' CollarStyle 32 with ULength 3 again leaves out the bodice pleat, while
                        ' any other collar places JewelBoxPleat.
                        Select Case udtStyle.CollarStyle
                            Case 32
                                If udtStyle.ULength <> 3 Then
                                    SymbolName = "BoxPleatEmpire"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                                End If
                            Case Else
                                SymbolName = "JewelBoxPleat"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        Select Case udtStyleText.UStyle
                            Case "Tie Top"
                                SymbolName = "FOpenScoop"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case "Sundress"
                                SymbolName = "StraplessVFrontSeam"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case "Peasant"
                                SymbolName = "FOpenPeasant"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                        ' As in type 3, the short extension is always placed and the longer
                        ' lengths add their extension after it.
                        SymbolName = "BoxPleatExtShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Select Case iLength
                            Case THREE_QTR_LENGTH
                                SymbolName = "BoxPleatExt" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Case KNEE_LENGTH
                                SymbolName = "BoxPleatExtKnee"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        End Select
                    End If
                End If
                ' This kick-pleat choice is the same as for type 8.
                If udtStyle.FKickPleat = ON_ Then
                    Select Case iLength
                        Case THREE_QTR_LENGTH
                            SymbolName = "KickPleat" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case KNEE_LENGTH
                            SymbolName = "KickPleatKnee"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            SymbolName = "KickPleatShort"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    End Select
                End If
                ' For these garment types the extra side-pleat lines come from the front dart
                ' style FDarts rather than the skirt text. All four princess-type values add the
                ' princess line, and GORED alone also adds the panel line.
                If udtStyle.SsBoxPleat = ON_ Then
                    Select Case iLength
                        Case THREE_QTR_LENGTH
                            SymbolName = "SidePleat" & sLength
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.FDarts
                                Case PRINCESS, ARMSCYE_PRINCESS, NECKLINE_PRINCESS, GORED
                                    SymbolName = "SidePleatPrincess" & sLength
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            ' GORED matches both the princess Select above and this test, so a
                            ' gored front places the base, princess and panel symbols in that
                            ' order.
                            If udtStyle.FDarts = GORED Then 'Panel line
                                SymbolName = "SidePleatPanel" & sLength
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case KNEE_LENGTH
                            SymbolName = "SidePleatKnee"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.FDarts
                                Case PRINCESS, ARMSCYE_PRINCESS, NECKLINE_PRINCESS, GORED
                                    SymbolName = "SidePleatPrincessKnee"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            If udtStyle.FDarts = GORED Then 'Panel line
                                SymbolName = "SidePleatPanelKnee"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                        Case Else
                            SymbolName = "SidePleatShort"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            Select Case udtStyle.FDarts
                                Case PRINCESS, ARMSCYE_PRINCESS, NECKLINE_PRINCESS, GORED
                                    SymbolName = "SidePleatPrincessShort"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                            If udtStyle.FDarts = GORED Then 'Panel line
                                SymbolName = "SidePleatPanelShort"
                                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End If
                    End Select
                End If

            Case 5

            Case 6

        End Select
    End Sub

    '**********************************************************************************************************************
    'Peplum drawing
    '**********************************************************************************************************************
    Private Sub GetPeplumDrawing()
        ' The peplum drawing is built in two stages: first the bodice and waist symbols, chosen by
        ' the belted front and halter settings, then the peplum skirt symbols chosen by
        ' PeplumStyle and iLength. The length call comes first because the second stage builds
        ' names from sLength and sClosure.
        Call GetDrawingLength(iLength, sLength, sPantLeg, sClosure, sBClosure)

        ' A belted front uses the Empire variants of the waist symbols, and only that path can add
        ' a midriff treatment.
        If udtStyle.BeltedFront = ON_ Then
            ' A halter front gets a blouson bodice plus FittedWaistline, without the fitted side
            ' symbol that the other fronts receive.
            If udtStyle.FDarts = HALTER Then
                SymbolName = "EmpireBlouson"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedWaistline"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "EmpireFittedWaistline"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedWaistline"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedUpperSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' Midriff symbols are placed only for the three exact texts listed. Any other
                ' MidriffStyle adds nothing.
                Select Case udtStyleText.MidriffStyle
                    Case "Gathered"
                        SymbolName = "MidriffGathers"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Pleated"
                        SymbolName = "MidriffPleats"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case "Cummerbund"
                        SymbolName = "MidriffCummerbund"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            End If
        Else
            ' Without a belted front, a halter gets only Blouson. Every other front gets the
            ' fitted waistline and upper side.
            If udtStyle.FDarts = HALTER Then
                SymbolName = "Blouson"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            Else
                SymbolName = "FittedWaistline"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = "FittedUpperSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            End If
        End If

        ' An unmatched PeplumStyle places no skirt symbols, leaving only the bodice symbols from
        ' the first stage.
        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                SymbolName = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ' For the two long lengths, the panel and its hem are both named from sLength. For
                ' example, a knee-length straight peplum places FittedLowerSide, then "Straight" &
                ' sLength, then "Straight" & sLength & "Hem". Shorter lengths get only the fixed
                ' short hem.
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "Straight" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Straight" & sLength & "Hem"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightShortHem"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Gathered, Flounce and Handkerchief place FittedLowerSide only on their long-length
            ' paths. Their short symbols are placed without it.
            Case "Gathered"
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "StraightGathered" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "StraightGatheredShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case "Flounce"
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "CircleSkirt" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "CircleSkirtShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Graduated never places FittedLowerSide, whatever the length.
            Case "Graduated"
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "Graduated" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "GraduatedShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
            ' Split uses one symbol for every length, and iLength is not consulted.
            Case "Split"
                SymbolName = "SplitPeplum"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
            ' Pleated places FittedLowerSide on both paths. Only the pleat symbol changes between
            ' the sLength-based name and the fixed peplum one.
            Case "Pleated"
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "KnifePleats" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "KnifePleatsPeplum"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The three-quarter handkerchief uses the fixed name HandkerchiefLong, while the knee
            ' length builds its name from sLength.
            Case "Handkerchief"
                Select Case iLength
                    Case THREE_QTR_LENGTH
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "HandkerchiefLong"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case KNEE_LENGTH
                        SymbolName = "FittedLowerSide"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Handkerchief" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "HandkerchiefShort"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' The waistband is drawn in two layers: a common waistband symbol, then one whose name
            ' starts with the closure text in sClosure.
            Case "Waistband"
                SymbolName = "PeplumWaistband"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                SymbolName = sClosure & "PeplumWaistband"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' For the long lengths, Petal places the hem before the panel, which is the reverse of
            ' the Straight order above.
            Case "Petal"
                SymbolName = "FittedLowerSide"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Select Case iLength
                    Case KNEE_LENGTH, THREE_QTR_LENGTH
                        SymbolName = "Straight" & sLength & "Hem"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Straight" & sLength
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        ' Buttons, button sash, snaps and double-breasted closures build the petal
                        ' name from sClosure. Any other closure uses the fixed PetalZip stem.
                        Select Case udtStyle.UClosure
                            Case BUTTONS, BUTTON_SASH, SNAPS, DOUBLE_BREASTED
                                SymbolName = "Petal" & sClosure & sLength
                            Case Else
                                SymbolName = "PetalZip" & sLength
                        End Select
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)

                    ' The short petal name is built from sClosure whatever UClosure holds.
                    Case Else
                        SymbolName = "StraightShortHem"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "Petal" & sClosure & "Short"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

        End Select
    End Sub

    '**********************************************************************************************************************
    'Peplum front darts thing
    '**********************************************************************************************************************
    Friend Sub GetPeplumFrontDarts()

        ' The flag is passed to every GetFrontTorsoDartsDrawing call in this method and is never
        ' changed before those calls.
        Dim bPInverted As Boolean = True

        ' The first stage places the bust or princess line symbol for the front dart style. An
        ' FDarts value not listed here places nothing in this stage, but the torso-dart stage
        ' below still runs.
        Select Case udtStyle.FDarts
            Case LARGE_BUST, HORIZONTAL_BUST
                ' Large and horizontal bust darts are not drawn when the neckline is
                ' HIGH_NECK_PLACKET or HALTER_NECK_2. Otherwise a gathered dart shape swaps the
                ' dart for side gathers.
                If udtStyle.FNeckline <> HIGH_NECK_PLACKET And udtStyle.FNeckline <> HALTER_NECK_2 Then
                    Select Case udtStyle.FDartShape
                        Case GATHERED ' gathered
                            SymbolName = "SideGathers"
                        Case Else
                            SymbolName = "SideDart"
                    End Select
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            ' A French dart is drawn only for the two waist fits listed. For PEGGED_AT_HEM the
            ' symbol name ends with the HemlineSweep text, so every sweep value needs a matching
            ' symbol.
            Case FRENCH_DART
                Select Case udtStyle.WaistFit
                    Case NARROW_WAISTLINE
                        SymbolName = "FrenchDart"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case PEGGED_AT_HEM
                        SymbolName = "FrenchDart" & udtStyleText.HemlineSweep
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case VERTICAL_BUST
                Select Case udtStyle.FDartShape
                    Case GATHERED
                        SymbolName = "ShoulderGathers"
                    Case Else
                        SymbolName = "ShoulderDart"
                End Select
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case ARMSCYE_DART
                SymbolName = "ArmscyeDart"
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            Case NECKLINE_DART
                ' The neckline dart becomes pleats or shirring when the front neckline is pleated
                ' or shirred. Otherwise it is a plain dart.
                If udtStyle.FNeckline = PLEATED_NECK Then
                    SymbolName = "PleatedNeck"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                ElseIf udtStyle.FNeckline = SHIRRED_NECK Then
                    SymbolName = "ShirredNeck"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                Else
                    SymbolName = "NecklineDart"
                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End If

            Case CENTER_DART
                Select Case udtStyle.FDartShape
                    Case GATHERED
                        SymbolName = "CenterGathers"
                    Case Else
                        SymbolName = "CenterDart"
                End Select
                Call PlaceDrawingSymbolBP(SymbolName, dpP0)

            ' For each princess style, a belted front places only the upper princess line. An
            ' unbelted front also adds EmpirePrincess below it.
            Case PRINCESS
                Select Case udtStyle.BeltedFront
                    Case ON_
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case ARMSCYE_PRINCESS
                Select Case udtStyle.BeltedFront
                    Case ON_
                        SymbolName = "ArmscyePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ArmscyePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            Case NECKLINE_PRINCESS
                Select Case udtStyle.BeltedFront
                    Case ON_
                        SymbolName = "NecklinePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "NecklinePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select

            ' Gored fronts add the panel line on top of the shoulder princess line. When unbelted,
            ' they also add both Empire lines, so four symbols are placed.
            Case GORED
                Select Case udtStyle.BeltedFront
                    Case ON_
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                    Case Else
                        SymbolName = "ShoulderPrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "PrincessPanel"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincess"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        SymbolName = "EmpirePrincessPanel"
                        Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                End Select
        End Select

        ' The second stage draws torso darts or waist pleats from NumFTorsoDarts. A count outside
        ' 1 to 4 places nothing here.
        If udtStyle.FWaistPleats = ON_ Then
            ' With waist pleats on and a single torso dart, a belted front gets the fixed Empire
            ' pleat symbol. An unbelted front defers to GetFrontTorsoDartsDrawing unless the front
            ' is gored.
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    Select Case udtStyle.BeltedFront
                        Case ON_
                            SymbolName = "EmpireUpperWaistPleats1"
                            Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                        Case Else
                            If udtStyle.FDarts <> GORED Then Call GetFrontTorsoDartsDrawing(bPInverted, False)
                    End Select
                Case 2, 3, 4
                    ' Counts of 2 to 4 ignore the belted setting and go to
                    ' GetFrontTorsoDartsDrawing for every FDarts value except GORED.
                    If udtStyle.FDarts <> GORED Then Call GetFrontTorsoDartsDrawing(bPInverted, False)
            End Select
        Else
            ' Without waist pleats, a single torso dart is drawn only for the seven single-dart
            ' styles. The princess, armscye princess, neckline princess and gored styles get no
            ' torso dart at this count.
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    Select Case udtStyle.BeltedFront
                        Case ON_
                            Select Case udtStyle.FDarts
                                ' A belted front uses the Empire bodice dart symbol, while an
                                ' unbelted front passes the same seven styles on to
                                ' GetFrontTorsoDartsDrawing.
                                Case LARGE_BUST, FRENCH_DART, VERTICAL_BUST, ARMSCYE_DART, NECKLINE_DART, CENTER_DART, HORIZONTAL_BUST
                                    SymbolName = "EmpireBodiceDart"
                                    Call PlaceDrawingSymbolBP(SymbolName, dpP0)
                            End Select
                        Case Else
                            Select Case udtStyle.FDarts
                                Case LARGE_BUST, FRENCH_DART, VERTICAL_BUST, ARMSCYE_DART, NECKLINE_DART, CENTER_DART, HORIZONTAL_BUST
                                    Call GetFrontTorsoDartsDrawing(bPInverted, False)
                            End Select
                    End Select
                Case 2, 3, 4
                    ' As with waist pleats, counts of 2 to 4 call GetFrontTorsoDartsDrawing for
                    ' every FDarts value except GORED, including the princess styles that the
                    ' single-dart case leaves out.
                    If udtStyle.FDarts <> GORED Then Call GetFrontTorsoDartsDrawing(bPInverted, False)
            End Select
        End If
    End Sub

End Module
